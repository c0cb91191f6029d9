''' <summary>
''' Opened from the main menu; a plain window.
''' </summary>
Public Class ayuda
End Class
