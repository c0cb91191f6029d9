' Iniciar_RED opens the program's database setup at startup. It reads a password-protected Access
' file in the startup folder, or failing that in the path with Timbrado removed. From row 1 of
' t_path, the conexion value selects a secondary Access file (1) or a SQL Server database (2).
' ConnAcc and LOADSQL only prove that the target opens and then close it, leaving the configured
' connection in DBACC or BDEXP for other code. Until Iniciar_RED succeeds, BDEXP has no connection
' string.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Module MOD_VARIABLES
    ''' <summary>
    ''' These are shared program-wide. LOADSQL sets this connection string but leaves the connection
    ''' closed, and ConnAcc replaces DBACC with a new connection object that is also closed.
    ''' </summary>
    Public BDEXP As New SqlConnection
    Public DBACC As New OleDb.OleDbConnection
    Public TIPCON As String
    Public Function Iniciar_RED() As Boolean

        '*************Conexion a la base desde la misma maquina********************

        Dim cn As New OleDb.OleDbConnection
        Dim BDD As String = ""
        Dim DirBase As String = ""
        Try

            DirBase = Application.StartupPath
            Dim strConn As String
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DirBase & "\DB.mdb;Jet OLEDB:Database Password= <DB_PASSWORD>"

            cn = New OleDb.OleDbConnection(strConn)
            Try
                ' A failed first open is swallowed here so that the state check below can try the
                ' second path.
                cn.Open()
            Catch ex As Exception
                cn.Close()
            End Try


            If cn.State = ConnectionState.Closed Then
                ' Only the last "Timbrado" in the path is dropped. For
                ' example, C:\Apps\Timbrado becomes C:\Apps\ and the file becomes C:\Apps\\DB.mdb.
                Dim idx As Integer = DirBase.LastIndexOf("Timbrado", StringComparison.Ordinal)
                If idx >= 0 Then DirBase = DirBase.Remove(idx, "Timbrado".Length)
                strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DirBase & "\DB.mdb;Jet OLEDB:Database Password= <DB_PASSWORD>"
                cn = New OleDb.OleDbConnection(strConn)
                ' Unlike the first attempt, a failure here reaches the outer Catch and returns
                ' False.
                cn.Open()
            End If
        Catch ex As Exception
            MessageBox.Show("Excepcion: " & ex.Message, "... Base Principal No Encontrada")
            Return False
        End Try

        Dim Cmd As New OleDb.OleDbCommand
        Dim daP As New OleDb.OleDbDataAdapter
        Dim DtP As New DataTable
        Cmd.CommandText = "SELECT * from t_path where ID = '1'"
        Cmd.Connection = cn
        daP = New OleDb.OleDbDataAdapter(Cmd)

        Try
            daP.Fill(DtP)
            ' Only the first row is read. An empty table throws here, which is reported and
            ' returns False, and the Finally block closes the local file either way.
            TIPCON = DtP.Rows(0).Item("conexion").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            cn.Close()
        End Try

        ' A value other than 1 or 2, or one that is not numeric, returns False with no message.
        If IsNumeric(TIPCON) AndAlso TIPCON = 1 Then
            For Each rowP As DataRow In DtP.Rows
                BDD = rowP.Item("Direccion").ToString
            Next
            If BDD = "" Then
                MsgBox("No se ha encontrado la base de datos. Favor de verificar sus conexiones.", MsgBoxStyle.Exclamation)
                Return False
            Else
                Return ConnAcc(BDD)
            End If
        ElseIf IsNumeric(TIPCON) AndAlso TIPCON = 2 Then
            Dim ipcon As String = ""
            Dim portcon As String = ""
            Dim basecon As String = ""
            Dim usesqlcon As String = ""
            Dim passcon As String = ""
            Dim StringConexion As String
            ' The loop keeps the last row's values, and the empty-field check returns False at the
            ' first row that has a blank field.
            For Each rowP As DataRow In DtP.Rows
                ipcon = rowP.Item("ip").ToString
                portcon = rowP.Item("port").ToString
                basecon = rowP.Item("base").ToString
                usesqlcon = rowP.Item("use1").ToString
                passcon = rowP.Item("pass").ToString
                If ipcon = "" Or portcon = "" Or basecon = "" Or usesqlcon = "" Or passcon = "" Then
                    MsgBox("Hay campos vacios en la conexion SQL, favor de verificar su conexion", MsgBoxStyle.Information)
                    Return False
                End If
            Next
            ' For example, server srv and port 1433 produce Data Source=srv,1433.
            StringConexion = "Data Source=" & ipcon & "," & portcon & ";Initial Catalog=" & basecon & ";Persist Security Info=True;User ID=" & usesqlcon & "; Password=" & passcon & ""
            Return LOADSQL(StringConexion)
        Else
            Return False
        End If
    End Function

    Private Function ConnAcc(DireccionBase As String) As Boolean
        Try
            Dim StrConnAcc As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DireccionBase & ";Jet OLEDB:Database Password= <DB_PASSWORD>"
            DBACC = New OleDbConnection(StrConnAcc)
            DBACC.Open()
            DBACC.Close()

            Return True
        Catch ex As Exception
            MessageBox.Show("La base de datos Secundaria ha sido removida de su lugar, favor de seleccionar su nueva ubicacion.", "Base de Datos SAA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

    End Function

    Private Function LOADSQL(conectstring As String) As Boolean
        Try
            BDEXP.ConnectionString = conectstring
            BDEXP.Open()
            BDEXP.Close()
            Return True
        Catch ex As Exception
            MessageBox.Show("" & ex.Message, " Error de Conexion")
            Return False
        End Try
    End Function

End Module
