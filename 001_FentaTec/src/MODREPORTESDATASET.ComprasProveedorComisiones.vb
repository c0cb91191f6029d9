' Fills an in-memory DataSet with report data and hands it to the shared report object on MainMenu
' to display. The DataSet's tables come from the DATAREPORTS.xsd schema next to the executable,
' and its rows are copied from query results or from a table the caller supplies. The first
' routine runs three queries. Each query goes either through the OleDb connection DBACC or the SQL
' Server connection BDEXP, picked by whether TIPCON is 1. Its filters come from the REPcompras
' form and the module-level SERIAL. Both routines reuse MainMenu.StiReport2, and each Load
' replaces the report already held there.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Module MODREPORTESDATASET

    ''' <summary>
    ''' Builds the purchase-order detail report for one provider and register within a date range.
    ''' Rows with GYO '1' go to REPOCDetalle, rows with GYO '0' go to REPOCDetalleGASTO, and
    ''' register lines go to REPOCREG.
    ''' </summary>
    Sub SETreportOCPROVDETALLE()
        Dim myDataSet As New Data.DataSet("DataSource1")
        ' xtS counts how many of the two order queries returned rows. For example, if the GYO '1'
        ' query is empty and the GYO '0' query returns 3 rows, xtS ends at 1 and the report still
        ' runs.
        Dim xtS As Integer
        xtS = 0
        Try
            ' If the schema file is missing or unreadable, the message is shown and the routine
            ' stops before any query runs.
            myDataSet.ReadXmlSchema(Application.StartupPath & "\" & "DATAREPORTS.xsd")
        Catch myException As Exception
            MsgBox(myException.Message)
            Exit Sub
        End Try
        Dim dtC As New DataTable
        Dim IDPROV As String = REPcompras.Label6.Text
        ' Both dates are taken as the pickers' displayed text, not as Date values, so the
        ' comparison with FechaCompra depends on how the database converts that string.
        Dim INIC As String = REPcompras.DateTimePicker1.Text
        Dim FINC As String = REPcompras.DateTimePicker2.Text

        If TIPCON = 1 Then

            Dim SS As New OleDbCommand
            Dim SDA As New OleDbDataAdapter
            ' OleDb binds ? placeholders by position and ignores the parameter names. The Add
            ' calls must therefore stay in this order: end date (<=), start date (>=), Caja,
            ' IDProv.
            SS.CommandText = "SELECT * from t_OCDetalle where FechaCompra <= ? AND FechaCompra >= ? AND Caja = ? AND IDProv = ? AND Cancelada = '0' AND GYO = '1' order by IDAUTO asc"
            SS.Parameters.AddWithValue("@FINC", FINC)
            SS.Parameters.AddWithValue("@INIC", INIC)
            SS.Parameters.AddWithValue("@Caja", SERIAL)
            SS.Parameters.AddWithValue("@IDProv", IDPROV)
            SS.Connection = DBACC
            SDA = New OleDbDataAdapter(SS)
            SDA.Fill(dtC)
        Else
            Dim SS As New SqlCommand
            Dim SDA As New SqlDataAdapter
            ' SqlClient binds by name, so here the parameter names must match the @ markers, but
            ' their order does not matter.
            SS.CommandText = "SELECT * from t_OCDetalle where FechaCompra <= @FINC AND FechaCompra >= @INIC AND Caja = @Caja AND IDProv = @IDProv AND Cancelada = '0' AND GYO = '1' order by IDAUTO asc"
            SS.Parameters.AddWithValue("@FINC", FINC)
            SS.Parameters.AddWithValue("@INIC", INIC)
            SS.Parameters.AddWithValue("@Caja", SERIAL)
            SS.Parameters.AddWithValue("@IDProv", IDPROV)
            SS.Connection = BDEXP
            SDA = New SqlDataAdapter(SS)
            SDA.Fill(dtC)
        End If
        If dtC.Rows.Count = 0 Then
        Else
            xtS = xtS + 1
        End If
        Dim drC, dR As DataRow
        ' Every column is copied as a string. A DBNull value becomes an empty string rather than
        ' staying null.
        For Each drC In dtC.Rows
            dR = myDataSet.Tables("REPOCDetalle").NewRow

            dR("IDAUTO") = drC("IDAUTO").ToString
            dR("Caja") = drC("Caja").ToString
            dR("ID") = drC("ID").ToString
            dR("IDProv") = drC("IDProv").ToString
            dR("Usuario") = drC("Usuario").ToString
            dR("IDSucursal") = drC("IDSucursal").ToString
            dR("Referencia") = drC("Referencia").ToString
            dR("Observaciones") = drC("Observaciones").ToString

            dR("FechaCompra") = drC("FechaCompra").ToString
            dR("CantArticulos") = drC("CantArticulos").ToString
            dR("Gramos") = drC("Gramos").ToString
            dR("Descuentos") = drC("Descuentos").ToString
            ' Money columns pass through Val and then FormatCurrency, so they are stored as
            ' formatted text in the current culture. Val always reads a period as the decimal
            ' point and stops at the first character it cannot parse. An empty value gives 0,
            ' which is then shown as a zero amount.
            dR("Subtotal") = FormatCurrency(Val(drC("Subtotal").ToString))
            dR("Impuesto") = FormatCurrency(Val(drC("Impuesto").ToString))
            dR("Neto") = FormatCurrency(Val(drC("Neto").ToString))

            dR("FormaPago") = drC("FormaPago").ToString
            dR("MonedaPago") = drC("MonedaPago").ToString
            dR("Efectivo") = FormatCurrency(Val(drC("Efectivo").ToString))
            dR("Tcredito") = FormatCurrency(Val(drC("Tcredito").ToString))
            dR("Creditoprov") = FormatCurrency(Val(drC("Creditoprov").ToString))
            dR("Cheque") = FormatCurrency(Val(drC("Cheque").ToString))
            dR("NumTarjCredito") = drC("NumTarjCredito").ToString
            dR("NumAutoriza") = drC("NumAutoriza").ToString
            dR("Poliza") = drC("Poliza").ToString
            dR("UsoNcredito") = drC("UsoNcredito").ToString
            dR("NotaCredito") = drC("NotaCredito").ToString
            dR("NCMonto") = FormatCurrency(Val(drC("NCMonto").ToString))
            dR("Mercrecibida") = drC("Mercrecibida").ToString
            dR("Pagada") = drC("Pagada").ToString
            dR("Cancelada") = drC("Cancelada").ToString
            dR("ventaletra") = drC("ventaletra").ToString
            dR("GYO") = drC("GYO").ToString
            myDataSet.Tables("REPOCDetalle").Rows.Add(dR)
        Next
        ' Clear removes the rows but keeps the columns built by the first Fill, so the next Fill
        ' loads into the same table layout.
        dtC.Clear()

        If TIPCON = 1 Then

            Dim SS As New OleDbCommand
            Dim SDA As New OleDbDataAdapter
            ' This query is identical to the first one except that it filters on GYO = '0'. Its
            ' rows go to REPOCDetalleGASTO instead.
            SS.CommandText = "SELECT * from t_OCDetalle where FechaCompra <= ? AND FechaCompra >= ? AND Caja = ? AND IDProv = ?  AND Cancelada = '0' AND GYO = '0' order by IDAUTO asc"
            SS.Parameters.AddWithValue("@FINC", FINC)
            SS.Parameters.AddWithValue("@INIC", INIC)
            SS.Parameters.AddWithValue("@Caja", SERIAL)
            SS.Parameters.AddWithValue("@IDProv", IDPROV)
            SS.Connection = DBACC
            SDA = New OleDbDataAdapter(SS)
            SDA.Fill(dtC)
        Else
            Dim SS As New SqlCommand
            Dim SDA As New SqlDataAdapter
            SS.CommandText = "SELECT * from t_OCDetalle where FechaCompra <= @FINC AND FechaCompra >= @INIC AND Caja = @Caja AND IDProv = @IDProv  AND Cancelada = '0' AND GYO = '0' order by IDAUTO asc"
            SS.Parameters.AddWithValue("@FINC", FINC)
            SS.Parameters.AddWithValue("@INIC", INIC)
            SS.Parameters.AddWithValue("@Caja", SERIAL)
            SS.Parameters.AddWithValue("@IDProv", IDPROV)
            SS.Connection = BDEXP
            SDA = New SqlDataAdapter(SS)
            SDA.Fill(dtC)
        End If
        If dtC.Rows.Count = 0 Then
        Else
            xtS = xtS + 1
        End If
        Dim drC2, dR2 As DataRow
        For Each drC2 In dtC.Rows
            dR2 = myDataSet.Tables("REPOCDetalleGASTO").NewRow

            dR2("IDAUTO") = drC2("IDAUTO").ToString
            dR2("Caja") = drC2("Caja").ToString
            dR2("ID") = drC2("ID").ToString
            dR2("IDProv") = drC2("IDProv").ToString
            dR2("Usuario") = drC2("Usuario").ToString
            dR2("IDSucursal") = drC2("IDSucursal").ToString
            dR2("Referencia") = drC2("Referencia").ToString
            dR2("Observaciones") = drC2("Observaciones").ToString

            dR2("FechaCompra") = drC2("FechaCompra").ToString
            dR2("CantArticulos") = drC2("CantArticulos").ToString
            dR2("Gramos") = drC2("Gramos").ToString
            dR2("Descuentos") = drC2("Descuentos").ToString
            dR2("Subtotal") = FormatCurrency(Val(drC2("Subtotal").ToString))
            dR2("Impuesto") = FormatCurrency(Val(drC2("Impuesto").ToString))
            dR2("Neto") = FormatCurrency(Val(drC2("Neto").ToString))

            dR2("FormaPago") = drC2("FormaPago").ToString
            dR2("MonedaPago") = drC2("MonedaPago").ToString
            dR2("Efectivo") = FormatCurrency(Val(drC2("Efectivo").ToString))
            dR2("Tcredito") = FormatCurrency(Val(drC2("Tcredito").ToString))
            dR2("Creditoprov") = FormatCurrency(Val(drC2("Creditoprov").ToString))
            dR2("Cheque") = FormatCurrency(Val(drC2("Cheque").ToString))
            dR2("NumTarjCredito") = drC2("NumTarjCredito").ToString
            dR2("NumAutoriza") = drC2("NumAutoriza").ToString
            dR2("Poliza") = drC2("Poliza").ToString
            dR2("UsoNcredito") = drC2("UsoNcredito").ToString
            dR2("NotaCredito") = drC2("NotaCredito").ToString
            dR2("NCMonto") = FormatCurrency(Val(drC2("NCMonto").ToString))
            dR2("Mercrecibida") = drC2("Mercrecibida").ToString
            dR2("Pagada") = drC2("Pagada").ToString
            dR2("Cancelada") = drC2("Cancelada").ToString
            dR2("ventaletra") = drC2("ventaletra").ToString
            dR2("GYO") = drC2("GYO").ToString
            myDataSet.Tables("REPOCDetalleGASTO").Rows.Add(dR2)
        Next

        ' The check runs only after both order queries have completed. When neither returned rows,
        ' no register lines are read and no report is loaded.
        If xtS = 0 Then
            MsgBox("No existen Registros en la seleccion de fechas que se realizo.", MsgBoxStyle.Information)
            Exit Sub
        End If


        dtC.Clear()

        If TIPCON = 1 Then
            Dim SS As New OleDbCommand
            Dim SDA As New OleDbDataAdapter
            ' This query is filtered only by Caja, not by dates or provider. REPOCREG therefore
            ' receives every row of c_OCREGREPORTE for this register.
            SS.CommandText = "SELECT * from c_OCREGREPORTE where Caja = ?"
            SS.Parameters.AddWithValue("@Caja", SERIAL)
            SS.Connection = DBACC
            SDA = New OleDbDataAdapter(SS)
            SDA.Fill(dtC)
        Else
            Dim SS As New SqlCommand
            Dim SDA As New SqlDataAdapter
            SS.CommandText = "SELECT * from c_OCREGREPORTE where Caja = @Caja"
            SS.Parameters.AddWithValue("@Caja", SERIAL)
            SS.Connection = BDEXP
            SDA = New SqlDataAdapter(SS)
            SDA.Fill(dtC)
        End If

        ' Price, subtotal, discount, subdiscount and net are formatted as currency. Quantity and
        ' iva are copied as plain text.
        Dim drC3, dR3 As DataRow
        For Each drC3 In dtC.Rows
            dR3 = myDataSet.Tables("REPOCREG").NewRow

            dR3("Caja") = drC3("Caja").ToString
            dR3("ID") = drC3("ID").ToString
            dR3("codigoart") = drC3("codigoart").ToString
            dR3("descripcion") = drC3("descripcion").ToString
            dR3("cantidad") = drC3("cantidad").ToString
            dR3("precio") = FormatCurrency(Val(drC3("precio").ToString))
            dR3("subtotal") = FormatCurrency(Val(drC3("subtotal").ToString))
            dR3("descuento") = FormatCurrency(Val(drC3("descuento").ToString))
            dR3("subdescuento") = FormatCurrency(Val(drC3("subdescuento").ToString))
            dR3("iva") = drC3("iva").ToString
            dR3("neto") = FormatCurrency(Val(drC3("neto").ToString))
            dR3("cancelada") = drC3("cancelada").ToString


            myDataSet.Tables("REPOCREG").Rows.Add(dR3)
        Next

        ' Load discards whatever report StiReport2 held before. RegData then registers the DataSet
        ' under its name, DataSource1.
        MainMenu.StiReport2.Load(Application.StartupPath & "\" & "Reportes\REP\REPComprasDetallePROV.mrt")

        MainMenu.StiReport2.RegData(myDataSet.DataSetName, myDataSet)
        ' Whether the schema is imported into the report dictionary depends on CheckBox1 of
        ' REPVentas. Designer mode below depends on CheckBox2 of REPcompras.
        If REPVentas.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(myDataSet)
        End If
        MainMenu.StiReport2.Dictionary.Synchronize()
        If REPcompras.CheckBox2.Checked = True Then
            ' In designer mode the printer name and report variables are not set.
            MainMenu.StiReport2.Design()
        Else
            ' An empty impfact leaves the report's own printer setting unchanged.
            If impfact = "" Then

            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            ' Compile has to run before the indexer assignments, because the variables Fechaini,
            ' Fechafin, Caja and Proveedor are set on the compiled report.
            MainMenu.StiReport2.Compile()
            MainMenu.StiReport2("Fechaini") = REPcompras.DateTimePicker1.Text
            MainMenu.StiReport2("Fechafin") = REPcompras.DateTimePicker2.Text
            MainMenu.StiReport2("Caja") = SERIAL
            MainMenu.StiReport2("Proveedor") = REPcompras.ComboBox1.Text
            MainMenu.StiReport2.Show()
        End If

    End Sub

    ''' <summary>
    ''' Builds the commissions report from a table the caller supplies and a date range. The dt
    ''' parameter must contain the columns ID, Nombre, Comision and Ventas, and Comision is copied
    ''' into the report column Cantidad. An empty dt is not checked, so the report still shows with
    ''' only the date row.
    ''' </summary>
    Sub SETreportComisionistas(ByVal dt As DataTable, ByVal FechaIni As Date, ByVal fechaFin As Date)

        Dim myDataSet As New Data.DataSet("DataSource1")
        Try
            myDataSet.ReadXmlSchema(Application.StartupPath & "\" & "DATAREPORTS.xsd")
        Catch myException As Exception
            MsgBox(myException.Message)
            Exit Sub
        End Try


        Dim dr, dr2 As DataRow
        For Each dr2 In dt.Rows
            dr = myDataSet.Tables("dt_Comisiones").NewRow
            dr("ID") = dr2("ID").ToString
            dr("Nombre") = dr2("Nombre").ToString
            dr("Cantidad") = dr2("Comision").ToString
            dr("Ventas") = dr2("Ventas").ToString
            myDataSet.Tables("dt_Comisiones").Rows.Add(dr)
        Next

        ' Extras gets exactly one row holding the range. Unlike the first routine, here the dates
        ' are stored as Date values, not text.
        Dim dr3 As DataRow = myDataSet.Tables("Extras").NewRow

        dr3("FechaIni") = FechaIni
        dr3("FechaFin") = fechaFin
        myDataSet.Tables("Extras").Rows.Add(dr3)

        MainMenu.StiReport2.Load(Application.StartupPath & "\" & "Reportes\REP\REPComisiones.mrt")
        MainMenu.StiReport2.RegData(myDataSet.DataSetName, myDataSet)
        ' The schema import toggle here comes from CheckBox1 on REPArticulos.
        If REPArticulos.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(myDataSet)
        End If
        MainMenu.StiReport2.Dictionary.Synchronize()

        ' This routine has no designer branch, so after the optional printer assignment it always
        ' compiles and shows the report.
        If impfact = "" Then

        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        MainMenu.StiReport2.Compile()
        MainMenu.StiReport2.Show()
    End Sub
End Module
