''' <summary>
''' List of this register's tickets between the two dates, opened from the main menu. Filtrar runs
''' ticketlist again. The selected row's first column goes to the hidden TextBox1, which the
''' toolbar's Edit (ticketfill) reads.
''' </summary>
Public Class tickets

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ticketlist()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        If ListView1.SelectedItems.Count > 0 Then
            TextBox1.Text = ListView1.SelectedItems(0).SubItems(0).Text
        End If
    End Sub
End Class
