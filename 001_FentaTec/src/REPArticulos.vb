''' <summary>
''' Each button calls one report routine: Button2 calls SETreportArticulosSTOCK, Button1 calls
''' SETreportArticulosCAT, and Button3 calls SETreportArticulosVendidosCostos, passing the Text of
''' dt_inicio and dt_final as typed.
''' </summary>
Public Class REPArticulos

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SETreportArticulosSTOCK()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SETreportArticulosCAT()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SETreportArticulosVendidosCostos(dt_inicio.Text, dt_final.Text)
    End Sub
End Class
