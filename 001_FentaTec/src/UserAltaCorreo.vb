''' <summary>
''' SMTP account of the user in session: fillAltacorreo fills it, Button1 saves, Button2 sends a test.
''' </summary>
Public Class UserAltaCorreo
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        UpdateAltacorreo()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SendCorreoPRUEBA()
    End Sub
End Class
