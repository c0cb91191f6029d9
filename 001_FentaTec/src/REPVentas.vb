''' <summary>
''' Sales reports (MainMenu "Ventas"): pick a report of the list (cargalistareportes) and the date
''' range, register, user or top count it needs, then Generar Reporte.
''' </summary>
Public Class REPVentas

    ''' <summary>
    ''' The range opens on the current month, as the other date lists of the menu do.
    ''' </summary>
    Private Sub REPVentas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fechaactual()
        DateTimePicker1.Value = FechaINImes
        DateTimePicker2.Text = FechaFINmes
    End Sub

    ''' <summary>
    ''' The register-based reports read CajaReportesSelected, the register chosen in ComboBox3.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListView1.FocusedItem Is Nothing Then Exit Sub
        CajaReportesSelected = ComboBox3.Text
        ' The order is the one cargalistareportes gives the list.
        Select Case ListView1.FocusedItem.Index
            Case 0
                SETreportVENTASDETALLE()
            Case 1
                SETreportVENTASxDia()
            Case 2
                SETreportVENTASDETALLEFACT()
            Case 3
                SETreportVENTASDETALLEUSUARIO()
            Case 4
                generatoparticulo()
            Case 5
                SETreportVENTASSTOCK()
            Case 6
                SETreportCONIVA2()
            Case 7
                SETreportSINIVA()
            Case 8
                SETreportVENTASGANANCIAS()
        End Select
    End Sub
End Class
