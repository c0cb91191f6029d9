''' <summary>
''' Bank account list; the search box filters by bank. TextBox1 and TextBox2 keep the ID and bank
''' of the chosen row for bancosfill.
''' </summary>
Public Class bancos

    Private Sub txtbusq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbusq.TextChanged
        bancolist()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
        Catch ex As Exception

        End Try
    End Sub
End Class
