' Builds a sales report for a date range from the sales tables into two scratch tables, t_Rep1_0
' and t_Rep1_1, and shows it through a report object on MainMenu. SETreportCONIVA2 drives a run.
' It empties both scratch tables and loads the non-cancelled detail rows in the range. For each
' row it copies the ids, date and amount into module-level fields and calls
' SETreportCONIVACONTEO2, then writes one summary row to t_Rep1_1 and calls makerepconiva2 to copy
' both tables into a schema-typed DataSet and display it. SETreportSINIVACONTEO is a per-sale
' routine driven by the same module-level fields, keeping one running total per date in t_Rep1_0.
' Every database step is written twice: TIPCON = 1 uses OleDb on DBACC with positional ?
' parameters, and any other value uses SqlClient on BDEXP with named parameters.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel


Partial Module MODREPORTESDATASET

    ''' <summary>
    ''' Adds the untaxed line amounts of one sale to the t_Rep1_0 row keyed by FechaREP, inserting
    ''' that row when the date has none and updating it otherwise. The sale is found by cajaREP plus
    ''' one of ticketREP, remisionREP or facturaREP. The same amount is added to the module-level
    ''' sumatotalessiniva, which nothing here resets. Example: a stored Total of 100 and a sale
    ''' whose lines with iva "0" or empty have subdescuento 30 and 20 leaves Total at 150 and raises
    ''' sumatotalessiniva by 50.
    ''' </summary>
    Sub SETreportSINIVACONTEO()


        ' subtotales starts at zero on each call, so a call contributes only the one sale it
        ' reads.
        Dim subtotales As Decimal = 0
        Dim totales As Decimal = 0
        Dim TABLAEXISTE As New DataTable
        If TIPCON = 1 Then
            Dim sqlconsultaexiste As OleDbCommand
            sqlconsultaexiste = New OleDbCommand
            Dim adapterconsultaexiste As OleDbDataAdapter
            adapterconsultaexiste = New OleDbDataAdapter
            sqlconsultaexiste.CommandText = "SELECT * from t_Rep1_0 where Fecha = ?"
            ' The date is matched as text exactly as given; If turns a Nothing FechaREP into an
            ' empty string so the parameter always receives a value.
            sqlconsultaexiste.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))

            sqlconsultaexiste.Connection = DBACC
            adapterconsultaexiste = New OleDbDataAdapter(sqlconsultaexiste)
            adapterconsultaexiste.Fill(TABLAEXISTE)
        Else
            Dim sqlconsultaexiste As SqlCommand
            sqlconsultaexiste = New SqlCommand
            Dim adapterconsultaexiste As SqlDataAdapter
            adapterconsultaexiste = New SqlDataAdapter
            sqlconsultaexiste.CommandText = "SELECT * from t_Rep1_0 where Fecha = @Fecha"
            sqlconsultaexiste.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
            sqlconsultaexiste.Connection = BDEXP
            adapterconsultaexiste = New SqlDataAdapter(sqlconsultaexiste)
            adapterconsultaexiste.Fill(TABLAEXISTE)
        End If

        ' No row for this date yet means the insert path; otherwise the Else branch reads and
        ' updates the existing row.
        If TABLAEXISTE.Rows.Count = 0 Then
            ' Clearing the rows lets the same table receive the sale rows below, so the summing
            ' loop sees only those.
            TABLAEXISTE.Clear()
            Dim impuesto As String



            If TIPCON = 1 Then
                Dim sqlconsulta As OleDbCommand
                sqlconsulta = New OleDbCommand
                Dim adapterconsulta As OleDbDataAdapter
                adapterconsulta = New OleDbDataAdapter
                ' Only one of the three ids may be filled in. Example: ticketREP "15" with the
                ' other two empty takes the first branch, while ticketREP "15" with facturaREP "7"
                ' matches none and ends the sub with a message, leaving t_Rep1_0 untouched. When
                ' all three are empty the first branch runs and searches for ID = "".
                If facturaREP = "" And remisionREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where ID = ? AND Caja = ?"
                    sqlconsulta.Parameters.AddWithValue("@ID", If(ticketREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf facturaREP = "" And ticketREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where IDRem = ? AND Caja = ?"
                    sqlconsulta.Parameters.AddWithValue("@IDRem", If(remisionREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf remisionREP = "" And ticketREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where IDFact = ? AND Caja = ?"
                    sqlconsulta.Parameters.AddWithValue("@IDFact", If(facturaREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                Else
                    MsgBox("Ids invalidos", vbCritical)
                    Exit Sub

                End If

                sqlconsulta.Connection = DBACC
                adapterconsulta = New OleDbDataAdapter(sqlconsulta)
                adapterconsulta.Fill(TABLAEXISTE)
            Else
                Dim sqlconsulta As SqlCommand
                sqlconsulta = New SqlCommand
                Dim adapterconsulta As SqlDataAdapter
                adapterconsulta = New SqlDataAdapter
                If facturaREP = "" And remisionREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where ID = @ID AND Caja = @Caja"
                    sqlconsulta.Parameters.AddWithValue("@ID", If(ticketREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf facturaREP = "" And ticketREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where IDRem = @IDRem AND Caja = @Caja"
                    sqlconsulta.Parameters.AddWithValue("@IDRem", If(remisionREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf remisionREP = "" And ticketREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where IDFact = @IDFact AND Caja = @Caja"
                    sqlconsulta.Parameters.AddWithValue("@IDFact", If(facturaREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                Else
                    MsgBox("IDs invalidos", vbCritical)
                    Exit Sub

                End If

                sqlconsulta.Connection = BDEXP
                adapterconsulta = New SqlDataAdapter(sqlconsulta)
                adapterconsulta.Fill(TABLAEXISTE)
            End If

            ' Only lines whose iva text is "0" or empty count; any other value, such as "16", is
            ' skipped.
            For Each row As DataRow In TABLAEXISTE.Rows
                impuesto = row("iva").ToString
                If impuesto = "0" Or impuesto = "" Then
                    ' FormatCurrency returns a currency string, which is converted back to Decimal
                    ' implicitly when added.
                    subtotales += FormatCurrency(row("subdescuento").ToString)
                Else
                End If

            Next

            ' The running sum is updated before the zero check, so it includes this sale even when
            ' no row is written.
            sumatotalessiniva = sumatotalessiniva + subtotales

            ' A zero sum inserts nothing, so a date whose sales have only taxed lines gets no row,
            ' and the next sale on that date takes the insert path again.
            If subtotales = 0 Then

            Else

                If TIPCON = 1 Then
                    Dim newconu As OleDbCommand
                    newconu = New OleDbCommand

                    newconu.Connection = DBACC
                    ' Total is stored as the text of the Decimal sum.
                    newconu.CommandText = "INSERT INTO t_Rep1_0 ([Fecha],[Total]) Values (?,?)"
                    newconu.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
                    newconu.Parameters.AddWithValue("@Total", CStr(subtotales))
                    newconu.ExecuteNonQuery()

                Else
                    Dim newconu As SqlCommand
                    newconu = New SqlCommand

                    newconu.Connection = BDEXP
                    newconu.CommandText = "INSERT INTO t_Rep1_0 ([Fecha],[Total]) Values (@Fecha,@Total)"
                    newconu.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
                    newconu.Parameters.AddWithValue("@Total", CStr(subtotales))
                    newconu.ExecuteNonQuery()
                End If
            End If

        Else
            ' The date already has a row: its Total is read, this sale's untaxed amount is
            ' recomputed, and their sum is written back.
            Dim sumita2 As Decimal = 0
            For Each row As DataRow In TABLAEXISTE.Rows
                ' The value is assigned, not added: when the date has several rows, the Total of
                ' the last one read is kept.
                sumita2 = FormatCurrency(row("Total").ToString)
            Next
            TABLAEXISTE.Clear()

            Dim impuesto As String

            If TIPCON = 1 Then
                Dim sqlconsulta As OleDbCommand
                sqlconsulta = New OleDbCommand
                Dim adapterconsulta As OleDbDataAdapter
                adapterconsulta = New OleDbDataAdapter
                If facturaREP = "" And remisionREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where ID = ? AND Caja = ?"
                    sqlconsulta.Parameters.AddWithValue("@ID", If(ticketREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf facturaREP = "" And ticketREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where IDRem = ? AND Caja = ?"
                    sqlconsulta.Parameters.AddWithValue("@IDRem", If(remisionREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf remisionREP = "" And ticketREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where IDFact = ? AND Caja = ?"
                    sqlconsulta.Parameters.AddWithValue("@IDFact", If(facturaREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                Else
                    MsgBox("Ids invalidos", vbCritical)
                    ' An invalid id combination exits here, after the stored Total was read but
                    ' before any update, so t_Rep1_0 keeps its value.
                    Exit Sub

                End If

                sqlconsulta.Connection = DBACC
                adapterconsulta = New OleDbDataAdapter(sqlconsulta)
                adapterconsulta.Fill(TABLAEXISTE)
            Else
                Dim sqlconsulta As SqlCommand
                sqlconsulta = New SqlCommand
                Dim adapterconsulta As SqlDataAdapter
                adapterconsulta = New SqlDataAdapter
                If facturaREP = "" And remisionREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where ID = @ID AND Caja = @Caja"
                    sqlconsulta.Parameters.AddWithValue("@ID", If(ticketREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf facturaREP = "" And ticketREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where IDRem = @IDRem AND Caja = @Caja"
                    sqlconsulta.Parameters.AddWithValue("@IDRem", If(remisionREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf remisionREP = "" And ticketREP = "" Then
                    sqlconsulta.CommandText = "SELECT * from t_ventasREG where IDFact = @IDFact AND Caja = @Caja"
                    sqlconsulta.Parameters.AddWithValue("@IDFact", If(facturaREP, ""))
                    sqlconsulta.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                Else
                    MsgBox("IDs invalidos", vbCritical)
                    Exit Sub

                End If

                sqlconsulta.Connection = BDEXP
                adapterconsulta = New SqlDataAdapter(sqlconsulta)
                adapterconsulta.Fill(TABLAEXISTE)
            End If


            For Each row As DataRow In TABLAEXISTE.Rows
                impuesto = row("iva").ToString
                If impuesto = "0" Or impuesto = "" Then
                    subtotales += FormatCurrency(row("subdescuento").ToString)
                Else
                End If
            Next
            sumatotalessiniva = sumatotalessiniva + subtotales

            ' Unlike the insert path, the update runs even when subtotales is zero, rewriting the
            ' same Total.
            totales = subtotales + sumita2

            If TIPCON = 1 Then

                Dim newconu As OleDbCommand
                newconu = New OleDbCommand

                newconu.Connection = DBACC
                ' OleDb binds by position, so @Total must be added before @Fecha to match the
                ' order of the ? marks.
                newconu.CommandText = "Update t_Rep1_0 SET Total = ? where Fecha = ?"
                newconu.Parameters.AddWithValue("@Total", CStr(totales))
                newconu.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
                newconu.ExecuteNonQuery()

            Else
                Dim newconu As SqlCommand
                newconu = New SqlCommand

                newconu.Connection = BDEXP
                newconu.CommandText = "Update t_Rep1_0 SET Total = @Total where Fecha = @Fecha"
                newconu.Parameters.AddWithValue("@Total", CStr(totales))
                newconu.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
                newconu.ExecuteNonQuery()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the report schema and copies every row of t_Rep1_0 (sorted by Fecha) and t_Rep1_1 into
    ''' its typed tables, formatting amounts as currency. It then loads REP1.mrt, registers the
    ''' DataSet, and either opens the designer or compiles and shows the report, depending on the
    ''' REPVentas check boxes.
    ''' </summary>
    Sub makerepconiva2()
        Dim objDS As New DataSet("DataSource1")
        Dim objDR As DataRow
        Dim objTable As New DataTable
        Try
            ' The DataSet's tables t_Rep1_0 and t_Rep1_1 come only from this schema file; if it
            ' cannot be read, the error is shown and the sub stops before touching the database.
            objDS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        objTable.Clear()

        If TIPCON = 1 Then
            Dim sqlconsulta As OleDbCommand
            sqlconsulta = New OleDbCommand
            Dim adapterconsulta As OleDbDataAdapter
            adapterconsulta = New OleDbDataAdapter
            sqlconsulta.CommandText = "SELECT * from t_Rep1_0 Order by Fecha ASC"
            sqlconsulta.Connection = DBACC
            adapterconsulta = New OleDbDataAdapter(sqlconsulta)
            adapterconsulta.Fill(objTable)
        Else
            Dim sqlconsulta As SqlCommand
            sqlconsulta = New SqlCommand
            Dim adapterconsulta As SqlDataAdapter
            adapterconsulta = New SqlDataAdapter
            sqlconsulta.CommandText = "SELECT * from t_Rep1_0 Order by Fecha ASC"
            sqlconsulta.Connection = BDEXP
            adapterconsulta = New SqlDataAdapter(sqlconsulta)
            adapterconsulta.Fill(objTable)
        End If


        ' Fecha is copied as text and Total as a currency string into the schema-typed columns.
        For Each row As DataRow In objTable.Rows
            objDR = objDS.Tables("t_Rep1_0").NewRow()
            objDR("Fecha") = row("Fecha").ToString
            objDR("Total") = FormatCurrency(row("Total").ToString)

            objDS.Tables("t_Rep1_0").Rows.Add(objDR)
        Next


        ' Clear empties the rows but keeps the columns from the first query; Fill adds the
        ' t_Rep1_1 columns alongside them, and the loop reads only those.
        objTable.Clear()


        If TIPCON = 1 Then
            Dim sqlconsulta As OleDbCommand
            sqlconsulta = New OleDbCommand
            Dim adapterconsulta As OleDbDataAdapter
            adapterconsulta = New OleDbDataAdapter
            sqlconsulta.CommandText = "SELECT * from t_Rep1_1"
            sqlconsulta.Connection = DBACC
            adapterconsulta = New OleDbDataAdapter(sqlconsulta)
            adapterconsulta.Fill(objTable)
        Else
            Dim sqlconsulta As SqlCommand
            sqlconsulta = New SqlCommand
            Dim adapterconsulta As SqlDataAdapter
            adapterconsulta = New SqlDataAdapter
            sqlconsulta.CommandText = "SELECT * from t_Rep1_1"
            sqlconsulta.Connection = BDEXP
            adapterconsulta = New SqlDataAdapter(sqlconsulta)
            adapterconsulta.Fill(objTable)
        End If


        For Each row As DataRow In objTable.Rows
            objDR = objDS.Tables("t_Rep1_1").NewRow()
            objDR("Fecha") = row("Fecha").ToString
            objDR("Subtotales") = FormatCurrency(row("Subtotales").ToString)
            objDR("Impuestos") = FormatCurrency(row("Impuestos").ToString)
            objDR("Totales") = FormatCurrency(row("Totales").ToString)
            objDS.Tables("t_Rep1_1").Rows.Add(objDR)
        Next

        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REP1.mrt")
        ' The DataSet is registered under the name given when it was constructed, "DataSource1".
        MainMenu.StiReport2.RegData(objDS.DataSetName, objDS)
        ' With REPVentas.CheckBox1 checked, the schema's tables are imported into the report
        ' dictionary before it is synchronized.
        If REPVentas.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(objDS)
        End If

        MainMenu.StiReport2.Dictionary.Synchronize()

        ' CheckBox2 opens the designer instead of output. Otherwise the printer named in impfact
        ' is used when it is not empty, and the report is compiled and then shown.
        If REPVentas.CheckBox2.Checked = True Then
            MainMenu.StiReport2.Design()
        Else
            If impfact = "" Then
            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            MainMenu.StiReport2.Compile()
            MainMenu.StiReport2.Show()
        End If
    End Sub

    ''' <summary>
    ''' Entry point for a run: resets the module-level totals, rebuilds the scratch tables from
    ''' sales dated between REPVentas's two pickers, and ends by showing the report.
    ''' </summary>
    Sub SETreportCONIVA2()
        ' These three sums are zeroed here and read again only when the summary row is written, so
        ' any value they hold then comes from the per-row calls.
        sumatotalesconiva = 0
        sumaimpuestosesconiva = 0
        sumasubtotalesconiva = 0
        Dim TABLAVENTAS As New DataTable
        Dim fecha1 As String
        Dim fecha2 As String
        ' The dates are taken as the pickers' display text and passed to the query as strings.
        fecha1 = REPVentas.DateTimePicker1.Text
        fecha2 = REPVentas.DateTimePicker2.Text

        Try
            If TIPCON = 1 Then
                Dim adapterventas As OleDbDataAdapter
                Dim sqlventas As OleDbCommand
                sqlventas = New OleDbCommand
                adapterventas = New OleDbDataAdapter
                sqlventas.Connection = DBACC
                ' Both scratch tables are emptied before the sales query, so they stay empty even
                ' when the range has no sales.
                sqlventas.CommandText = "DELETE FROM t_Rep1_0"
                sqlventas.ExecuteNonQuery()
                sqlventas.CommandText = "DELETE FROM t_Rep1_1"
                sqlventas.ExecuteNonQuery()

                ' fecha2 is added before fecha1 because OleDb binds by position and the upper
                ' bound comes first. Only rows with Cancelada = '0' are read, in IDMOV order.
                sqlventas.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= ? AND FechaVenta >= ? AND Cancelada = '0' order by IDMOV asc"
                sqlventas.Parameters.AddWithValue("@fecha2", fecha2)
                sqlventas.Parameters.AddWithValue("@fecha1", fecha1)
                adapterventas = New OleDbDataAdapter(sqlventas)
                adapterventas.Fill(TABLAVENTAS)
            Else
                Dim adapterventas As SqlDataAdapter
                Dim sqlventas As SqlCommand
                sqlventas = New SqlCommand
                adapterventas = New SqlDataAdapter
                sqlventas.Connection = BDEXP
                sqlventas.CommandText = "DELETE FROM t_Rep1_0"
                sqlventas.ExecuteNonQuery()
                sqlventas.CommandText = "DELETE FROM t_Rep1_1"
                sqlventas.ExecuteNonQuery()

                sqlventas.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= @fecha2 AND FechaVenta >= @fecha1 AND Cancelada = '0' order by IDMOV asc"
                sqlventas.Parameters.AddWithValue("@fecha2", fecha2)
                sqlventas.Parameters.AddWithValue("@fecha1", fecha1)
                adapterventas = New SqlDataAdapter(sqlventas)
                adapterventas.Fill(TABLAVENTAS)
            End If

        Catch ex As Exception
            ' A failure is only shown and execution continues; a table left unfilled then leads to
            ' the no-sales message below.
            MsgBox(ex.Message)
        End Try

        If TABLAVENTAS.Rows.Count = 0 Then
            MsgBox("No existen ventas entre la seleccion de fechas que se indico.", vbInformation)
            Exit Sub
        End If

        ' Each detail row reaches SETreportCONIVACONTEO2 through module-level fields rather than
        ' arguments, so they are all set before the call. TotalADDRep gets the Neto amount after
        ' passing through FormatCurrency.
        For Each row As DataRow In TABLAVENTAS.Rows
            cajaREP = row("Caja").ToString
            ticketREP = row("ID").ToString
            remisionREP = row("IDRem").ToString
            facturaREP = row("IDFact").ToString
            FechaREP = row("FechaVenta").ToString
            TotalADDRep = FormatCurrency(row("Neto").ToString)
            SETreportCONIVACONTEO2()
        Next

        If TIPCON = 1 Then
            Dim newconu As OleDbCommand
            newconu = New OleDbCommand
            newconu.Connection = DBACC
            newconu.CommandText = "INSERT INTO t_Rep1_1 ([Fecha],[Subtotales],[Impuestos],[Totales]) Values (?,?,?,?)"
            ' The summary row's Fecha is the current moment as text, not a date from the range;
            ' the three sums are also stored as text.
            newconu.Parameters.AddWithValue("@Fecha", CStr(Date.Now))
            newconu.Parameters.AddWithValue("@Subtotales", CStr(sumasubtotalesconiva))
            newconu.Parameters.AddWithValue("@Impuestos", CStr(sumaimpuestosesconiva))
            newconu.Parameters.AddWithValue("@Totales", CStr(sumatotalesconiva))
            newconu.ExecuteNonQuery()
        Else
            Dim newconu As SqlCommand
            newconu = New SqlCommand
            newconu.Connection = BDEXP
            newconu.CommandText = "INSERT INTO t_Rep1_1 ([Fecha],[Subtotales],[Impuestos],[Totales]) Values (@Fecha,@Subtotales,@Impuestos,@Totales)"
            newconu.Parameters.AddWithValue("@Fecha", CStr(Date.Now))
            newconu.Parameters.AddWithValue("@Subtotales", CStr(sumasubtotalesconiva))
            newconu.Parameters.AddWithValue("@Impuestos", CStr(sumaimpuestosesconiva))
            newconu.Parameters.AddWithValue("@Totales", CStr(sumatotalesconiva))
            newconu.ExecuteNonQuery()
        End If
        ' Rendering reads the scratch tables, so it runs only after the summary row has been
        ' written.
        makerepconiva2()

    End Sub


End Module
