''' <summary>
''' Printers of this terminal; the menu fills the boxes and Button1 saves them (saveprinters).
''' </summary>
Public Class impresorasalta
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        saveprinters()
    End Sub
End Class
