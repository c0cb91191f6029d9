''' <summary>
''' Keeps the application's database schema current and makes a dated backup copy of the Access
''' file. TIPCON picks the path: 1 sends every statement through the OleDb connection DBACC, and any
''' other value uses the SqlClient connection BDEXP with the same SQL text. Each Check_ routine
''' probes a table with a SELECT and calls its CREAR_ routine if the probe throws. It then tries
''' ALTER TABLE ... ADD for every expected column and ignores the errors, so running it again leaves
''' an up-to-date table unchanged. Check_VIEW always works on DBACC: it drops one view and creates
''' it again.
''' </summary>
Module ACTUALIZASAA
    ''' <summary>
    ''' Backs up the Access database by copying the file at wp into the Respaldos folder under the
    ''' startup path. It runs only when TIPCON is 1. It shares the module-level nombreresp and
    ''' nombrerespnum with the rest of the program, and it closes and reopens the shared DBACC
    ''' connection around the copy.
    ''' </summary>
    Sub EmpiezaActualizacionSAA()
        ' Only TIPCON = 1 has a file to copy. Every other value just shows the information message
        ' below and leaves both connections as they are.
        If TIPCON = 1 Then

            Dim fecha As Date
            fecha = Date.Today
            ' In a custom format string, "/" prints the current culture's date separator, not
            ' always a slash. The Replace below therefore gives a year-month-day name with dashes
            ' only when that separator is "/". With a four-digit year and two-digit month and day,
            ' the name is ten characters long.
            nombreresp = fecha.ToString("yyyy/MM/dd")
            nombreresp = nombreresp.Replace("/", "-")
            ' Resets the module-level counter. Nothing else in this method reads it.
            nombrerespnum = 0

            ' Closes the shared connection before the copy, so the file is copied while this
            ' program holds no open connection to it. Whatever runs next on DBACC depends on the
            ' reopen after the Try block.
            DBACC.Close()
            Try
                ' The backup name is the date text followed by ACTV2.mdb in the Respaldos
                ' subfolder. IO.File.Copy does not create folders, so a missing Respaldos folder
                ' sends control to the Catch.
                Dim target As String = Application.StartupPath + "\Respaldos\" & nombreresp & "ACTV2.mdb"
                Dim fileName As String = wp
                ' This two-argument overload of File.Copy refuses to overwrite. A second backup on
                ' the same day finds the target already there, throws, and shows the error message
                ' instead of replacing the earlier copy.
                IO.File.Copy(fileName, target)
                MsgBox("Se respaldo la base de datos correctamente con el nombre de: " & nombreresp & " en:" & vbCrLf & Application.StartupPath & "\Respaldos\" & nombreresp & ".mdb", MsgBoxStyle.Information)
            Catch ex As Exception
                ' Any copy failure is reported and then swallowed. Control still reaches the
                ' reopen below, so the connection comes back whether or not the backup worked.
                MsgBox("ocurrio un error al respaldar la base de datos" & vbCrLf & ex.Message)
            End Try

            ' Reopens DBACC only if it is still closed. This runs after both the success and
            ' failure paths, so callers get the connection back in its open state.
            If DBACC.State = ConnectionState.Closed Then
                DBACC.Open()
            End If
        Else
            ' The SqlClient path has no file to copy. The method only informs the user, and
            ' neither connection is touched.
            MsgBox("Seccion no disponible para SQL, consulte a Soporte para mas informacion", MsgBoxStyle.Information)

        End If
    End Sub

    '---------------------------------------------------------------------------------
    '-----------BASE DE DATOS DEL SISTEMA
    '---------------------------------------------------------------------------------
    '----------------------ADBDATA
    '---------------------------------------------------------------------------------
    Sub Check_ADBDATA()
        ' Makes sure ADBDATA exists and has its ID and Version columns. The DataTable only
        ' receives the probe's rows and is discarded afterwards. The SELECT is there just to find
        ' out whether the table can be read.
        Dim TABLA As New DataTable
        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            Dim da As New OleDb.OleDbDataAdapter
            ' The adapter keeps a reference to the same command object. Setting CommandText on the
            ' next lines therefore changes what Fill runs, and the later ALTER statements reuse
            ' that one command.
            da = New OleDb.OleDbDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM ADBDATA"
                ' DataAdapter.Fill opens a closed connection and closes it again afterwards. The
                ' ExecuteNonQuery calls below do not do this, so they need DBACC to be open
                ' already.
                da.Fill(TABLA)
            Catch ex As Exception
                ' Any exception from the probe leads here, not only a missing table. If
                ' CREAR_ADBDATA itself throws, the exception leaves this method from inside the
                ' Catch, and the ALTER steps below never run.
                CREAR_ADBDATA()
            End Try


            Try
                ' Adds a column a table created by older code may lack. When the column already
                ' exists, the provider raises an error that the empty Catch swallows. That makes
                ' the step safe to repeat, but it also hides any other failure, including a closed
                ' connection.
                comand.CommandText = "ALTER TABLE ADBDATA ADD ID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE ADBDATA ADD Version TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        Else
            ' Sends the same probe, create and ALTER text to BDEXP. Keep this branch in step with
            ' the OleDb one when adding a column, or the two database types will end up with
            ' different schemas.
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            Dim da As New SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM ADBDATA"
                da.Fill(TABLA)
            Catch ex As Exception
                CREAR_ADBDATA()
            End Try


            Try
                comand.CommandText = "ALTER TABLE ADBDATA ADD ID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE ADBDATA ADD Version TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Creates ADBDATA and inserts its single starting row. It is called only when Check_ADBDATA's
    ''' probe fails. Exceptions are not caught here, so they go back up through the caller's Catch.
    ''' </summary>
    Sub CREAR_ADBDATA()
        Dim TABLA As New DataTable

        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            ' Both columns are created here. The two ALTER steps in Check_ADBDATA that follow will
            ' then fail and be ignored, which is expected.
            comand.CommandText = "CREATE TABLE ADBDATA (ID TEXT (50),Version TEXT (50))"
            comand.ExecuteNonQuery()

            ' Seeds the one row that holds ID '1' and the value of VERSIONSYS at the time of
            ' creation. The version is placed into the SQL text as a quoted literal, not passed as
            ' a parameter.
            comand.CommandText = " INSERT INTO ADBDATA ([ID],[Version]) " & _
                                "Values ('1','" & VERSIONSYS & "')"
            comand.ExecuteNonQuery()
        Else
            ' Same creation and seed row for the SqlClient path through BDEXP.
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            comand.CommandText = "CREATE TABLE ADBDATA (ID TEXT (50),Version TEXT (50))"
            comand.ExecuteNonQuery()

            comand.CommandText = " INSERT INTO ADBDATA ([ID],[Version]) " & _
                                "Values ('1','" & VERSIONSYS & "')"
            comand.ExecuteNonQuery()
        End If
    End Sub
    '---------------------------------------------------------------------------------


    '---------------------------------------------------------------------------------
    '-----------BASE DE DATOS DEL SISTEMA
    '---------------------------------------------------------------------------------
    '----------------------CFIDCONFI
    '---------------------------------------------------------------------------------
    Sub Check_CFIDCONFI()
        ' Makes sure CFIDCONFI exists and has all 23 columns. For example, if the table exists but
        ' lacks SerieA, FolioA and RegimenA, the probe succeeds and the first 20 ALTERs fail
        ' quietly because those columns exist. The last three ALTERs then add the missing columns,
        ' which start out null in the existing rows.
        Dim TABLA As New DataTable
        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            Dim da As New OleDb.OleDbDataAdapter
            da = New OleDb.OleDbDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM CFIDCONFI"
                da.Fill(TABLA)
            Catch ex As Exception
                ' A fresh table already holds all 23 columns, so each ALTER that follows fails and
                ' is ignored.
                CREAR_CFIDCONFI()
            End Try


            Try
                ' The ALTER list mirrors the CREATE TABLE list in CREAR_CFIDCONFI. A new column
                ' must go into both places so that new and upgraded databases end up with the same
                ' columns.
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD IDAUTO TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD CFIDFolios TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD SendEmail TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD ReciveEmail TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD EmailAdress TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                ' RFCEmisor is limited to 13 characters here and in CREAR_CFIDCONFI. Text longer
                ' than that cannot be stored in this column.
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD RFCEmisor TEXT (13)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD CuentaEmisor TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PasswordEmisor TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                ' The name and path columns are wider (200) than most of the others (50). When a
                ' column already exists, the ALTER fails, so its width is never changed by
                ' rerunning this code.
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD NombreEMP TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD CPEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PaisEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD EstadoEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD MunicipioEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD ColoniaEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD NoIntEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD NoExtEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD CalleEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PathCertificado TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PathKEY TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PassSAT TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD SerieA TEXT (10)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD FolioA TEXT (30)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD RegimenA TEXT (150)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        Else
            ' The same 23-column check is repeated against BDEXP. Its order and sizes must match
            ' the OleDb branch above.
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            Dim da As New SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM CFIDCONFI"
                da.Fill(TABLA)
            Catch ex As Exception
                CREAR_CFIDCONFI()
            End Try


            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD IDAUTO TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD CFIDFolios TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD SendEmail TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD ReciveEmail TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD EmailAdress TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD RFCEmisor TEXT (13)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD CuentaEmisor TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PasswordEmisor TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD NombreEMP TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD CPEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PaisEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD EstadoEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD MunicipioEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD ColoniaEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD NoIntEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD NoExtEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD CalleEMP TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PathCertificado TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PathKEY TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD PassSAT TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD SerieA TEXT (10)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD FolioA TEXT (30)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDCONFI ADD RegimenA TEXT (150)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Creates CFIDCONFI with all 23 columns and one starting row. It is called only from
    ''' Check_CFIDCONFI when the probe throws. Errors from either statement go back to that caller.
    ''' </summary>
    Sub CREAR_CFIDCONFI()
        Dim TABLA As New DataTable

        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            ' Widths set at creation stay fixed. Later runs of Check_CFIDCONFI cannot change them,
            ' because their ALTER ADD on an existing column fails.
            comand.CommandText = "CREATE TABLE CFIDCONFI (IDAUTO TEXT (50),CFIDFolios TEXT (50)," & _
                                "SendEmail TEXT (50),ReciveEmail TEXT (50),EmailAdress TEXT (50)," & _
                                "RFCEmisor TEXT (13),CuentaEmisor TEXT (50),PasswordEmisor TEXT (50)," & _
                                "NombreEMP TEXT (200)," & _
                                "CPEMP TEXT (50),PaisEMP TEXT (50),EstadoEMP TEXT (50),MunicipioEMP TEXT (50)," & _
                                "ColoniaEMP TEXT (50),NoIntEMP TEXT (50),NoExtEMP TEXT (50),CalleEMP TEXT (50)," & _
                                "PathCertificado TEXT (200),PathKEY TEXT (200),PassSAT TEXT (50)," & _
                                "SerieA TEXT (10),FolioA TEXT (30),RegimenA TEXT (150))"
            comand.ExecuteNonQuery()

            ' Only three columns get values: IDAUTO '1' and the two email flags set to '0'. Every
            ' other column in this first row starts null until other code fills it.
            comand.CommandText = " INSERT INTO CFIDCONFI ([IDAUTO],[SendEmail],[ReciveEmail]) " & _
                                "Values ('1','0','0')"
            comand.ExecuteNonQuery()
        Else
            ' The SqlClient path runs the identical CREATE and seed row through BDEXP.
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            comand.CommandText = "CREATE TABLE CFIDCONFI (IDAUTO TEXT (50),CFIDFolios TEXT (50)," & _
                               "SendEmail TEXT (50),ReciveEmail TEXT (50),EmailAdress TEXT (50)," & _
                               "RFCEmisor TEXT (13),CuentaEmisor TEXT (50),PasswordEmisor TEXT (50)," & _
                               "NombreEMP TEXT (200)," & _
                               "CPEMP TEXT (50),PaisEMP TEXT (50),EstadoEMP TEXT (50),MunicipioEMP TEXT (50)," & _
                               "ColoniaEMP TEXT (50),NoIntEMP TEXT (50),NoExtEMP TEXT (50),CalleEMP TEXT (50)," & _
                               "PathCertificado TEXT (200),PathKEY TEXT (200),PassSAT TEXT (50)," & _
                               "SerieA TEXT (10),FolioA TEXT (30),RegimenA TEXT (150))"
            comand.ExecuteNonQuery()

            comand.CommandText = " INSERT INTO CFIDCONFI ([IDAUTO],[SendEmail],[ReciveEmail]) " & _
                                "Values ('1','0','0')"
            comand.ExecuteNonQuery()
        End If
    End Sub

    '---------------------------------------------------------------------------------
    '-----------BASE DE DATOS DEL SISTEMA
    '---------------------------------------------------------------------------------
    '----------------------CFIDFACTURAS
    '---------------------------------------------------------------------------------
    Sub Check_CFIDFACTURAS()
        ' Makes sure CFIDFACTURAS has its 17 columns. These range from the AUTOID counter to
        ' NamePDF and NameXML, and include the stamp-related text columns such as UUID, SelloCFID
        ' and CadenaOriginalTimbreCFID. The steps follow the same probe, create and ALTER pattern.
        Dim TABLA As New DataTable
        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            Dim da As New OleDb.OleDbDataAdapter
            da = New OleDb.OleDbDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM CFIDFACTURAS"
                da.Fill(TABLA)
            Catch ex As Exception
                ' A fresh table from CREAR_CFIDFACTURAS already has every column, so each ALTER
                ' that follows fails and is ignored.
                CREAR_CFIDFACTURAS()
            End Try


            Try
                ' COUNTER is the Access auto-increment type. When it is added to an existing
                ' table, the provider numbers the rows already there.
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD AUTOID COUNTER"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD IDFacturaCE TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD SerieCFID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD FolioCFID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD FechaCFID TEXT (75)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try


            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD LeyendaImpresaCFID TEXT (100)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                ' XMLCFID and the seal columns are declared as TEXT with no size, unlike the sized
                ' identifier columns around them.
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD XMLCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try



            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD VersionTimbradoCFID TEXT (100)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD UUID TEXT (100)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD FechaTimbradoCFID TEXT (100)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD SelloCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD NumCertSATCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD SelloSATCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD CadenaOriginalTimbreCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD CanceladaCFID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD NamePDF TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD NameXML TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        Else
            ' SqlClient copy of the 17 ALTER steps, sent to BDEXP. It must stay in step with the
            ' OleDb list above.
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            Dim da As New SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM CFIDFACTURAS"
                da.Fill(TABLA)
            Catch ex As Exception
                CREAR_CFIDFACTURAS()
            End Try


            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD AUTOID COUNTER"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD IDFacturaCE TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD SerieCFID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD FolioCFID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD FechaCFID TEXT (75)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try


            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD LeyendaImpresaCFID TEXT (100)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD XMLCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try



            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD VersionTimbradoCFID TEXT (100)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD UUID TEXT (100)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD FechaTimbradoCFID TEXT (100)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD SelloCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD NumCertSATCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD SelloSATCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD CadenaOriginalTimbreCFID TEXT"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD CanceladaCFID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD NamePDF TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE CFIDFACTURAS ADD NameXML TEXT (200)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Creates CFIDFACTURAS empty. Unlike ADBDATA and CFIDCONFI, it gets no starting row, so the
    ''' first invoice row comes from other code.
    ''' </summary>
    Sub CREAR_CFIDFACTURAS()
        Dim TABLA As New DataTable

        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            ' The column order here is the order a SELECT * returns, so a fresh database lists the
            ' columns in this order.
            comand.CommandText = "CREATE TABLE CFIDFACTURAS (AUTOID COUNTER,IDFacturaCE TEXT (50),SerieCFID TEXT (50),FolioCFID TEXT (50),FechaCFID TEXT (75),LeyendaImpresaCFID TEXT (100)," & _
                                "XMLCFID TEXT,VersionTimbradoCFID TEXT (100),UUID TEXT (100),FechaTimbradoCFID TEXT (50),SelloCFID TEXT,NumCertSATCFID TEXT," & _
                                "SelloSATCFID TEXT,CadenaOriginalTimbreCFID TEXT,CanceladaCFID TEXT (50),NamePDF TEXT (200),NameXML TEXT (200))"
            comand.ExecuteNonQuery()
        Else
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            comand.CommandText = "CREATE TABLE CFIDFACTURAS (AUTOID COUNTER,IDFacturaCE TEXT (50),SerieCFID TEXT (50),FolioCFID TEXT (50),FechaCFID TEXT (75),LeyendaImpresaCFID TEXT (100)," & _
                                "XMLCFID TEXT,VersionTimbradoCFID TEXT (100),UUID TEXT (100),FechaTimbradoCFID TEXT (50),SelloCFID TEXT,NumCertSATCFID TEXT," & _
                                "SelloSATCFID TEXT,CadenaOriginalTimbreCFID TEXT,CanceladaCFID TEXT (50),NamePDF TEXT (200),NameXML TEXT (200))"
            comand.ExecuteNonQuery()
        End If

    End Sub
    '---------------------------------------------------------------------------------
    '-----------BASE DE DATOS DEL SISTEMA
    '---------------------------------------------------------------------------------
    '----------------------t_abonos
    '---------------------------------------------------------------------------------
    Sub Check_t_abonos()
        ' Makes sure t_abonos exists with six columns: Caja, IDVenta, IDRem, IDFact, Abono and
        ' Fecha. It uses the same probe, create and ignored ALTER sequence as the other Check_
        ' routines.
        Dim TABLA As New DataTable
        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            Dim da As New OleDb.OleDbDataAdapter
            da = New OleDb.OleDbDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM t_abonos"
                da.Fill(TABLA)
            Catch ex As Exception
                CREAR_t_abonos()
            End Try


            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD Caja TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD IDVenta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD IDRem TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD IDFact TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                ' Abono is the only non-text column in this table. Fecha, like the identifier
                ' columns, is stored as text.
                comand.CommandText = "ALTER TABLE t_abonos ADD Abono CURRENCY"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD Fecha TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try

        Else

            ' Same probe, create and six ALTERs sent through BDEXP.
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            Dim da As New SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM t_abonos"
                da.Fill(TABLA)
            Catch ex As Exception
                CREAR_t_abonos()
            End Try


            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD Caja TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD IDVenta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD IDRem TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD IDFact TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD Abono CURRENCY"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                comand.CommandText = "ALTER TABLE t_abonos ADD Fecha TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Creates t_abonos with no starting row. It is called only from Check_t_abonos after the probe
    ''' throws.
    ''' </summary>
    Sub CREAR_t_abonos()
        Dim TABLA As New DataTable

        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            comand.CommandText = "CREATE TABLE t_abonos (Caja TEXT (50),IDVenta TEXT (50),IDRem TEXT (50),IDFact TEXT (50),Abono CURRENCY,Fecha TEXT (50))"
            comand.ExecuteNonQuery()
        Else
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            comand.CommandText = "CREATE TABLE t_abonos (Caja TEXT (50),IDVenta TEXT (50),IDRem TEXT (50),IDFact TEXT (50),Abono CURRENCY,Fecha TEXT (50))"
            comand.ExecuteNonQuery()

        End If
    End Sub
    '---------------------------------------------------------------------------------
    '-----------BASE DE DATOS DEL SISTEMA
    '---------------------------------------------------------------------------------
    '----------------------t_bancos
    '---------------------------------------------------------------------------------
    Sub Check_t_bancos()
        ' Makes sure t_bancos has ID, Banco, IDCheque, Moneda and Activo. Every column is TEXT
        ' (50), so a flag such as Activo is kept as text, not as a boolean.
        Dim TABLA As New DataTable
        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            Dim da As New OleDb.OleDbDataAdapter
            da = New OleDb.OleDbDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM t_bancos"
                da.Fill(TABLA)
            Catch ex As Exception
                ' Any probe failure creates the table. Because t_bancos is created with all five
                ' columns, each of the five ALTERs below then fails quietly.
                CREAR_t_bancos()
            End Try


            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD ID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD Banco TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD IDCheque TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD Moneda TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD Activo TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        Else

            ' SqlClient copy of the t_bancos check. Its ALTER list must match the OleDb branch.
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            Dim da As New SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM t_bancos"
                da.Fill(TABLA)
            Catch ex As Exception
                CREAR_t_bancos()
            End Try

            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD ID TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD Banco TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD IDCheque TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD Moneda TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_bancos ADD Activo TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Creates the five-column t_bancos with no rows.
    ''' </summary>
    Sub CREAR_t_bancos()
        Dim TABLA As New DataTable

        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            comand.CommandText = "CREATE TABLE t_bancos (ID TEXT (50),Banco TEXT (50),IDCheque TEXT (50),Moneda TEXT (50),Activo TEXT (50))"
            comand.ExecuteNonQuery()
        Else
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            comand.CommandText = "CREATE TABLE t_bancos (ID TEXT (50),Banco TEXT (50),IDCheque TEXT (50),Moneda TEXT (50),Activo TEXT (50))"
            comand.ExecuteNonQuery()
        End If
    End Sub
    '---------------------------------------------------------------------------------
    '-----------BASE DE DATOS DEL SISTEMA
    '---------------------------------------------------------------------------------
    '----------------------t_camionetasVR
    '---------------------------------------------------------------------------------
    Sub t_camionetasVR()
        ' Makes sure t_camionetasVR exists with four TEXT (50) columns. It follows the same probe,
        ' create and ignored ALTER pattern.
        Dim TABLA As New DataTable
        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            Dim da As New OleDb.OleDbDataAdapter
            da = New OleDb.OleDbDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM t_camionetasVR"
                da.Fill(TABLA)
            Catch ex As Exception
                ' A failed probe creates the table with all four columns, so the ALTERs that
                ' follow fail harmlessly.
                CREAR_t_camionetasVR()
            End Try
            Try
                comand.CommandText = "ALTER TABLE t_camionetasVR ADD IDCamioneta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_camionetasVR ADD NombreCamioneta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_camionetasVR ADD ConductorCamioneta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_camionetasVR ADD PlacaCamioneta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        Else

            ' Same check of the four columns through BDEXP.
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            Dim da As New SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM t_camionetasVR"
                da.Fill(TABLA)
            Catch ex As Exception
                CREAR_t_camionetasVR()
            End Try
            Try
                comand.CommandText = "ALTER TABLE t_camionetasVR ADD IDCamioneta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_camionetasVR ADD NombreCamioneta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_camionetasVR ADD ConductorCamioneta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                comand.CommandText = "ALTER TABLE t_camionetasVR ADD PlacaCamioneta TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Creates t_camionetasVR with no rows. Errors reach Check routine t_camionetasVR through its
    ''' Catch.
    ''' </summary>
    Sub CREAR_t_camionetasVR()
        Dim TABLA As New DataTable

        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            comand.CommandText = "CREATE TABLE t_camionetasVR (IDCamioneta TEXT (50),NombreCamioneta TEXT (50),ConductorCamioneta TEXT (50),PlacaCamioneta TEXT (50))"
            comand.ExecuteNonQuery()
        Else
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            comand.CommandText = "CREATE TABLE t_camionetasVR (IDCamioneta TEXT (50),NombreCamioneta TEXT (50),ConductorCamioneta TEXT (50),PlacaCamioneta TEXT (50))"
            comand.ExecuteNonQuery()
        End If

    End Sub
    '---------------------------------------------------------------------------------
    '-----------BASE DE DATOS  
    '---------------------------------------------------------------------------------
    '----------------------t_Carrito
    '---------------------------------------------------------------------------------
    Sub Check_t_Carrito()
        ' Only the OleDb branch sends statements here. It probes table XXX, calls CREAR_t_bancos
        ' if that probe throws, and then tries to add a column named XXX with the error ignored.
        ' The SqlClient branch builds a command and an adapter and runs neither.
        Dim TABLA As New DataTable
        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            Dim da As New OleDb.OleDbDataAdapter
            da = New OleDb.OleDbDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM XXX"
                da.Fill(TABLA)
            Catch ex As Exception
                CREAR_t_bancos()
            End Try


            Try
                comand.CommandText = "ALTER TABLE XXX ADD XXX TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        Else

            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            Dim da As New SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter(comand)

        End If

    End Sub
    '---------------------------------------------------------------------------------
    Sub Check_XXX()
        ' Follows the same steps as Check_t_Carrito: on DBACC it probes XXX, calls CREAR_t_bancos
        ' when the probe throws, and then attempts the ignored ALTER. The SqlClient branch runs no
        ' statement.
        Dim TABLA As New DataTable
        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            Dim da As New OleDb.OleDbDataAdapter
            da = New OleDb.OleDbDataAdapter(comand)
            Try
                TABLA.Clear()
                comand.CommandText = "SELECT * FROM XXX"
                da.Fill(TABLA)
            Catch ex As Exception
                CREAR_t_bancos()
            End Try


            Try
                comand.CommandText = "ALTER TABLE XXX ADD XXX TEXT (50)"
                comand.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        Else

            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
            Dim da As New SqlClient.SqlDataAdapter
            da = New SqlClient.SqlDataAdapter(comand)

        End If

    End Sub
    ''' <summary>
    ''' On the OleDb path, this creates XXX and inserts an ID and Version row with the same text as
    ''' CREAR_ADBDATA. Errors are not caught here.
    ''' </summary>
    Sub CREAR_XXX()
        Dim TABLA As New DataTable

        If TIPCON = 1 Then
            Dim comand As New OleDb.OleDbCommand
            comand.Connection = DBACC
            comand.CommandText = "CREATE TABLE XXX (XXX TEXT (50),XXX TEXT (50))"
            comand.ExecuteNonQuery()

            comand.CommandText = " INSERT INTO XXX ([ID],[Version]) " & _
                                "Values ('1','" & VERSIONSYS & "')"
            comand.ExecuteNonQuery()
        Else
            Dim comand As New SqlClient.SqlCommand
            comand.Connection = BDEXP
        End If
    End Sub
    '---------------------------------------------------------------------------------
    '-----------BASE DE DATOS DEL SISTEMA
    '---------------------------------------------------------------------------------
    '----------------------VISTAS
    '---------------------------------------------------------------------------------
    Sub Check_VIEW()
        ' Rebuilds the AAAPRUEBAS view by dropping it and creating it again. The view then always
        ' has the definition written below, whatever version existed before.
        Dim TABLA As New DataTable

        ' Always uses OleDb and DBACC, whatever the value of TIPCON, so DBACC must be open when
        ' this runs.
        Dim comand As New OleDb.OleDbCommand
        comand.Connection = DBACC
        Dim da As New OleDb.OleDbDataAdapter
        da = New OleDb.OleDbDataAdapter(comand)

        ' Drop errors are ignored, so a missing view on the first run does not stop the create.
        Try
            comand.CommandText = " DROP VIEW AAAPRUEBAS"
            comand.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' The create is not wrapped in a Try, so a failure here, such as a missing t_impuestos or
        ' t_medidas table, reaches the caller. The inner join keeps only IDMOV values found in
        ' both tables. For example, a t_impuestos row with IDMOV 7 and two t_medidas rows with
        ' IDMOV 7 give two view rows. A t_impuestos row whose IDMOV has no match in t_medidas
        ' gives none.
        comand.CommandText = "CREATE VIEW AAAPRUEBAS AS " & _
    "SELECT t_impuestos.IDMOV, t_impuestos.Impuesto, t_medidas.Medida FROM t_impuestos " & _
    "INNER JOIN t_medidas ON t_impuestos.IDMOV = t_medidas.IDMOV"
        comand.ExecuteNonQuery()

    End Sub

End Module
