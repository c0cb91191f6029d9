''' <summary>
''' Stock of the articles in one branch. Label3 keeps the branch ID and Label5 the category ID
''' ("-" = all); TextBox1 to TextBox3 keep code, description and stock of the chosen article for
''' sucursalesFILLSTOCK.
''' </summary>
Public Class StockSucursales

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        comboseleSTOCK()
        StockSucursaleslist()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        comboseleCATSTOCK()
        StockSucursaleslist()
    End Sub

    Private Sub txtbusq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbusq.TextChanged
        StockSucursaleslist()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
            TextBox3.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(7).Text
        Catch ex As Exception

        End Try
    End Sub
End Class
