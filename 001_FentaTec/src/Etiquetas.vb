''' <summary>
''' Price labels (MainMenu "Imprimir etiquetas"): check the articles, write the copies in the first
''' column, pick the label size and print on the printer named in TextBox1.
''' </summary>
Public Class Etiquetas

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        articulosetiq()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SETPRINTETILIST()
    End Sub
End Class
