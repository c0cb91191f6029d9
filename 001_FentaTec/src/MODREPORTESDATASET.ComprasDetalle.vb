' Builds the purchase-detail report by loading an XML schema into an in-memory DataSet, filling
' its tables from the database, and handing it to MainMenu.StiReport2 for design or preview.
' TIPCON chooses the path: 1 queries through OleDb on DBACC, any other value through SqlClient on
' BDEXP. Rows of t_OCDetalle inside the date range for the SERIAL Caja, excluding cancelled ones,
' are split by GYO: '1' goes to REPOCDetalle and '0' to REPOCDetalleGASTO. The line rows from
' c_OCREGREPORTE go to REPOCREG. REPcompras must already be loaded, because its pickers and check
' box drive both the queries and the report parameters.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms

Partial Module MODREPORTESDATASET


    ''' <summary>
    ''' CONT counts how many of the two header queries returned rows, from 0 to 2. If it stays 0, a
    ''' message is shown and no report is loaded.
    ''' </summary>
    Sub SETreportOCDETALLE()
        Dim CONT As Integer = 0
        ' The DataSet name "DataSource1" is later passed to RegData as the data source name the
        ' report layout uses.
        Dim RDA As New DataSet("DataSource1")

        Try
            ' The schema creates the REPOCDetalle, REPOCDetalleGASTO and REPOCREG tables used
            ' below. Without it, Tables(name) returns Nothing and NewRow would fail. If the file
            ' is missing or invalid, the error text is shown and the method returns before any
            ' query runs.
            RDA.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try

        Dim Dr As DataRow
        Dim Dt As New DataTable
        Dim findate, iniciodate As String
        ' The dates are the pickers' display text, not DateTime values, so the range comparison
        ' depends on how the database converts that string.
        iniciodate = REPcompras.DateTimePicker1.Text
        findate = REPcompras.DateTimePicker2.Text

        If TIPCON = 1 Then
            Dim ComCompras As New OleDbCommand
            Dim DaCompras As New OleDbDataAdapter
            ' OleDb binds the ? placeholders by position, not by name. The parameters must stay in
            ' this order: end date, then start date, then Caja. Reordering the AddWithValue calls
            ' would swap the bounds.
            ComCompras.CommandText = "SELECT * from t_OCDetalle where FechaCompra <= ? AND FechaCompra >= ? AND Caja = ? AND Cancelada = '0' AND GYO = '1' order by IDAUTO asc"
            ComCompras.Parameters.AddWithValue("@FechaFin", findate)
            ComCompras.Parameters.AddWithValue("@FechaIni", iniciodate)
            ' If(SERIAL, "") substitutes an empty string when SERIAL is Nothing.
            ComCompras.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            ComCompras.Connection = DBACC
            ' Fill opens a closed connection and closes it again afterwards.
            DaCompras = New OleDbDataAdapter(ComCompras)
            DaCompras.Fill(Dt)
        Else
            Dim ComCompras As New SqlCommand
            Dim DaCompras As New SqlDataAdapter
            ComCompras.CommandText = "SELECT * from t_OCDetalle where FechaCompra <= @FechaFin AND FechaCompra >= @FechaIni AND Caja = @Caja AND Cancelada = '0' AND GYO = '1' order by IDAUTO asc"
            ComCompras.Parameters.AddWithValue("@FechaFin", findate)
            ComCompras.Parameters.AddWithValue("@FechaIni", iniciodate)
            ComCompras.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            ComCompras.Connection = BDEXP
            DaCompras = New SqlDataAdapter(ComCompras)
            DaCompras.Fill(Dt)
        End If

        ' The empty Then branch is intentional, so CONT rises only when this query found rows.
        If Dt.Rows.Count = 0 Then
        Else
            CONT = CONT + 1
        End If

        ' Each field is copied as text. Money columns go through Val and then FormatCurrency, so
        ' "1234.5" becomes "$1,234.50" under en-US. A DBNull turns into "", and Val("") gives 0,
        ' which shows as "$0.00". Val reads only the leading digits and uses a period as the
        ' decimal separator.
        For Each Dr In Dt.Rows
            Dim NewRow As DataRow = RDA.Tables("REPOCDetalle").NewRow
            NewRow("IDAUTO") = Dr("IDAUTO").ToString
            NewRow("Caja") = Dr("Caja").ToString
            NewRow("ID") = Dr("ID").ToString
            NewRow("IDProv") = Dr("IDProv").ToString
            NewRow("Usuario") = Dr("Usuario").ToString
            NewRow("IDSucursal") = Dr("IDSucursal").ToString
            NewRow("Referencia") = Dr("Referencia").ToString
            NewRow("Observaciones") = Dr("Observaciones").ToString
            NewRow("FechaCompra") = Dr("FechaCompra").ToString
            NewRow("CantArticulos") = Dr("CantArticulos").ToString
            NewRow("Gramos") = Dr("Gramos").ToString
            NewRow("Descuentos") = Dr("Descuentos").ToString
            NewRow("Subtotal") = FormatCurrency(Val(Dr("Subtotal").ToString))
            NewRow("Impuesto") = FormatCurrency(Val(Dr("Impuesto").ToString))
            NewRow("Neto") = FormatCurrency(Val(Dr("Neto").ToString))
            NewRow("FormaPago") = Dr("FormaPago").ToString
            NewRow("MonedaPago") = Dr("MonedaPago").ToString
            NewRow("Efectivo") = FormatCurrency(Val(Dr("Efectivo").ToString))
            NewRow("Tcredito") = FormatCurrency(Val(Dr("Tcredito").ToString))
            NewRow("Creditoprov") = FormatCurrency(Val(Dr("Creditoprov").ToString))
            NewRow("Cheque") = FormatCurrency(Val(Dr("Cheque").ToString))
            NewRow("NumTarjCredito") = Dr("NumTarjCredito").ToString
            NewRow("NumAutoriza") = Dr("NumAutoriza").ToString
            NewRow("Poliza") = Dr("Poliza").ToString
            NewRow("UsoNcredito") = Dr("UsoNcredito").ToString
            NewRow("NotaCredito") = Dr("NotaCredito").ToString
            NewRow("NCMonto") = FormatCurrency(Val(Dr("NCMonto").ToString))
            NewRow("Mercrecibida") = Dr("Mercrecibida").ToString
            NewRow("Pagada") = Dr("Pagada").ToString
            NewRow("Cancelada") = Dr("Cancelada").ToString
            NewRow("ventaletra") = Dr("ventaletra").ToString
            NewRow("GYO") = Dr("GYO").ToString
            RDA.Tables("REPOCDetalle").Rows.Add(NewRow)
        Next
        ' Clear removes the rows but keeps the columns, so the second query over the same table
        ' fills an empty Dt with a matching schema.
        Dt.Clear()
        If TIPCON = 1 Then
            Dim ComCompras As New OleDbCommand
            Dim DaCompras As New OleDbDataAdapter
            ' This is the same query with GYO = '0'. Its rows feed the separate REPOCDetalleGASTO
            ' table.
            ComCompras.CommandText = "SELECT * from t_OCDetalle where FechaCompra <= ? AND FechaCompra >= ? AND Caja = ? AND Cancelada = '0' AND GYO = '0' order by IDAUTO asc"
            ComCompras.Parameters.AddWithValue("@FechaFin", findate)
            ComCompras.Parameters.AddWithValue("@FechaIni", iniciodate)
            ComCompras.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            ComCompras.Connection = DBACC
            DaCompras = New OleDbDataAdapter(ComCompras)
            DaCompras.Fill(Dt)
        Else
            Dim ComCompras As New SqlCommand
            Dim DaCompras As New SqlDataAdapter
            ComCompras.CommandText = "SELECT * from t_OCDetalle where FechaCompra <= @FechaFin AND FechaCompra >= @FechaIni AND Caja = @Caja AND Cancelada = '0' AND GYO = '0' order by IDAUTO asc"
            ComCompras.Parameters.AddWithValue("@FechaFin", findate)
            ComCompras.Parameters.AddWithValue("@FechaIni", iniciodate)
            ComCompras.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            ComCompras.Connection = BDEXP
            DaCompras = New SqlDataAdapter(ComCompras)
            DaCompras.Fill(Dt)
        End If

        If Dt.Rows.Count = 0 Then
        Else
            CONT = CONT + 1
        End If

        ' The field mapping matches the REPOCDetalle loop, so a column change in the schema must
        ' be made in both loops.
        For Each Dr In Dt.Rows
            Dim NewRow As DataRow = RDA.Tables("REPOCDetalleGASTO").NewRow
            NewRow("IDAUTO") = Dr("IDAUTO").ToString
            NewRow("Caja") = Dr("Caja").ToString
            NewRow("ID") = Dr("ID").ToString
            NewRow("IDProv") = Dr("IDProv").ToString
            NewRow("Usuario") = Dr("Usuario").ToString
            NewRow("IDSucursal") = Dr("IDSucursal").ToString
            NewRow("Referencia") = Dr("Referencia").ToString
            NewRow("Observaciones") = Dr("Observaciones").ToString
            NewRow("FechaCompra") = Dr("FechaCompra").ToString
            NewRow("CantArticulos") = Dr("CantArticulos").ToString
            NewRow("Gramos") = Dr("Gramos").ToString
            NewRow("Descuentos") = Dr("Descuentos").ToString
            NewRow("Subtotal") = FormatCurrency(Val(Dr("Subtotal").ToString))
            NewRow("Impuesto") = FormatCurrency(Val(Dr("Impuesto").ToString))
            NewRow("Neto") = FormatCurrency(Val(Dr("Neto").ToString))
            NewRow("FormaPago") = Dr("FormaPago").ToString
            NewRow("MonedaPago") = Dr("MonedaPago").ToString
            NewRow("Efectivo") = FormatCurrency(Val(Dr("Efectivo").ToString))
            NewRow("Tcredito") = FormatCurrency(Val(Dr("Tcredito").ToString))
            NewRow("Creditoprov") = FormatCurrency(Val(Dr("Creditoprov").ToString))
            NewRow("Cheque") = FormatCurrency(Val(Dr("Cheque").ToString))
            NewRow("NumTarjCredito") = Dr("NumTarjCredito").ToString
            NewRow("NumAutoriza") = Dr("NumAutoriza").ToString
            NewRow("Poliza") = Dr("Poliza").ToString
            NewRow("UsoNcredito") = Dr("UsoNcredito").ToString
            NewRow("NotaCredito") = Dr("NotaCredito").ToString
            NewRow("NCMonto") = FormatCurrency(Val(Dr("NCMonto").ToString))
            NewRow("Mercrecibida") = Dr("Mercrecibida").ToString
            NewRow("Pagada") = Dr("Pagada").ToString
            NewRow("Cancelada") = Dr("Cancelada").ToString
            NewRow("ventaletra") = Dr("ventaletra").ToString
            NewRow("GYO") = Dr("GYO").ToString
            RDA.Tables("REPOCDetalleGASTO").Rows.Add(NewRow)
        Next

        ' The check runs after both header queries and before the line query. For example, 3 rows
        ' with GYO '1' and none with GYO '0' leave CONT at 1, and the report proceeds.
        If CONT = 0 Then
            MsgBox("No existen Registros en la seleccion de fechas que se realizo.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' When Fill runs on this table, which still holds t_OCDetalle's columns, it adds any
        ' columns it lacks and reuses those with matching names, such as Caja and ID.
        Dt.Clear()
        If TIPCON = 1 Then
            Dim comregventa As New OleDbCommand
            Dim daregventa As New OleDbDataAdapter
            ' The query filters only by Caja, not by date, so every line row of that Caja enters
            ' REPOCREG whatever range was chosen.
            comregventa.CommandText = "SELECT * from c_OCREGREPORTE where Caja = ?"
            comregventa.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            comregventa.Connection = DBACC
            daregventa = New OleDbDataAdapter(comregventa)
            daregventa.Fill(Dt)
        Else
            Dim comregventa As New SqlCommand
            Dim daregventa As New SqlDataAdapter
            comregventa.CommandText = "SELECT * from c_OCREGREPORTE where Caja = @Caja"
            comregventa.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            comregventa.Connection = BDEXP
            daregventa = New SqlDataAdapter(comregventa)
            daregventa.Fill(Dt)
        End If

        For Each Dr In Dt.Rows
            Dim NewRow As DataRow = RDA.Tables("REPOCREG").NewRow
            NewRow("Caja") = Dr("Caja").ToString
            NewRow("ID") = Dr("ID").ToString
            NewRow("codigoart") = Dr("codigoart").ToString
            NewRow("descripcion") = Dr("descripcion").ToString
            NewRow("cantidad") = Dr("cantidad").ToString
            NewRow("precio") = FormatCurrency(Val(Dr("precio").ToString))
            NewRow("subtotal") = FormatCurrency(Val(Dr("subtotal").ToString))
            NewRow("descuento") = FormatCurrency(Val(Dr("descuento").ToString))
            NewRow("subdescuento") = FormatCurrency(Val(Dr("subdescuento").ToString))
            ' iva is copied as raw text, unlike the other amounts, which are currency-formatted.
            NewRow("iva") = Dr("iva").ToString
            NewRow("neto") = FormatCurrency(Val(Dr("neto").ToString))
            NewRow("cancelada") = Dr("cancelada").ToString
            RDA.Tables("REPOCREG").Rows.Add(NewRow)
        Next

        ' The layout file is read from Reportes\REP under the startup path. RegData then binds RDA
        ' under "DataSource1", and Synchronize runs whether or not the schema import above
        ' happens.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REPComprasDetalle.mrt")
        MainMenu.StiReport2.RegData(RDA.DataSetName, RDA)
        If REPVentas.CheckBox1.Checked Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(RDA)
        End If
        MainMenu.StiReport2.Dictionary.Synchronize()

        ' In design mode the printer is not set and the Fechaini, Fechafin and Caja variables are
        ' not assigned.
        If REPcompras.CheckBox2.Checked Then
            MainMenu.StiReport2.Design()
        Else
            ' An empty impfact leaves the report's own printer setting unchanged.
            If impfact = "" Then
            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            MainMenu.StiReport2.Compile()

            ' The variables are assigned after Compile, on the compiled report. They take the same
            ' picker text and SERIAL value used in the queries.
            MainMenu.StiReport2("Fechaini") = REPcompras.DateTimePicker1.Text
            MainMenu.StiReport2("Fechafin") = REPcompras.DateTimePicker2.Text
            MainMenu.StiReport2("Caja") = SERIAL
            MainMenu.StiReport2.Show()
        End If

    End Sub


End Module
