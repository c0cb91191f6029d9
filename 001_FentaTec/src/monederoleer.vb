Public Class monederoleer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        monesearch()
    End Sub

    ''' <summary>
    ''' A customer without a wallet pays as when the wallet is off: the payment form opens with the wallet
    ''' fields locked.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
        PagosMIXPV.TextBox2.Text = "0"
        PagosMIXPV.TextBox8.Text = "0"
        PagosMIXPV.Show()
        calcularventa()
        calcularneto()
        ventalista()
        PagosMIXPV.Label1.Text = FormatCurrency(PuntoVenta.Label14.Text)
        PagosMIXPV.Label28.Text = FormatCurrency(PuntoVenta.Label14.Text)
        PagosMIXPV.TextBox9.Text = "-"
        PagosMIXPV.TextBox10.Text = "-"
        PagosMIXPV.TextBox11.Text = "-"
        PagosMIXPV.Button4.Enabled = False
        PagosMIXPV.TextBox8.Enabled = False
        PagosMIXPV.TextBox13.Text = "0"
        PagosMIXPV.TextBox12.Text = "0"
        pagcredito()
        PagosMIXPV.TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub monederoleer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then monesearch()
        If e.KeyCode = Keys.Escape Then Button3.PerformClick()
    End Sub

End Class
