''' <summary>
''' Explains the sheet layout of an article import. MainMenu stays disabled while the import
''' screens are open; saveexcel or closing ImportarArt enables it again.
''' </summary>
Public Class Importarinfo

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ImportarArt.Show()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MainMenu.Enabled = True
        Me.Close()
    End Sub
End Class
