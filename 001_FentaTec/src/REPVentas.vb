''' <summary>
''' Sales reports (MainMenu "Ventas"): pick a report of the list (cargalistareportes) and the date
''' range, register, user or top count it needs, then Generar Reporte or double click.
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
    ''' The register-based reports read CajaReportesSelected; with no register chosen this one is
    ''' used.
    ''' </summary>
    Private Sub generareporte()
        Dim reporte As Integer
        Try
            reporte = ListView1.FocusedItem.Index
        Catch ex As Exception
            MsgBox("Selecciona un reporte de la lista", MsgBoxStyle.Information)
            Exit Sub
        End Try
        If ComboBox3.Text = "" Then ComboBox3.Text = SERIAL
        CajaReportesSelected = ComboBox3.Text
        ' The order is the one cargalistareportes gives the list.
        Select Case reporte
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

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        generareporte()
    End Sub

    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        generareporte()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        CajaReportesSelected = ComboBox3.Text
    End Sub
End Class
