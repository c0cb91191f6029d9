''' <summary>
''' Menu for parked sales, opened from Pagos: Button1 and Button2 each call their own panel loader,
''' and Button3 closes the menu, re-enabling PuntoVenta and restarting its TimerCOD so focus returns
''' to the sale screen.
''' </summary>
Public Class PVPendientesmenu

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cargarpanelVPGUARDA()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        cargarpanelVP()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

End Class
