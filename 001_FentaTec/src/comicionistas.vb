''' <summary>
''' Commission agent list. TextBox1 keeps the code of the chosen agent for comifill.
''' </summary>
Public Class comicionistas

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
        Catch ex As Exception

        End Try
    End Sub
End Class
