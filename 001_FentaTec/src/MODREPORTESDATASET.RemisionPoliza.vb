' Builds and displays two Stimulsoft reports from database rows: a remission (Remision.mrt) and a
' poliza with its linked c_OCREG lines (Poliza.mrt). Each routine loads the table layout from
' DATAREPORTS.xsd into an empty DataSet. It then queries either the OleDb connection DBACC or the
' SQL Server connection BDEXP, depending on TIPCON, and copies each result row into the matching
' schema table as text, with money columns formatted as currency. Finally it loads a template into
' the shared MainMenu.StiReport2, registers the DataSet and shows it. Both routines depend on
' module-level values set elsewhere: idrem, SERIAL, numpoli, numOCpoli, impfact and the t-prefixed
' company fields.
Imports System.Drawing.Printing
Imports System.Printing
Imports System.Windows.Forms
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Collections.Generic
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Module MODREPORTESDATASET
    ''' <summary>
    ''' Fills REPVentasDetalle from t_ventasDetalle and REPVentasREM from c_ventasrem, both filtered
    ''' by the remission id idrem and the register SERIAL. It then shows Remision.mrt with the
    ''' company header passed as report variables.
    ''' </summary>
    Sub SETPRINTREM()
        Dim numaux As Integer = 0
        ' The DataSet name is reused as the RegData name below, which is how the template's data
        ' source finds these tables.
        Dim mydocs As New DataSet("DataSource1")
        Try
            ' Reading the schema creates the empty REPVentasDetalle and REPVentasREM tables with
            ' their columns. Without it, Tables("...") returns Nothing and NewRow fails, so a
            ' missing or invalid file shows its message and aborts before any query runs.
            mydocs.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim tymp As New DataTable
        ' TIPCON = 1 takes the OleDb path with positional ? placeholders; any other value uses
        ' SqlClient with named parameters. For OleDb the parameter names are ignored and only
        ' their order counts, so IDRem must be added before Caja.
        If TIPCON = 1 Then
            Dim cmdventas As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim daventas As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            cmdventas.CommandText = "SELECT * from t_ventasDetalle where IDRem = ? AND Caja = ?"
            ' If(idrem, "") sends an empty string instead of Nothing when idrem is unset.
            cmdventas.Parameters.AddWithValue("@IDRem", If(idrem, ""))
            cmdventas.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmdventas.Connection = DBACC
            daventas = New OleDb.OleDbDataAdapter(cmdventas)
            ' The adapter opens and closes DBACC itself if it is closed, and leaves it open if it
            ' was already open.
            daventas.Fill(tymp)
        Else
            Dim cmdventas As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Dim daventas As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            cmdventas.CommandText = "SELECT * from t_ventasDetalle where IDRem = @IDRem AND Caja = @Caja"
            cmdventas.Parameters.AddWithValue("@IDRem", If(idrem, ""))
            cmdventas.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmdventas.Connection = BDEXP
            daventas = New SqlClient.SqlDataAdapter(cmdventas)
            daventas.Fill(tymp)
        End If

        If tymp.Rows.Count = 0 Then
        Else
            numaux = numaux + 1
        End If

        ' Every column is copied by name as text. A column missing from either the query result or
        ' the schema table raises an exception that this routine does not catch.
        For Each drventas As DataRow In tymp.Rows
            Dim drDetalles As DataRow
            drDetalles = mydocs.Tables("REPVentasDetalle").NewRow()
            drDetalles("IDMOV") = drventas("IDMOV").ToString
            drDetalles("Caja") = drventas("Caja").ToString
            drDetalles("ID") = drventas("ID").ToString
            drDetalles("IDRem") = drventas("IDRem").ToString
            drDetalles("IDFact") = drventas("IDFact").ToString
            drDetalles("Cajero") = drventas("Cajero").ToString
            drDetalles("IDComi") = drventas("IDComi").ToString
            drDetalles("CorteX") = drventas("CorteX").ToString
            drDetalles("IDcliente") = drventas("IDcliente").ToString
            drDetalles("IDsucursal") = drventas("IDsucursal").ToString
            drDetalles("IDMonedero") = drventas("IDMonedero").ToString
            drDetalles("Fechaventa") = drventas("Fechaventa").ToString
            drDetalles("CantArticulos") = drventas("CantArticulos").ToString
            drDetalles("Gramos") = drventas("Gramos").ToString
            ' Val reads the leading number using "." as the decimal separator, giving 0 for an
            ' empty string (a DBNull column) or for non-numeric text. FormatCurrency then applies
            ' the current culture's currency format with two decimals. For example, "1234.5"
            ' becomes "$1,234.50" under a dollar culture, while "12,5" parses as 12.
            drDetalles("Descuentos") = FormatCurrency(Val(drventas("Descuentos").ToString))
            drDetalles("Subtotal") = FormatCurrency(Val(drventas("Subtotal").ToString))
            drDetalles("Impuesto") = FormatCurrency(Val(drventas("Impuesto").ToString))
            drDetalles("Neto") = FormatCurrency(Val(drventas("Neto").ToString))
            drDetalles("FormaPago") = drventas("FormaPago").ToString
            drDetalles("MonedaPago") = drventas("MonedaPago").ToString
            drDetalles("Efectivo") = FormatCurrency(Val(drventas("Efectivo").ToString))
            drDetalles("Tcredito") = FormatCurrency(Val(drventas("Tcredito").ToString))
            drDetalles("Creditocli") = FormatCurrency(Val(drventas("Creditocli").ToString))
            drDetalles("Cheque") = FormatCurrency(Val(drventas("Cheque").ToString))
            drDetalles("Monedero") = FormatCurrency(Val(drventas("Monedero").ToString))
            drDetalles("Cambio") = FormatCurrency(Val(drventas("Cambio").ToString))
            drDetalles("MonederoAcu") = drventas("MonederoAcu").ToString
            drDetalles("MonederoAbo") = drventas("MonederoAbo").ToString
            drDetalles("PuntosRegalo") = FormatCurrency(Val(drventas("PuntosRegalo").ToString))
            drDetalles("IDPuntosregalo") = drventas("IDPuntosregalo").ToString
            drDetalles("NumTarjCredito") = drventas("NumTarjCredito").ToString
            drDetalles("NumAutoriza") = drventas("NumAutoriza").ToString
            drDetalles("ComisionCobra") = drventas("ComisionCobra").ToString

            drDetalles("NumCheque") = drventas("NumCheque").ToString
            drDetalles("BancoCheque") = drventas("BancoCheque").ToString
            drDetalles("Pagada") = drventas("Pagada").ToString
            drDetalles("Cancelada") = drventas("Cancelada").ToString
            drDetalles("Ticket") = drventas("Ticket").ToString
            drDetalles("Remision") = drventas("Remision").ToString
            drDetalles("Facturada") = drventas("Facturada").ToString
            drDetalles("RemIVA") = drventas("RemIVA").ToString
            drDetalles("FechaRem") = drventas("FechaRem").ToString
            drDetalles("FechaFact") = drventas("FechaFact").ToString
            drDetalles("NombreCli") = drventas("NombreCli").ToString
            drDetalles("RfcCli") = drventas("RfcCli").ToString
            drDetalles("DireccionCli") = drventas("DireccionCli").ToString
            drDetalles("ColoniaCli") = drventas("ColoniaCli").ToString
            drDetalles("CPCli") = drventas("CPCli").ToString
            drDetalles("CiudadCli") = drventas("CiudadCli").ToString
            drDetalles("EstadoCli") = drventas("EstadoCli").ToString
            drDetalles("PaisCli") = drventas("PaisCli").ToString
            drDetalles("OCCli") = drventas("OCCli").ToString
            drDetalles("Garantia") = drventas("Garantia").ToString
            drDetalles("ventaletra") = drventas("ventaletra").ToString
            drDetalles("NumExtCli") = drventas("NumExtCli").ToString
            drDetalles("NumIntCli") = drventas("NumIntCli").ToString
            drDetalles("ReferenciaCli") = drventas("ReferenciaCli").ToString

            mydocs.Tables("REPVentasDetalle").Rows.Add(drDetalles)
        Next
        ' Clear drops the rows but keeps the columns. The next Fill adds any c_ventasrem columns
        ' not already present, so only the line-item rows are read below; the leftover header
        ' columns stay null for them.
        tymp.Clear()
        If TIPCON = 1 Then
            Dim cmdventas As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim daventas As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            cmdventas.CommandText = "SELECT * from c_ventasrem where IDRem = ? AND Caja = ?"
            cmdventas.Parameters.AddWithValue("@IDRem", If(idrem, ""))
            cmdventas.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmdventas.Connection = DBACC
            daventas = New OleDb.OleDbDataAdapter(cmdventas)
            daventas.Fill(tymp)
        Else
            Dim cmdventas As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Dim daventas As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            cmdventas.CommandText = "SELECT * from c_ventasrem where IDRem = @IDRem AND Caja = @Caja"
            cmdventas.Parameters.AddWithValue("@IDRem", If(idrem, ""))
            cmdventas.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmdventas.Connection = BDEXP
            daventas = New SqlClient.SqlDataAdapter(cmdventas)
            daventas.Fill(tymp)
        End If
        ' Each c_ventasrem row becomes one REPVentasREM line; precio, subtotal, neto and descuento
        ' get the same Val/FormatCurrency treatment as above.
        For Each drTicket As DataRow In tymp.Rows
            Dim drlineasTicket As DataRow
            drlineasTicket = mydocs.Tables("REPVentasREM").NewRow()
            drlineasTicket("Caja") = drTicket("Caja").ToString
            drlineasTicket("IDRem") = drTicket("IDRem").ToString
            drlineasTicket("codigo") = drTicket("codigo").ToString
            drlineasTicket("descripcion") = drTicket("descripcion").ToString
            drlineasTicket("precio") = FormatCurrency(Val(drTicket("precio").ToString))
            drlineasTicket("subtotal") = FormatCurrency(Val(drTicket("subtotal").ToString))
            drlineasTicket("iva") = drTicket("iva").ToString
            drlineasTicket("ID") = drTicket("ID").ToString
            drlineasTicket("neto") = FormatCurrency(Val(drTicket("neto").ToString))
            drlineasTicket("cantidad") = drTicket("cantidad").ToString
            drlineasTicket("IDFact") = drTicket("IDFact").ToString
            drlineasTicket("desglobal") = drTicket("desglobal").ToString
            drlineasTicket("descuento") = FormatCurrency(Val(drTicket("descuento").ToString))
            drlineasTicket("descliente") = drTicket("descliente").ToString
            drlineasTicket("Tipo") = drTicket("Tipo").ToString
            mydocs.Tables("REPVentasREM").Rows.Add(drlineasTicket)
        Next

        ' Loading the template replaces whatever the shared report object held before. Synchronize
        ' then aligns the report dictionary with the DataSet just registered.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Remision.mrt")
        MainMenu.StiReport2.RegData(mydocs.DataSetName, mydocs)
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' An empty impfact leaves the template's or system default printer in place.
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        ' The header variables are assigned after Compile through the report indexer, so they
        ' reach the compiled instance that Show renders.
        MainMenu.StiReport2.Compile()
        MainMenu.StiReport2("enombre") = tnombre
        ' Joins the address parts with comma separators, the first with two spaces, e.g. "Calle 5,
        ' Centro, Ciudad, Estado".
        MainMenu.StiReport2("edireccion") = tdireccion & ",  " & tcolonia & ", " & tciudad & ", " & testado
        MainMenu.StiReport2("etelefono") = ttelefono
        MainMenu.StiReport2("erfc") = trfc
        MainMenu.StiReport2.Show()
    End Sub
    ''' <summary>
    ''' Fills REPVIEWPOLIZA from t_polizas rows whose PolizaNum equals numpoli. It also fills
    ''' REPVIEWOCREG from c_OCREG rows whose ID equals numOCpoli, then shows Poliza.mrt. Unlike the
    ''' remission, it neither compiles the report nor sets header variables.
    ''' </summary>
    Sub SETPRINTPOLIZA()
        Dim numaux As Integer = 0
        Dim mydocs As New DataSet("DataSource1")
        Try
            ' Same schema load as the remission; here it creates REPVIEWPOLIZA and REPVIEWOCREG,
            ' and a failure aborts before querying.
            mydocs.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim tymp As New DataTable
        If TIPCON = 1 Then
            Dim cmdventas As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim daventas As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            cmdventas.CommandText = "SELECT * from t_polizas where PolizaNum = ?"
            ' With a single placeholder, OleDb's positional binding has no ordering concern.
            cmdventas.Parameters.AddWithValue("@PolizaNum", If(numpoli, ""))
            cmdventas.Connection = DBACC
            daventas = New OleDb.OleDbDataAdapter(cmdventas)
            daventas.Fill(tymp)
        Else
            Dim cmdventas As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Dim daventas As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            cmdventas.CommandText = "SELECT * from t_polizas where PolizaNum = @PolizaNum"
            cmdventas.Parameters.AddWithValue("@PolizaNum", If(numpoli, ""))
            cmdventas.Connection = BDEXP
            daventas = New SqlClient.SqlDataAdapter(cmdventas)
            daventas.Fill(tymp)
        End If

        If tymp.Rows.Count = 0 Then
        Else
            numaux = numaux + 1
        End If

        For Each drventas As DataRow In tymp.Rows
            Dim dr As DataRow
            dr = mydocs.Tables("REPVIEWPOLIZA").NewRow()
            dr("IDAUTO") = drventas("IDAUTO").ToString
            dr("PolizaNum") = drventas("PolizaNum").ToString
            dr("IDOC") = drventas("IDOC").ToString
            dr("ChequeNum") = drventas("ChequeNum").ToString
            dr("ChequeBanco") = drventas("ChequeBanco").ToString
            dr("AFavor") = drventas("AFavor").ToString
            dr("TipoMoneda") = drventas("TipoMoneda").ToString
            dr("Fechahecho") = drventas("Fechahecho").ToString
            dr("Fechavence") = drventas("Fechavence").ToString
            ' Monto is the only poliza column converted to currency text; a null or non-numeric
            ' value shows as zero.
            dr("Monto") = FormatCurrency(Val(drventas("Monto").ToString))
            dr("Letra") = drventas("Letra").ToString
            dr("RealizadoPor") = drventas("RealizadoPor").ToString
            dr("Concepto") = drventas("Concepto").ToString
            dr("Observaciones") = drventas("Observaciones").ToString
            dr("cobrado") = drventas("cobrado").ToString
            dr("cancelada") = drventas("cancelada").ToString
            dr("rebotado") = drventas("rebotado").ToString
            mydocs.Tables("REPVIEWPOLIZA").Rows.Add(dr)
        Next
        ' As before, the rows are removed and the columns kept, so the c_OCREG query below fills a
        ' table that still carries t_polizas columns, which stay unused.
        tymp.Clear()

        If TIPCON = 1 Then
            Dim cmdventas As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim daventas As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            cmdventas.CommandText = "SELECT * from c_OCREG where ID = ?"
            ' The c_OCREG lookup uses numOCpoli, not a value read from the poliza rows, so callers
            ' must set both numpoli and numOCpoli to matching records.
            cmdventas.Parameters.AddWithValue("@ID", If(numOCpoli, ""))
            cmdventas.Connection = DBACC
            daventas = New OleDb.OleDbDataAdapter(cmdventas)
            daventas.Fill(tymp)
        Else
            Dim cmdventas As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Dim daventas As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            cmdventas.CommandText = "SELECT * from c_OCREG where ID = @ID"
            cmdventas.Parameters.AddWithValue("@ID", If(numOCpoli, ""))
            cmdventas.Connection = BDEXP
            daventas = New SqlClient.SqlDataAdapter(cmdventas)
            daventas.Fill(tymp)
        End If

        ' Each c_OCREG row becomes one REPVIEWOCREG line, with precio, subtotal, neto and
        ' descuento formatted as currency.
        For Each dr01 As DataRow In tymp.Rows
            Dim dr As DataRow
            dr = mydocs.Tables("REPVIEWOCREG").NewRow()
            dr("Caja") = dr01("Caja").ToString
            dr("ID") = dr01("ID").ToString
            dr("codigo") = dr01("codigo").ToString
            dr("Medida") = dr01("Medida").ToString
            dr("descripcion") = dr01("descripcion").ToString
            dr("precio") = FormatCurrency(Val(dr01("precio").ToString))
            dr("subtotal") = FormatCurrency(Val(dr01("subtotal").ToString))
            dr("iva") = dr01("iva").ToString
            dr("neto") = FormatCurrency(Val(dr01("neto").ToString))
            dr("cantidad") = dr01("cantidad").ToString
            dr("desglobal") = dr01("desglobal").ToString
            dr("descliente") = dr01("descliente").ToString
            dr("descuento") = FormatCurrency(Val(dr01("descuento").ToString))
            mydocs.Tables("REPVIEWOCREG").Rows.Add(dr)
        Next


        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Poliza.mrt")
        MainMenu.StiReport2.RegData(mydocs.DataSetName, mydocs)
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' As with the remission, a non-empty impfact overrides the printer before showing.
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        ' Show renders directly; no company variables are assigned for this template.
        MainMenu.StiReport2.Show()
    End Sub
End Module
