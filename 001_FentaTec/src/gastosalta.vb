''' <summary>
''' An expense (gasto): a new one from ordencompra's GroupBox2, or a saved one opened by GAfill,
''' which shows it read-only with Imprimir and Cancelar Gasto.
''' </summary>
Public Class gastosalta

    ''' <summary>
    ''' Only a supplier picked from the list is loaded; clearing the list (combocliGA) is not a
    ''' choice.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex >= 0 Then fillcliGA()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        addprodGA()
        ComboBox3.Text = ""
        TextBox16.Text = ""
        ComboBox3.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        saveGAnew()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SETPRINTOC()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        cancelaGVprov()
    End Sub
End Class
