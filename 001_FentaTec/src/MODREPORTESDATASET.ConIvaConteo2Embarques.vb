' Builds report data from sales and shipment tables. When TIPCON is 1 it reads from an Access
' connection (DBACC via OleDb); otherwise it reads from a SQL Server connection (BDEXP via
' SqlClient), running the same SQL in both branches except for the parameter markers.
' SETreportCONIVACONTEO2 keeps a running per-date total in t_Rep1_0. It sums the neto of taxed
' lines for the one ticket, remision or factura chosen by the module-level REP fields, then either
' inserts that date's row or adds to its stored Total, while also growing three module-level sums.
' SETreportEMBARQUECAMIONETAS copies a shipment header and its item lines into a dataset shaped by
' DATAREPORTS.xsd and passes it to MainMenu.StiReport2 for display.
Imports System.Data.OleDb

Partial Module MODREPORTESDATASET

    ''' <summary>
    ''' Starts by reading the existing t_Rep1_0 rows for FechaREP. A Nothing date is sent as an
    ''' empty string, as is every other Nothing parameter in this file. Whether any row comes back
    ''' decides between the insert path and the update path below.
    ''' </summary>
    Sub SETreportCONIVACONTEO2()
        Dim DTREP As New DataTable
        Dim SQM As OleDbCommand
        Dim SQA As OleDbDataAdapter
        Dim SQMMYSQL As SqlClient.SqlCommand
        Dim SQAMYSQL As SqlClient.SqlDataAdapter
        Dim CATCURPRO As String
        ' totaldesc holds the Total read back from t_Rep1_0, and sumatotaldesc is that value plus
        ' this call's SUMTOTAL.
        Dim subtotaldesc, totaldesc, sumatotaldesc As Decimal
        Dim INSQ As OleDbCommand
        Dim INSQMYSQL As SqlClient.SqlCommand
        Dim DRREP As DataRow
        Dim UPQ As OleDbCommand
        Dim UPQMYSQL As SqlClient.SqlCommand
        Dim IVACATCUT As String
        ' SUMTOTAL starts at 0 on each call. The module-level sumatotalesconiva,
        ' sumaimpuestosesconiva and sumasubtotalesconiva are only added to here and never reset.
        Dim SUTOTAL, SUMTOTAL, SUMIVA, IVACUT As Decimal

        If TIPCON = 1 Then
            SQM = New OleDbCommand
            SQA = New OleDbDataAdapter

            ' OleDb parameters are positional, so the order of the AddWithValue calls must match
            ' the order of the ? markers; the names are only labels.
            SQM.CommandText = "SELECT * from t_Rep1_0 where Fecha = ?"
            SQM.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
            SQM.Connection = DBACC
            SQA = New OleDbDataAdapter(SQM)
            SQA.Fill(DTREP)
        Else
            SQMMYSQL = New SqlClient.SqlCommand
            SQAMYSQL = New SqlClient.SqlDataAdapter

            SQMMYSQL.CommandText = "SELECT * from t_Rep1_0 where Fecha = @Fecha"
            SQMMYSQL.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
            SQMMYSQL.Connection = BDEXP
            SQAMYSQL = New SqlClient.SqlDataAdapter(SQMMYSQL)
            SQAMYSQL.Fill(DTREP)
        End If
        ' No row exists for this date yet, so the total is computed from the selected sale and
        ' inserted as a new row.
        If DTREP.Rows.Count = 0 Then
            DTREP.Clear()

            If TIPCON = 1 Then
                SQM = New OleDbCommand
                SQA = New OleDbDataAdapter

                ' Picks which identifier to search by. In VB a Nothing string compares equal to
                ' "", so unset fields count as empty. If factura and remision are both empty, the
                ' ticket is used even when it is empty too. If two or more identifiers are filled,
                ' no branch matches and the method exits with a message before writing anything.
                If facturaREP = "" And remisionREP = "" Then
                    SQM.CommandText = "SELECT * from t_ventasREG where ID = ? AND Caja = ?"
                    SQM.Parameters.AddWithValue("@ID", If(ticketREP, ""))
                    SQM.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf facturaREP = "" And ticketREP = "" Then
                    SQM.CommandText = "SELECT * from t_ventasREG where IDRem = ? AND Caja = ?"
                    SQM.Parameters.AddWithValue("@IDRem", If(remisionREP, ""))
                    SQM.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf remisionREP = "" And ticketREP = "" Then
                    SQM.CommandText = "SELECT * from t_ventasREG where IDFact = ? AND Caja = ?"
                    SQM.Parameters.AddWithValue("@IDFact", If(facturaREP, ""))
                    SQM.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                Else
                    MsgBox("Ids invalidos", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                SQM.Connection = DBACC
                SQA = New OleDbDataAdapter(SQM)
                SQA.Fill(DTREP)
            Else
                SQMMYSQL = New SqlClient.SqlCommand
                SQAMYSQL = New SqlClient.SqlDataAdapter

                If facturaREP = "" And remisionREP = "" Then
                    SQMMYSQL.CommandText = "SELECT * from t_ventasREG where ID = @ID AND Caja = @Caja"
                    SQMMYSQL.Parameters.AddWithValue("@ID", If(ticketREP, ""))
                    SQMMYSQL.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf facturaREP = "" And ticketREP = "" Then
                    SQMMYSQL.CommandText = "SELECT * from t_ventasREG where IDRem = @IDRem AND Caja = @Caja"
                    SQMMYSQL.Parameters.AddWithValue("@IDRem", If(remisionREP, ""))
                    SQMMYSQL.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf remisionREP = "" And ticketREP = "" Then
                    SQMMYSQL.CommandText = "SELECT * from t_ventasREG where IDFact = @IDFact AND Caja = @Caja"
                    SQMMYSQL.Parameters.AddWithValue("@IDFact", If(facturaREP, ""))
                    SQMMYSQL.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                Else
                    MsgBox("IDs invalidos", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                SQMMYSQL.Connection = BDEXP
                SQAMYSQL = New SqlClient.SqlDataAdapter(SQMMYSQL)
                SQAMYSQL.Fill(DTREP)

            End If
            ' Rows whose iva is "0" or empty are skipped, so only taxed lines reach the sums.
            ' Example: rows (neto 100, subdescuento 86.21, iva 16) and (neto 50, iva 0) give
            ' SUMTOTAL 100 and add 100, 13.79 and 86.21 to the three module-level sums.
            For Each DR As DataRow In DTREP.Rows
                IVACATCUT = DR("iva").ToString

                If IVACATCUT = "0" Or IVACATCUT = "" Then

                Else
                    ' FormatCurrency turns the text into a currency string in the current culture,
                    ' which is converted back to Decimal on assignment. The same neto value feeds
                    ' both the running SUMTOTAL and the per-row SUTOTAL.
                    SUMTOTAL += FormatCurrency(DR("neto").ToString)
                    SUTOTAL = FormatCurrency(DR("neto").ToString)
                    subtotaldesc = FormatCurrency(DR("subdescuento").ToString)
                    ' SUMIVA is this row's neto minus subdescuento, not a running figure; the
                    ' running figure is kept in sumaimpuestosesconiva.
                    SUMIVA = (SUTOTAL - subtotaldesc)
                    sumatotalesconiva += SUTOTAL
                    sumaimpuestosesconiva += SUMIVA
                    sumasubtotalesconiva += subtotaldesc
                End If

            Next

            ' When no taxed line is found the total is zero and no row is inserted, so the next
            ' call for the same date takes the insert path again.
            If SUMTOTAL = 0 Then
            Else
                If TIPCON = 1 Then
                    INSQ = New OleDbCommand
                    INSQ.Connection = DBACC
                    INSQ.CommandText = "INSERT INTO t_Rep1_0 ([Fecha],[Total]) Values (?,?)"
                    INSQ.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
                    ' Total is stored as the text from CStr, which formats the Decimal using the
                    ' current culture.
                    INSQ.Parameters.AddWithValue("@Total", CStr(SUMTOTAL))
                    INSQ.ExecuteNonQuery()
                Else
                    INSQMYSQL = New SqlClient.SqlCommand
                    INSQMYSQL.Connection = BDEXP
                    INSQMYSQL.CommandText = "INSERT INTO t_Rep1_0 ([Fecha],[Total]) Values (@Fecha,@Total)"
                    INSQMYSQL.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
                    INSQMYSQL.Parameters.AddWithValue("@Total", CStr(SUMTOTAL))
                    INSQMYSQL.ExecuteNonQuery()
                End If

            End If


        Else


            ' The loop leaves totaldesc holding the Total of the last row returned. If one date
            ' has several rows, the earlier ones are ignored.
            For Each DRREP In DTREP.Rows
                totaldesc = FormatCurrency(DRREP("Total").ToString)
            Next

            ' Clear drops the rows but keeps the t_Rep1_0 columns, and the next Fill adds the
            ' sales columns alongside them.
            DTREP.Clear()

            ' Uses the same identifier selection as the insert path. On invalid identifiers the
            ' method exits before the update, leaving the stored Total unchanged.
            If TIPCON = 1 Then
                SQM = New OleDbCommand
                SQA = New OleDbDataAdapter
                If facturaREP = "" And remisionREP = "" Then
                    SQM.CommandText = "SELECT * from t_ventasREG where ID = ? AND Caja = ?"
                    SQM.Parameters.AddWithValue("@ID", If(ticketREP, ""))
                    SQM.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf facturaREP = "" And ticketREP = "" Then
                    SQM.CommandText = "SELECT * from t_ventasREG where IDRem = ? AND Caja = ?"
                    SQM.Parameters.AddWithValue("@IDRem", If(remisionREP, ""))
                    SQM.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf remisionREP = "" And ticketREP = "" Then
                    SQM.CommandText = "SELECT * from t_ventasREG where IDFact = ? AND Caja = ?"
                    SQM.Parameters.AddWithValue("@IDFact", If(facturaREP, ""))
                    SQM.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                Else
                    MsgBox("Ids invalidos", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                SQM.Connection = DBACC
                SQA = New OleDbDataAdapter(SQM)
                SQA.Fill(DTREP)
            Else
                SQMMYSQL = New SqlClient.SqlCommand
                SQAMYSQL = New SqlClient.SqlDataAdapter
                If facturaREP = "" And remisionREP = "" Then
                    SQMMYSQL.CommandText = "SELECT * from t_ventasREG where ID = @ID AND Caja = @Caja"
                    SQMMYSQL.Parameters.AddWithValue("@ID", If(ticketREP, ""))
                    SQMMYSQL.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf facturaREP = "" And ticketREP = "" Then
                    SQMMYSQL.CommandText = "SELECT * from t_ventasREG where IDRem = @IDRem AND Caja = @Caja"
                    SQMMYSQL.Parameters.AddWithValue("@IDRem", If(remisionREP, ""))
                    SQMMYSQL.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                ElseIf remisionREP = "" And ticketREP = "" Then
                    SQMMYSQL.CommandText = "SELECT * from t_ventasREG where IDFact = @IDFact AND Caja = @Caja"
                    SQMMYSQL.Parameters.AddWithValue("@IDFact", If(facturaREP, ""))
                    SQMMYSQL.Parameters.AddWithValue("@Caja", If(cajaREP, ""))
                Else
                    MsgBox("IDs invalidos", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                SQMMYSQL.Connection = BDEXP
                SQAMYSQL = New SqlClient.SqlDataAdapter(SQMMYSQL)
                SQAMYSQL.Fill(DTREP)

            End If


            For Each DR As DataRow In DTREP.Rows
                IVACATCUT = DR("iva").ToString

                If IVACATCUT = "0" Or IVACATCUT = "" Then

                Else
                    SUMTOTAL += FormatCurrency(DR("neto").ToString)
                    SUTOTAL = FormatCurrency(DR("neto").ToString)
                    subtotaldesc = FormatCurrency(DR("subdescuento").ToString)
                    SUMIVA = (SUTOTAL - subtotaldesc)
                    sumatotalesconiva += SUTOTAL
                    sumaimpuestosesconiva += SUMIVA
                    sumasubtotalesconiva += subtotaldesc
                End If
            Next

            ' Example: a stored Total of 250 plus taxed neto of 100 from this sale gives 350,
            ' which is written to every t_Rep1_0 row with this Fecha. A zero SUMTOTAL still runs
            ' the update, rewriting the same value.
            sumatotaldesc = SUMTOTAL + totaldesc

            If TIPCON = 1 Then
                UPQ = New OleDbCommand
                UPQ.Connection = DBACC
                UPQ.CommandText = "Update t_Rep1_0 SET Total = ? where Fecha = ?"
                ' Total is added before Fecha because the SET marker comes before the WHERE marker
                ' in the OleDb statement.
                UPQ.Parameters.AddWithValue("@Total", CStr(sumatotaldesc))
                UPQ.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
                UPQ.ExecuteNonQuery()
            Else
                UPQMYSQL = New SqlClient.SqlCommand
                UPQMYSQL.Connection = BDEXP
                UPQMYSQL.CommandText = "Update t_Rep1_0 SET Total = @Total where Fecha = @Fecha"
                UPQMYSQL.Parameters.AddWithValue("@Total", CStr(sumatotaldesc))
                UPQMYSQL.Parameters.AddWithValue("@Fecha", If(FechaREP, ""))
                UPQMYSQL.ExecuteNonQuery()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the shipment report for the box and ID held in CajaRepPrint and IDREpPrint. The
    ''' dataset's tables and columns come from DATAREPORTS.xsd in the startup folder. If that schema
    ''' cannot be read, the error text is shown and nothing else runs.
    ''' </summary>
    Sub SETreportEMBARQUECAMIONETAS()
        ' RegData registers this dataset under the name "DataSource1" below, so that is the name
        ' under which the report template finds its data.
        Dim DSREP As New DataSet("DataSource1")
        Try
            DSREP.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim DTREP As New DataTable
        Dim SQAS As OleDbCommand
        Dim SQAA As OleDbDataAdapter
        Dim SQMMYSQL As SqlClient.SqlCommand
        Dim SQAMYSQL As SqlClient.SqlDataAdapter
        Dim RSEP As DataRow
        Dim RSEP2 As DataRow
        If TIPCON = 1 Then
            SQAS = New OleDbCommand
            SQAA = New OleDbDataAdapter
            SQAS.CommandText = "SELECT * from c_embarquesCamioneta_detalle where Caja = ? AND ID = ?"
            SQAS.Parameters.AddWithValue("@Caja", If(CajaRepPrint, ""))
            SQAS.Parameters.AddWithValue("@ID", If(IDREpPrint, ""))
            SQAS.Connection = DBACC
            SQAA = New OleDbDataAdapter(SQAS)
            SQAA.Fill(DTREP)
        Else
            SQMMYSQL = New SqlClient.SqlCommand
            SQAMYSQL = New SqlClient.SqlDataAdapter
            SQMMYSQL.CommandText = "SELECT * from c_embarquesCamioneta_detalle where Caja = @Caja AND ID = @ID"
            SQMMYSQL.Parameters.AddWithValue("@Caja", If(CajaRepPrint, ""))
            SQMMYSQL.Parameters.AddWithValue("@ID", If(IDREpPrint, ""))
            SQMMYSQL.Connection = BDEXP
            SQAMYSQL = New SqlClient.SqlDataAdapter(SQMMYSQL)
            SQAMYSQL.Fill(DTREP)
        End If

        ' Copies each header row into the schema table as text. Two columns are renamed along the
        ' way: ConductorCamioneta becomes NombreConductor, and PlacaCamioneta becomes Placas.
        For Each RSEP In DTREP.Rows
            RSEP2 = DSREP.Tables("c_embarquesCamioneta_detalle").NewRow()

            RSEP2("Caja") = RSEP("Caja").ToString
            RSEP2("ID") = RSEP("ID").ToString
            RSEP2("Embarco") = RSEP("Embarco").ToString
            RSEP2("NombreCamioneta") = RSEP("NombreCamioneta").ToString
            RSEP2("Fecha_Salida") = RSEP("Fecha_Salida").ToString
            RSEP2("NombreConductor") = RSEP("ConductorCamioneta").ToString
            RSEP2("Placas") = RSEP("PlacaCamioneta").ToString
            RSEP2("Fecha_Entrada") = RSEP("Fecha_Entrada").ToString
            RSEP2("Recibio") = RSEP("Recibio").ToString

            DSREP.Tables("c_embarquesCamioneta_detalle").Rows.Add(RSEP2)
        Next

        ' DTREP is reused for the item lines. Columns from the first query stay in the table but
        ' are not read below.
        DTREP.Clear()

        If TIPCON = 1 Then
            SQAS = New OleDbCommand
            SQAA = New OleDbDataAdapter
            SQAS.CommandText = "SELECT * from c_embarquesrecepcionupdate where Caja = ? AND ID = ?"
            SQAS.Parameters.AddWithValue("@Caja", If(CajaRepPrint, ""))
            SQAS.Parameters.AddWithValue("@ID", If(IDREpPrint, ""))
            SQAS.Connection = DBACC
            SQAA = New OleDbDataAdapter(SQAS)
            SQAA.Fill(DTREP)
        Else
            SQMMYSQL = New SqlClient.SqlCommand
            SQAMYSQL = New SqlClient.SqlDataAdapter
            SQMMYSQL.CommandText = "SELECT * from c_embarquesrecepcionupdate where Caja = @Caja AND ID = @ID"
            SQMMYSQL.Parameters.AddWithValue("@Caja", If(CajaRepPrint, ""))
            SQMMYSQL.Parameters.AddWithValue("@ID", If(IDREpPrint, ""))
            SQMMYSQL.Connection = BDEXP
            SQAMYSQL = New SqlClient.SqlDataAdapter(SQMMYSQL)
            SQAMYSQL.Fill(DTREP)
        End If


        ' For each item line, only the code, description and shipped quantity are carried into the
        ' report.
        For Each RSEP In DTREP.Rows

            RSEP2 = DSREP.Tables("c_embarquesrecepcionupdate").NewRow()

            RSEP2("Codigo") = RSEP("Codigo").ToString
            RSEP2("Descripcion") = RSEP("Descripcion").ToString
            RSEP2("Cantidad_Embarcada") = RSEP("Cantidad_Embarcada").ToString

            DSREP.Tables("c_embarquesrecepcionupdate").Rows.Add(RSEP2)

        Next


        ' Loads the template from Reportes\REP under the startup folder. The dataset is then
        ' registered and the dictionary synchronized before compiling, which ties the template's
        ' data sources to the rows filled above.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\EmbarquesCamioneta.mrt")
        MainMenu.StiReport2.RegData(DSREP.DataSetName, DSREP)
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' An empty impfact keeps the report's existing printer setting; any other value names the
        ' printer to use.
        If impfact = "" Then
        Else : MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        MainMenu.StiReport2.Compile()
        MainMenu.StiReport2.Show()

    End Sub


End Module
