''' <summary>
''' CLOSEVENTAS disables the sale screen and shows this notice; Timer1 closes it and gives the sale
''' screen back.
''' </summary>
Public Class DemoPant
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        PuntoVenta.Enabled = True
        Me.Dispose()
    End Sub
End Class
