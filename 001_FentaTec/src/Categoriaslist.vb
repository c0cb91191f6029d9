''' <summary>
''' Category list. TextBox1, TextBox2 and TextBox3 keep the ID, name and kind (PRINCIPAL or
''' SECUNDARIA) of the chosen row for CATFILLSELE and deletecatPRIV.
''' </summary>
Public Class Categoriaslist

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex < 0 Then
            Exit Sub
        End If
        combocatmasterSEARCHCAT()
        Categorylist()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        Try
            TextBox1.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(1).Text
            TextBox3.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(3).Text
        Catch ex As Exception

        End Try
    End Sub
End Class
