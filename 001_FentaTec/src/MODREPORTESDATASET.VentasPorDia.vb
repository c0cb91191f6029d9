' Builds a sales-by-day report for the selected register, covering each day from the start
' picker's date onward. For each day it queries the non-cancelled sales detail rows and sums each
' payment column into one row of the REP_VentasxDia table, whose layout comes from
' DATAREPORTS.xsd. It also keeps running grand totals across all days. The filled DataSet is then
' registered with MainMenu.StiReport2, and the report shows the per-day rows plus the grand
' totals, the date range and the register as report variables.
Imports System.Data.SqlClient
Imports System.Reflection
Imports Stimulsoft.Report
Imports Microsoft.Office.Interop
Partial Module MODREPORTESDATASET
#Region "REPORTES VENTAS"
    ''''''''''''''''''''''''''''''''''''
    ''''''''''''REPORTES'''''''''''''''
    ''''''''''''VENTAS'''''''''''''''''
    ''''''''''''''''''''''''''''''''''''

    Public Sub SETreportVENTASxDia()
        Dim row As DataRow
        Dim dtdato As New DataTable

        Dim fechainicial1 As Date

        Dim tcambio As String
        Dim fechafinal As String = REPVentas.DateTimePicker2.Text
        Dim sum As String

        Dim Totales As Decimal
        Dim Efectivo As Decimal
        Dim Monedero As Decimal
        Dim Credito As Decimal
        Dim TCREDITO As Decimal
        Dim CHEQUE As Decimal
        Dim TRANSFERENCIA As Decimal

        Dim TOTALGENERAL As Decimal
        Dim TOTALEFECTIVO As Decimal
        Dim TOTALMONEDERO As Decimal
        Dim TOTALCREDITO As Decimal
        Dim TOTALTCREDITO As Decimal
        Dim TOTALCHEQUE As Decimal
        Dim TOTALTRASNFERENCIA As Decimal

        fechainicial1 = REPVentas.DateTimePicker1.Value
        ' Starting one day before the start date lets the loop's first test pass for the start day
        ' itself.
        sum = fechainicial1.AddDays(-1).ToString("yyyy/MM/dd")
        ' The name DataSource1 is also the name the rows are registered under for the report
        ' template.
        Dim ds As New DataSet("DataSource1")
        Try
            'DATAREPORTS.xsd
            ds.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            ' If the schema cannot be read, no query runs and no report is shown.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' sum holds the day last written as yyyy/MM/dd text (at first the day before the first), and
        ' the loop goes on while the end picker's text compares greater than it, so this is a string
        ' comparison, not a date comparison.
        Do While fechafinal > sum
            ' The same day text is used both in the query's date match and in the row's Fecha
            ' column.
            tcambio = fechainicial1.ToString("yyyy/MM/dd")
            sum = fechainicial1.ToString("yyyy/MM/dd")
            ' Clearing drops the previous day's rows, so each day's sums use only that day's
            ' sales.
            dtdato.Clear()
            ' TIPCON = 1 uses the OleDb connection DBACC with a positional ? placeholder. Any
            ' other value uses the SqlClient connection BDEXP with the named @Caja parameter. When
            ' no register is selected, an empty string is bound instead.
            If TIPCON = 1 Then
                Dim cmd As New System.Data.OleDb.OleDbCommand
                Dim da As New System.Data.OleDb.OleDbDataAdapter
                cmd.CommandText = "SELECT * from t_ventasDetalle where FechaVenta = '" & tcambio & "' AND Caja = ? AND Cancelada = '0'"
                cmd.Parameters.AddWithValue("@Caja", If(CajaReportesSelected, ""))
                cmd.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(dtdato)
            Else
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                cmd.CommandText = "SELECT * from t_ventasDetalle where FechaVenta = '" & tcambio & "' AND Caja = @Caja AND Cancelada = '0'"
                cmd.Parameters.AddWithValue("@Caja", If(CajaReportesSelected, ""))
                cmd.Connection = BDEXP
                da = New SqlDataAdapter(cmd)
                da.Fill(dtdato)
            End If
            ' The per-day sums are reset here, so each day starts from zero.
            Totales = 0
            Efectivo = 0
            Monedero = 0
            Credito = 0
            TCREDITO = 0
            CHEQUE = 0
            TRANSFERENCIA = 0
            ' A day with no sales still gets a row, with every amount at zero.
            If dtdato.Rows.Count = 0 Then
                Totales = FormatCurrency(0)
                Efectivo = FormatCurrency(0)
                Monedero = FormatCurrency(0)
                Credito = FormatCurrency(0)
                TCREDITO = FormatCurrency(0)
                CHEQUE = FormatCurrency(0)
                TRANSFERENCIA = FormatCurrency(0)
            Else
                For Each row In dtdato.Rows
                    ' Blank cells are skipped rather than added.
                    If Not row("Neto").ToString = "" Then Totales += FormatCurrency(row("Neto").ToString)
                    ' Cash is counted net of change. For example, Efectivo 100 with Cambio 20 adds
                    ' 80.
                    If Not row("Efectivo").ToString = "" Then Efectivo += FormatCurrency(row("Efectivo").ToString) - FormatCurrency(row("Cambio").ToString)
                    If Not row("monedero").ToString = "" Then Monedero += FormatCurrency(row("monedero").ToString)
                    If Not row("CreditoCli").ToString = "" Then Credito += FormatCurrency(row("CreditoCli").ToString)
                    If Not row("Tcredito").ToString = "" Then TCREDITO += FormatCurrency(row("Tcredito").ToString)
                    If Not row("Cheque").ToString = "" Then CHEQUE += FormatCurrency(row("Cheque").ToString)
                    If Not row("Transferencia").ToString = "" Then TRANSFERENCIA += FormatCurrency(row("Transferencia").ToString)
                Next
            End If
            ' Rows are appended in date order, one row per loop pass.
            Dim dr As DataRow = ds.Tables("REP_VentasxDia").NewRow()
            dr("Fecha") = tcambio
            dr("VentaTotal") = FormatCurrency(Totales)
            dr("Efectivo") = FormatCurrency(Efectivo)
            dr("Monedero") = FormatCurrency(Monedero)
            dr("Credito") = FormatCurrency(Credito)
            dr("TCredito") = FormatCurrency(TCREDITO)
            dr("Cheque") = FormatCurrency(CHEQUE)
            dr("Transferencia") = FormatCurrency(TRANSFERENCIA)
            ds.Tables("REP_VentasxDia").Rows.Add(dr)
            ' The grand totals add the unformatted Decimal day sums. Currency formatting is
            ' applied only when the totals are passed to the report.
            TOTALGENERAL = TOTALGENERAL + Totales
            TOTALEFECTIVO = TOTALEFECTIVO + Efectivo
            TOTALMONEDERO = TOTALMONEDERO + Monedero
            TOTALCREDITO = TOTALCREDITO + Credito
            TOTALTCREDITO = TOTALTCREDITO + TCREDITO
            TOTALCHEQUE = TOTALCHEQUE + CHEQUE
            TOTALTRASNFERENCIA = TOTALTRASNFERENCIA + TRANSFERENCIA
            ' Moving to the next day also moves the loop's comparison text to that day on the next
            ' pass.
            fechainicial1 = fechainicial1.AddDays(1)
        Loop
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REPVentasxDia.mrt")
        ' The data is registered under the DataSet's name, and Synchronize brings the template's
        ' dictionary in line with the schema's tables.
        MainMenu.StiReport2.RegData(ds.DataSetName, ds)
        MainMenu.StiReport2.Dictionary.Synchronize()

        ' A printer is set only when impfact is non-empty. Otherwise the report keeps its default
        ' printer.
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If

        ' The variables below are assigned after Compile, on the compiled report.
        MainMenu.StiReport2.Compile()
        ' The date range uses the pickers' display text, not the yyyy/MM/dd form used in the
        ' queries.
        MainMenu.StiReport2("Fechaini") = REPVentas.DateTimePicker1.Text
        MainMenu.StiReport2("Fechafin") = REPVentas.DateTimePicker2.Text
        MainMenu.StiReport2("Caja") = CajaReportesSelected
        MainMenu.StiReport2("Totales") = FormatCurrency(TOTALGENERAL)
        MainMenu.StiReport2("Efectivo") = FormatCurrency(TOTALEFECTIVO)
        MainMenu.StiReport2("Monedero") = FormatCurrency(TOTALMONEDERO)
        MainMenu.StiReport2("CreditoCliente") = FormatCurrency(TOTALCREDITO)
        MainMenu.StiReport2("TCredito") = FormatCurrency(TOTALTCREDITO)
        MainMenu.StiReport2("Cheque") = FormatCurrency(TOTALCHEQUE)
        MainMenu.StiReport2("Transferencia") = FormatCurrency(TOTALTRASNFERENCIA)
        ' The report is shown whether or not any day had sales.
        MainMenu.StiReport2.Show()

    End Sub
#End Region
End Module
