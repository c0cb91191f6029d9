' Builds Stimulsoft reports from database rows and either previews them, prints them to a chosen
' printer, or exports them to PDF. Each public sub follows the same path. It loads the
' DATAREPORTS.xsd schema into a DataSet named DataSource1, then runs one or two queries through
' OleDb or SqlClient depending on TIPCON. It copies each result row column by column into the
' matching schema table, and finally registers the DataSet with MainMenu.StiReport2 and loads an
' .mrt template. The subs share module-level state set elsewhere: TIPCON, the connections DBACC
' and BDEXP, COTID, the printer name impfact, and the company fields tnombre through trfc. They
' also read text from other forms.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODREPORTESDATASET


    ''' <summary>
    ''' Previews the quotation selected by COTID. Header rows from t_ventasCOTDetalle go into
    ''' REPCOTVENTASDETALLE and item rows from c_ventasremCOT go into REPCOTREG, then Cotizacion.mrt
    ''' is shown with the company data passed in as report variables.
    ''' </summary>
    Public Sub SETPRINTCOT()
        Dim contador As Integer = 0

        ' RegData registers the data under DataSet.DataSetName, so the data source name used by
        ' the template must match this string.
        Dim DataSet As New DataSet("DataSource1")

        Try
            ' The schema supplies every target table and column used below. Without it,
            ' Tables("...") returns Nothing and NewRow fails, so a load error shows the message
            ' and returns before any query runs.
            DataSet.ReadXmlSchema(Application.StartupPath + "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' A single DataTable is reused for both queries in this sub.
        Dim dt As New DataTable

        ' When TIPCON is 1, the query goes through OleDb on DBACC with a positional ? placeholder,
        ' where the parameter name is not used for binding. Any other value uses SqlClient on
        ' BDEXP with the named @ID parameter.
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_ventasCOTDetalle where ID = ?"
            ' If(COTID, "") passes an empty string when COTID is Nothing, so a value is always
            ' supplied to the query.
            cmd.Parameters.AddWithValue("@ID", If(COTID, ""))
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            ' Fill opens the connection if it is closed and restores its previous state
            ' afterwards.
            da.Fill(dt)
        Else
            Dim cms As New SqlCommand
            Dim das As New SqlDataAdapter
            cms.CommandText = "SELECT * from t_ventasCOTDetalle where ID = @ID"
            cms.Parameters.AddWithValue("@ID", If(COTID, ""))
            cms.Connection = BDEXP
            das = New SqlDataAdapter(cms)
            das.Fill(dt)
        End If

        If dt.Rows.Count = 0 Then

        Else
            contador = contador + 1
        End If
        ' Every value is stored as a string. Indexing a column name that the source row lacks
        ' throws ArgumentException.
        For Each row As DataRow In dt.Rows
            Dim dr As DataRow = DataSet.Tables("REPCOTVENTASDETALLE").NewRow()
            dr("IDMOV") = row("IDMOV").ToString()
            dr("Caja") = row("Caja").ToString()
            dr("ID") = row("ID").ToString()
            dr("Cajero") = row("Cajero").ToString()
            dr("IDsucursal") = row("IDsucursal").ToString()
            dr("Fechaventa") = row("Fechaventa").ToString()
            dr("CantArticulos") = row("CantArticulos").ToString()
            dr("Gramos") = row("Gramos").ToString()
            ' Val reads the leading number using a '.' decimal point, and FormatCurrency formats
            ' it with the current culture's currency settings. For example, "1234.5" becomes
            ' 1234.5 and then "$1,234.50" in a culture using $ and comma grouping. An empty or
            ' non-numeric value gives 0 and formats as "$0.00".
            dr("Descuentos") = FormatCurrency(Val(row("Descuentos").ToString()))
            dr("Subtotal") = FormatCurrency(Val(row("Subtotal").ToString()))
            dr("Impuesto") = FormatCurrency(Val(row("Impuesto").ToString()))
            dr("Neto") = FormatCurrency(Val(row("Neto").ToString()))
            dr("MonedaPago") = row("MonedaPago").ToString()
            dr("Cancelada") = row("Cancelada").ToString()
            dr("NombreCli") = row("NombreCli").ToString()
            dr("TelefonoCli") = row("TelefonoCli").ToString()
            dr("EmailCli") = row("EmailCli").ToString()
            dr("Garantia") = row("Garantia").ToString()
            dr("ventaletra") = row("ventaletra").ToString()
            DataSet.Tables("REPCOTVENTASDETALLE").Rows.Add(dr)

        Next
        ' Clear removes the rows but keeps the columns. The next Fill adds the c_ventasremCOT
        ' columns alongside them, and because the copy loop reads columns by name, the extra
        ' columns do not affect it.
        dt.Clear()

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cmd.CommandText = "SELECT * from c_ventasremCOT where ID = ?"
            cmd.Parameters.AddWithValue("@ID", If(COTID, ""))
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cms As New SqlCommand
            Dim das As New SqlDataAdapter
            cms.CommandText = "SELECT * from c_ventasremCOT where ID = @ID"
            cms.Parameters.AddWithValue("@ID", If(COTID, ""))
            cms.Connection = BDEXP
            das = New SqlDataAdapter(cms)
            das.Fill(dt)
        End If

        For Each row As DataRow In dt.Rows
            Dim dr As DataRow = DataSet.Tables("REPCOTREG").NewRow()
            dr("Caja") = row("Caja").ToString()
            dr("IDRem") = row("IDRem").ToString()
            dr("codigo") = row("codigo").ToString()
            dr("descripcion") = row("descripcion").ToString()
            dr("precio") = FormatCurrency(Val(row("precio").ToString()))
            dr("subtotal") = FormatCurrency(Val(row("subtotal").ToString()))
            ' iva is copied unformatted, unlike the money columns around it.
            dr("iva") = row("iva").ToString()
            dr("ID") = row("ID").ToString()
            dr("neto") = FormatCurrency(Val(row("neto").ToString()))
            dr("cantidad") = row("cantidad").ToString()
            dr("IDFact") = row("IDFact").ToString()
            dr("desglobal") = row("desglobal").ToString()
            dr("descuento") = FormatCurrency(Val(row("descuento").ToString()))
            dr("descliente") = row("descliente").ToString()
            DataSet.Tables("REPCOTREG").Rows.Add(dr)
        Next


        ' Order matters here. RegData and Synchronize align the template dictionary with the
        ' DataSet columns, and the indexer assignments come after Compile so they set variable
        ' values on the compiled report.
        MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\Cotizacion.mrt")
        MainMenu.StiReport2.RegData(DataSet.DataSetName, DataSet)
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' An empty impfact leaves the template's printer setting in place.
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        MainMenu.StiReport2.Compile()
        MainMenu.StiReport2("enombre") = tnombre
        ' The address parts are joined with fixed separators, so an empty part still leaves its
        ' comma behind, as in "Calle 5,  , Ciudad, Estado".
        MainMenu.StiReport2("edireccion") = tdireccion + ",  " + tcolonia + ", " + tciudad + ", " + testado
        MainMenu.StiReport2("etelefono") = ttelefono
        MainMenu.StiReport2("erfc") = trfc
        ' Show opens the preview window with the rendered quotation.
        MainMenu.StiReport2.Show()

    End Sub
    ''' <summary>
    ''' Gathers the same quotation data as SETPRINTCOT, but renders it to a PDF instead of a preview
    ''' and sets no printer. It then opens COTEnvia with TextBox1 filled from
    ''' cotizacionesalta.TextBox3.
    ''' </summary>
    Public Sub SETPRINTCOTSAVE()
        Dim contador As Integer = 0

        Dim DataSet As New DataSet("DataSource1")

        Try
            DataSet.ReadXmlSchema(Application.StartupPath + "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim dt As New DataTable

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_ventasCOTDetalle where ID = ?"
            cmd.Parameters.AddWithValue("@ID", If(COTID, ""))
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cms As New SqlCommand
            Dim das As New SqlDataAdapter
            cms.CommandText = "SELECT * from t_ventasCOTDetalle where ID = @ID"
            cms.Parameters.AddWithValue("@ID", If(COTID, ""))
            cms.Connection = BDEXP
            das = New SqlDataAdapter(cms)
            das.Fill(dt)
        End If


        If dt.Rows.Count = 0 Then

        Else
            contador = contador + 1
        End If

        For Each row As DataRow In dt.Rows
            Dim dr As DataRow = DataSet.Tables("REPCOTVENTASDETALLE").NewRow()
            dr("IDMOV") = row("IDMOV").ToString()
            dr("Caja") = row("Caja").ToString()
            dr("ID") = row("ID").ToString()
            dr("Cajero") = row("Cajero").ToString()
            dr("IDsucursal") = row("IDsucursal").ToString()
            dr("Fechaventa") = row("Fechaventa").ToString()
            dr("CantArticulos") = row("CantArticulos").ToString()
            dr("Gramos") = row("Gramos").ToString()
            dr("Descuentos") = FormatCurrency(Val(row("Descuentos").ToString()))
            dr("Subtotal") = FormatCurrency(Val(row("Subtotal").ToString()))
            dr("Impuesto") = FormatCurrency(Val(row("Impuesto").ToString()))
            dr("Neto") = FormatCurrency(Val(row("Neto").ToString()))
            dr("MonedaPago") = row("MonedaPago").ToString()
            dr("Cancelada") = row("Cancelada").ToString()
            dr("NombreCli") = row("NombreCli").ToString()
            dr("TelefonoCli") = row("TelefonoCli").ToString()
            dr("EmailCli") = row("EmailCli").ToString()
            dr("Garantia") = row("Garantia").ToString()
            dr("ventaletra") = row("ventaletra").ToString()
            DataSet.Tables("REPCOTVENTASDETALLE").Rows.Add(dr)

        Next
        dt.Clear()
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cmd.CommandText = "SELECT * from c_ventasremCOT where ID = ?"
            cmd.Parameters.AddWithValue("@ID", If(COTID, ""))
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cms As New SqlCommand
            Dim das As New SqlDataAdapter
            cms.CommandText = "SELECT * from c_ventasremCOT where ID = @ID"
            cms.Parameters.AddWithValue("@ID", If(COTID, ""))
            cms.Connection = BDEXP
            das = New SqlDataAdapter(cms)
            das.Fill(dt)
        End If


        For Each row As DataRow In dt.Rows
            Dim dr As DataRow = DataSet.Tables("REPCOTREG").NewRow()
            dr("Caja") = row("Caja").ToString()
            dr("IDRem") = row("IDRem").ToString()
            dr("codigo") = row("codigo").ToString()
            dr("descripcion") = row("descripcion").ToString()
            dr("precio") = FormatCurrency(Val(row("precio").ToString()))
            dr("subtotal") = FormatCurrency(Val(row("subtotal").ToString()))
            dr("iva") = row("iva").ToString()
            dr("ID") = row("ID").ToString()
            dr("neto") = FormatCurrency(Val(row("neto").ToString()))
            dr("cantidad") = row("cantidad").ToString()
            dr("IDFact") = row("IDFact").ToString()
            dr("desglobal") = row("desglobal").ToString()
            dr("descuento") = FormatCurrency(Val(row("descuento").ToString()))
            dr("descliente") = row("descliente").ToString()
            DataSet.Tables("REPCOTREG").Rows.Add(dr)
        Next

        ' Any failure in loading, compiling, rendering or exporting shows the message and returns,
        ' so COTEnvia opens only after the PDF has been written.
        Try
            MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\Cotizacion.mrt")
            MainMenu.StiReport2.RegData(DataSet.DataSetName, DataSet)
            MainMenu.StiReport2.Dictionary.Synchronize()
            MainMenu.StiReport2.Compile()
            MainMenu.StiReport2("enombre") = tnombre
            MainMenu.StiReport2("edireccion") = tdireccion + ",  " + tcolonia + ", " + tciudad + ", " + testado
            MainMenu.StiReport2("etelefono") = ttelefono
            MainMenu.StiReport2("erfc") = trfc

            ' Render builds the pages without a preview window, which ExportDocument needs before
            ' it can write the PDF.
            MainMenu.StiReport2.Render()
            ' The output path is fixed, so each export replaces the previous Cotizacion.pdf.
            MainMenu.StiReport2.ExportDocument(Stimulsoft.Report.StiExportFormat.Pdf, Application.StartupPath + "\Reportes\Cotizacion.pdf")

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        COTEnvia.Show()
        ' TextBox1 is filled after the form is already shown.
        COTEnvia.TextBox1.Text = cotizacionesalta.TextBox3.Text

    End Sub


    ''' <summary>
    ''' Previews the t_monedero record whose Codigo equals the text in monederoalta.TextBox1, copied
    ''' into VIEWMONE for Monedero.mrt. Unlike the quotation subs, it neither compiles the report
    ''' nor sets variables before Show.
    ''' </summary>
    Public Sub SETPRINTMONE()
        Dim contador As Integer = 0

        Dim DataSet As New DataSet("DataSource1")

        Try
            DataSet.ReadXmlSchema(Application.StartupPath + "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim dt As New DataTable

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_monedero where Codigo = ?"
            ' The lookup value is the raw textbox text, so an empty box queries Codigo = "".
            cmd.Parameters.AddWithValue("@Codigo", monederoalta.TextBox1.Text)
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cms As New SqlCommand
            Dim das As New SqlDataAdapter
            cms.CommandText = "SELECT * from t_monedero where Codigo = @Codigo"
            cms.Parameters.AddWithValue("@Codigo", monederoalta.TextBox1.Text)
            cms.Connection = BDEXP
            das = New SqlDataAdapter(cms)
            das.Fill(dt)
        End If

        If dt.Rows.Count = 0 Then

        Else
            contador = contador + 1
        End If
        For Each row As DataRow In dt.Rows
            Dim dr As DataRow = DataSet.Tables("VIEWMONE").NewRow()
            dr("Codigo") = row("Codigo").ToString()
            dr("Nombre") = row("Nombre").ToString()
            dr("Telefono") = row("Telefono").ToString()
            ' The Saldo columns are passed as plain strings without currency formatting.
            dr("Saldo") = row("Saldo").ToString()
            dr("SaldoAcu") = row("SaldoAcu").ToString()
            dr("SaldoAbo") = row("SaldoAbo").ToString()
            dr("RegistradaPor") = row("RegistradaPor").ToString()
            dr("Activa") = row("Activa").ToString()
            DataSet.Tables("VIEWMONE").Rows.Add(dr)

        Next


        MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\Monedero.mrt")
        MainMenu.StiReport2.RegData(DataSet.DataSetName, DataSet)
        MainMenu.StiReport2.Dictionary.Synchronize()

        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If

        MainMenu.StiReport2.Show()

    End Sub

    ''' <summary>
    ''' Loads every T_GRAFICAS1 row into VIEWGRAFICAS1 and the T_GRAFICAS rows with ID '1' into
    ''' VIEWGRAFICAS. GRAFICA.mrt is shown only when at least one of the two queries returned rows.
    ''' </summary>
    Public Sub SETPRINTGRAFI()
        Dim contador As Integer = 0

        Dim DataSet As New DataSet("DataSource1")

        Try
            DataSet.ReadXmlSchema(Application.StartupPath + "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim dt As New DataTable

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            ' No filter is applied, so the whole table is copied.
            cmd.CommandText = "SELECT * from T_GRAFICAS1"
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cms As New SqlCommand
            Dim das As New SqlDataAdapter
            cms.CommandText = "SELECT * from T_GRAFICAS1"
            cms.Connection = BDEXP
            das = New SqlDataAdapter(cms)
            das.Fill(dt)
        End If

        If dt.Rows.Count = 0 Then

        Else
            contador = contador + 1
        End If
        For Each row As DataRow In dt.Rows
            Dim dr As DataRow = DataSet.Tables("VIEWGRAFICAS1").NewRow()
            dr("ID") = row("ID").ToString()
            dr("VENTAS") = row("VENTAS").ToString()
            dr("COMPRAS") = row("COMPRAS").ToString()

            DataSet.Tables("VIEWGRAFICAS1").Rows.Add(dr)

        Next


        ' The columns from T_GRAFICAS1 stay in the DataTable, and the next Fill adds the
        ' T_GRAFICAS columns beside them.
        dt.Clear()

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            ' The concatenation produces the fixed condition ID = '1', so this query needs no
            ' parameter.
            cmd.CommandText = "SELECT * from T_GRAFICAS where ID = '" & "1" & "'"
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            Dim cms As New SqlCommand
            Dim das As New SqlDataAdapter
            cms.CommandText = "SELECT * from T_GRAFICAS where ID = '" & "1" & "'"
            cms.Connection = BDEXP
            das = New SqlDataAdapter(cms)
            das.Fill(dt)
        End If


        ' contador increases once for each non-empty query, so it ends at 0, 1 or 2, and only the
        ' value 0 is tested below.
        If dt.Rows.Count = 0 Then

        Else
            contador = contador + 1
        End If
        For Each row As DataRow In dt.Rows
            Dim dr As DataRow = DataSet.Tables("VIEWGRAFICAS").NewRow()

            dr("ID") = row("ID").ToString()
            dr("SUMAVENTAS") = row("SUMAVENTAS").ToString()
            dr("SUMACOMPRAS") = row("SUMACOMPRAS").ToString()
            dr("MONEDA") = row("MONEDA").ToString()
            ' P1 through P12 are copied one by one as strings into columns of the same name.
            dr("P1") = row("P1").ToString()
            dr("P2") = row("P2").ToString()
            dr("P3") = row("P3").ToString()
            dr("P4") = row("P4").ToString()
            dr("P5") = row("P5").ToString()
            dr("P6") = row("P6").ToString()
            dr("P7") = row("P7").ToString()
            dr("P8") = row("P8").ToString()
            dr("P9") = row("P9").ToString()
            dr("P10") = row("P10").ToString()
            dr("P11") = row("P11").ToString()
            dr("P12") = row("P12").ToString()

            DataSet.Tables("VIEWGRAFICAS").Rows.Add(dr)
        Next
        ' For example, five rows in T_GRAFICAS1 and none in T_GRAFICAS give contador = 1, and the
        ' chart is shown. Two empty queries give 0, which shows the "No existen Registros" notice
        ' and skips the report entirely.
        If contador = 0 Then
            MsgBox("No existen Registros", MsgBoxStyle.Information)
        Else
            MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\GRAFICA.mrt")
            MainMenu.StiReport2.RegData(DataSet.DataSetName, DataSet)
            ' ImportXMLSchema merges the DataSet's table and column definitions into the report
            ' dictionary before Synchronize. It is called only in this sub.
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(DataSet)
            MainMenu.StiReport2.Dictionary.Synchronize()

            If impfact = "" Then
            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If


            ' No Compile step or variables are needed here, so Show follows directly after the
            ' optional printer choice.
            MainMenu.StiReport2.Show()
        End If

    End Sub


End Module
