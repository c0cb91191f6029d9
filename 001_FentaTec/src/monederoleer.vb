''' <summary>
''' Wallet card lookup opened over PuntoVenta: Button1 or Enter runs monesearch, and Button3 or
''' Escape closes it and turns PuntoVenta and its TimerCOD back on.
''' </summary>
Public Class monederoleer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        monesearch()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub monederoleer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then monesearch()
        ' Escape goes through Button3, so both ways out restore PuntoVenta the same way.
        If e.KeyCode = Keys.Escape Then Button3.PerformClick()
    End Sub

End Class
