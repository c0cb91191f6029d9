''' <summary>
''' Opened from the main menu; a plain window.
''' </summary>
Public Class ControlRemoto
End Class
