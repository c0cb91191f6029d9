Public Class PVPendientes

    ''' <summary>
    ''' Slot buttons 1 to 9: MODOTEMP 1 (opened to resume) brings the parked sale back, 0 (opened to
    ''' park) parks the open sale in that slot.
    ''' </summary>
    Private Sub Slot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        IDLOOKPV2 = CInt(CType(sender, Button).Text)
        If MODOTEMP = 1 Then
            fillCargaPanelPV()
            ' The resumed lines show even when the parked sale had no customer to reload.
            calcularventa()
            calcularneto()
            ventalista()
        Else
            GuardaventaTEMP()
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

End Class
