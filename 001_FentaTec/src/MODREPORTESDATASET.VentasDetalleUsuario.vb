' Builds a detailed sales report for one register and one cashier over a date range, then opens it
' in a report preview or designer. It fills three tables of an in-memory dataset whose layout
' comes from an XSD beside the executable: ticket sales, remission sales and line items for the
' register. Each query runs over either OLE DB or SQL Server, chosen by TIPCON, against the
' connection in DBACC or BDEXP. Rows are copied field by field, and money columns are turned into
' currency text. The report is shown only when at least one of the first two queries returns rows;
' otherwise the user gets a message and nothing is displayed.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODREPORTESDATASET
    ''' <summary>
    ''' Reads its inputs from the REPVentas form and the module-level CajaReportesSelected, so the
    ''' form must already be filled in. It returns nothing and reports problems only through message
    ''' boxes.
    ''' </summary>
    Public Sub SETreportVENTASDETALLEUSUARIO()
        ' The dataset name DataSource1 is also the name under which the data is registered with
        ' the report further down, so the template's data source must use that name.
        Dim customerOrdersDataSet As New System.Data.DataSet("DataSource1")
        Try
            ' The schema defines REPVentasDetalle, REPVentasDetalleREM and REPVentasREG and their
            ' columns. Every copy below looks columns up by name, so a column missing from the XSD
            ' throws at its assignment.
            customerOrdersDataSet.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As System.Exception
            ' A missing or unreadable XSD stops the whole report here, before any database work.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' One scratch table is reused for all three queries. It is cleared between them so each
        ' copy loop sees only its own query's rows.
        Dim dtYourDataTable As New DataTable()
        ' Counts how many of the two sales queries returned at least one row. It ends at 0, 1 or
        ' 2, and only 0 blocks the report.
        Dim mensajevacio As Integer
        mensajevacio = 0
        Dim CajeroSelect As String
        Dim de As String
        Dim a As String
        CajeroSelect = REPVentas.ComboBox1.Text
        ' Both dates are the pickers' displayed text and are sent as string parameters, so the
        ' database handles how they compare with FechaVenta.
        de = REPVentas.DateTimePicker1.Text
        a = REPVentas.DateTimePicker2.Text
        ' TIPCON = 1 selects OLE DB on DBACC; any other value uses SQL Server on BDEXP. The same
        ' split repeats for all three queries.
        If TIPCON = 1 Then
            Dim CustomerCommand As New System.Data.OleDb.OleDbCommand
            Dim CustomerDataAdapter As New System.Data.OleDb.OleDbDataAdapter
            ' Both date bounds are inclusive, and the upper bound comes first in the text. Only
            ' tickets that are neither cancelled nor invoiced are returned, in movement order.
            CustomerCommand.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= ? AND FechaVenta >= ? AND Caja = ? AND Cajero = ? AND Cancelada = '0' AND Ticket = '1' AND Facturada = '0' order by IDMOV asc"
            ' OLE DB binds ? placeholders by position and ignores the names given here. These four
            ' Adds must therefore stay in the order a, de, caja, cajero to match the SQL text.
            CustomerCommand.Parameters.AddWithValue("@a", a)
            CustomerCommand.Parameters.AddWithValue("@de", de)
            ' If CajaReportesSelected is Nothing, an empty string is sent instead, so only rows
            ' whose Caja equals an empty string can match.
            CustomerCommand.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))
            CustomerCommand.Parameters.AddWithValue("@cajero", CajeroSelect)
            CustomerCommand.Connection = DBACC
            CustomerDataAdapter = New System.Data.OleDb.OleDbDataAdapter(CustomerCommand)
            CustomerDataAdapter.Fill(dtYourDataTable)
        Else
            Dim CustomerCommandSQLSERVER As New System.Data.SqlClient.SqlCommand
            Dim CustomerDataAdapterSQLSERVER As New System.Data.SqlClient.SqlDataAdapter
            ' Uses the same filter as the OLE DB branch, but SQL Server matches parameters by
            ' name, so their Add order does not matter here.
            CustomerCommandSQLSERVER.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= @a AND FechaVenta >= @de AND Caja = @caja AND Cajero = @cajero AND Cancelada = '0' AND Ticket = '1' AND Facturada = '0' order by IDMOV asc"
            CustomerCommandSQLSERVER.Parameters.AddWithValue("@a", a)
            CustomerCommandSQLSERVER.Parameters.AddWithValue("@de", de)
            CustomerCommandSQLSERVER.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))
            CustomerCommandSQLSERVER.Parameters.AddWithValue("@cajero", CajeroSelect)
            CustomerCommandSQLSERVER.Connection = BDEXP
            CustomerDataAdapterSQLSERVER = New System.Data.SqlClient.SqlDataAdapter(CustomerCommandSQLSERVER)
            CustomerDataAdapterSQLSERVER.Fill(dtYourDataTable)
        End If
        ' The empty branch is intentional: only a non-empty result increments the counter.
        If dtYourDataTable.Rows.Count = 0 Then
        Else
            mensajevacio = mensajevacio + 1
        End If

        ' Every source column is copied as text, so a NULL value becomes an empty string through
        ' ToString.
        For Each currentRowCat As DataRow In dtYourDataTable.Rows
            Dim nr As System.Data.DataRow = customerOrdersDataSet.Tables("REPVentasDetalle").NewRow
            nr("IDMOV") = currentRowCat("IDMOV").ToString()
            nr("Caja") = currentRowCat("Caja").ToString()
            nr("ID") = currentRowCat("ID").ToString()
            nr("IDRem") = currentRowCat("IDRem").ToString()
            nr("IDFact") = currentRowCat("IDFact").ToString()
            nr("Cajero") = currentRowCat("Cajero").ToString()
            nr("IDComi") = currentRowCat("IDComi").ToString()
            nr("CorteX") = currentRowCat("CorteX").ToString()
            nr("IDcliente") = currentRowCat("IDcliente").ToString()
            nr("IDsucursal") = currentRowCat("IDsucursal").ToString()
            nr("IDMonedero") = currentRowCat("IDMonedero").ToString()
            nr("Fechaventa") = currentRowCat("Fechaventa").ToString()
            nr("CantArticulos") = currentRowCat("CantArticulos").ToString()
            nr("Gramos") = currentRowCat("Gramos").ToString()
            ' Money columns go through Val and then FormatCurrency. Val reads the leading number
            ' with a dot as the decimal separator and returns 0 for empty text, so a NULL amount
            ' shows as zero currency. FormatCurrency then applies the current culture; for
            ' example, 12.5 becomes $12.50 under a culture whose symbol is $.
            nr("Descuentos") = FormatCurrency(Val(currentRowCat("Descuentos").ToString()))
            nr("Subtotal") = FormatCurrency(Val(currentRowCat("Subtotal").ToString()))
            ' Impuesto, like MonederoAcu and MonederoAbo below, is copied as plain text without
            ' currency formatting.
            nr("Impuesto") = currentRowCat("Impuesto").ToString()
            nr("Neto") = FormatCurrency(Val(currentRowCat("Neto").ToString()))
            nr("FormaPago") = currentRowCat("FormaPago").ToString()
            nr("MonedaPago") = currentRowCat("MonedaPago").ToString()
            nr("Efectivo") = FormatCurrency(Val(currentRowCat("Efectivo").ToString()))
            nr("Tcredito") = FormatCurrency(Val(currentRowCat("Tcredito").ToString()))
            nr("Creditocli") = FormatCurrency(Val(currentRowCat("Creditocli").ToString()))
            nr("Cheque") = FormatCurrency(Val(currentRowCat("Cheque").ToString()))
            nr("Monedero") = FormatCurrency(Val(currentRowCat("Monedero").ToString()))
            nr("Cambio") = FormatCurrency(Val(currentRowCat("Cambio").ToString()))
            nr("MonederoAcu") = currentRowCat("MonederoAcu").ToString()
            nr("MonederoAbo") = currentRowCat("MonederoAbo").ToString()
            nr("PuntosRegalo") = FormatCurrency(Val(currentRowCat("PuntosRegalo").ToString()))
            nr("IDPuntosregalo") = currentRowCat("IDPuntosregalo").ToString()
            nr("NumTarjCredito") = currentRowCat("NumTarjCredito").ToString()
            nr("NumAutoriza") = currentRowCat("NumAutoriza").ToString()
            nr("ComisionCobra") = currentRowCat("ComisionCobra").ToString()
            nr("NumCheque") = currentRowCat("NumCheque").ToString()
            nr("BancoCheque") = currentRowCat("BancoCheque").ToString()
            nr("Pagada") = currentRowCat("Pagada").ToString()
            nr("Cancelada") = currentRowCat("Cancelada").ToString()
            nr("Ticket") = currentRowCat("Ticket").ToString()
            nr("Remision") = currentRowCat("Remision").ToString()
            nr("Facturada") = currentRowCat("Facturada").ToString()
            nr("RemIVA") = currentRowCat("RemIVA").ToString()
            nr("FechaRem") = currentRowCat("FechaRem").ToString()
            nr("FechaFact") = currentRowCat("FechaFact").ToString()
            nr("NombreCli") = currentRowCat("NombreCli").ToString()
            nr("RfcCli") = currentRowCat("RfcCli").ToString()
            nr("DireccionCli") = currentRowCat("DireccionCli").ToString()
            nr("CPCli") = currentRowCat("CPCli").ToString()
            nr("CiudadCli") = currentRowCat("CiudadCli").ToString()
            nr("EstadoCli") = currentRowCat("EstadoCli").ToString()
            nr("PaisCli") = currentRowCat("PaisCli").ToString()
            nr("OCCli") = currentRowCat("OCCli").ToString()
            nr("Garantia") = currentRowCat("Garantia").ToString()
            nr("ventaletra") = currentRowCat("ventaletra").ToString()
            ' Rows go into the schema-defined table, not the scratch table, because the dataset is
            ' what the report reads.
            customerOrdersDataSet.Tables("REPVentasDetalle").Rows.Add(nr)
        Next
        ' Without this Clear, the next Fill would append to the ticket rows, and the remission
        ' loop would copy those rows into REPVentasDetalleREM too.
        dtYourDataTable.Clear()
        '-----------fin de reporte 1
        'reporte #2
        If TIPCON = 1 Then
            Dim CustomerCommand As New System.Data.OleDb.OleDbCommand
            Dim CustomerDataAdapter As New System.Data.OleDb.OleDbDataAdapter
            ' Applies the same date, register and cashier filter as the first query but selects
            ' remissions instead of tickets. Cancelada = '0' is a literal between the
            ' placeholders, so positional binding is still a, de, caja, cajero.
            CustomerCommand.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= ? AND FechaVenta >= ? AND Caja = ? AND Cancelada = '0' AND Cajero = ? AND Remision = '1' AND Facturada = '0' order by IDMOV asc"
            CustomerCommand.Parameters.AddWithValue("@a", a)
            CustomerCommand.Parameters.AddWithValue("@de", de)
            CustomerCommand.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))
            CustomerCommand.Parameters.AddWithValue("@cajero", CajeroSelect)
            CustomerCommand.Connection = DBACC
            CustomerDataAdapter = New System.Data.OleDb.OleDbDataAdapter(CustomerCommand)
            CustomerDataAdapter.Fill(dtYourDataTable)
        Else
            Dim CustomerCommandSQLSERVER As New System.Data.SqlClient.SqlCommand
            Dim CustomerDataAdapterSQLSERVER As New System.Data.SqlClient.SqlDataAdapter
            CustomerCommandSQLSERVER.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= @a AND FechaVenta >= @de AND Caja = @caja AND Cancelada = '0' AND Cajero = @cajero AND Remision = '1' AND Facturada = '0' order by IDMOV asc"
            CustomerCommandSQLSERVER.Parameters.AddWithValue("@a", a)
            CustomerCommandSQLSERVER.Parameters.AddWithValue("@de", de)
            CustomerCommandSQLSERVER.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))
            CustomerCommandSQLSERVER.Parameters.AddWithValue("@cajero", CajeroSelect)
            CustomerCommandSQLSERVER.Connection = BDEXP
            CustomerDataAdapterSQLSERVER = New System.Data.SqlClient.SqlDataAdapter(CustomerCommandSQLSERVER)
            CustomerDataAdapterSQLSERVER.Fill(dtYourDataTable)
        End If
        If dtYourDataTable.Rows.Count = 0 Then
        Else
            mensajevacio = mensajevacio + 1
        End If
        ' Performs the same field-by-field copy and currency formatting as the ticket loop, into
        ' the remission table.
        For Each currentRowCat As DataRow In dtYourDataTable.Rows
            Dim nr As System.Data.DataRow = customerOrdersDataSet.Tables("REPVentasDetalleREM").NewRow
            nr("IDMOV") = currentRowCat("IDMOV").ToString()
            nr("Caja") = currentRowCat("Caja").ToString()
            nr("ID") = currentRowCat("ID").ToString()
            nr("IDRem") = currentRowCat("IDRem").ToString()
            nr("IDFact") = currentRowCat("IDFact").ToString()
            nr("Cajero") = currentRowCat("Cajero").ToString()
            nr("IDComi") = currentRowCat("IDComi").ToString()
            nr("CorteX") = currentRowCat("CorteX").ToString()
            nr("IDcliente") = currentRowCat("IDcliente").ToString()
            nr("IDsucursal") = currentRowCat("IDsucursal").ToString()
            nr("IDMonedero") = currentRowCat("IDMonedero").ToString()
            nr("Fechaventa") = currentRowCat("Fechaventa").ToString()
            nr("CantArticulos") = currentRowCat("CantArticulos").ToString()
            nr("Gramos") = currentRowCat("Gramos").ToString()
            nr("Descuentos") = FormatCurrency(Val(currentRowCat("Descuentos").ToString()))
            nr("Subtotal") = FormatCurrency(Val(currentRowCat("Subtotal").ToString()))
            nr("Impuesto") = currentRowCat("Impuesto").ToString()
            nr("Neto") = FormatCurrency(Val(currentRowCat("Neto").ToString()))
            nr("FormaPago") = currentRowCat("FormaPago").ToString()
            nr("MonedaPago") = currentRowCat("MonedaPago").ToString()
            nr("Efectivo") = FormatCurrency(Val(currentRowCat("Efectivo").ToString()))
            nr("Tcredito") = FormatCurrency(Val(currentRowCat("Tcredito").ToString()))
            nr("Creditocli") = FormatCurrency(Val(currentRowCat("Creditocli").ToString()))
            nr("Cheque") = FormatCurrency(Val(currentRowCat("Cheque").ToString()))
            nr("Monedero") = FormatCurrency(Val(currentRowCat("Monedero").ToString()))
            nr("Cambio") = FormatCurrency(Val(currentRowCat("Cambio").ToString()))
            nr("MonederoAcu") = currentRowCat("MonederoAcu").ToString()
            nr("MonederoAbo") = currentRowCat("MonederoAbo").ToString()
            nr("PuntosRegalo") = FormatCurrency(Val(currentRowCat("PuntosRegalo").ToString()))
            nr("IDPuntosregalo") = currentRowCat("IDPuntosregalo").ToString()
            nr("NumTarjCredito") = currentRowCat("NumTarjCredito").ToString()
            nr("NumAutoriza") = currentRowCat("NumAutoriza").ToString()
            nr("ComisionCobra") = currentRowCat("ComisionCobra").ToString()
            nr("NumCheque") = currentRowCat("NumCheque").ToString()
            nr("BancoCheque") = currentRowCat("BancoCheque").ToString()
            nr("Pagada") = currentRowCat("Pagada").ToString()
            nr("Cancelada") = currentRowCat("Cancelada").ToString()
            nr("Ticket") = currentRowCat("Ticket").ToString()
            nr("Remision") = currentRowCat("Remision").ToString()
            nr("Facturada") = currentRowCat("Facturada").ToString()
            nr("RemIVA") = currentRowCat("RemIVA").ToString()
            nr("FechaRem") = currentRowCat("FechaRem").ToString()
            nr("FechaFact") = currentRowCat("FechaFact").ToString()
            nr("NombreCli") = currentRowCat("NombreCli").ToString()
            nr("RfcCli") = currentRowCat("RfcCli").ToString()
            nr("DireccionCli") = currentRowCat("DireccionCli").ToString()
            nr("CPCli") = currentRowCat("CPCli").ToString()
            nr("CiudadCli") = currentRowCat("CiudadCli").ToString()
            nr("EstadoCli") = currentRowCat("EstadoCli").ToString()
            nr("PaisCli") = currentRowCat("PaisCli").ToString()
            nr("OCCli") = currentRowCat("OCCli").ToString()
            nr("Garantia") = currentRowCat("Garantia").ToString()
            nr("ventaletra") = currentRowCat("ventaletra").ToString()
            customerOrdersDataSet.Tables("REPVentasDetalleREM").Rows.Add(nr)
        Next
        'fin de reporte 2
        If mensajevacio = 0 Then
            ' Reached only when both sales queries returned no rows, so the line-item query and
            ' the report never run.
            MsgBox("No existen Registros en la seleccion de fechas que se realizo.", MsgBoxStyle.Information)
            Exit Sub
        End If
        'REPVENTAS Y REMISIONES

        'reporte #3
        dtYourDataTable.Clear()
        If TIPCON = 1 Then
            Dim CustomerCommand As New System.Data.OleDb.OleDbCommand
            Dim CustomerDataAdapter As New System.Data.OleDb.OleDbDataAdapter
            ' Line items are filtered only by register, with no date or cashier restriction, so
            ' every row of c_ventasREGREPORTE for that register reaches REPVentasREG.
            CustomerCommand.CommandText = "SELECT * from c_ventasREGREPORTE where Caja = ?"
            CustomerCommand.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))
            CustomerCommand.Connection = DBACC
            CustomerDataAdapter = New System.Data.OleDb.OleDbDataAdapter(CustomerCommand)
            CustomerDataAdapter.Fill(dtYourDataTable)
        Else
            Dim CustomerCommandSQLSERVER As New System.Data.SqlClient.SqlCommand
            Dim CustomerDataAdapterSQLSERVER As New System.Data.SqlClient.SqlDataAdapter
            CustomerCommandSQLSERVER.CommandText = "SELECT * from c_ventasREGREPORTE where Caja = @caja"
            CustomerCommandSQLSERVER.Parameters.AddWithValue("@caja", If(CajaReportesSelected, ""))
            CustomerCommandSQLSERVER.Connection = BDEXP
            CustomerDataAdapterSQLSERVER = New System.Data.SqlClient.SqlDataAdapter(CustomerCommandSQLSERVER)
            CustomerDataAdapterSQLSERVER.Fill(dtYourDataTable)
        End If
        ' The scratch table still carries the sales columns from the earlier fills, since Clear
        ' removed only rows. This loop reads just the line-item columns by name.
        For Each currentRowCat As DataRow In dtYourDataTable.Rows
            Dim newRow As System.Data.DataRow = customerOrdersDataSet.Tables("REPVentasREG").NewRow
            newRow("Caja") = currentRowCat("Caja").ToString()
            newRow("ID") = currentRowCat("ID").ToString()
            newRow("IDRem") = currentRowCat("IDRem").ToString()
            newRow("IDFact") = currentRowCat("IDFact").ToString()
            newRow("CorteX") = currentRowCat("CorteX").ToString()
            newRow("codigoart") = currentRowCat("codigoart").ToString()
            newRow("Tipo") = currentRowCat("Tipo").ToString()
            newRow("cantidad") = currentRowCat("cantidad").ToString()
            ' Price and amount fields become currency text as above, while cantidad, iva,
            ' descliente and desglobal stay as plain text.
            newRow("precio") = FormatCurrency(Val(currentRowCat("precio").ToString()))
            newRow("subtotal") = FormatCurrency(Val(currentRowCat("subtotal").ToString()))
            newRow("descuento") = FormatCurrency(Val(currentRowCat("descuento").ToString()))
            newRow("subdescuento") = FormatCurrency(Val(currentRowCat("subdescuento").ToString()))
            newRow("iva") = currentRowCat("iva").ToString()
            newRow("neto") = FormatCurrency(Val(currentRowCat("neto").ToString()))
            newRow("descliente") = currentRowCat("descliente").ToString()
            newRow("desglobal") = currentRowCat("desglobal").ToString()
            newRow("cancelada") = currentRowCat("cancelada").ToString()
            newRow("descripcion") = currentRowCat("descripcion").ToString()
            customerOrdersDataSet.Tables("REPVentasREG").Rows.Add(newRow)
        Next

        'iniciando report 1 - 2
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REPVentasDetalle.mrt")
        ' Registers the dataset under its name DataSource1, which is how the template reaches the
        ' three filled tables.
        MainMenu.StiReport2.RegData(customerOrdersDataSet.DataSetName, customerOrdersDataSet)
        If REPVentas.CheckBox1.Checked = True Then
            ' When CheckBox1 is ticked, the dataset's table and column layout is also imported
            ' into the report dictionary before synchronizing.
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(customerOrdersDataSet)
        End If
        ' Synchronize aligns the report dictionary with the registered data so the template sees
        ' the dataset's current columns.
        MainMenu.StiReport2.Dictionary.Synchronize()
        If REPVentas.CheckBox2.Checked = True Then
            ' With CheckBox2 ticked, the report opens in the designer and is not compiled, given
            ' variables or previewed.
            MainMenu.StiReport2.Design()
        Else
            ' An empty impfact leaves the report's own printer setting in place.
            If impfact = "" Then
            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            ' The three variables below are assigned after Compile, on the compiled report
            ' instance.
            MainMenu.StiReport2.Compile()
            MainMenu.StiReport2("Fechaini") = REPVentas.DateTimePicker1.Text
            MainMenu.StiReport2("Fechafin") = REPVentas.DateTimePicker2.Text
            ' Caja receives CajaReportesSelected unchanged, so a Nothing value reaches the report
            ' as is, while the queries substituted an empty string.
            MainMenu.StiReport2("Caja") = CajaReportesSelected
            ' Show displays the rendered report with the data and variables set above.
            MainMenu.StiReport2.Show()
        End If
        'fin report
    End Sub


End Module
