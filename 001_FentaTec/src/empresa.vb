''' <summary>
''' Company data; the main menu's "Empresa" item fills it with empload before showing it.
''' </summary>
Public Class empresa
End Class
