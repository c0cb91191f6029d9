''' <summary>
''' A customer credit note. New (toolbar New, or a cancellation that fills the amount and concept):
''' Guardar runs ncreditoaltaex. Existing (ncreditofill): GroupBox1 is read only, and while the
''' note is not paid CheckBox1 and Actualizar set it paid (ncreditoupdate).
''' </summary>
Public Class ncreditoalta

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ncreditoaltaex()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ncreditoupdate()
    End Sub

    ''' <summary>
    ''' Back to the credit note list without saving, as ncreditoaltaex returns after saving.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Nothing below may touch this form's controls.
        Me.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "ncredito"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        ncredid = 0
        fechaactual()
        ncredito.DateTimePicker1.Value = FechaINImes
        ncredito.DateTimePicker2.Text = FechaFINmes
        monestatus()
        ncredito.MdiParent = MainMenu
        ncredito.Left = 0
        ncredito.Top = 0
        ncredito.Show()
        ncredito.WindowState = FormWindowState.Maximized
        ncreditolist()
    End Sub
End Class
