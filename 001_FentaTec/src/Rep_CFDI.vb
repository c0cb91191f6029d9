''' <summary>
''' Report of stamped and cancelled invoices. FACT_TIMB_Y_CAN registers the data on StiReport1 as
''' "DATA" before ShowDialog; the report is shown once the window is up, and the window then closes.
''' </summary>
Public Class Rep_CFDI

    Private Sub Rep_CFDI_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        StiReport1.Dictionary.Synchronize()
        StiReport1.Show()
        Me.Close()
    End Sub
End Class
