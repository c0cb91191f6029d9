''' <summary>
''' One e-mail with an optional attachment (SendCorreo1).
''' </summary>
Public Class SendCorreo
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SendCorreo1()
    End Sub
End Class
