' Builds the data behind a sales-and-stock report and a sales-profit report, reading through the
' OLE DB connection DBACC when TIPCON is 1 and through the SQL Server connection BDEXP otherwise.
' SETreportVENTASSTOCK empties the work tables, fetches the branch's sales for the picked dates,
' calls SETVEntasStock once per sale, stores the date range in t_Rep2_1 and then calls
' makerepVENTASSTOCK, which copies c_Rep2_0 and t_Rep2_1 into an XSD-shaped DataSet and shows
' REP3.mrt. SETreportVENTASGANANCIAS walks the non-canceled sales behind a progress form and calls
' INSUPDARTICULOS per sale, which passes each article line on to ArtiUpdateI. These steps pass
' values only through module fields, so each field must be set before the call that reads it.
Imports Stimulsoft.Report
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Module MODREPORTESDATASET

    ''' <summary>
    ''' Copies the rows of c_Rep2_0 and t_Rep2_1 into a DataSet named "DataSource1" whose tables
    ''' come from DATAREPORTS.xsd, then loads REP3.mrt and either opens it in the designer or
    ''' compiles and previews it.
    ''' </summary>
    Public Sub makerepVENTASSTOCK()
        Dim dataset As New DataSet("DataSource1")
        Dim datatable As New DataTable
        Try
            ' Without the schema the dataset has no t_Rep2_0 or t_Rep2_1 tables, and the copy
            ' loops below would fail, so a schema error ends the method after showing the message.
            dataset.ReadXmlSchema(Application.StartupPath + "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        datatable.Clear()
        If TIPCON = 1 Then
            Dim comm As New OleDbCommand()
            Dim dataadap As New OleDbDataAdapter()
            comm.CommandText = "SELECT * from c_Rep2_0"
            comm.Connection = DBACC
            dataadap = New OleDbDataAdapter(comm)
            dataadap.Fill(datatable)
        Else
            Dim comm As New SqlCommand()
            Dim dataadap As New SqlDataAdapter()
            comm.CommandText = "SELECT * from c_Rep2_0"
            comm.Connection = BDEXP
            dataadap = New SqlDataAdapter(comm)
            dataadap.Fill(datatable)
        End If

        For Each row As DataRow In datatable.Rows
            Dim datarow2 As DataRow
            datarow2 = dataset.Tables("t_Rep2_0").NewRow()
            datarow2("Codigo") = row("codigo").ToString
            datarow2("Descripcion") = row("descripcion").ToString
            datarow2("Vendidos") = row("Vendidos").ToString
            ' The stock column is picked per branch by its name, so with idsucursal "3" the value
            ' comes from column "suc3".
            datarow2("Stock") = row("suc" & idsucursal).ToString
            dataset.Tables("t_Rep2_0").Rows.Add(datarow2)
        Next
        ' Removes the c_Rep2_0 rows so that the next loop only sees rows from t_Rep2_1. Otherwise
        ' each earlier row would also be copied as a date row with empty fields.
        datatable.Clear()

        'FECHAS
        If TIPCON = 1 Then
            Dim comm As New OleDbCommand()
            Dim dataadap As New OleDbDataAdapter()
            comm.CommandText = "SELECT * from t_Rep2_1"
            comm.Connection = DBACC
            dataadap = New OleDbDataAdapter(comm)
            dataadap.Fill(datatable)
        Else
            Dim comm As New SqlCommand()
            Dim dataadap As New SqlDataAdapter()
            comm.CommandText = "SELECT * from t_Rep2_1"
            comm.Connection = BDEXP
            dataadap = New SqlDataAdapter(comm)
            dataadap.Fill(datatable)
        End If

        For Each row As DataRow In datatable.Rows
            Dim datarow2 As DataRow
            datarow2 = dataset.Tables("t_Rep2_1").NewRow()
            datarow2("FechaIn") = row("FechaIn").ToString
            datarow2("FechaFin") = row("FechaFin").ToString
            datarow2("Sucursal") = row("Sucursal").ToString
            dataset.Tables("t_Rep2_1").Rows.Add(datarow2)
        Next

        MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REP\REP3.mrt")
        ' Registers the data under the DataSet's own name, "DataSource1", which is the name the
        ' template's data sources are looked up by.
        MainMenu.StiReport2.RegData(dataset.DataSetName, dataset)
        If REPVentas.CheckBox1.Checked = True Then
            ' When CheckBox1 is ticked, the XSD tables are imported into the report dictionary
            ' before Synchronize aligns the dictionary with the registered data.
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(dataset)
        End If
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' CheckBox2 opens the report designer in place of the compiled preview.
        If REPVentas.CheckBox2.Checked = True Then
            MainMenu.StiReport2.Design()
        Else
            ' An empty impfact keeps the report's own printer setting, and any other value names
            ' the printer to use.
            If impfact = "" Then
            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            MainMenu.StiReport2.Compile()
            MainMenu.StiReport2.Show()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the stock report's work tables for the branch idsucursal and the dates shown in
    ''' REPVentas, and then shows the report through makerepVENTASSTOCK.
    ''' </summary>
    Public Sub SETreportVENTASSTOCK()
        Dim FECHAINICIAL As String = REPVentas.DateTimePicker1.Text
        Dim FECHAFINAL As String = REPVentas.DateTimePicker2.Text
        Dim datatable2 As New DataTable
        Try
            If TIPCON = 1 Then
                Dim comm As New OleDbCommand()
                Dim data_adaptador As New OleDbDataAdapter()
                comm.Connection = DBACC
                comm.CommandText = "DELETE FROM t_Rep2_0"
                ' Both work tables are emptied on the database before any new rows are written, so
                ' the report only reflects this run.
                comm.ExecuteNonQuery() 'delete 2 table
                comm.CommandText = "DELETE FROM t_Rep2_1"
                comm.ExecuteNonQuery()
                comm.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= ? AND FechaVenta >= ? AND IDSucursal = ? order by IDMOV asc"
                ' OLE DB binds "?" placeholders by position and not by name, so parameters are
                ' added in the order they appear in the SQL: the end date first, then the start
                ' date, then the branch.
                comm.Parameters.AddWithValue("@FechaFinal", FECHAFINAL)
                comm.Parameters.AddWithValue("@FechaInicial", FECHAINICIAL)
                ' When idsucursal is Nothing, an empty string is sent in its place, so the
                ' parameter still carries a value.
                comm.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                data_adaptador = New OleDbDataAdapter(comm)
                data_adaptador.Fill(datatable2)
            Else
                Dim comm As New SqlCommand
                Dim data_adaptador As New SqlDataAdapter
                comm.Connection = BDEXP
                comm.CommandText = "DELETE FROM t_Rep2_0"
                comm.ExecuteNonQuery() 'delete 2 table
                comm.CommandText = "DELETE FROM t_Rep2_1"
                comm.ExecuteNonQuery()
                comm.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= @FechaFinal AND FechaVenta >= @FechaInicial AND IDSucursal = @IDSucursal order by IDMOV asc"
                comm.Parameters.AddWithValue("@FechaFinal", FECHAFINAL)
                comm.Parameters.AddWithValue("@FechaInicial", FECHAINICIAL)
                comm.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                data_adaptador = New SqlDataAdapter(comm)
                data_adaptador.Fill(datatable2)
            End If
        Catch ex As Exception
            ' A failed query is only reported here. The method goes on with an empty table, so the
            ' user also sees the "no sales" message below.
            MsgBox(ex.Message)
        End Try
        Dim totalventa As Decimal = 0
        Dim subtotal As Decimal = 0
        Dim ivatotal As Decimal = 0
        If datatable2.Rows.Count = 0 Then
            MsgBox("No existen ventas entre la seleccion de fechas que se indico.", MsgBoxStyle.Information)
        Else
            For Each row As DataRow In datatable2.Rows
                ' These four module fields are the input that SETVEntasStock reads for the current
                ' sale, so they must be set before each call.
                cajaREP = row("Caja").ToString
                ticketREP = row("ID").ToString
                remisionREP = row("IDRem").ToString
                facturaREP = row("IDFact").ToString
                SETVEntasStock()
            Next
            If TIPCON = 1 Then
                Dim comm2 As New OleDbCommand
                comm2.Connection = DBACC
                ' One row records the date range and branch name. makerepVENTASSTOCK later copies
                ' it into the report's t_Rep2_1 table.
                comm2.CommandText = "INSERT INTO t_Rep2_1 ([FechaIn],[FechaFin],[Sucursal]) Values (?,?,?)"
                comm2.Parameters.AddWithValue("@FechaIn", FECHAINICIAL)
                comm2.Parameters.AddWithValue("@FechaFin", FECHAFINAL)
                comm2.Parameters.AddWithValue("@Sucursal", If(namesucursal, ""))
                comm2.ExecuteNonQuery()
            Else
                Dim comm2 As New SqlCommand
                comm2.Connection = BDEXP
                comm2.CommandText = "INSERT INTO t_Rep2_1 ([FechaIn],[FechaFin],[Sucursal]) Values (@FechaIn,@FechaFin,@Sucursal)"
                comm2.Parameters.AddWithValue("@FechaIn", FECHAINICIAL)
                comm2.Parameters.AddWithValue("@FechaFin", FECHAFINAL)
                comm2.Parameters.AddWithValue("@Sucursal", If(namesucursal, ""))
                comm2.ExecuteNonQuery()
            End If
            makerepVENTASSTOCK()
        End If
    End Sub
    ''' <summary>
    ''' Fills the profit data for the picked dates with the main menu disabled and a progress form
    ''' shown, then calls ArtiUpdateII and makerepVENTASGANANCIAS. Every exit path turns MainMenu
    ''' back on.
    ''' </summary>
    Public Sub SETreportVENTASGANANCIAS()
        MainMenu.Enabled = False
        ' MAKEYE is the abort flag checked after each sale, and the counters drive the progress
        ' bar, so all three are reset at the start of each run.
        MAKEYE = "0"
        ArticuloActual = 0
        ArticulosTotales = 0
        LoadGanancias.Label1.Text = "Calculando..."
        Dim FECHAINICIAL As String = REPVentas.DateTimePicker1.Text
        Dim FECHAFINAL As String = REPVentas.DateTimePicker2.Text
        Dim datatable2 As New DataTable
        Try
            If TIPCON = 1 Then
                Dim comm As New OleDbCommand()
                Dim data_adaptador As New OleDbDataAdapter()
                comm.Connection = DBACC
                ' Only the rows for this machine's SERIAL are removed, and rows written for other
                ' values of Maquina stay in t_RepDif.
                comm.CommandText = "DELETE FROM t_RepDif where Maquina = ?"
                comm.Parameters.AddWithValue("@Maquina", If(SERIAL, ""))
                comm.ExecuteNonQuery()
                ' The same command object is used for the next query. Clearing removes the Maquina
                ' parameter, which would otherwise take the first "?" position in the SELECT.
                comm.Parameters.Clear()
                comm.CommandText = "SELECT Caja,ID,IDRem,IDFact,Ticket,Remision,Facturada from t_ventasDetalle where FechaVenta <= ? AND FechaVenta >= ? AND IDSucursal = ? AND Cancelada = '0' order by IDMOV asc"
                comm.Parameters.AddWithValue("@FechaFinal", FECHAFINAL)
                comm.Parameters.AddWithValue("@FechaInicial", FECHAINICIAL)
                comm.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                data_adaptador = New OleDbDataAdapter(comm)
                data_adaptador.Fill(datatable2)
            Else
                Dim comm As New SqlCommand
                Dim data_adaptador As New SqlDataAdapter
                comm.Connection = BDEXP
                comm.CommandText = "DELETE FROM t_RepDif where Maquina = @Maquina"
                comm.Parameters.AddWithValue("@Maquina", If(SERIAL, ""))
                comm.ExecuteNonQuery()
                comm.Parameters.Clear()
                comm.CommandText = "SELECT Caja,ID,IDRem,IDFact,Ticket,Remision,Facturada from t_ventasDetalle where FechaVenta <= @FechaFinal AND FechaVenta >= @FechaInicial AND IDSucursal = @IDSucursal AND Cancelada = '0' order by IDMOV asc"
                comm.Parameters.AddWithValue("@FechaFinal", FECHAFINAL)
                comm.Parameters.AddWithValue("@FechaInicial", FECHAINICIAL)
                comm.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                data_adaptador = New SqlDataAdapter(comm)
                data_adaptador.Fill(datatable2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            MainMenu.Enabled = True
            Exit Sub
        End Try

        If datatable2.Rows.Count = 0 Then
            MsgBox("No existen ventas entre la seleccion de fechas que se indico.", MsgBoxStyle.Information)
            MainMenu.Enabled = True
            Exit Sub
        End If
        LoadGanancias.Show()
        ' The progress bar counts sales, not article lines. For example, with 40 sales the label
        ' goes from "0 / 40" to "40 / 40".
        ArticulosTotales = datatable2.Rows.Count
        LoadGanancias.ProgressBar1.Maximum = ArticulosTotales
        LoadGanancias.ProgressBar1.Value = ArticuloActual
        LoadGanancias.Label2.Text = ArticuloActual & " / " & ArticulosTotales
        LoadGanancias.Refresh()
        For Each row As DataRow In datatable2.Rows
            DIFMAQUINA = row("Caja").ToString
            ' Ticket is checked before Remision, and Remision before Facturada, so a sale flagged
            ' as more than one type is handled as the first match. If none of the flags is "1",
            ' DIFIDVENTA and DIFTIPVENTA keep the values from the previous row.
            If row("Ticket").ToString = "1" Then
                DIFIDVENTA = row("ID").ToString
                DIFTIPVENTA = "1"
            ElseIf row("Remision").ToString = "1" Then
                DIFIDVENTA = row("IDRem").ToString
                DIFTIPVENTA = "2"
            ElseIf row("Facturada").ToString = "1" Then
                DIFIDVENTA = row("IDFact").ToString
                DIFTIPVENTA = "3"
            End If
            INSUPDARTICULOS()
            ' MAKEYE is public, so anything running during INSUPDARTICULOS can set it to "1". The
            ' loop then closes the progress form and leaves without calling ArtiUpdateII or
            ' building the report.
            If MAKEYE = "1" Then
                LoadGanancias.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End If
            ArticuloActual = ArticuloActual + 1
            LoadGanancias.ProgressBar1.Value = ArticuloActual
            LoadGanancias.Label2.Text = ArticuloActual & " / " & ArticulosTotales
            LoadGanancias.Refresh()
        Next
        ArtiUpdateII()
        makerepVENTASGANANCIAS()
        MainMenu.Enabled = True
        LoadGanancias.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the article lines of the sale named by DIFMAQUINA, DIFIDVENTA and DIFTIPVENTA, then
    ''' passes each line to ArtiUpdateI through CodigoI, CantidadI and NetoI.
    ''' </summary>
    Public Sub INSUPDARTICULOS()
        Dim datatable2 As New DataTable
        Try
            If TIPCON = 1 Then
                Dim comm As New OleDbCommand()
                Dim data_adaptador As New OleDbDataAdapter()
                comm.Connection = DBACC
                ' The sale type picks which ID column the value is matched on: "1" uses ID, "2"
                ' uses IDRem and "3" uses IDFact. For any other type the command text stays empty,
                ' Fill throws, and the catch shows the message and returns.
                If DIFTIPVENTA = "1" Then
                    comm.CommandText = "SELECT codigoart,cantidad,neto from t_ventasREG where Caja = ? AND ID = ?"
                ElseIf DIFTIPVENTA = "2" Then
                    comm.CommandText = "SELECT codigoart,cantidad,neto from t_ventasREG where Caja = ? AND IDRem = ?"
                ElseIf DIFTIPVENTA = "3" Then
                    comm.CommandText = "SELECT codigoart,cantidad,neto from t_ventasREG where Caja = ? AND IDFact = ?"
                End If
                comm.Parameters.AddWithValue("@Caja", If(DIFMAQUINA, ""))
                comm.Parameters.AddWithValue("@IDVenta", If(DIFIDVENTA, ""))
                data_adaptador = New OleDbDataAdapter(comm)
                data_adaptador.Fill(datatable2)
            Else
                Dim comm As New SqlCommand
                Dim data_adaptador As New SqlDataAdapter
                comm.Connection = BDEXP
                If DIFTIPVENTA = "1" Then
                    comm.CommandText = "SELECT codigoart,cantidad,neto from t_ventasREG where Caja = @Caja AND ID = @IDVenta"
                ElseIf DIFTIPVENTA = "2" Then
                    comm.CommandText = "SELECT codigoart,cantidad,neto from t_ventasREG where Caja = @Caja AND IDRem = @IDVenta"
                ElseIf DIFTIPVENTA = "3" Then
                    comm.CommandText = "SELECT codigoart,cantidad,neto from t_ventasREG where Caja = @Caja AND IDFact = @IDVenta"
                End If
                comm.Parameters.AddWithValue("@Caja", If(DIFMAQUINA, ""))
                comm.Parameters.AddWithValue("@IDVenta", If(DIFIDVENTA, ""))
                data_adaptador = New SqlDataAdapter(comm)
                data_adaptador.Fill(datatable2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        For Each row As DataRow In datatable2.Rows
            CodigoI = row("codigoart").ToString
            ' cantidad must hold a number, because CDec cannot convert the empty string that a
            ' null gives, and this line is outside the Try.
            CantidadI = CDec(row("cantidad").ToString)
            ' neto is formatted as currency text by FormatCurrency and then converted back to
            ' Decimal when it is assigned to NetoI.
            NetoI = FormatCurrency(row("neto").ToString)
            ArtiUpdateI()
        Next
    End Sub
    Dim codigoADDREP2 As String
    Dim codigoseleccionado As String
    Dim conteoseleccionado As Double
    ''' <summary>
    ''' CodigoI, CantidadI and NetoI hold the current article line for ArtiUpdateI and are
    ''' overwritten on each line.
    ''' </summary>
    Dim CodigoI As String
    Dim CantidadI As Decimal
    Dim NetoI As Decimal
    Public CajaReportesSelected As String
    Dim FechaREP As String
    Dim TotalADDRep As Decimal
    ''' <summary>
    ''' Hold the cash register and the ticket, delivery-note and invoice IDs of the current sale
    ''' while SETVEntasStock runs.
    ''' </summary>
    Dim cajaREP As String
    Dim ticketREP As String
    Dim remisionREP As String
    Dim facturaREP As String
    Dim sumatotalessiniva As Decimal
    Dim sumatotalesconiva As Decimal
    Dim sumaimpuestosesconiva As Decimal
    Dim sumasubtotalesconiva As Decimal
    Public CajaRepPrint As String
    Public IDREpPrint As String
    ''' <summary>
    ''' Set by SETreportVENTASGANANCIAS for each sale and read by INSUPDARTICULOS. DIFTIPVENTA is
    ''' "1", "2" or "3" for ticket, delivery note or invoice.
    ''' </summary>
    Dim DIFTIPVENTA As String = ""
    Dim DIFMAQUINA As String = ""
    Dim DIFIDVENTA As String = ""
    Public idfact As String = ""
    Public idrem As String = ""
    ''' <summary>
    ''' Abort flag for the profit loop, where "1" stops the run after the current sale.
    ''' </summary>
    Public MAKEYE As String = "0"
    ''' <summary>
    ''' Progress position and total for the LoadGanancias bar, both counted in sales.
    ''' </summary>
    Dim ArticuloActual As Integer = 0
    Dim ArticulosTotales As Integer = 0
    Public IDApartadoPrint As String = ""
End Module
