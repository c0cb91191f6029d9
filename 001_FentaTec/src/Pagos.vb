Public Class Pagos

    ''' <summary>
    ''' Panel1 (F12): park the sale or resume a parked one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
        PVPendientesmenu.Show()
    End Sub

    ''' <summary>
    ''' Panel2 (F5): discount on the highlighted line (permission PVDP).
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Dispose()
        PVOpciones.Show()
        PVOpciones.PDesglobal2.Visible = False
        PVOpciones.PDesprod.Visible = True
        PVOpciones.TextBox3.Text = PuntoVenta.TextBox3.Text
        PVOpciones.TextBox4.Text = PuntoVenta.TextBox4.Text
    End Sub

    ''' <summary>
    ''' Panel2 (F5): discount on the whole sale (permission PVDG).
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Dispose()
        PVOpciones.Show()
        PVOpciones.PDesprod.Visible = False
        PVOpciones.PDesglobal2.Visible = True
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Pagos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Button7.PerformClick()
    End Sub

End Class
