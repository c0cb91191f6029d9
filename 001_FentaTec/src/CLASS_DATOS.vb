''' <summary>
''' Reads and updates invoice-stamping data and its settings. Each public method first calls
''' AbrirDB, then runs its SQL on either an OLE DB connection (when TIPCON is 1) or a SQL Server
''' connection (any other value), so every statement is written twice: with positional ? marks for
''' OLE DB and named @ parameters for SqlClient. The listing methods return a DataTable, which is
''' empty when the connection cannot open or the query throws, so callers cannot tell a failure from
''' a range with no rows. MoverEstatusFacturaCFDI writes a FacturadaCFID status as text, and the
''' listings filter sources by a column of that name using the values '2', '3', '5' and '6'.
''' UpdateConfig and fillconfig move the single CFIDCONFI row with IDAUTO '1' between the database
''' and the ConfiguracionesCFID form, and MAKEXMLCFID and OPENPDFCFID hand one stored invoice to the
''' user as a saved XML file or a started process.
''' </summary>
Public Class CLASS_DATOS
    ''' <summary>
    ''' SQL Server connection used whenever TIPCON is not 1. obtener_conexiones reassigns it from
    ''' BDEXP before every open, so the instance created here is used only if that assignment
    ''' throws.
    ''' </summary>
    Dim BDEXP_CLASS As New SqlClient.SqlConnection
    ''' <summary>
    ''' OLE DB connection used when TIPCON is 1. It is refreshed from DBACC before every open in the
    ''' same way as the SQL Server field.
    ''' </summary>
    Dim DBACC_CLASS As New OleDb.OleDbConnection
    ''' <summary>
    ''' Reloads both fields from BDEXP and DBACC on each call, so a change to those shared
    ''' connections takes effect on the next database operation. Each assignment has its own Try, so
    ''' a failure in one still lets the other run, and the failing field keeps its previous object.
    ''' </summary>
    Private Sub obtener_conexiones()
        Try
            BDEXP_CLASS = BDEXP
        Catch ex As Exception
        End Try

        Try
            DBACC_CLASS = DBACC
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the connection chosen by TIPCON opened without an exception. Every
    ''' public method calls this first and returns an empty table, False or nothing when it fails.
    ''' An already open connection is closed and then reopened, so each operation starts on a
    ''' freshly opened connection. Errors from Close are swallowed, while errors from Open become
    ''' False.
    ''' </summary>
    Private Function AbrirDB() As Boolean

        obtener_conexiones()

        ' A TIPCON of 1 selects OLE DB. Any other value, including 0, selects SQL Server.
        If TIPCON = 1 Then
            Try
                ' Closing first matters because ADO.NET throws InvalidOperationException when Open
                ' is called on a connection that is already open.
                If DBACC_CLASS.State = ConnectionState.Open Then DBACC_CLASS.Close()
            Catch ex As Exception
            End Try
            Try

                DBACC_CLASS.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Try
                If BDEXP_CLASS.State = ConnectionState.Open Then BDEXP_CLASS.Close()
            Catch ex As Exception
            End Try
            Try

                BDEXP_CLASS.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End If
    End Function
    
    ''' <summary>
    ''' Returns the rows of c_CFID_A_Timbrar whose FechaFact lies in the inclusive range from
    ''' FechaInicio to FechaFinal. The dates arrive as strings and are bound as string parameters,
    ''' so how they compare with FechaFact depends on the provider converting that text to the
    ''' column's type. Callers must therefore pass a format the database accepts. If the connection
    ''' fails, the table comes back with no columns at all.
    ''' </summary>
    Public Function ObtenerFacturas_Para_Timbrar(ByVal FechaInicio As String, ByVal FechaFinal As String) As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        Try
            If TIPCON = 1 Then

                Dim acc_command As New OleDb.OleDbCommand
                Dim da_acc As New OleDb.OleDbDataAdapter
                ' OLE DB binds parameters by position, not by name. The two AddWithValue calls
                ' must stay in the same order as the ? marks: the start date first, then the end
                ' date.
                acc_command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono from c_CFID_A_Timbrar where FechaFact >= ? AND FechaFact <= ?"
                acc_command.Parameters.AddWithValue("@FechaInicio", FechaInicio)
                acc_command.Parameters.AddWithValue("@FechaFinal", FechaFinal)
                acc_command.Connection = DBACC_CLASS
                da_acc = New OleDb.OleDbDataAdapter(acc_command)
                ' The adapter finds the connection already open from AbrirDB, so Fill leaves it
                ' open after reading.
                da_acc.Fill(dt)
            Else

                Dim sql_Command As New SqlClient.SqlCommand()
                Dim da_Sql As New SqlClient.SqlDataAdapter()
                ' SqlClient binds parameters by name, so the names added below must match
                ' @FechaInicio and @FechaFinal in this text.
                sql_Command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono from c_CFID_A_Timbrar where FechaFact >= @FechaInicio AND FechaFact <= @FechaFinal"
                sql_Command.Parameters.AddWithValue("@FechaInicio", FechaInicio)
                sql_Command.Parameters.AddWithValue("@FechaFinal", FechaFinal)
                sql_Command.Connection = BDEXP_CLASS
                da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
                da_Sql.Fill(dt)
            End If
        Catch ex As Exception
            ' Clear discards any rows loaded before the failure, so the caller never sees a
            ' partial result. The columns that Fill already created remain in the table.
            dt.Clear()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Runs the same inclusive date-range query against c_CFDI_Facturas_Cancelacion, adds
    ''' FacturadaCFID to the columns and keeps only rows whose status is '2'. The status is compared
    ''' as text, which matches the CStr value that MoverEstatusFacturaCFDI stores.
    ''' </summary>
    Public Function ObtenerFacturas_TIMBRADAS(ByVal FechaInicio As String, ByVal FechaFinal As String) As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        Try
            If TIPCON = 1 Then

                Dim acc_command As New OleDb.OleDbCommand
                Dim da_acc As New OleDb.OleDbDataAdapter
                acc_command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,FacturadaCFID from c_CFDI_Facturas_Cancelacion where FechaFact >= ? AND FechaFact <= ? AND FacturadaCFID='2'"
                acc_command.Parameters.AddWithValue("@FechaInicio", FechaInicio)
                acc_command.Parameters.AddWithValue("@FechaFinal", FechaFinal)
                acc_command.Connection = DBACC_CLASS
                da_acc = New OleDb.OleDbDataAdapter(acc_command)
                da_acc.Fill(dt)
            Else

                Dim sql_Command As New SqlClient.SqlCommand()
                Dim da_Sql As New SqlClient.SqlDataAdapter()
                sql_Command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,FacturadaCFID from c_CFDI_Facturas_Cancelacion where FechaFact >= @FechaInicio AND FechaFact <= @FechaFinal AND FacturadaCFID='2'"
                sql_Command.Parameters.AddWithValue("@FechaInicio", FechaInicio)
                sql_Command.Parameters.AddWithValue("@FechaFinal", FechaFinal)
                sql_Command.Connection = BDEXP_CLASS
                da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
                da_Sql.Fill(dt)
            End If
        Catch ex As Exception
            dt.Clear()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Works like ObtenerFacturas_TIMBRADAS but keeps only status '5'.
    ''' ObtenerFacturas_TIMBRADAS_CANCELADAS returns both states together with a different set of
    ''' columns.
    ''' </summary>
    Public Function ObtenerFacturas_CANCELADAS(ByVal FechaInicio As String, ByVal FechaFinal As String) As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        Try
            If TIPCON = 1 Then

                Dim acc_command As New OleDb.OleDbCommand
                Dim da_acc As New OleDb.OleDbDataAdapter
                acc_command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,FacturadaCFID from c_CFDI_Facturas_Cancelacion where FechaFact >= ? AND FechaFact <= ? AND FacturadaCFID='5'"
                acc_command.Parameters.AddWithValue("@FechaInicio", FechaInicio)
                acc_command.Parameters.AddWithValue("@FechaFinal", FechaFinal)
                acc_command.Connection = DBACC_CLASS
                da_acc = New OleDb.OleDbDataAdapter(acc_command)
                da_acc.Fill(dt)
            Else

                Dim sql_Command As New SqlClient.SqlCommand()
                Dim da_Sql As New SqlClient.SqlDataAdapter()
                sql_Command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,FacturadaCFID from c_CFDI_Facturas_Cancelacion where FechaFact >= @FechaInicio AND FechaFact <= @FechaFinal AND FacturadaCFID='5'"
                sql_Command.Parameters.AddWithValue("@FechaInicio", FechaInicio)
                sql_Command.Parameters.AddWithValue("@FechaFinal", FechaFinal)
                sql_Command.Connection = BDEXP_CLASS
                da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
                da_Sql.Fill(dt)
            End If
        Catch ex As Exception
            dt.Clear()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Returns every c_CFDI_FACTURAS_CONSOLA row whose FacturadaCFID is '3'. The SQL has no date
    ''' condition, so rows from any date are included.
    ''' </summary>
    Public Function ObtenerFacturas_Timbradas_Error(ByVal FechaInicio As String, ByVal FechaFinal As String) As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        Try
            If TIPCON = 1 Then

                Dim acc_command As New OleDb.OleDbCommand
                Dim da_acc As New OleDb.OleDbDataAdapter
                acc_command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,FacturadaCFID from c_CFDI_FACTURAS_CONSOLA where FacturadaCFID='3'"
                acc_command.Connection = DBACC_CLASS
                da_acc = New OleDb.OleDbDataAdapter(acc_command)
                da_acc.Fill(dt)
            Else

                Dim sql_Command As New SqlClient.SqlCommand()
                Dim da_Sql As New SqlClient.SqlDataAdapter()
                sql_Command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,FacturadaCFID from c_CFDI_FACTURAS_CONSOLA where FacturadaCFID='3'"
                sql_Command.Connection = BDEXP_CLASS
                da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
                da_Sql.Fill(dt)
            End If
        Catch ex As Exception
            dt.Clear()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Works like ObtenerFacturas_Timbradas_Error on the same source, but selects status '6'.
    ''' Again, the SQL has no date condition.
    ''' </summary>
    Public Function ObtenerFacturas_CANCELADAS_Error(ByVal FechaInicio As String, ByVal FechaFinal As String) As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        Try
            If TIPCON = 1 Then

                Dim acc_command As New OleDb.OleDbCommand
                Dim da_acc As New OleDb.OleDbDataAdapter
                acc_command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,FacturadaCFID from c_CFDI_FACTURAS_CONSOLA where FacturadaCFID='6'"
                acc_command.Connection = DBACC_CLASS
                da_acc = New OleDb.OleDbDataAdapter(acc_command)
                da_acc.Fill(dt)
            Else

                Dim sql_Command As New SqlClient.SqlCommand()
                Dim da_Sql As New SqlClient.SqlDataAdapter()
                sql_Command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,FacturadaCFID from c_CFDI_FACTURAS_CONSOLA where FacturadaCFID='6'"
                sql_Command.Connection = BDEXP_CLASS
                da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
                da_Sql.Fill(dt)
            End If
        Catch ex As Exception
            dt.Clear()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Returns every row of c_CFDI_FACTURAS_CONSOLA without any filter. It includes CFID_NombreTipo
    ''' in place of the FacturadaCFID column that the _Error listings return.
    ''' </summary>
    Public Function ObtenerFacturas_CONSOLA() As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        Try
            If TIPCON = 1 Then

                Dim acc_command As New OleDb.OleDbCommand
                Dim da_acc As New OleDb.OleDbDataAdapter
                acc_command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,CFID_NombreTipo from c_CFDI_FACTURAS_CONSOLA"
                acc_command.Connection = DBACC_CLASS
                da_acc = New OleDb.OleDbDataAdapter(acc_command)
                da_acc.Fill(dt)
            Else

                Dim sql_Command As New SqlClient.SqlCommand()
                Dim da_Sql As New SqlClient.SqlDataAdapter()
                sql_Command.CommandText = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,CFID_NombreTipo from c_CFDI_FACTURAS_CONSOLA"
                sql_Command.Connection = BDEXP_CLASS
                da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
                da_Sql.Fill(dt)
            End If
        Catch ex As Exception
            dt.Clear()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Sets FacturadaCFID to Estado on every t_ventasDetalle row with the given IDFact. CStr turns
    ''' an Estado of 2 into the text '2', which the listings compare against. True means the command
    ''' ran, not that a row changed: the count returned by ExecuteNonQuery is ignored, so an unknown
    ''' IDFact still yields True. False comes only from a failed open or a thrown command.
    ''' </summary>
    Public Function MoverEstatusFacturaCFDI(ByVal Num_Factura As String, ByVal Estado As Integer) As Boolean
        If AbrirDB() = False Then Return False
        Try
            If TIPCON = 1 Then
                Dim acc_command As New OleDb.OleDbCommand
                acc_command.Connection = DBACC_CLASS
                ' The OLE DB parameters are positional. The SET value must be added first and the
                ' IDFact for the WHERE clause second.
                acc_command.CommandText = "UPDATE t_ventasDetalle SET FacturadaCFID=? WHERE IDFact=?"
                acc_command.Parameters.AddWithValue("@Estado", CStr(Estado))
                acc_command.Parameters.AddWithValue("@IDFact", Num_Factura)
                acc_command.ExecuteNonQuery()
                Return True
            Else
                Dim sql_Command As New SqlClient.SqlCommand()
                sql_Command.Connection = BDEXP_CLASS
                sql_Command.CommandText = "UPDATE t_ventasDetalle SET FacturadaCFID=@Estado WHERE IDFact=@IDFact"
                sql_Command.Parameters.AddWithValue("@Estado", CStr(Estado))
                sql_Command.Parameters.AddWithValue("@IDFact", Num_Factura)
                sql_Command.ExecuteNonQuery()
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Checks the ConfiguracionesCFID fields and, if all pass, saves them to the CFIDCONFI row with
    ''' IDAUTO '1' as one UPDATE built by the shared statement builder. The first failed check shows
    ''' a message box and returns False before any SQL is built, even though AbrirDB has already
    ''' opened the connection. True is returned only after the UPDATE runs without an exception.
    ''' </summary>
    Public Function UpdateConfig() As Boolean
        If AbrirDB() = False Then Return False

        Dim RFCEmisor As String = ConfiguracionesCFID.TextBox1.Text
        Dim CuentaEmisor As String = ConfiguracionesCFID.TextBox2.Text
        Dim PasswordEmisor As String = ConfiguracionesCFID.TextBox3.Text
        Dim ID_Cliente As String = ConfiguracionesCFID.TextBox18.Text
        ' These three values are not read from the form. Every save writes '0', '0' and an empty
        ' address, whatever CheckBox1, CheckBox2 and TextBox4 show.
        Dim SendEmail As String = "0"
        Dim ReciveEmail As String = "0"
        Dim EmailAdress As String = ""

        ' A blank ID_Cliente is reported before any other field is checked. Certificate, key,
        ' password and folder messages appear only once this field is filled in.
        If ID_Cliente = "" Then
            MsgBox("Favor de llenar el dato ID de Cliente, es obligatorio")
            Return False
        End If
        Dim NombreEMP As String = ConfiguracionesCFID.TextBox8.Text
        Dim CPEMP As String = ConfiguracionesCFID.TextBox16.Text
        Dim PaisEMP As String = ConfiguracionesCFID.TextBox15.Text
        Dim EstadoEMP As String = ConfiguracionesCFID.TextBox14.Text
        Dim MunicipioEMP As String = ConfiguracionesCFID.TextBox13.Text
        Dim ColoniaEMP As String = ConfiguracionesCFID.TextBox12.Text
        Dim NoIntEMP As String = ConfiguracionesCFID.TextBox10.Text
        Dim NoExtEMP As String = ConfiguracionesCFID.TextBox11.Text
        Dim CalleEMP As String = ConfiguracionesCFID.TextBox9.Text
        Dim PathCertificado As String = ConfiguracionesCFID.TextBox5.Text
        Dim PathKEY As String = ConfiguracionesCFID.TextBox6.Text
        Dim PassSAT As String = ConfiguracionesCFID.TextBox7.Text
        Dim PathPFX As String = ConfiguracionesCFID.txt_pathPFX.Text
        Dim PssPFX As String = ConfiguracionesCFID.txt_PassPFX.Text

        Dim RegimenA As String = ConfiguracionesCFID.TextBox17.Text
        Dim PathGuardarArchivos As String = ConfiguracionesCFID.TextBox19.Text
        ' The checks below run in a fixed order and stop at the first failure: regimen,
        ' certificate, KEY, SAT password, PFX, PFX password, then the save folder. The user
        ' therefore sees only one missing field per attempt.
        If RegimenA = "" Then
            MsgBox("Escribe el regimen de la empresa, este campo es necesario", MsgBoxStyle.Exclamation)
            Return False
        End If
        If PathCertificado = "" Then
            MsgBox("Selecciona el certificado", MsgBoxStyle.Exclamation)
            Return False
        Else
            ' Contains only tests whether '.cer' appears anywhere in the path, and the test is
            ' case-sensitive. For example, 'a.cer.bak' passes, while 'A.CER' fails.
            If PathCertificado.Contains(".cer") = False Then
                MsgBox("El certificado no es valido. Selecciona un certificado.", MsgBoxStyle.Exclamation)
                Return False
            End If
        End If
        If PathKEY = "" Then
            MsgBox("Selecciona el Articho KEY", MsgBoxStyle.Exclamation)
            Return False
        Else
            ' The KEY path gets the same case-sensitive substring test as the certificate, here
            ' for '.key'. The PFX path below is checked the same way for '.pfx'.
            If PathKEY.Contains(".key") = False Then
                MsgBox("El archivo KEY no es valido. Selecciona un KEY.", MsgBoxStyle.Exclamation)
                Return False
            End If
        End If
        If PassSAT = "" Then
            MsgBox("Escribe la Contraseña del SAT", MsgBoxStyle.Exclamation)
            Return False
        End If
        If PathPFX = "" Then
            MsgBox("Selecciona el Articho PFX", MsgBoxStyle.Exclamation)
            Return False
        Else
            If PathPFX.Contains(".pfx") = False Then
                MsgBox("El archivo PFX no es valido. Selecciona un PFX.", MsgBoxStyle.Exclamation)
                Return False
            End If
        End If
        If PssPFX = "" Then
            MsgBox("Escribe la Contraseña del PFX", MsgBoxStyle.Exclamation)
            Return False
        End If
        ' Only emptiness is tested here. Nothing checks that the folder exists before it is saved.
        If PathGuardarArchivos = "" Then
            MsgBox("Selecciona la carpeta donde se guardaran los XML", MsgBoxStyle.Exclamation)
            Return False
        End If


        ' The statement is built through shared variables in a fixed order: prepare, set TABLEGET,
        ' UPDATEMAKE, set UPDATEWHERE, then one call per column with TIPOGET, CAMPOGET and DATOGET
        ' set just before it. Afterwards, ERRSQSINT and SQLSINTAXRETURN are read. Setting a
        ' variable after its call would attach the value to the wrong column.
        PREPARASQLSINTAX()
        TABLEGET = "CFIDCONFI"
        UPDATEMAKE()

        ' Every save targets the single row with IDAUTO '1', which is the same row fillconfig
        ' loads.
        UPDATEWHERE = " WHERE IDAUTO = '1'"

        TIPOGET = "STRING"
        CAMPOGET = "PathGuardarArchivos"
        DATOGET = PathGuardarArchivos
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "PathPFX"
        DATOGET = PathPFX
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "PassPFX"
        DATOGET = PssPFX
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "RegimenA"
        DATOGET = RegimenA
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "PassSAT"
        DATOGET = PassSAT
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "PathKEY"
        DATOGET = PathKEY
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "PathCertificado"
        DATOGET = PathCertificado
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "CalleEMP"
        DATOGET = CalleEMP
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "NoExtEMP"
        DATOGET = NoExtEMP
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "NoIntEMP"
        DATOGET = NoIntEMP
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "ColoniaEMP"
        DATOGET = ColoniaEMP
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "MunicipioEMP"
        DATOGET = MunicipioEMP
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "EstadoEMP"
        DATOGET = EstadoEMP
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "PaisEMP"
        DATOGET = PaisEMP
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "CPEMP"
        DATOGET = CPEMP
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "NombreEMP"
        DATOGET = NombreEMP
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "SendEmail"
        DATOGET = SendEmail
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "ReciveEmail"
        DATOGET = ReciveEmail
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "EmailAdress"
        DATOGET = EmailAdress
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "RFCEmisor"
        DATOGET = RFCEmisor
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "CuentaEmisor"
        DATOGET = CuentaEmisor
        UPDATEBODY()

        TIPOGET = "STRING"
        CAMPOGET = "ID_Cliente"
        DATOGET = ID_Cliente
        UPDATEBODY()

        ' The last column goes through UPDATECLOSE instead of UPDATEBODY. To add a field, insert
        ' another UPDATEBODY block above this one rather than after it.
        TIPOGET = "STRING"
        CAMPOGET = "PasswordEmisor"
        DATOGET = PasswordEmisor
        UPDATECLOSE()
        ' An ERRSQSINT of 0 means the statement was built; any other value stops here before
        ' anything reaches the database.
        If ERRSQSINT = 0 Then
            ' EJECUTAMOS SENTENCIA A ENVIAR
        Else
            MsgBox("OCURRIO UN ERROR AL GENERAR AL GENERAR LA SENTENCIA SQL", MsgBoxStyle.Critical)
            SQLSINTAXRETURN = SQLSINTAXRETURN
            Return False
        End If

        ' The built text is sent as is, with no parameters, on the connection TIPCON selects. An
        ' exception shows its message and returns False, and the success message is shown only
        ' when ExecuteNonQuery completes.
        Try

            If TIPCON = 1 Then

                Dim acc_command As New OleDb.OleDbCommand
                acc_command.Connection = DBACC_CLASS
                acc_command.CommandText = SQLSINTAXRETURN
                acc_command.ExecuteNonQuery()
                MsgBox("Actualizado Correctamente", MsgBoxStyle.Information)
            Else

                Dim sql_Command As New SqlClient.SqlCommand()
                sql_Command.Connection = BDEXP_CLASS
                sql_Command.CommandText = SQLSINTAXRETURN
                sql_Command.ExecuteNonQuery()
                MsgBox("Actualizado Correctamente", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Loads the CFIDCONFI row with IDAUTO '1' into the ConfiguracionesCFID controls, using the
    ''' same control-to-column pairing that UpdateConfig reads back. If no row exists, a critical
    ''' message appears and the form is left unchanged. This method has no Try, so a failing query
    ''' or a missing column raises its exception to the caller.
    ''' </summary>
    Public Sub fillconfig()
        If AbrirDB() = False Then Exit Sub
        If TIPCON = 1 Then

            Dim acc_command As New OleDb.OleDbCommand
            Dim da_acc As New OleDb.OleDbDataAdapter
            Dim dt_acc As New DataTable
            acc_command.CommandText = "SELECT * from CFIDCONFI where IDAUTO = '1'"
            acc_command.Connection = DBACC_CLASS
            da_acc = New OleDb.OleDbDataAdapter(acc_command)
            da_acc.Fill(dt_acc)
            If dt_acc.Rows.Count = 0 Then
                MsgBox("Ocurrio un error al cargar las configuraciones, Favor de contactarse con Soporte.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Calling ToString on a DBNull value yields an empty string, so a null column appears
            ' as a blank box instead of throwing.
            ConfiguracionesCFID.TextBox1.Text = dt_acc.Rows(0).Item("RFCEmisor").ToString
            ConfiguracionesCFID.TextBox2.Text = dt_acc.Rows(0).Item("CuentaEmisor").ToString
            ConfiguracionesCFID.TextBox3.Text = dt_acc.Rows(0).Item("PasswordEmisor").ToString
            ConfiguracionesCFID.TextBox4.Text = dt_acc.Rows(0).Item("EmailAdress").ToString
            ConfiguracionesCFID.TextBox5.Text = dt_acc.Rows(0).Item("PathCertificado").ToString
            ConfiguracionesCFID.TextBox6.Text = dt_acc.Rows(0).Item("PathKEY").ToString
            ConfiguracionesCFID.txt_pathPFX.Text = dt_acc.Rows(0).Item("PathPFX").ToString
            ConfiguracionesCFID.txt_PassPFX.Text = dt_acc.Rows(0).Item("PassPFX").ToString
            ConfiguracionesCFID.TextBox7.Text = dt_acc.Rows(0).Item("PassSAT").ToString
            ConfiguracionesCFID.TextBox8.Text = dt_acc.Rows(0).Item("NombreEMP").ToString
            ConfiguracionesCFID.TextBox9.Text = dt_acc.Rows(0).Item("CalleEMP").ToString
            ConfiguracionesCFID.TextBox10.Text = dt_acc.Rows(0).Item("NoIntEMP").ToString
            ConfiguracionesCFID.TextBox11.Text = dt_acc.Rows(0).Item("NoExtEMP").ToString
            ConfiguracionesCFID.TextBox12.Text = dt_acc.Rows(0).Item("ColoniaEMP").ToString
            ConfiguracionesCFID.TextBox13.Text = dt_acc.Rows(0).Item("MunicipioEMP").ToString
            ConfiguracionesCFID.TextBox14.Text = dt_acc.Rows(0).Item("EstadoEMP").ToString
            ConfiguracionesCFID.TextBox15.Text = dt_acc.Rows(0).Item("PaisEMP").ToString
            ConfiguracionesCFID.TextBox16.Text = dt_acc.Rows(0).Item("CPEMP").ToString
            ConfiguracionesCFID.TextBox17.Text = dt_acc.Rows(0).Item("RegimenA").ToString
            ConfiguracionesCFID.TextBox18.Text = dt_acc.Rows(0).Item("ID_Cliente").ToString

            ConfiguracionesCFID.TextBox19.Text = dt_acc.Rows(0).Item("PathGuardarArchivos").ToString

            ' Only the exact text '1' checks the box. '0', a blank, a null or any other value
            ' leaves it unchecked.
            If dt_acc.Rows(0).Item("SendEmail").ToString = "1" Then
                ConfiguracionesCFID.CheckBox1.Checked = True
            Else
                ConfiguracionesCFID.CheckBox1.Checked = False
            End If
            If dt_acc.Rows(0).Item("ReciveEmail").ToString = "1" Then
                ConfiguracionesCFID.CheckBox2.Checked = True
                ConfiguracionesCFID.TextBox4.Enabled = True
            Else
                ConfiguracionesCFID.CheckBox2.Checked = False
            End If
        Else

            ' The SQL Server branch maps each column to the same control as the OLE DB branch
            ' above. A new setting must be added in both branches.
            Dim sql_Command As New SqlClient.SqlCommand()
            Dim da_Sql As New SqlClient.SqlDataAdapter()
            Dim dt_Sql As New DataTable

            sql_Command.CommandText = "SELECT * from CFIDCONFI where IDAUTO = '1'"
            sql_Command.Connection = BDEXP_CLASS
            da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
            da_Sql.Fill(dt_Sql)
            If dt_Sql.Rows.Count = 0 Then
                MsgBox("Ocurrio un error al cargar las configuraciones, Favor de contactarse con Soporte.", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ConfiguracionesCFID.TextBox1.Text = dt_Sql.Rows(0).Item("RFCEmisor").ToString
            ConfiguracionesCFID.TextBox2.Text = dt_Sql.Rows(0).Item("CuentaEmisor").ToString
            ConfiguracionesCFID.TextBox3.Text = dt_Sql.Rows(0).Item("PasswordEmisor").ToString
            ConfiguracionesCFID.TextBox4.Text = dt_Sql.Rows(0).Item("EmailAdress").ToString
            ConfiguracionesCFID.TextBox5.Text = dt_Sql.Rows(0).Item("PathCertificado").ToString
            ConfiguracionesCFID.TextBox6.Text = dt_Sql.Rows(0).Item("PathKEY").ToString
            ConfiguracionesCFID.txt_pathPFX.Text = dt_Sql.Rows(0).Item("PathPFX").ToString
            ConfiguracionesCFID.txt_PassPFX.Text = dt_Sql.Rows(0).Item("PassPFX").ToString
            ConfiguracionesCFID.TextBox7.Text = dt_Sql.Rows(0).Item("PassSAT").ToString
            ConfiguracionesCFID.TextBox8.Text = dt_Sql.Rows(0).Item("NombreEMP").ToString
            ConfiguracionesCFID.TextBox9.Text = dt_Sql.Rows(0).Item("CalleEMP").ToString
            ConfiguracionesCFID.TextBox11.Text = dt_Sql.Rows(0).Item("NoExtEMP").ToString
            ConfiguracionesCFID.TextBox10.Text = dt_Sql.Rows(0).Item("NoIntEMP").ToString
            ConfiguracionesCFID.TextBox12.Text = dt_Sql.Rows(0).Item("ColoniaEMP").ToString
            ConfiguracionesCFID.TextBox13.Text = dt_Sql.Rows(0).Item("MunicipioEMP").ToString
            ConfiguracionesCFID.TextBox14.Text = dt_Sql.Rows(0).Item("EstadoEMP").ToString
            ConfiguracionesCFID.TextBox15.Text = dt_Sql.Rows(0).Item("PaisEMP").ToString
            ConfiguracionesCFID.TextBox16.Text = dt_Sql.Rows(0).Item("CPEMP").ToString
            ConfiguracionesCFID.TextBox17.Text = dt_Sql.Rows(0).Item("RegimenA").ToString
            ConfiguracionesCFID.TextBox18.Text = dt_Sql.Rows(0).Item("ID_Cliente").ToString
            ConfiguracionesCFID.TextBox19.Text = dt_Sql.Rows(0).Item("PathGuardarArchivos").ToString

            If dt_Sql.Rows(0).Item("SendEmail").ToString = "1" Then
                ConfiguracionesCFID.CheckBox1.Checked = True
            Else
                ConfiguracionesCFID.CheckBox1.Checked = False
            End If
            If dt_Sql.Rows(0).Item("ReciveEmail").ToString = "1" Then
                ConfiguracionesCFID.CheckBox2.Checked = True
            Else
                ConfiguracionesCFID.CheckBox2.Checked = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Takes an invoice off the console in two steps: first it sets its FacturadaCFID to 0 through
    ''' MoverEstatusFacturaCFDI, then it deletes its CFIDFACTURAS row by IDFacturaCE. If the status
    ''' step fails, nothing is deleted and False is returned. The steps do not share a transaction,
    ''' so a failed delete leaves the status already reset to 0.
    ''' </summary>
    Public Function QUITAR_FACTURA_CONSOLA(ByVal Num_Factura As String) As Boolean
        If AbrirDB() = False Then Return False
        Try

            ' MoverEstatusFacturaCFDI calls AbrirDB again, which closes and reopens the same
            ' connection before the delete below uses it.
            If MoverEstatusFacturaCFDI(Num_Factura, 0) = False Then Return False
        Catch ex As Exception
            Return False
        End Try
        Try
            If TIPCON = 1 Then
                Dim acc_command As New OleDb.OleDbCommand

                acc_command.Connection = DBACC_CLASS
                acc_command.CommandText = "DELETE FROM CFIDFACTURAS WHERE IDFacturaCE=?"
                acc_command.Parameters.AddWithValue("@IDFacturaCE", Num_Factura)
                acc_command.ExecuteNonQuery()

                Return True

            Else
                Dim sql_Command As New SqlClient.SqlCommand()
                sql_Command.Connection = BDEXP_CLASS
                sql_Command.CommandText = "DELETE FROM CFIDFACTURAS WHERE IDFacturaCE=@IDFacturaCE"
                sql_Command.Parameters.AddWithValue("@IDFacturaCE", Num_Factura)
                sql_Command.ExecuteNonQuery()

                Return True

            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Saves the stamped XML stored for an invoice to a folder the user picks. It reads the first
    ''' CFIDFACTTIMBRADAS row for the IDFact, parses its XMLCFID text and saves it as the serie
    ''' followed by the folio plus '.xml'. No row, a cancelled dialog or an empty selection ends
    ''' without a message. Parse and save errors are shown in a message box, but errors from the
    ''' query itself are not caught here.
    ''' </summary>
    Public Sub MAKEXMLCFID(ByVal Num_Factura As String)
        If AbrirDB() = False Then Exit Sub
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim acc_command As New OleDb.OleDbCommand
            Dim da_acc As New OleDb.OleDbDataAdapter
            acc_command.CommandText = "SELECT * from CFIDFACTTIMBRADAS where IDFact = ?"
            acc_command.Parameters.AddWithValue("@IDFact", Num_Factura)
            acc_command.Connection = DBACC_CLASS
            da_acc = New OleDb.OleDbDataAdapter(acc_command)
            da_acc.Fill(dt)
        Else
            Dim sql_Command As New SqlClient.SqlCommand()
            Dim da_Sql As New SqlClient.SqlDataAdapter()
            sql_Command.CommandText = "SELECT * from CFIDFACTTIMBRADAS where IDFact = @IDFact"
            sql_Command.Parameters.AddWithValue("@IDFact", Num_Factura)
            sql_Command.Connection = BDEXP_CLASS
            da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
            da_Sql.Fill(dt)
        End If
        If dt.Rows.Count = 0 Then Exit Sub

        Try

            ' This column holds the XML text itself, which LoadXml parses, not a file path.
            ' Malformed text throws and reaches the outer Catch, which shows its message.
            Dim PathPdf As String = dt.Rows(0).Item("XMLCFID").ToString

            ' The serie and folio are joined directly. For example, serie 'A' and folio '123' give
            ' 'A123', which is saved as 'A123.xml'.
            Dim Name_PDF As String = dt.Rows(0).Item("SerieCFID").ToString + dt.Rows(0).Item("FolioCFID").ToString
            Dim XMLtoSave As System.Xml.XmlDocument = New System.Xml.XmlDocument()
            ' With XmlResolver set to Nothing, parsing does not fetch external DTDs or entities
            ' referenced by the stored text.
            XMLtoSave.XmlResolver = Nothing
            XMLtoSave.LoadXml(PathPdf)

            Dim fb As New FolderBrowserDialog

            Dim PathSave As String = ""

            ' PathSave stays empty unless the dialog returns OK, so the check after this block
            ' also covers Cancel.
            If fb.ShowDialog = Windows.Forms.DialogResult.OK Then
                If fb.SelectedPath.ToString = "" Then
                    Exit Sub
                End If
                PathSave = fb.SelectedPath.ToString + "\" + Name_PDF + ".xml"
            End If

            If PathSave = "" Then Exit Sub

            Try

                ' XmlDocument.Save overwrites an existing file of the same name without asking. A
                ' write error shows its message and skips the success message.
                XMLtoSave.Save(PathSave)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            MsgBox("Se guardo con exito en: " + PathSave)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Starts the document recorded for an invoice. It reads NamePDF from the CFIDFACTURAS row
    ''' whose IDFacturaCE matches and passes that value unchanged to Process.Start as the file name,
    ''' so the column must hold a path that resolves from the program's current directory or an
    ''' absolute one. No matching row returns silently, while a failed start, such as a missing
    ''' file, shows the exception text.
    ''' </summary>
    Public Sub OPENPDFCFID(ByVal Num_Factura As String)
        If AbrirDB() = False Then Exit Sub
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim acc_command As New OleDb.OleDbCommand
            Dim da_acc As New OleDb.OleDbDataAdapter
            acc_command.CommandText = "SELECT NamePDF from CFIDFACTURAS where IDFacturaCE = ?"
            acc_command.Parameters.AddWithValue("@IDFacturaCE", Num_Factura)
            acc_command.Connection = DBACC_CLASS
            da_acc = New OleDb.OleDbDataAdapter(acc_command)
            da_acc.Fill(dt)
        Else
            Dim sql_Command As New SqlClient.SqlCommand()
            Dim da_Sql As New SqlClient.SqlDataAdapter()
            sql_Command.CommandText = "SELECT NamePDF from CFIDFACTURAS where IDFacturaCE = @IDFacturaCE"
            sql_Command.Parameters.AddWithValue("@IDFacturaCE", Num_Factura)
            sql_Command.Connection = BDEXP_CLASS
            da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
            da_Sql.Fill(dt)
        End If
        If dt.Rows.Count = 0 Then Exit Sub

        Try

            Dim PathPdf As String = dt.Rows(0).Item("NamePDF").ToString

            'carga el lector default de pdfs
            Dim myAdobeReader As New Process

            With myAdobeReader
                .StartInfo.FileName = PathPdf
                .Start()
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns rows in state '2' or '5' within the inclusive date range from
    ''' c_CFDI_Facturas_Cancelacion. It adds Caja, UUID and CFID_NombreTipo and drops Monedapago,
    ''' Contacto, Telefono and FacturadaCFID, in a different column order from the other listings.
    ''' Code that reads its columns by position must not assume the layout of those methods.
    ''' </summary>
    Public Function ObtenerFacturas_TIMBRADAS_CANCELADAS(ByVal FechaInicio As String, ByVal FechaFinal As String) As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        Try
            If TIPCON = 1 Then

                Dim acc_command As New OleDb.OleDbCommand
                Dim da_acc As New OleDb.OleDbDataAdapter
                ' The parentheses keep the OR inside the date condition. Because AND binds tighter
                ' than OR, leaving them out would match state '5' rows from any date.
                acc_command.CommandText = "SELECT Caja,IDFact,Cajero,Neto,FormaPago,FechaFact,Nombre,UUID,CFID_NombreTipo from c_CFDI_Facturas_Cancelacion where FechaFact >= ? AND FechaFact <= ? AND (FacturadaCFID='2' OR FacturadaCFID='5')"
                acc_command.Parameters.AddWithValue("@FechaInicio", FechaInicio)
                acc_command.Parameters.AddWithValue("@FechaFinal", FechaFinal)
                acc_command.Connection = DBACC_CLASS
                da_acc = New OleDb.OleDbDataAdapter(acc_command)
                da_acc.Fill(dt)
            Else

                Dim sql_Command As New SqlClient.SqlCommand()
                Dim da_Sql As New SqlClient.SqlDataAdapter()
                sql_Command.CommandText = "SELECT Caja,IDFact,Cajero,Neto,FormaPago,FechaFact,Nombre,UUID,CFID_NombreTipo from c_CFDI_Facturas_Cancelacion where FechaFact >= @FechaInicio AND FechaFact <= @FechaFinal AND (FacturadaCFID='2' OR FacturadaCFID='5')"
                sql_Command.Parameters.AddWithValue("@FechaInicio", FechaInicio)
                sql_Command.Parameters.AddWithValue("@FechaFinal", FechaFinal)
                sql_Command.Connection = BDEXP_CLASS
                da_Sql = New SqlClient.SqlDataAdapter(sql_Command)
                da_Sql.Fill(dt)
            End If
        Catch ex As Exception
            dt.Clear()
        End Try
        Return dt
    End Function

End Class
