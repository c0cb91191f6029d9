''' <summary>
''' E-invoicing panel (MainMenu "Facturacion Electronica"): the screens that queue invoices for the
''' stamping console, list what it stamped or cancelled, and hold the issuer's settings.
''' </summary>
Public Class Panel_Fac_Electronica

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Facturacion_CFID.Show()
        Facturacion_CFID.BringToFront()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Cancelacion_CFID.Show()
        Cancelacion_CFID.BringToFront()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        FACT_TIMB_Y_CAN.Show()
        FACT_TIMB_Y_CAN.BringToFront()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ConfiguracionesCFID.Show()
        ConfiguracionesCFID.BringToFront()
    End Sub
End Class
