''' <summary>
''' The comment of one cheque, opened by leecomentarioCH. Replacing a comment that already exists
''' asks for the cheque password (escribecomentarioCH).
''' </summary>
Public Class PasswordCheques

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        escribecomentarioCH()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
End Class
