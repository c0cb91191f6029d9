' Builds the sales-detail report. It loads an empty DataSet from an XSD file, fills three of its
' tables from the database for the selected cash register, and then hands the DataSet to a report
' object for preview or design. Sales in the chosen date range that are not cancelled or invoiced
' go into one table when ticketed and into another when flagged as delivery notes, and the
' register's line items go into a third. The global TIPCON picks the OleDb connection DBACC when
' it is 1 and the SqlClient connection BDEXP otherwise, and both branches run the same queries.
' The form REPVentas supplies the dates and option checkboxes, and MainMenu owns the report
' object.
Partial Module MODREPORTESDATASET

    Public Sub SETreportVENTASDETALLE()
        ' Counts how many of the two sales queries returned rows, so it ends at 0, 1 or 2. Only
        ' the value 0 matters, and it stops the report further down.
        Dim existe As Integer = 0
        ' The DataSet name "DataSource1" is the name the report is registered under later through
        ' da.DataSetName.
        Dim da As New DataSet("DataSource1")
        Dim RR As DataRow
        Dim DR As DataRow


        Try
            ' The schema file creates the empty tables REPVentasDetalle, REPVentasDetalleREM and
            ' REPVentasREG that the loops below fill by name. If the file cannot be read, the user
            ' sees the message and nothing is queried.
            da.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try

        Dim ds As New DataTable
        ' Both bounds are the pickers' displayed text, not Date values. How they compare with
        ' FechaVenta depends on how the database converts that text.
        Dim desdefech As String = REPVentas.DateTimePicker1.Text
        Dim hastafech As String = REPVentas.DateTimePicker2.Text

        If TIPCON = 1 Then

            Dim Cmd1 As New OleDb.OleDbCommand
            Dim oldAdapter As New OleDb.OleDbDataAdapter
            ' OleDb binds "?" placeholders by position and ignores the parameter names. The
            ' AddWithValue calls must therefore stay in placeholder order: upper date, then lower
            ' date, then register.
            Cmd1.CommandText = "SELECT * from c_ventas2 where FechaVenta <= ? AND FechaVenta >= ? AND Caja = ? AND Cancelada = '0' AND Ticket = '1' AND Facturada = '0' order by IDMOV asc"
            Cmd1.Parameters.AddWithValue("@hastafech", hastafech)
            Cmd1.Parameters.AddWithValue("@desdefech", desdefech)
            ' When no register is selected, an empty string is sent instead of Nothing, so the
            ' query matches rows whose Caja is '' rather than receiving a null parameter.
            Cmd1.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))

            Cmd1.Connection = DBACC
            oldAdapter = New OleDb.OleDbDataAdapter(Cmd1)
            oldAdapter.Fill(ds)
        Else
            Dim Cmd1 As New SqlClient.SqlCommand
            Dim oldAdapter As New SqlClient.SqlDataAdapter
            ' The SqlClient branch binds by name, so here the order of the parameters does not
            ' matter, unlike the OleDb branch.
            Cmd1.CommandText = "SELECT * from c_ventas2 where FechaVenta <= @hastafech AND FechaVenta >= @desdefech AND Caja = @caja AND Cancelada = '0' AND Ticket = '1' AND Facturada = '0' order by IDMOV asc"
            Cmd1.Parameters.AddWithValue("@hastafech", hastafech)
            Cmd1.Parameters.AddWithValue("@desdefech", desdefech)
            Cmd1.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))

            Cmd1.Connection = BDEXP
            oldAdapter = New SqlClient.SqlDataAdapter(Cmd1)
            oldAdapter.Fill(ds)
        End If

        ' Adds one to existe when the ticket query found rows. The empty Then branch leaves the
        ' counter unchanged.
        If ds.Rows.Count = 0 Then
        Else
            existe = existe + 1
        End If

        Dim M As DataRow

        ' Each source row is copied column by column as text into a new row of the schema table.
        ' Money columns are reformatted and every other column keeps its ToString form.
        For Each M In ds.Rows
            RR = da.Tables("REPVentasDetalle").NewRow

            RR.Item("IDMOV") = M.Item("IDMOV").ToString
            RR.Item("Caja") = M.Item("Caja").ToString
            RR.Item("ID") = M.Item("ID").ToString
            RR.Item("IDRem") = M.Item("IDRem").ToString
            RR.Item("IDFact") = M.Item("IDFact").ToString
            RR.Item("Cajero") = M.Item("Cajero").ToString
            RR.Item("IDComi") = M.Item("IDComi").ToString
            RR.Item("CorteX") = M.Item("CorteX").ToString
            RR.Item("IDcliente") = M.Item("IDcliente").ToString
            ' The source column Nombre fills NombreCliente, while the source NombreCli further
            ' down fills the separate NombreCli column.
            RR.Item("NombreCliente") = M.Item("Nombre").ToString
            RR.Item("IDsucursal") = M.Item("IDsucursal").ToString
            RR.Item("IDMonedero") = M.Item("IDMonedero").ToString
            RR.Item("Fechaventa") = M.Item("Fechaventa").ToString
            RR.Item("CantArticulos") = M.Item("CantArticulos").ToString
            RR.Item("Gramos") = M.Item("Gramos").ToString
            ' Val reads the leading number with "." as the decimal mark, and empty or DBNull text
            ' gives 0. FormatCurrency then formats the number with the current culture. For
            ' example, "1500.5" becomes 1500.5 and displays as "$1,500.50" under a US-style
            ' culture.
            RR.Item("Descuentos") = FormatCurrency(Val(M.Item("Descuentos").ToString))
            RR.Item("Subtotal") = FormatCurrency(Val(M.Item("Subtotal").ToString))
            RR.Item("Impuesto") = M.Item("Impuesto").ToString
            RR.Item("Neto") = FormatCurrency(Val(M.Item("Neto").ToString))
            RR.Item("FormaPago") = M.Item("FormaPago").ToString
            RR.Item("MonedaPago") = M.Item("MonedaPago").ToString
            RR.Item("Efectivo") = FormatCurrency(Val(M.Item("Efectivo").ToString))
            RR.Item("Tcredito") = FormatCurrency(Val(M.Item("Tcredito").ToString))
            RR.Item("Creditocli") = FormatCurrency(Val(M.Item("Creditocli").ToString))
            RR.Item("Cheque") = FormatCurrency(Val(M.Item("Cheque").ToString))
            RR.Item("Monedero") = FormatCurrency(Val(M.Item("Monedero").ToString))
            RR.Item("Cambio") = FormatCurrency(Val(M.Item("Cambio").ToString))
            RR.Item("MonederoAcu") = M.Item("MonederoAcu").ToString
            RR.Item("MonederoAbo") = M.Item("MonederoAbo").ToString
            RR.Item("PuntosRegalo") = FormatCurrency(Val(M.Item("PuntosRegalo").ToString))
            RR.Item("IDPuntosregalo") = M.Item("IDPuntosregalo").ToString
            RR.Item("NumTarjCredito") = M.Item("NumTarjCredito").ToString
            RR.Item("NumAutoriza") = M.Item("NumAutoriza").ToString
            RR.Item("ComisionCobra") = M.Item("ComisionCobra").ToString
            RR.Item("NumCheque") = M.Item("NumCheque").ToString
            RR.Item("BancoCheque") = M.Item("BancoCheque").ToString
            RR.Item("Pagada") = M.Item("Pagada").ToString
            RR.Item("Cancelada") = M.Item("Cancelada").ToString
            RR.Item("Ticket") = M.Item("Ticket").ToString
            RR.Item("Remision") = M.Item("Remision").ToString
            RR.Item("Facturada") = M.Item("Facturada").ToString
            RR.Item("RemIVA") = M.Item("RemIVA").ToString
            RR.Item("FechaRem") = M.Item("FechaRem").ToString
            RR.Item("FechaFact") = M.Item("FechaFact").ToString
            RR.Item("NombreCli") = M.Item("NombreCli").ToString
            RR.Item("RfcCli") = M.Item("RfcCli").ToString
            RR.Item("DireccionCli") = M.Item("DireccionCli").ToString
            RR.Item("CPCli") = M.Item("CPCli").ToString
            RR.Item("CiudadCli") = M.Item("CiudadCli").ToString
            RR.Item("EstadoCli") = M.Item("EstadoCli").ToString
            RR.Item("PaisCli") = M.Item("PaisCli").ToString
            RR.Item("OCCli") = M.Item("OCCli").ToString
            RR.Item("Garantia") = M.Item("Garantia").ToString
            RR.Item("ventaletra") = M.Item("ventaletra").ToString

            da.Tables("REPVentasDetalle").Rows.Add(RR)
        Next

        ' Clear removes the rows but keeps the columns, so the second Fill of the same table lands
        ' in the same column set.
        ds.Clear()

        If TIPCON = 1 Then

            Dim Cmd1 As New OleDb.OleDbCommand
            Dim oldAdapter As New OleDb.OleDbDataAdapter
            ' Same filter as the ticket query except Remision = '1' replaces Ticket = '1'. A row
            ' with both flags set therefore appears in both report tables.
            Cmd1.CommandText = "SELECT * from c_ventas2 where FechaVenta <= ? AND FechaVenta >= ? AND Caja = ? AND Cancelada = '0' AND Remision = '1' AND Facturada = '0' order by IDMOV asc"
            Cmd1.Parameters.AddWithValue("@hastafech", hastafech)
            Cmd1.Parameters.AddWithValue("@desdefech", desdefech)
            Cmd1.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))

            Cmd1.Connection = DBACC
            oldAdapter = New OleDb.OleDbDataAdapter(Cmd1)
            oldAdapter.Fill(ds)
        Else
            Dim Cmd1 As New SqlClient.SqlCommand
            Dim oldAdapter As New SqlClient.SqlDataAdapter
            Cmd1.CommandText = "SELECT * from c_ventas2 where FechaVenta <= @hastafech AND FechaVenta >= @desdefech AND Caja = @caja AND Cancelada = '0' AND Remision = '1' AND Facturada = '0' order by IDMOV asc"
            Cmd1.Parameters.AddWithValue("@hastafech", hastafech)
            Cmd1.Parameters.AddWithValue("@desdefech", desdefech)
            Cmd1.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))

            Cmd1.Connection = BDEXP
            oldAdapter = New SqlClient.SqlDataAdapter(Cmd1)
            oldAdapter.Fill(ds)
        End If

        ' Second and last increment of existe, this time for the delivery-note query.
        If ds.Rows.Count = 0 Then
        Else
            existe = existe + 1
        End If

        Dim R As DataRow

        For Each R In ds.Rows
            RR = da.Tables("REPVentasDetalleREM").NewRow

            RR.Item("IDMOV") = R.Item("IDMOV").ToString
            RR.Item("Caja") = R.Item("Caja").ToString
            RR.Item("ID") = R.Item("ID").ToString
            RR.Item("IDRem") = R.Item("IDRem").ToString
            RR.Item("IDFact") = R.Item("IDFact").ToString
            RR.Item("Cajero") = R.Item("Cajero").ToString
            RR.Item("IDComi") = R.Item("IDComi").ToString
            RR.Item("CorteX") = R.Item("CorteX").ToString
            RR.Item("IDcliente") = R.Item("IDcliente").ToString
            ' NombreCli is assigned here from Nombre and again further down from NombreCli, so the
            ' later assignment is the one kept.
            RR.Item("NombreCli") = R.Item("Nombre").ToString
            RR.Item("IDsucursal") = R.Item("IDsucursal").ToString
            RR.Item("IDMonedero") = R.Item("IDMonedero").ToString
            RR.Item("Fechaventa") = R.Item("Fechaventa").ToString
            RR.Item("CantArticulos") = R.Item("CantArticulos").ToString
            RR.Item("Gramos") = R.Item("Gramos").ToString
            RR.Item("Descuentos") = FormatCurrency(Val(R.Item("Descuentos").ToString))
            RR.Item("Subtotal") = FormatCurrency(Val(R.Item("Subtotal").ToString))
            RR.Item("Impuesto") = R.Item("Impuesto").ToString
            RR.Item("Neto") = FormatCurrency(Val(R.Item("Neto").ToString))
            RR.Item("FormaPago") = R.Item("FormaPago").ToString
            RR.Item("MonedaPago") = R.Item("MonedaPago").ToString
            RR.Item("Efectivo") = FormatCurrency(Val(R.Item("Efectivo").ToString))
            RR.Item("Tcredito") = FormatCurrency(Val(R.Item("Tcredito").ToString))
            RR.Item("Creditocli") = FormatCurrency(Val(R.Item("Creditocli").ToString))
            RR.Item("Cheque") = FormatCurrency(Val(R.Item("Cheque").ToString))
            RR.Item("Monedero") = FormatCurrency(Val(R.Item("Monedero").ToString))
            RR.Item("Cambio") = FormatCurrency(Val(R.Item("Cambio").ToString))
            RR.Item("MonederoAcu") = R.Item("MonederoAcu").ToString
            RR.Item("MonederoAbo") = R.Item("MonederoAbo").ToString
            RR.Item("PuntosRegalo") = FormatCurrency(Val(R.Item("PuntosRegalo").ToString))
            RR.Item("IDPuntosregalo") = R.Item("IDPuntosregalo").ToString
            RR.Item("NumTarjCredito") = R.Item("NumTarjCredito").ToString
            RR.Item("NumAutoriza") = R.Item("NumAutoriza").ToString
            RR.Item("ComisionCobra") = R.Item("ComisionCobra").ToString
            RR.Item("NumCheque") = R.Item("NumCheque").ToString
            RR.Item("BancoCheque") = R.Item("BancoCheque").ToString
            RR.Item("Pagada") = R.Item("Pagada").ToString
            RR.Item("Cancelada") = R.Item("Cancelada").ToString
            RR.Item("Ticket") = R.Item("Ticket").ToString
            RR.Item("Remision") = R.Item("Remision").ToString
            RR.Item("Facturada") = R.Item("Facturada").ToString
            RR.Item("RemIVA") = R.Item("RemIVA").ToString
            RR.Item("FechaRem") = R.Item("FechaRem").ToString
            RR.Item("FechaFact") = R.Item("FechaFact").ToString
            RR.Item("NombreCli") = R.Item("NombreCli").ToString
            RR.Item("RfcCli") = R.Item("RfcCli").ToString
            RR.Item("DireccionCli") = R.Item("DireccionCli").ToString
            RR.Item("CPCli") = R.Item("CPCli").ToString
            RR.Item("CiudadCli") = R.Item("CiudadCli").ToString
            RR.Item("EstadoCli") = R.Item("EstadoCli").ToString
            RR.Item("PaisCli") = R.Item("PaisCli").ToString
            RR.Item("OCCli") = R.Item("OCCli").ToString
            RR.Item("Garantia") = R.Item("Garantia").ToString
            RR.Item("ventaletra") = R.Item("ventaletra").ToString

            da.Tables("REPVentasDetalleREM").Rows.Add(RR)
        Next

        ' The check runs only after both sales queries, so the report is dropped only when both
        ' came back empty. Rows already added to da are abandoned with it.
        If existe = 0 Then

            MsgBox("No existen Registros en la seleccion de fechas que se realizo.", MsgBoxStyle.Information)

            Return

        End If

        ' Empties the reused table again before the line-item query fills it with a different
        ' column set.
        ds.Clear()

        If TIPCON = 1 Then

            Dim Cmd1 As New OleDb.OleDbCommand
            Dim oldAdapter As New OleDb.OleDbDataAdapter
            ' Line items are filtered only by register, with no date range, so every line item of
            ' that register is loaded regardless of the dates chosen.
            Cmd1.CommandText = "SELECT * from c_ventasREGREPORTE where Caja = ?"
            Cmd1.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))

            Cmd1.Connection = DBACC
            oldAdapter = New OleDb.OleDbDataAdapter(Cmd1)
            oldAdapter.Fill(ds)
        Else
            Dim Cmd1 As New SqlClient.SqlCommand
            Dim oldAdapter As New SqlClient.SqlDataAdapter
            Cmd1.CommandText = "SELECT * from c_ventasREGREPORTE where Caja = @caja"
            Cmd1.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))

            Cmd1.Connection = BDEXP
            oldAdapter = New SqlClient.SqlDataAdapter(Cmd1)
            oldAdapter.Fill(ds)
        End If

        Dim RRR As DataRow

        ' Copies each line item into REPVentasREG. Price, subtotal, discount, subdiscount and net
        ' are formatted as currency, and the remaining columns stay as text.
        For Each RRR In ds.Rows
            DR = da.Tables("REPVentasREG").NewRow

            DR.Item("Caja") = RRR.Item("Caja").ToString
            DR.Item("ID") = RRR.Item("ID").ToString
            DR.Item("IDRem") = RRR.Item("IDRem").ToString
            DR.Item("IDFact") = RRR.Item("IDFact").ToString
            DR.Item("CorteX") = RRR.Item("CorteX").ToString
            DR.Item("codigoart") = RRR.Item("codigoart").ToString
            DR.Item("Tipo") = RRR.Item("Tipo").ToString
            DR.Item("cantidad") = RRR.Item("cantidad").ToString
            DR.Item("precio") = FormatCurrency(Val(RRR.Item("precio").ToString))
            DR.Item("subtotal") = FormatCurrency(Val(RRR.Item("subtotal").ToString))
            DR.Item("descuento") = FormatCurrency(Val(RRR.Item("descuento").ToString))
            DR.Item("subdescuento") = FormatCurrency(Val(RRR.Item("subdescuento").ToString))
            DR.Item("iva") = RRR.Item("iva").ToString
            DR.Item("neto") = FormatCurrency(Val(RRR.Item("neto").ToString))
            DR.Item("descliente") = RRR.Item("descliente").ToString
            DR.Item("desglobal") = RRR.Item("desglobal").ToString
            DR.Item("cancelada") = RRR.Item("cancelada").ToString
            DR.Item("descripcion") = RRR.Item("descripcion").ToString

            da.Tables("REPVentasREG").Rows.Add(DR)
        Next

        ' The layout file is resolved relative to the executable's folder, like the XSD above.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REPVentasDetalle.mrt")
        ' Registers the filled DataSet under "DataSource1", the name the layout's data sources
        ' must use to find these tables.
        MainMenu.StiReport2.RegData(da.DataSetName, da)

        If REPVentas.CheckBox1.Checked = True Then
            ' With CheckBox1 checked, the DataSet's schema is imported into the report dictionary
            ' before it is synchronized with the registered data.
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(da)
        End If

        MainMenu.StiReport2.Dictionary.Synchronize()

        If REPVentas.CheckBox2.Checked = True Then
            ' Design mode opens the designer, so the printer and the date and register variables
            ' below are not set in this path.
            MainMenu.StiReport2.Design()
        Else
            ' The report's printer is changed only when impfact is non-empty; otherwise the report
            ' keeps its existing printer setting.
            If impfact = "" Then
            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            ' The variables Fechaini, Fechafin and Caja are assigned after Compile, on the
            ' compiled report that Show then displays.
            MainMenu.StiReport2.Compile()
            MainMenu.StiReport2.Item("Fechaini") = REPVentas.DateTimePicker1.Text
            MainMenu.StiReport2.Item("Fechafin") = REPVentas.DateTimePicker2.Text
            ' Unlike the query parameters, this passes CajaReportesSelected without the
            ' empty-string substitute.
            MainMenu.StiReport2.Item("Caja") = CajaReportesSelected
            MainMenu.StiReport2.Show()
        End If

    End Sub

End Module
