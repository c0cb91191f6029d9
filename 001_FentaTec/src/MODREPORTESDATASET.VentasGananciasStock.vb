' Builds a per-machine report of sales against cost and a per-article tally of units sold. It
' works against an OleDb database when TIPCON is 1 and against SQL Server otherwise, so each
' operation is written once for each provider. ArtiUpdateI adds one sold article's quantity and
' sale amount into t_RepDif. ArtiUpdateII then fills in provider cost and difference on those
' rows, and makerepVENTASGANANCIAS copies the c_RepDif rows into a report data set while the
' LoadGanancias form shows progress. SETVEntasStock looks up one sale and passes each of its lines
' to SETAGREGAVEntasStock through the shared codigoseleccionado and conteoseleccionado fields; all
' inputs and counters are module or form state that callers must set first.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data
Partial Module MODREPORTESDATASET

    ''' <summary>
    ''' Adds one sold article (CodigoI, CantidadI, NetoI) to the running totals kept in t_RepDif for
    ''' machine SERIAL. The first sale of a code inserts a row with zero provider cost and
    ''' difference, and later sales add to the stored quantity and sale total. A failing lookup
    ''' shows the message and changes nothing; exceptions from the insert or update are not caught
    ''' here and reach the caller.
    ''' </summary>
    Public Sub ArtiUpdateI()
        Dim tablven As New DataTable
        If TIPCON = 1 Then
            Dim Dataadp As New OleDbDataAdapter
            Dim sqlcmd As New OleDbCommand
            Try
                sqlcmd.Connection = DBACC
                ' With OleDb the parameters bind by position to the ? marks, so the order of the
                ' AddWithValue calls, not their names, must match the SQL.
                sqlcmd.CommandText = "SELECT Cantidad,CostoVentaTOT from t_RepDif where Maquina = ? AND Codigo = ?"
                sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
                sqlcmd.Parameters.AddWithValue("@Codigo", CodigoI)
                Dataadp = New OleDbDataAdapter(sqlcmd)
                Dataadp.Fill(tablven)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Else
            Dim Dataadp As New SqlDataAdapter
            Dim sqlcmd As New SqlCommand
            Try
                sqlcmd.Connection = BDEXP
                sqlcmd.CommandText = "SELECT Cantidad,CostoVentaTOT from t_RepDif where Maquina = @Maquina AND Codigo = @Codigo"
                sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
                sqlcmd.Parameters.AddWithValue("@Codigo", CodigoI)
                Dataadp = New SqlDataAdapter(sqlcmd)
                Dataadp.Fill(tablven)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End If


        ' With no row yet for this machine and code, the sale values become the initial totals.
        ' The method returns so that the accumulation below does not add them a second time.
        If tablven.Rows.Count = 0 Then
            If TIPCON = 1 Then
                Dim sqlcmd As New OleDbCommand
                sqlcmd.Connection = DBACC
                ' CostoProvTOT and DiferenciaTOT start at zero and are filled in later by
                ' ArtiUpdateII.
                sqlcmd.CommandText = "INSERT INTO t_RepDif ([Maquina],[Codigo],[Cantidad],[CostoProvTOT],[CostoVentaTOT],[DiferenciaTOT]) Values (?,?,?,'0',?,'0')"
                sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
                sqlcmd.Parameters.AddWithValue("@Codigo", CodigoI)
                sqlcmd.Parameters.AddWithValue("@Cantidad", CantidadI)
                sqlcmd.Parameters.AddWithValue("@CostoVentaTOT", NetoI)
                sqlcmd.ExecuteNonQuery()
            Else
                Dim sqlcmd As New SqlCommand
                sqlcmd.Connection = BDEXP
                sqlcmd.CommandText = "INSERT INTO t_RepDif ([Maquina],[Codigo],[Cantidad],[CostoProvTOT],[CostoVentaTOT],[DiferenciaTOT]) Values (@Maquina,@Codigo,@Cantidad,'0',@CostoVentaTOT,'0')"
                sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
                sqlcmd.Parameters.AddWithValue("@Codigo", CodigoI)
                sqlcmd.Parameters.AddWithValue("@Cantidad", CantidadI)
                sqlcmd.Parameters.AddWithValue("@CostoVentaTOT", NetoI)
                sqlcmd.ExecuteNonQuery()
            End If
            Exit Sub
        End If

        Dim CantidadD, CostoD As Decimal
        ' If several rows match, each iteration overwrites the previous values, so the last row
        ' returned is the one that gets added to.
        For Each row As DataRow In tablven.Rows
            ' The cost passes through a currency-formatted string, so it is rounded to the
            ' regional currency digits before being added; the quantity keeps all its decimals.
            CantidadD = CDec(row("Cantidad").ToString)
            CostoD = FormatCurrency(row("CostoVentaTOT").ToString)
        Next
        ' Example: a stored Cantidad of 3 and CostoVentaTOT of 150.00, with CantidadI 2 and NetoI
        ' 90.00, writes back 5 and 240.00.
        CostoD = NetoI + CostoD
        CantidadD = CantidadI + CantidadD

        If TIPCON = 1 Then
            Dim sqlcmd As New OleDbCommand
            sqlcmd.Connection = DBACC
            ' Parameter order here is Cantidad, CostoVentaTOT, Maquina, Codigo, matching the
            ' positional ? marks.
            sqlcmd.CommandText = "UPDATE t_RepDif SET Cantidad = ?, CostoVentaTOT = ? WHERE Maquina = ? AND Codigo = ?"
            sqlcmd.Parameters.AddWithValue("@Cantidad", CantidadD)
            sqlcmd.Parameters.AddWithValue("@CostoVentaTOT", CostoD)
            sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
            sqlcmd.Parameters.AddWithValue("@Codigo", CodigoI)
            sqlcmd.ExecuteNonQuery()
        Else
            Dim sqlcmd As New SqlCommand
            sqlcmd.Connection = BDEXP
            sqlcmd.CommandText = "UPDATE t_RepDif SET Cantidad = @Cantidad, CostoVentaTOT = @CostoVentaTOT WHERE Maquina = @Maquina AND Codigo = @Codigo"
            sqlcmd.Parameters.AddWithValue("@Cantidad", CantidadD)
            sqlcmd.Parameters.AddWithValue("@CostoVentaTOT", CostoD)
            sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
            sqlcmd.Parameters.AddWithValue("@Codigo", CodigoI)
            sqlcmd.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the provider cost total and the margin for every article of the machine, reading
    ''' c_RepDif and writing into t_RepDif. The LoadGanancias progress bar advances once per
    ''' article. Because only UPDATEs are issued, an article with no t_RepDif row for this machine
    ''' gets nothing written.
    ''' </summary>
    Public Sub ArtiUpdateII()
        Dim CantidadD, CostoProvD, DifD, CostoVentaD, CostoNC As Decimal
        Dim CodigoD As String
        Dim tablven As New DataTable
        ' The progress counters are shared module state, so they are reset before the bar's
        ' maximum is taken from the row count.
        ArticuloActual = 0
        ArticulosTotales = 0
        LoadGanancias.Label1.Text = "CalculandoII..."
        If TIPCON = 1 Then
            Dim Dataadp As New OleDbDataAdapter
            Dim sqlcmd As New OleDbCommand
            Try
                sqlcmd.Connection = DBACC
                sqlcmd.CommandText = "SELECT Codigo,Cantidad,costo,CostoVentaTOT from c_RepDif where Maquina = ?"
                sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
                Dataadp = New OleDbDataAdapter(sqlcmd)
                Dataadp.Fill(tablven)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Else
            Dim Dataadp As New SqlDataAdapter
            Dim sqlcmd As New SqlCommand
            Try
                sqlcmd.Connection = BDEXP
                sqlcmd.CommandText = "SELECT Codigo,Cantidad,costo,CostoVentaTOT from c_RepDif where Maquina = @Maquina"
                sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
                Dataadp = New SqlDataAdapter(sqlcmd)
                Dataadp.Fill(tablven)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

        End If
        ' Value is set while it is still 0, which fits any maximum. The maximum then becomes the
        ' row count, so the bar is full after the last article.
        LoadGanancias.ProgressBar1.Value = ArticuloActual
        ArticulosTotales = tablven.Rows.Count
        LoadGanancias.ProgressBar1.Maximum = ArticulosTotales
        LoadGanancias.Label2.Text = ArticuloActual & " / " & ArticulosTotales
        LoadGanancias.Refresh()
        ' Each article is written with its own UPDATE and exceptions are not caught. A failure
        ' midway therefore leaves earlier articles updated and later ones unchanged.
        For Each row As DataRow In tablven.Rows
            CodigoD = row("Codigo").ToString
            CantidadD = CDec(row("Cantidad").ToString)
            CostoNC = FormatCurrency(row("costo").ToString)
            CostoVentaD = FormatCurrency(row("CostoVentaTOT").ToString)
            ' Unit cost times quantity gives the provider total, and the difference is the sale
            ' total minus that. Example: costo 12.50 and Cantidad 4 give CostoProvTOT 50.00, and
            ' CostoVentaTOT 70.00 then gives DiferenciaTOT 20.00; a negative value means the
            ' article sold below cost.
            CostoProvD = CostoNC * CantidadD
            DifD = CostoVentaD - CostoProvD
            If TIPCON = 1 Then
                Dim sqlcmd As New OleDbCommand
                sqlcmd.Connection = DBACC
                sqlcmd.CommandText = "UPDATE t_RepDif SET CostoProvTOT = ?, DiferenciaTOT = ? WHERE Maquina = ? AND Codigo = ?"
                sqlcmd.Parameters.AddWithValue("@CostoProvTOT", CostoProvD)
                sqlcmd.Parameters.AddWithValue("@DiferenciaTOT", DifD)
                sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
                sqlcmd.Parameters.AddWithValue("@Codigo", CodigoD)
                sqlcmd.ExecuteNonQuery()
            Else
                Dim sqlcmd As New SqlCommand
                sqlcmd.Connection = BDEXP
                sqlcmd.CommandText = "UPDATE t_RepDif SET CostoProvTOT = @CostoProvTOT, DiferenciaTOT = @DiferenciaTOT WHERE Maquina = @Maquina AND Codigo = @Codigo"
                sqlcmd.Parameters.AddWithValue("@CostoProvTOT", CostoProvD)
                sqlcmd.Parameters.AddWithValue("@DiferenciaTOT", DifD)
                sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
                sqlcmd.Parameters.AddWithValue("@Codigo", CodigoD)
                sqlcmd.ExecuteNonQuery()
            End If

            ArticuloActual = ArticuloActual + 1
            LoadGanancias.ProgressBar1.Value = ArticuloActual
            LoadGanancias.Label2.Text = ArticuloActual & " / " & ArticulosTotales
            LoadGanancias.Refresh()
        Next
    End Sub
    ''' <summary>
    ''' Loads the DATAREPORTS.xsd schema from the executable's folder into a data set named
    ''' DataSource1. It copies the machine's c_RepDif rows into the t_GANANCIAS table, then loads
    ''' REP4.mrt into MainMenu.StiReport2 and either opens the designer or compiles and shows the
    ''' report, depending on the REPVentas check boxes. A missing or unreadable schema shows the
    ''' message and stops before any query runs.
    ''' </summary>
    Public Sub makerepVENTASGANANCIAS()
        Dim DS1 As New DataSet("DataSource1")
        ArticuloActual = 0
        ArticulosTotales = 0
        LoadGanancias.Label1.Text = "Generando Reporte..."
        Dim dt111 As New DataTable
        Try
            DS1.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        dt111.Clear()
        If TIPCON = 1 Then
            Dim sqlcmd As New OleDbCommand
            Dim dataadp As New OleDbDataAdapter
            sqlcmd.CommandText = "SELECT Codigo,descripcion,Cantidad,CostoProvTot,CostoVentaTOT,DiferenciaTOT from c_RepDif where Maquina = ?"
            sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
            sqlcmd.Connection = DBACC
            dataadp = New OleDbDataAdapter(sqlcmd)
            dataadp.Fill(dt111)
        Else
            Dim sqlcmd As New SqlCommand
            Dim dataadp As New SqlDataAdapter
            sqlcmd.CommandText = "SELECT Codigo,descripcion,Cantidad,CostoProvTot,CostoVentaTOT,DiferenciaTOT from c_RepDif where Maquina = @Maquina"
            sqlcmd.Parameters.AddWithValue("@Maquina", SERIAL)
            sqlcmd.Connection = BDEXP
            dataadp = New SqlDataAdapter(sqlcmd)
            dataadp.Fill(dt111)
        End If
        LoadGanancias.ProgressBar1.Value = ArticuloActual
        ArticulosTotales = dt111.Rows.Count
        LoadGanancias.ProgressBar1.Maximum = ArticulosTotales
        LoadGanancias.Label2.Text = ArticuloActual & " / " & ArticulosTotales
        LoadGanancias.Refresh()
        For Each row1 As DataRow In dt111.Rows
            ' The schema must define t_GANANCIAS. Tables returns Nothing for an unknown name, and
            ' NewRow would then throw.
            Dim agregar As DataRow = DS1.Tables("t_GANANCIAS").NewRow()
            agregar("Codigo") = row1("Codigo").ToString
            agregar("descripcion") = row1("descripcion").ToString
            agregar("Cantidad") = row1("Cantidad").ToString
            ' These amounts are stored as text produced by FormatCurrency, so they carry the
            ' regional currency symbol and digits rather than numeric values.
            agregar("CostoProvTOT") = FormatCurrency(row1("CostoProvTOT").ToString)
            agregar("CostoVentaTOT") = FormatCurrency(row1("CostoVentaTOT").ToString)
            agregar("DiferenciaTOT") = FormatCurrency(row1("DiferenciaTOT").ToString)
            DS1.Tables("t_GANANCIAS").Rows.Add(agregar)
            ArticuloActual = ArticuloActual + 1
            LoadGanancias.ProgressBar1.Value = ArticuloActual
            LoadGanancias.Label2.Text = ArticuloActual & " / " & ArticulosTotales
            LoadGanancias.Refresh()
        Next
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REP4.mrt")
        ' The data is registered under the data set's name, DataSource1, which is the name the
        ' report's data sources have to use.
        MainMenu.StiReport2.RegData(DS1.DataSetName, DS1)
        ' When CheckBox1 is checked, the report dictionary first takes its column definitions from
        ' the data set schema, and only then is it synchronized with the registered data.
        If REPVentas.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(DS1)
        End If
        MainMenu.StiReport2.Dictionary.Synchronize()
        If REPVentas.CheckBox2.Checked = True Then
            MainMenu.StiReport2.Design()
        Else
            ' An empty impfact keeps the report's own printer setting; any other value selects
            ' that printer.
            If impfact = "" Then
            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            MainMenu.StiReport2.Compile()
            MainMenu.StiReport2.Show()
        End If
    End Sub
    ''' <summary>
    ''' Loads the lines of one recorded sale from t_ventasREG for cash register cajaREP and adds
    ''' each line's quantity to the sold-units tally through SETAGREGAVEntasStock. Which identifier
    ''' column is searched depends on which of ticketREP, remisionREP and facturaREP are filled in.
    ''' </summary>
    Public Sub SETVEntasStock()
        Dim tablncred As New DataTable
        If TIPCON = 1 Then
            Dim Dataadp4 As New OleDbDataAdapter
            Dim sqlcmd As New OleDbCommand
            ' If factura and remision are empty, the ticket ID is searched, even when ticketREP is
            ' empty too. If ticket and factura are empty, IDRem is used, and if ticket and
            ' remision are empty, IDFact is used. When two or more are filled in, the call is
            ' rejected with a message.
            If facturaREP = "" And remisionREP = "" Then
                sqlcmd.CommandText = "SELECT * from t_ventasREG where ID = ? AND Caja = ?"
                sqlcmd.Parameters.AddWithValue("@ID", ticketREP)
            ElseIf facturaREP = "" And ticketREP = "" Then
                sqlcmd.CommandText = "SELECT * from t_ventasREG where IDRem = ? AND Caja = ?"
                sqlcmd.Parameters.AddWithValue("@ID", remisionREP)
            ElseIf remisionREP = "" And ticketREP = "" Then
                sqlcmd.CommandText = "SELECT * from t_ventasREG where IDFact = ? AND Caja = ?"
                sqlcmd.Parameters.AddWithValue("@ID", facturaREP)
            Else
                MsgBox("IDs invalidos", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Caja is added after the ID so that it binds to the second ? mark with OleDb.
            sqlcmd.Parameters.AddWithValue("@Caja", cajaREP)
            sqlcmd.Connection = DBACC
            Dataadp4 = New OleDbDataAdapter(sqlcmd)
            Dataadp4.Fill(tablncred)
        Else
            Dim Dataadp4 As New SqlDataAdapter
            Dim sqlcmd As New SqlCommand
            If facturaREP = "" And remisionREP = "" Then
                sqlcmd.CommandText = "SELECT * from t_ventasREG where ID = @ID AND Caja = @Caja"
                sqlcmd.Parameters.AddWithValue("@ID", ticketREP)
            ElseIf facturaREP = "" And ticketREP = "" Then
                sqlcmd.CommandText = "SELECT * from t_ventasREG where IDRem = @ID AND Caja = @Caja"
                sqlcmd.Parameters.AddWithValue("@ID", remisionREP)
            ElseIf remisionREP = "" And ticketREP = "" Then
                sqlcmd.CommandText = "SELECT * from t_ventasREG where IDFact = @ID AND Caja = @Caja"
                sqlcmd.Parameters.AddWithValue("@ID", facturaREP)
            Else
                MsgBox("IDs invalidos", MsgBoxStyle.Critical)
                Exit Sub
            End If
            sqlcmd.Parameters.AddWithValue("@Caja", cajaREP)
            sqlcmd.Connection = BDEXP
            Dataadp4 = New SqlDataAdapter(sqlcmd)
            Dataadp4.Fill(tablncred)
        End If
        ' The selected code and count travel through shared module fields, so they must be set
        ' before each call to SETAGREGAVEntasStock.
        For Each row45 As DataRow In tablncred.Rows
            codigoseleccionado = row45("codigoart").ToString
            ' Val reads the leading number with a dot as decimal separator and yields 0 for
            ' non-numeric text, so such a line adds nothing to the tally.
            conteoseleccionado = Val(row45("cantidad").ToString)
            SETAGREGAVEntasStock()
        Next
    End Sub
    ''' <summary>
    ''' Adds conteoseleccionado to the Vendidos count of codigoseleccionado in t_Rep2_0, inserting
    ''' the row the first time the code appears. Rows are looked up by code alone, without any
    ''' machine filter.
    ''' </summary>
    Public Sub SETAGREGAVEntasStock()
        Dim tablncred As New DataTable
        If TIPCON = 1 Then
            Dim Dataadp4 As New OleDbDataAdapter
            Dim sqlcmd As New OleDbCommand
            sqlcmd.CommandText = "SELECT * from t_Rep2_0 where Codigo = ?"
            sqlcmd.Parameters.AddWithValue("@Codigo", codigoseleccionado)
            sqlcmd.Connection = DBACC
            Dataadp4 = New OleDbDataAdapter(sqlcmd)
            Dataadp4.Fill(tablncred)
        Else
            Dim Dataadp4 As New SqlDataAdapter
            Dim sqlcmd As New SqlCommand
            sqlcmd.CommandText = "SELECT * from t_Rep2_0 where Codigo = @Codigo"
            sqlcmd.Parameters.AddWithValue("@Codigo", codigoseleccionado)
            sqlcmd.Connection = BDEXP
            Dataadp4 = New SqlDataAdapter(sqlcmd)
            Dataadp4.Fill(tablncred)
        End If
        If tablncred.Rows.Count = 0 Then
            If TIPCON = 1 Then
                Dim sqlcmdUPX As New OleDbCommand
                sqlcmdUPX.Connection = DBACC
                sqlcmdUPX.CommandText = "INSERT INTO t_Rep2_0 ([Codigo],[Vendidos]) Values (?,?)"
                sqlcmdUPX.Parameters.AddWithValue("@Codigo", codigoseleccionado)
                sqlcmdUPX.Parameters.AddWithValue("@Vendidos", conteoseleccionado)
                sqlcmdUPX.ExecuteNonQuery()
            Else
                Dim sqlcmdUPX3 As New SqlCommand
                sqlcmdUPX3.Connection = BDEXP
                sqlcmdUPX3.CommandText = "INSERT INTO t_Rep2_0 ([Codigo],[Vendidos]) Values (@Codigo,@Vendidos)"
                sqlcmdUPX3.Parameters.AddWithValue("@Codigo", codigoseleccionado)
                sqlcmdUPX3.Parameters.AddWithValue("@Vendidos", conteoseleccionado)
                sqlcmdUPX3.ExecuteNonQuery()
            End If
        Else
            Dim nuevastock2, nuevastock As Double
            ' When more than one row exists for the code, the last one read supplies the base
            ' count.
            For Each row45 As DataRow In tablncred.Rows
                nuevastock2 = CDbl(row45("Vendidos").ToString)
            Next
            ' Example: a stored Vendidos of 3 and a line count of 2 writes back 5.
            nuevastock = nuevastock2 + conteoseleccionado
            If TIPCON = 1 Then
                Dim sqlcmdUPX As New OleDbCommand
                sqlcmdUPX.Connection = DBACC
                sqlcmdUPX.CommandText = "Update t_Rep2_0 SET Vendidos = ? where Codigo = ?"
                sqlcmdUPX.Parameters.AddWithValue("@Vendidos", nuevastock)
                sqlcmdUPX.Parameters.AddWithValue("@Codigo", codigoseleccionado)
                sqlcmdUPX.ExecuteNonQuery()
            Else
                Dim sqlcmdUPX3 As New SqlCommand
                sqlcmdUPX3.Connection = BDEXP
                sqlcmdUPX3.CommandText = "Update t_Rep2_0 SET Vendidos = @Vendidos where Codigo = @Codigo"
                sqlcmdUPX3.Parameters.AddWithValue("@Vendidos", nuevastock)
                sqlcmdUPX3.Parameters.AddWithValue("@Codigo", codigoseleccionado)
                sqlcmdUPX3.ExecuteNonQuery()
            End If
        End If
    End Sub

End Module
