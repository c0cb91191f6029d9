''' <summary>
''' Physical inventory counts of this branch (MainMenu "Inventario Fisico"). The toolbar's New runs
''' invcarg, which shows GroupBox1 when no count is open; Delete cancels the chosen count.
''' </summary>
Public Class invlist

    Private Sub txtbusq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbusq.TextChanged
        invilist()
    End Sub

    ''' <summary>
    ''' TextBox1 to TextBox3 are hidden and hold the ID, Actualizado and Cancelado of the chosen
    ''' row, which cancelainv checks.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(4).Text
            TextBox3.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(6).Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        nuevoid()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        nuevoid2()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox1.Visible = False
    End Sub
End Class
