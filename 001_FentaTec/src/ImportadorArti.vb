''' <summary>
''' Article list of the importer; showimportalista2 colours its rows.
''' </summary>
Public Class ImportadorArti

End Class
