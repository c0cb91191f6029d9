''' <summary>
''' Licence ledger (Licenciaslist). The selected row's ID goes to TextBox1 for the toolbar's Edit and
''' for Button1 (PONERCODIGOLIB).
''' </summary>
Public Class Licencias
    Private Sub txtbusq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbusq.TextChanged
        Licenciaslist()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' The designer checks RadioButton1 while the form is being made; the list loads once it is shown.
        If Me.Visible Then Licenciaslist()
    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.Click
        If ListView1.SelectedItems.Count > 0 Then
            TextBox1.Text = ListView1.SelectedItems(0).Text
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PONERCODIGOLIB()
    End Sub
End Class
