''' <summary>
''' Ready screen of a main-menu group; MainMenu opens it and salirclick closes it.
''' </summary>
Public Class RDYWeb
End Class
