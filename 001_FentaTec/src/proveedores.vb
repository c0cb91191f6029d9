''' <summary>
''' Supplier list; the search box filters by name. TextBox1 keeps the ID of the chosen supplier
''' for provfill.
''' </summary>
Public Class proveedores

    Private Sub txtbusq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbusq.TextChanged
        provlist()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
        Catch ex As Exception

        End Try
    End Sub
End Class
