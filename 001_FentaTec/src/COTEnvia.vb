''' <summary>
''' Sends the quotation PDF that SETPRINTCOTSAVE exported to the address in TextBox1, through the
''' user's SMTP settings (ENVIACOTIZAZION). Panel1 covers the form while the mail is sent.
''' </summary>
Public Class COTEnvia

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ENVIACOTIZAZION disposes this form once the mail has gone.
        ENVIACOTIZAZION()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
End Class
