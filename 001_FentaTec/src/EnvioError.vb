''' <summary>
''' Error report: capturapantalla fills the text and the screenshot; Button1 mails it.
''' </summary>
Public Class EnvioError
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        enviamailerror()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
End Class
