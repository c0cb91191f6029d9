''' <summary>
''' Shows the error set in ERR2 and where it happened (ERR3); Button2 hands it on to the error
''' report.
''' </summary>
Public Class ErrorWIN
    Private Sub ErrorWIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = ERR2
        Label2.Text = ERR3
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ERRCAP = ERR3 & vbCrLf & ERR2
        capturapantalla()
        EnvioError.Show()
        Me.Dispose()
    End Sub
End Class
