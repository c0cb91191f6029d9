Public Class PVCargando

    ''' <summary>
    ''' cutx or altacortex enable the timer once the shift is open; its first tick loads the sale screen.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        preparaPV()
    End Sub

End Class
