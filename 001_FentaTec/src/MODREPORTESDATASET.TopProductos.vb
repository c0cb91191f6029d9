' Builds a per-register ranking of best-selling articles and shows it as a report.
' generatoparticulo clears the scratch table t_toparticulo for CajaReportesSelected and sums each
' article's sold quantity into it from the non-cancelled c_ventasREG rows between the two
' REPVentas dates. It then calls maketopproductos to cut that table down to the first N articles
' by count, and SETreportTOPproductosventas to load the register's c_toparticulo rows into a
' dataset for MainMenu.StiReport2. Every query branches on TIPCON between the OleDb connection
' DBACC and the SqlClient connection BDEXP. Insert and update statements are assembled through the
' shared globals TABLEGET, TIPOGET, CAMPOGET and DATOGET, read back from SQLSINTAXRETURN, and
' checked through ERRSQSINT.
Partial Module MODREPORTESDATASET


    Public Sub generatoparticulo()
        Dim decision As String
        ' MsgBox returns MsgBoxResult.Ok (1) or Cancel (2), and storing the result in a String
        ' turns it into "1" or "2". Only OK goes on; any other answer leaves t_toparticulo
        ' untouched.
        decision = MsgBox("Iniciara el proceso de conteo. Este proceso puede demorar unos momentos, Desea Continuar?", MsgBoxStyle.OkCancel)
        If decision = "1" Then
        Else
            Exit Sub
        End If
        ' TIPCON = 1 takes the OleDb path on DBACC, whose ? placeholders are bound by position.
        ' Any other value takes SqlClient on BDEXP with named @ parameters. The delete clears only
        ' the selected register's rows, so each run counts from zero while other registers' rows
        ' stay.
        If TIPCON = 1 Then
            Dim DL As New OleDb.OleDbCommand
            DL.Connection = DBACC
            DL.CommandText = "DELETE FROM t_toparticulo where TOPCAJA = ?"
            ' If(..., "") turns a Nothing register into an empty string, so the parameter value is
            ' never null.
            DL.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
            DL.ExecuteNonQuery()
        Else
            Dim DL As New SqlClient.SqlCommand
            DL.Connection = BDEXP
            DL.CommandText = "DELETE FROM t_toparticulo where TOPCAJA = @TOPCAJA"
            DL.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
            DL.ExecuteNonQuery()
        End If
        Dim campo1 As Integer
        Dim recover As Integer
        Dim fechaini As String = ""
        Dim fechafin As String = ""


        recover = Val(REPVentas.ComboBox2.Text)
        ' The picker text is used exactly as displayed on the form, as the inclusive lower and
        ' upper bounds of the sales query.
        fechaini = REPVentas.DateTimePicker1.Text
        fechafin = REPVentas.DateTimePicker2.Text

        If recover = 0 Then
            recover = 10
        End If

        Dim tabla As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim dad As New OleDb.OleDbDataAdapter
            ' Only rows with cancelada = '0' are read. Each row carries its own cantidad, so an
            ' article sold in several sales appears in several rows and is summed by the loop
            ' below.
            cmd.CommandText = "SELECT * from c_ventasREG where Fechaventa >= '" & fechaini & "' AND Fechaventa <= '" & fechafin & "' AND cancelada = '0'"
            cmd.Connection = DBACC
            dad = New OleDb.OleDbDataAdapter(cmd)
            dad.Fill(tabla)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim dad As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from c_ventasREG where Fechaventa >= '" & fechaini & "' AND Fechaventa <= '" & fechafin & "' AND cancelada = '0'"
            cmd.Connection = BDEXP
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(tabla)
        End If


        Dim art As String = ""

        Dim ACUMPRINCIPAL As Decimal
        Dim ACUMSECUNDA As Decimal
        Dim ACUMTOTAL As Decimal
        ACUMPRINCIPAL = 0
        ACUMSECUNDA = 0
        ACUMTOTAL = 0
        campo1 = tabla.Rows.Count
        ' Each sales row is merged into t_toparticulo, keyed by register and article code. The
        ' first time a code appears, a row is inserted with that sale's quantity; later, its count
        ' is raised. Example: article A sold with cantidad 2 and then 3.5 gives an insert of 2,
        ' then an update to 5.5.
        For Each row1 As DataRow In tabla.Rows
            ACUMPRINCIPAL = 0
            ACUMSECUNDA = 0
            ACUMTOTAL = 0

            Dim tablaINS As New DataTable
            art = row1("codigoart").ToString
            If TIPCON = 1 Then
                Dim cmdINS As New OleDb.OleDbCommand
                Dim dadINS As New OleDb.OleDbDataAdapter
                ' Looking the row up again for every sale lets the database hold the running total
                ' between iterations. Only Rows(0) is read, because the delete at the start means
                ' each key pair is inserted once per run.
                cmdINS.CommandText = "SELECT * from t_toparticulo where TOPCODIGO = ? and TOPCAJA = ?"
                cmdINS.Parameters.AddWithValue("@TOPCODIGO", If(art, ""))
                cmdINS.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
                cmdINS.Connection = DBACC
                dadINS = New OleDb.OleDbDataAdapter(cmdINS)
                dadINS.Fill(tablaINS)
            Else
                Dim cmdINS As New SqlClient.SqlCommand
                Dim dadINS As New SqlClient.SqlDataAdapter
                cmdINS.CommandText = "SELECT * from t_toparticulo where TOPCODIGO = @TOPCODIGO and TOPCAJA = @TOPCAJA"
                cmdINS.Parameters.AddWithValue("@TOPCODIGO", If(art, ""))
                cmdINS.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
                cmdINS.Connection = BDEXP
                dadINS = New SqlClient.SqlDataAdapter(cmdINS)
                dadINS.Fill(tablaINS)
            End If


            If tablaINS.Rows.Count = 0 Then
                ' PREPARASQLSINTAX and INSERTMAKE are called first. Each column is then given by
                ' setting TIPOGET, CAMPOGET and DATOGET and calling INSERTBODY, the last column
                ' goes through INSERTCLOSE instead, and the finished statement is read from
                ' SQLSINTAXRETURN.
                PREPARASQLSINTAX()
                TABLEGET = "t_toparticulo"
                INSERTMAKE()

                TIPOGET = "STRING"
                CAMPOGET = "TOPCAJA"
                DATOGET = CajaReportesSelected
                INSERTBODY()

                TIPOGET = "STRING"
                CAMPOGET = "TOPCODIGO"
                DATOGET = art
                INSERTBODY()

                TIPOGET = "DECIMAL"
                CAMPOGET = "TOPCONTEO"
                DATOGET = row1("cantidad").ToString
                INSERTCLOSE()

                ' A nonzero ERRSQSINT ends the whole run: rows already written stay in
                ' t_toparticulo, and neither maketopproductos nor the report runs.
                If ERRSQSINT = 0 Then
                Else
                    MsgBox("OCURRIO UN ERROR AL GENERAR AL GENERAR LA SENTENCIA SQL", MsgBoxStyle.Critical)
                    SQLSINTAXRETURN = SQLSINTAXRETURN
                    Exit Sub
                End If

                If TIPCON = 1 Then
                    Dim cmd As New OleDb.OleDbCommand
                    cmd.Connection = DBACC
                    cmd.CommandText = SQLSINTAXRETURN
                    cmd.ExecuteNonQuery()
                Else
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = BDEXP
                    cmd.CommandText = SQLSINTAXRETURN
                    cmd.ExecuteNonQuery()
                End If
            Else

                ' The quantity text is converted to Decimal with all its decimal places kept
                ' before it is added.
                ACUMPRINCIPAL = CDec(row1("cantidad").ToString)
                ACUMSECUNDA = CDec(tablaINS.Rows(0)("TOPCONTEO").ToString)


                ACUMTOTAL = ACUMPRINCIPAL + ACUMSECUNDA

                PREPARASQLSINTAX()
                TABLEGET = "t_toparticulo"
                UPDATEMAKE()
                ' The WHERE clause is built by hand, doubling single quotes, so a code such as O'R
                ' is written as 'O''R' inside the literal.
                UPDATEWHERE = " WHERE TOPCAJA = '" & Replace(CajaReportesSelected, "'", "''") & "' AND TOPCODIGO = '" & Replace(art, "'", "''") & "'"
                TIPOGET = "DECIMAL"
                CAMPOGET = "TOPCONTEO"
                ' DATOGET receives the sum of this sale's quantity and the stored TOPCONTEO, so
                ' the update replaces the stored value with the new total.
                DATOGET = ACUMTOTAL


                UPDATECLOSE()

                If ERRSQSINT = 0 Then
                Else
                    MsgBox("OCURRIO UN ERROR AL GENERAR AL GENERAR LA SENTENCIA SQL", MsgBoxStyle.Critical)
                    SQLSINTAXRETURN = SQLSINTAXRETURN
                    Exit Sub
                End If


                If TIPCON = 1 Then
                    Dim cmd As New OleDb.OleDbCommand
                    cmd.Connection = DBACC
                    cmd.CommandText = SQLSINTAXRETURN
                    cmd.ExecuteNonQuery()
                Else
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = BDEXP
                    cmd.CommandText = SQLSINTAXRETURN
                    cmd.ExecuteNonQuery()
                End If

            End If


        Next

        ' The order matters: the count table must be complete before it is trimmed to the top N,
        ' and trimmed before the report reads it.
        maketopproductos()
        SETreportTOPproductosventas()
    End Sub

    Sub maketopproductos()

        Dim TABLAPROPORTADA As New DataTable

        ' All counted rows for the register are read into memory, sorted by TOPCONTEO descending,
        ' before the delete below. This keeps the data available so it can be rewritten in rank
        ' order.
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim dad As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_toparticulo where TOPCAJA = ? ORDER BY TOPCONTEO DESC"
            cmd.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
            cmd.Connection = DBACC
            dad = New OleDb.OleDbDataAdapter(cmd)
            dad.Fill(TABLAPROPORTADA)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim dad As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_toparticulo where TOPCAJA = @TOPCAJA ORDER BY TOPCONTEO DESC"
            cmd.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
            cmd.Connection = BDEXP
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(TABLAPROPORTADA)
        End If


        ' After this delete the register has no rows left, and the loop below reinserts them from
        ' the in-memory copy.
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "DELETE FROM t_toparticulo where TOPCAJA = ?"
            cmd.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "DELETE FROM t_toparticulo where TOPCAJA = @TOPCAJA"
            cmd.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
            cmd.ExecuteNonQuery()
        End If

        Dim Contt As Integer = 0

        Dim Cantidad As Integer = 0
        ' Val reads the leading number from the combo text, so "15" keeps 15 rows. Empty or
        ' non-numeric text gives 0, which falls back to 10.
        Cantidad = Val(REPVentas.ComboBox2.Text)

        If Cantidad = 0 Then
            Cantidad = 10
        End If


        ' Rows are reinserted in descending count until Contt reaches Cantidad. With 25 counted
        ' articles and Cantidad 10, the 10 highest counts remain and the other 15 are dropped.
        ' With fewer rows than Cantidad, the loop runs out and all rows are kept.
        For Each row As DataRow In TABLAPROPORTADA.Rows
            Contt = Contt + 1

            Try
                PREPARASQLSINTAX()
                TABLEGET = "t_toparticulo"
                INSERTMAKE()

                TIPOGET = "STRING"
                CAMPOGET = "TOPCAJA"
                DATOGET = CajaReportesSelected
                INSERTBODY()

                TIPOGET = "STRING"
                CAMPOGET = "TOPCODIGO"
                DATOGET = row("TOPCODIGO").ToString
                INSERTBODY()

                TIPOGET = "DECIMAL"
                CAMPOGET = "TOPCONTEO"
                DATOGET = row("TOPCONTEO").ToString
                INSERTCLOSE()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


            If ERRSQSINT = 0 Then
            Else
                MsgBox("OCURRIO UN ERROR AL GENERAR AL GENERAR LA SENTENCIA SQL", MsgBoxStyle.Critical)
                SQLSINTAXRETURN = SQLSINTAXRETURN
                Exit Sub
            End If

            If TIPCON = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                cmd.Connection = DBACC
                cmd.CommandText = SQLSINTAXRETURN
                cmd.ExecuteNonQuery()
            Else
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = BDEXP
                cmd.CommandText = SQLSINTAXRETURN
                cmd.ExecuteNonQuery()
            End If

            ' The check comes after the insert, so the row that makes Contt equal to Cantidad is
            ' still written.
            If Contt = Cantidad Then
                Exit For
            End If

        Next
    End Sub


    ''' <summary>
    ''' This query reads c_toparticulo, which supplies descripcion and Medida, filtered by TOPCAJA
    ''' for the selected register.
    ''' </summary>
    Public Sub SETreportTOPproductosventas()
        Dim Conta As Integer = 0

        ' The dataset is named DataSource1, and its TOParticulo table and columns come from
        ' DATAREPORTS.xsd in the startup folder. If the schema cannot be read, the error is shown
        ' and no report is built.
        Dim txtregistros As New DataSet("DataSource1")
        Try
            txtregistros.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try


        Dim tabla As New DataTable

        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim dad As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from c_toparticulo where TOPCAJA = ? order by TOPCONTEO DESC"
            cmd.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
            cmd.Connection = DBACC
            dad = New OleDb.OleDbDataAdapter(cmd)
            dad.Fill(tabla)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim dad As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from c_toparticulo where TOPCAJA = @TOPCAJA order by TOPCONTEO DESC"
            cmd.Parameters.AddWithValue("@TOPCAJA", If(CajaReportesSelected, ""))
            cmd.Connection = BDEXP
            dad = New SqlClient.SqlDataAdapter(cmd)
            dad.Fill(tabla)
        End If

        ' An empty result stops here before any report is loaded, for example when no
        ' non-cancelled sales fall between the dates.
        If tabla.Rows.Count = 0 Then
            MsgBox("No existen registros para mostrar en reporte, Intente con otros parametros en fechas.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Each value is copied as text into the schema's TOParticulo table, so the column types
        ' declared in the schema govern how it is stored.
        For Each row As DataRow In tabla.Rows


            Dim row2 As DataRow = txtregistros.Tables("TOParticulo").NewRow
            row2("TOPCAJA") = row("TOPCAJA").ToString
            row2("TOPCODIGO") = row("TOPCODIGO").ToString
            row2("descripcion") = row("descripcion").ToString
            row2("TOPCONTEO") = row("TOPCONTEO").ToString
            row2("Medida") = row("Medida").ToString

            txtregistros.Tables("TOParticulo").Rows.Add(row2)

        Next

        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REPTOPproductos.mrt")

        ' RegData registers the dataset under its own name, DataSource1, so the loaded template
        ' can refer to it by that name.
        MainMenu.StiReport2.RegData(txtregistros.DataSetName, txtregistros)

        ' When CheckBox1 is checked, the dataset schema is imported into the report dictionary
        ' before Synchronize. When CheckBox2 is checked, the designer opens instead of the report,
        ' so the parameters below are set only when it is unchecked.
        If REPVentas.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(txtregistros)
        End If
        MainMenu.StiReport2.Dictionary.Synchronize()

        If REPVentas.CheckBox2.Checked = True Then
            MainMenu.StiReport2.Design()
        Else

            ' An empty impfact leaves the printer set in the loaded template unchanged.
            If impfact = "" Then
            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            ' Compile runs before the Item assignments, which set variables on the compiled
            ' report. Caja receives SERIAL.
            MainMenu.StiReport2.Compile()
            MainMenu.StiReport2.Item("Fechaini") = REPVentas.DateTimePicker1.Text
            MainMenu.StiReport2.Item("Fechafin") = REPVentas.DateTimePicker2.Text
            MainMenu.StiReport2.Item("Caja") = SERIAL
            ' The title mirrors the row limit: empty combo text gives TOP 10; otherwise the text
            ' is used as typed, so 5 gives TOP 5 ARTICULOS VENDIDOS.
            If REPVentas.ComboBox2.Text = "" Then
                MainMenu.StiReport2.Item("MOSTRAR") = "TOP 10 ARTICULOS VENDIDOS"
            Else
                MainMenu.StiReport2.Item("MOSTRAR") = "TOP " & REPVentas.ComboBox2.Text & " ARTICULOS VENDIDOS"
            End If


            MainMenu.StiReport2.Show()

        End If
    End Sub

End Module
