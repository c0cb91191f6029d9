''' <summary>
''' Clients with no terminal, searched by name (TextBox22); Button1 links the checked ones.
''' </summary>
Public Class TERCLIENTES
    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        CLienteslistTerSHOW()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        addclienteter()
    End Sub
End Class
