''' <summary>
''' Wallet top-ups between the two dates.
''' </summary>
Public Class recargas

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        recargaslist()
    End Sub
End Class
