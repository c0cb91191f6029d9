''' <summary>
''' User list (userlist). The selected user goes to TextBox1, which userfill and deluser read.
''' </summary>
Public Class usuarios
    Private Sub txtbusq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbusq.TextChanged
        userlist()
    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        If ListView1.SelectedItems.Count > 0 Then
            TextBox1.Text = ListView1.SelectedItems(0).Text
        End If
    End Sub
End Class
