' Builds two sales reports over a date range chosen on REPVentas: one with subtotals, taxes and
' totals, and one with totals only. Each SETreport routine empties the work tables t_Rep1_0 and
' t_Rep1_1 and reads the non-cancelled rows of t_ventasDetalle in range. It passes each sale
' through module-level values such as FechaREP and TotalADDRep to a per-row routine, writes one
' summary row to t_Rep1_1, and calls the matching makerep routine. That routine copies both tables
' into a DataSet shaped by DATAREPORTS.xsd and opens the report. Every database step branches on
' TIPCON: 1 uses OleDb on DBACC with positional ? parameters, anything else uses SqlClient on
' BDEXP with named parameters.
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Module MODREPORTESDATASET

    ''' <summary>
    ''' Turns the filled work tables into the tax-detail report, so it must run after
    ''' SETreportCONIVA has refilled t_Rep1_0 and t_Rep1_1. The DataSet name DataSource1 is the name
    ''' registered with the report, so the report's data source must use that name.
    ''' </summary>
    Sub makerepconiva()
        Dim DS As New DataSet("DataSource1")
        Try
            ' The schema supplies the DataSet's t_Rep1_0 and t_Rep1_1 tables. Without it the later
            ' Tables(...) lookups would find nothing, so the routine shows the error and stops.
            DS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim DT As New DataTable
        Dim DR As DataRow
        DT.Clear()

        If TIPCON = 1 Then

            Dim SQLCMD1 As New OleDbCommand()
            Dim DTA2 As New OleDbDataAdapter
            SQLCMD1.CommandText = "SELECT * from t_Rep1_0 Order by Fecha ASC"
            SQLCMD1.Connection = DBACC
            DTA2 = New OleDbDataAdapter(SQLCMD1)
            DTA2.Fill(DT)
        Else
            Dim SQLCMD1 As New SqlCommand()
            Dim DTA2 As New SqlDataAdapter
            SQLCMD1.CommandText = "SELECT * from t_Rep1_0 Order by Fecha ASC"
            SQLCMD1.Connection = BDEXP
            DTA2 = New SqlDataAdapter(SQLCMD1)
            DTA2.Fill(DT)
        End If

        For Each DR In DT.Rows

            ' Each row is copied into the schema table with Total as currency text in the current
            ' regional format, for example 150 becomes $150.00 where the culture uses $ and two
            ' decimals.
            Dim DRDES As DataRow = DS.Tables("t_Rep1_0").NewRow()
            DRDES("Fecha") = DR.Item("Fecha").ToString
            DRDES("Total") = FormatCurrency(DR.Item("Total").ToString)

            DS.Tables("t_Rep1_0").Rows.Add(DRDES)
        Next

        ' Clear drops the rows but keeps the columns from the first fill. The second Fill adds
        ' t_Rep1_1's columns, and the loop below sees only the new rows.
        DT.Clear()
        If TIPCON = 1 Then

            Dim SQLCMD1 As New OleDbCommand()
            Dim DTA2 As New OleDbDataAdapter
            SQLCMD1.CommandText = "SELECT * from t_Rep1_1"
            SQLCMD1.Connection = DBACC
            DTA2 = New OleDbDataAdapter(SQLCMD1)
            DTA2.Fill(DT)
        Else
            Dim SQLCMD1 As New SqlCommand()
            Dim DTA2 As New SqlDataAdapter
            SQLCMD1.CommandText = "SELECT * from t_Rep1_1"
            SQLCMD1.Connection = BDEXP
            DTA2 = New SqlDataAdapter(SQLCMD1)
            DTA2.Fill(DT)
        End If
        For Each DR In DT.Rows

            ' t_Rep1_1 holds the summary row written by SETreportCONIVA, and its three amounts are
            ' formatted the same way as Total above.
            Dim DRDES As DataRow = DS.Tables("t_Rep1_1").NewRow()
            DRDES("Fecha") = DR.Item("Fecha").ToString
            DRDES("Subtotales") = FormatCurrency(DR.Item("Subtotales").ToString)
            DRDES("Impuestos") = FormatCurrency(DR.Item("Impuestos").ToString)
            DRDES("Totales") = FormatCurrency(DR.Item("Totales").ToString)

            DS.Tables("t_Rep1_1").Rows.Add(DRDES)
        Next

        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REP1.mrt")
        MainMenu.StiReport2.RegData(DS.DataSetName, DS)

        ' When CheckBox1 on REPVentas is checked, the report dictionary takes its structure from
        ' the DataSet schema before it is synchronized with the registered data.
        If REPVentas.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(DS)
        End If

        MainMenu.StiReport2.Dictionary.Synchronize()
        ' CheckBox2 opens the designer instead of compiling and showing the report.
        If REPVentas.CheckBox2.Checked = True Then
            MainMenu.StiReport2.Design()
        Else

            ' An empty impfact leaves the printer setting as loaded from the report file; any
            ' other value is used as the printer name.
            If impfact = "" Then

            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If


            MainMenu.StiReport2.Compile()
            MainMenu.StiReport2.Show()
        End If

    End Sub


    ''' <summary>
    ''' Entry point for the tax report. It clears the work tables, aggregates the sales in the range
    ''' selected on REPVentas, and ends by calling makerepconiva.
    ''' </summary>
    Sub SETreportCONIVA()
        Dim DR As DataRow
        Dim DT As New DataTable

        Dim FechaINI As String
        FechaINI = REPVentas.DateTimePicker1.Text

        Dim FechaFIN As String
        FechaFIN = REPVentas.DateTimePicker2.Text

        Try
            If TIPCON = 1 Then

                Dim SQLCMD1 As New OleDbCommand()
                Dim DTA2 As New OleDbDataAdapter

                SQLCMD1.Connection = DBACC
                ' Both work tables are emptied first so each run starts with no rows.
                ' SETreportCONIVACONTEO depends on this, because its lookups must find only dates
                ' written during this run.
                SQLCMD1.CommandText = "DELETE FROM t_Rep1_0"
                SQLCMD1.ExecuteNonQuery()
                SQLCMD1.CommandText = "DELETE FROM t_Rep1_1"
                SQLCMD1.ExecuteNonQuery()

                ' OleDb binds ? by position, so FechaFIN must be added before FechaINI to match
                ' the <= then >= order. Only rows with Cancelada '0' are read, in IDMOV order.
                SQLCMD1.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= ? AND FechaVenta >= ? AND Cancelada = '0' order by IDMOV asc"
                SQLCMD1.Parameters.AddWithValue("?", FechaFIN)
                SQLCMD1.Parameters.AddWithValue("?", FechaINI)

                DTA2 = New OleDbDataAdapter(SQLCMD1)
                DTA2.Fill(DT)
            Else

                Dim SQLCMD1 As New SqlCommand()
                Dim DTA2 As New SqlDataAdapter


                SQLCMD1.Connection = BDEXP
                SQLCMD1.CommandText = "DELETE FROM t_Rep1_0"
                SQLCMD1.ExecuteNonQuery()
                SQLCMD1.CommandText = "DELETE FROM t_Rep1_1"
                SQLCMD1.ExecuteNonQuery()

                ' These parameters are named, so the order in which they are added does not affect
                ' binding.
                SQLCMD1.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= @FechaFIN AND FechaVenta >= @FechaINI AND Cancelada = '0' order by IDMOV asc"
                SQLCMD1.Parameters.AddWithValue("@FechaFIN", FechaFIN)
                SQLCMD1.Parameters.AddWithValue("@FechaINI", FechaINI)

                DTA2 = New SqlDataAdapter(SQLCMD1)
                DTA2.Fill(DT)

            End If
        Catch ex As Exception
            ' The error is shown and execution continues. If the error came before Fill, DT has no
            ' rows and the no-sales message follows.
            MsgBox(ex.Message)
        End Try


        ' Running sums over all sales in the range, later written as the single summary row of
        ' t_Rep1_1.
        Dim SUMSUBTOT As Decimal = 0
        Dim SUMNETO As Decimal = 0
        Dim SUMIMP As Decimal = 0
        If DT.Rows.Count = 0 Then
            MsgBox("No existen ventas entre la seleccion de fechas que se indico.", vbOKOnly + vbInformation)
        Else


            For Each DR In DT.Rows

                ' Each amount passes through FormatCurrency, which rounds it to the regional
                ' currency digits, before it is added back as a Decimal.
                SUMSUBTOT = SUMSUBTOT + FormatCurrency(DR.Item("Subtotal").ToString)
                SUMNETO = SUMNETO + FormatCurrency(DR.Item("Neto").ToString)
                SUMIMP = SUMIMP + FormatCurrency(DR.Item("Impuesto").ToString)


                ' FechaREP and TotalADDRep are module-level values read by SETreportCONIVACONTEO,
                ' so they must be set before each call. For example, two sales on the same date
                ' with Neto 100 and 50 end up as one t_Rep1_0 row with Total 150.
                FechaREP = DR.Item("FechaVenta").ToString
                TotalADDRep = FormatCurrency(DR.Item("Neto").ToString)

                SETreportCONIVACONTEO()

            Next
            If TIPCON = 1 Then

                Dim SQLCMD1 As New OleDbCommand

                SQLCMD1.Connection = DBACC


                ' The summary row is stamped with the current date and time, not the selected
                ' range. All amounts are sent as strings through CStr.
                SQLCMD1.CommandText = "INSERT INTO t_Rep1_1 ([Fecha],[Subtotales],[Impuestos],[Totales]) Values (?,?,?,?)"
                SQLCMD1.Parameters.AddWithValue("?", CStr(Date.Now))
                SQLCMD1.Parameters.AddWithValue("?", CStr(SUMSUBTOT))
                SQLCMD1.Parameters.AddWithValue("?", CStr(SUMIMP))
                SQLCMD1.Parameters.AddWithValue("?", CStr(SUMNETO))
                SQLCMD1.ExecuteNonQuery()

            Else

                Dim SQLCMD1 As New SqlCommand

                SQLCMD1.Connection = BDEXP


                SQLCMD1.CommandText = "INSERT INTO t_Rep1_1 ([Fecha],[Subtotales],[Impuestos],[Totales]) Values (@Fecha,@Subtotales,@Impuestos,@Totales)"
                SQLCMD1.Parameters.AddWithValue("@Fecha", CStr(Date.Now))
                SQLCMD1.Parameters.AddWithValue("@Subtotales", CStr(SUMSUBTOT))
                SQLCMD1.Parameters.AddWithValue("@Impuestos", CStr(SUMIMP))
                SQLCMD1.Parameters.AddWithValue("@Totales", CStr(SUMNETO))
                SQLCMD1.ExecuteNonQuery()

            End If
            ' The report is built only when at least one sale was found.
            makerepconiva()


        End If

    End Sub


    ''' <summary>
    ''' Adds the current sale to its date's row in t_Rep1_0, using FechaREP and TotalADDRep set by
    ''' the caller. It inserts a row the first time a date appears and updates that row afterwards,
    ''' so a repeated date is accumulated rather than duplicated. For example, a first sale of 100
    ''' inserts Total 100, and a later sale of 50 on the same date reads 100 and writes 150.
    ''' </summary>
    Sub SETreportCONIVACONTEO()
        Dim DT As New DataTable
        If TIPCON = 1 Then

            Dim SQLCMD1 As New OleDbCommand()
            Dim DTA2 As New OleDbDataAdapter

            ' Fecha is matched against the same FechaVenta text that was inserted earlier, so the
            ' lookup finds rows this routine wrote during the run.
            SQLCMD1.CommandText = "SELECT * from t_Rep1_0 where Fecha = ?"
            SQLCMD1.Parameters.AddWithValue("?", FechaREP)
            SQLCMD1.Connection = DBACC
            DTA2 = New OleDbDataAdapter(SQLCMD1)
            DTA2.Fill(DT)

        Else
            Dim SQLCMD1 As New SqlCommand()
            Dim DTA2 As New SqlDataAdapter


            SQLCMD1.CommandText = "SELECT * from t_Rep1_0 where Fecha = @Fecha"
            SQLCMD1.Parameters.AddWithValue("@Fecha", FechaREP)
            SQLCMD1.Connection = BDEXP
            DTA2 = New SqlDataAdapter(SQLCMD1)
            DTA2.Fill(DT)

        End If

        If DT.Rows.Count = 0 Then

            If TIPCON = 1 Then

                Dim SQLCMD1 As New OleDbCommand

                SQLCMD1.Connection = DBACC


                SQLCMD1.CommandText = "INSERT INTO t_Rep1_0 ([Fecha],[Total]) Values (?,?)"
                SQLCMD1.Parameters.AddWithValue("?", FechaREP)
                SQLCMD1.Parameters.AddWithValue("?", CStr(TotalADDRep))

                SQLCMD1.ExecuteNonQuery()

            Else

                Dim SQLCMD1 As New SqlCommand

                SQLCMD1.Connection = BDEXP

                SQLCMD1.CommandText = "INSERT INTO t_Rep1_0 ([Fecha],[Total]) Values (@Fecha,@Total)"
                SQLCMD1.Parameters.AddWithValue("@Fecha", FechaREP)
                SQLCMD1.Parameters.AddWithValue("@Total", CStr(TotalADDRep))

                SQLCMD1.ExecuteNonQuery()

            End If


        Else
            Dim TotalADD As Decimal
            Dim TotALini As Decimal
            ' With one row per date the loop runs once. If several rows matched, the Total of the
            ' last row would be used.
            For Each DR As DataRow In DT.Rows
                TotALini = FormatCurrency(DR.Item("Total").ToString)
            Next
            ' The new total is the stored total for the date plus this sale's Neto.
            TotalADD = TotalADDRep + TotALini

            If TIPCON = 1 Then

                Dim SQLCMD1 As New OleDbCommand

                SQLCMD1.Connection = DBACC


                SQLCMD1.CommandText = "Update t_Rep1_0 SET Total = ? where Fecha = ?"
                SQLCMD1.Parameters.AddWithValue("?", CStr(TotalADD))
                SQLCMD1.Parameters.AddWithValue("?", FechaREP)

                SQLCMD1.ExecuteNonQuery()

            Else
                Dim SQLCMD1 As New SqlCommand

                SQLCMD1.Connection = BDEXP

                SQLCMD1.CommandText = "Update t_Rep1_0 SET Total = @Total where Fecha = @Fecha"
                SQLCMD1.Parameters.AddWithValue("@Total", CStr(TotalADD))
                SQLCMD1.Parameters.AddWithValue("@Fecha", FechaREP)

                SQLCMD1.ExecuteNonQuery()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works like makerepconiva but loads REP2.mrt. From t_Rep1_1 only Fecha and Totales are
    ''' copied, so the subtotal and tax columns in the schema table are left unset.
    ''' </summary>
    Sub makerepsiniva()
        Dim DS As New DataSet("DataSource1")
        Try
            DS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim DT As New DataTable
        Dim DR As DataRow
        DT.Clear()

        If TIPCON = 1 Then

            Dim SQLCMD1 As New OleDbCommand()
            Dim DTA2 As New OleDbDataAdapter
            SQLCMD1.CommandText = "SELECT * from t_Rep1_0 Order by Fecha ASC"
            SQLCMD1.Connection = DBACC
            DTA2 = New OleDbDataAdapter(SQLCMD1)
            DTA2.Fill(DT)
        Else
            Dim SQLCMD1 As New SqlCommand()
            Dim DTA2 As New SqlDataAdapter
            SQLCMD1.CommandText = "SELECT * from t_Rep1_0 Order by Fecha ASC"
            SQLCMD1.Connection = BDEXP
            DTA2 = New SqlDataAdapter(SQLCMD1)
            DTA2.Fill(DT)
        End If

        For Each DR In DT.Rows

            Dim DRDES As DataRow = DS.Tables("t_Rep1_0").NewRow()
            DRDES("Fecha") = DR.Item("Fecha").ToString
            DRDES("Total") = FormatCurrency(DR.Item("Total").ToString)

            DS.Tables("t_Rep1_0").Rows.Add(DRDES)
        Next

        ' DT is reused as in makerepconiva: its rows are dropped and its columns kept before the
        ' second fill.
        DT.Clear()
        If TIPCON = 1 Then

            Dim SQLCMD1 As New OleDbCommand()
            Dim DTA2 As New OleDbDataAdapter
            SQLCMD1.CommandText = "SELECT * from t_Rep1_1"
            SQLCMD1.Connection = DBACC
            DTA2 = New OleDbDataAdapter(SQLCMD1)
            DTA2.Fill(DT)
        Else
            Dim SQLCMD1 As New SqlCommand()
            Dim DTA2 As New SqlDataAdapter
            SQLCMD1.CommandText = "SELECT * from t_Rep1_1"
            SQLCMD1.Connection = BDEXP
            DTA2 = New SqlDataAdapter(SQLCMD1)
            DTA2.Fill(DT)
        End If
        For Each DR In DT.Rows

            Dim DRDES As DataRow = DS.Tables("t_Rep1_1").NewRow()
            DRDES("Fecha") = DR.Item("Fecha").ToString

            DRDES("Totales") = FormatCurrency(DR.Item("Totales").ToString)

            DS.Tables("t_Rep1_1").Rows.Add(DRDES)
        Next

        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REP2.mrt")
        MainMenu.StiReport2.RegData(DS.DataSetName, DS)

        If REPVentas.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(DS)
        End If

        MainMenu.StiReport2.Dictionary.Synchronize()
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
    ''' Entry point for the totals-only report. The module-level sumatotalessiniva is reset to 0
    ''' here, and whatever value it holds after the per-row calls becomes the Totales of the summary
    ''' row.
    ''' </summary>
    Sub SETreportSINIVA()
        sumatotalessiniva = 0
        Dim DR As DataRow
        Dim DT As New DataTable

        Dim FechaINI As String
        FechaINI = REPVentas.DateTimePicker1.Text

        Dim FechaFIN As String
        FechaFIN = REPVentas.DateTimePicker2.Text

        Try
            If TIPCON = 1 Then

                Dim SQLCMD1 As New OleDbCommand()
                Dim DTA2 As New OleDbDataAdapter

                SQLCMD1.Connection = DBACC
                ' Performs the same clearing and range query as SETreportCONIVA, with FechaFIN
                ' bound first for the positional ? parameters.
                SQLCMD1.CommandText = "DELETE FROM t_Rep1_0"
                SQLCMD1.ExecuteNonQuery()
                SQLCMD1.CommandText = "DELETE FROM t_Rep1_1"
                SQLCMD1.ExecuteNonQuery()

                SQLCMD1.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= ? AND FechaVenta >= ? AND Cancelada = '0' order by IDMOV asc"
                SQLCMD1.Parameters.AddWithValue("?", FechaFIN)
                SQLCMD1.Parameters.AddWithValue("?", FechaINI)

                DTA2 = New OleDbDataAdapter(SQLCMD1)
                DTA2.Fill(DT)
            Else

                Dim SQLCMD1 As New SqlCommand()
                Dim DTA2 As New SqlDataAdapter


                SQLCMD1.Connection = BDEXP
                SQLCMD1.CommandText = "DELETE FROM t_Rep1_0"
                SQLCMD1.ExecuteNonQuery()
                SQLCMD1.CommandText = "DELETE FROM t_Rep1_1"
                SQLCMD1.ExecuteNonQuery()

                SQLCMD1.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= @FechaFIN AND FechaVenta >= @FechaINI AND Cancelada = '0' order by IDMOV asc"
                SQLCMD1.Parameters.AddWithValue("@FechaFIN", FechaFIN)
                SQLCMD1.Parameters.AddWithValue("@FechaINI", FechaINI)

                DTA2 = New SqlDataAdapter(SQLCMD1)
                DTA2.Fill(DT)

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Dim SUMSUBTOT As Decimal = 0
        Dim SUMNETO As Decimal = 0
        Dim SUMIMP As Decimal = 0
        If DT.Rows.Count = 0 Then
            MsgBox("No existen ventas entre la seleccion de fechas que se indico.", vbOKOnly + vbInformation)
        Else


            For Each DR In DT.Rows

                ' Sets the module-level values cajaREP, ticketREP, remisionREP, facturaREP,
                ' FechaREP and TotalADDRep from the columns Caja, ID, IDRem, IDFact, FechaVenta
                ' and Neto. SETreportSINIVACONTEO reads them, and each row overwrites them.
                cajaREP = DR.Item("Caja").ToString
                ticketREP = DR.Item("ID").ToString
                remisionREP = DR.Item("IDRem").ToString
                facturaREP = DR.Item("IDFact").ToString
                FechaREP = DR.Item("FechaVenta").ToString
                TotalADDRep = FormatCurrency(DR.Item("Neto").ToString)

                SETreportSINIVACONTEO()

            Next
            If TIPCON = 1 Then

                Dim SQLCMD1 As New OleDbCommand

                SQLCMD1.Connection = DBACC


                ' Only Fecha and Totales are written, which matches the columns makerepsiniva
                ' copies.
                SQLCMD1.CommandText = "INSERT INTO t_Rep1_1 ([Fecha],[Totales]) Values (?,?)"
                SQLCMD1.Parameters.AddWithValue("?", CStr(Date.Now))
                SQLCMD1.Parameters.AddWithValue("?", CStr(sumatotalessiniva))
                SQLCMD1.ExecuteNonQuery()

            Else

                Dim SQLCMD1 As New SqlCommand

                SQLCMD1.Connection = BDEXP


                SQLCMD1.CommandText = "INSERT INTO t_Rep1_1 ([Fecha],[Totales]) Values (@Fecha,@Totales)"
                SQLCMD1.Parameters.AddWithValue("@Fecha", CStr(Date.Now))
                SQLCMD1.Parameters.AddWithValue("@Totales", CStr(sumatotalessiniva))
                SQLCMD1.ExecuteNonQuery()

            End If
            ' The report is built only when at least one sale was found.
            makerepsiniva()


        End If

    End Sub

End Module
