Public Class Apartados

    Private Sub Apartados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.AddRange(New Object() {"15", "30", "45", "60", "90"})
        Label6.Visible = (comisionactiva = 1)
        ComboBox2.Visible = (comisionactiva = 1)
        If comisionactiva = 1 Then FillComboComisionistas(ComboBox2)
    End Sub

    ''' <summary>
    ''' Apartaventa moves the open sale into a layaway with the initial payment and closes this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim idcomi As Integer = 0
        If comisionactiva = 1 AndAlso ComboBox2.SelectedValue IsNot Nothing Then idcomi = CInt(Val(ComboBox2.SelectedValue.ToString))
        Apartaventa(If(Val(TextBox3.Text) > 0, 1, 0), idcomi)
    End Sub

    ' An empty initial payment counts as 0.
    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        If TextBox3.Text = "" Then TextBox3.Text = "0"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

End Class
