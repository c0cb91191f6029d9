''' <summary>
''' Truck list. TextBox1 and TextBox2 keep the ID and name of the chosen truck for Camionetasfill.
''' </summary>
Public Class CamionetasLista

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
        Catch ex As Exception

        End Try
    End Sub
End Class
