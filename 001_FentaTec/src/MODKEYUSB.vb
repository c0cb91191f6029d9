' Checks whether a known USB key is plugged in by matching Windows Plug and Play device IDs
' against a key list kept in a local Access database, and can refresh that list from a remote SQL
' Server. inired_USB_KEY must run first to fill KEYSARRAY and VersionUpdateKey. USBSERIAL then
' scans the devices and leaves the result in PRUEBAOLLAVE, SerialCaja and SerialUSB.
' UpdateFirmware opens BDEXP2, compares the remote version with the local one, rewrites the local
' key table through Datos_Keys, then reloads it. VersionUpdateKey_Web holds the remote version
' and, when empty, signals failure.
Imports System.Management
Imports System.Data.sqlclient
Imports System.Data.oledb

Module MODKEYUSB
    Public USB_key_close As Integer = 0
    ''' <summary>
    ''' Row i holds the machine name in column 1 and the device key in column 2, filled from row 1
    ''' upward; row 0 and column 0 stay unused.
    ''' </summary>
    Dim KEYSARRAY(1000, 2) As String
    Public VersionUpdateKey, SerialUSB, SerialCaja As String
    Private VersionUpdateKey_Web As String
    ''' <summary>
    ''' USBSERIAL sets this to 1 when a device ID matches a stored key.
    ''' </summary>
    Public PRUEBAOLLAVE As Integer = 0
    Public Sub USBSERIAL()
        SERIAL = ""
        Dim Managear As ManagementObject
        Dim Search As ManagementObjectSearcher
        Dim Collect As ManagementObjectCollection
        Dim Varible As String
        Dim SerialDispositivo As String = ""
        Varible = "Select * From Win32_PnPEntity"
        Search = New ManagementObjectSearcher(Varible)
        Collect = Search.Get
        ' The bar advances one step per PnP device, and a match jumps it straight to the maximum.
        USB_Key.ProgressBar1.Maximum = Collect.Count
        USB_Key.ProgressBar1.Value = 0
        Dim contarUSBKEY As Integer = 0
        Dim contarUSBKEY_Porcentaje As Integer = 0
        For Each Managear In Collect
            contarUSBKEY_Porcentaje += 1
            USB_Key.ProgressBar1.Value = contarUSBKEY_Porcentaje
            SerialDispositivo = Managear("DeviceID").ToString()
            contarUSBKEY = 0
            USB_Key.Refresh()
            ' The For Each walks all 3003 cells but only drives the counter. contarUSBKEY indexes
            ' rows 1, 2, 3 and so on; at 1001 the index is out of range, and the Catch ends the
            ' row scan.
            For Each Valor As String In KEYSARRAY
                contarUSBKEY += 1
                Try
                    ' Unfilled rows hold Nothing, which VB string comparison treats as empty, so
                    ' they never match a real DeviceID.
                    If SerialDispositivo = KEYSARRAY(contarUSBKEY, 2) Then
                        USB_Key.ProgressBar1.Value = USB_Key.ProgressBar1.Maximum
                        SerialCaja = KEYSARRAY(contarUSBKEY, 1)
                        SerialUSB = KEYSARRAY(contarUSBKEY, 2)
                        PRUEBAOLLAVE = 1
                        USB_Key.Timer1.Enabled = True
                        Exit For
                    End If
                Catch ex As Exception
                    Exit For
                End Try

            Next
            If PRUEBAOLLAVE = 1 Then
                Exit For
            End If
        Next
        ' The timer is enabled in both outcomes, so the form always continues on its timer.
        If PRUEBAOLLAVE = 0 Then
            USB_Key.Timer1.Enabled = True
        End If

    End Sub
    Sub inired_USB_KEY()
        Dim pah As String = ""
        Dim protokoleis As String
        Try
            pah = Application.StartupPath
            protokoleis = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pah & "\DB.mdb;Jet OLEDB:Database Password= DB_PASSWORD_PLACEHOLDER"
            DBACCKEY = New OleDb.OleDbConnection(protokoleis)
            DBACCKEY.Open()
        Catch ex As Exception
            ' USB_key_close marks that the application is exiting after the database failed to
            ' open.
            USB_key_close = 1
            MessageBox.Show("Excepcion: " & ex.Message, "... Base Principal No Encontrada")
            Application.Exit()
            Exit Sub
        End Try
        Dim COMANDOKEY As New OleDbCommand
        Dim ADAPTADORKEY As New OleDbDataAdapter
        Dim TABLAKEY As New DataTable
        COMANDOKEY.CommandText = "SELECT NombreMaquina,LlaveMaquina from t_kk"
        COMANDOKEY.Connection = DBACCKEY
        ADAPTADORKEY = New OleDbDataAdapter(COMANDOKEY)
        Try
            ADAPTADORKEY.Fill(TABLAKEY)
        Catch ex As Exception
            USB_key_close = 1
            MsgBox(ex.Message)
            Application.Exit()
            Exit Sub
        End Try
        Dim CONTADKEY As Integer = 0
        For Each Fila_kk As DataRow In TABLAKEY.Rows
            CONTADKEY += 1
            KEYSARRAY(CONTADKEY, 1) = Fila_kk("NombreMaquina").ToString
            KEYSARRAY(CONTADKEY, 2) = Fila_kk("LlaveMaquina").ToString
        Next
        ' Clear drops the rows but keeps the columns. Because the adapter holds COMANDOKEY as its
        ' select command, changing its text makes the next Fill run the version query into the
        ' same table.
        TABLAKEY.Clear()
        COMANDOKEY.CommandText = "SELECT VersionKey from t_path where ID = '1'"
        Try
            ADAPTADORKEY.Fill(TABLAKEY)
        Catch ex As Exception
        End Try
        ' With several rows the last VersionKey wins. With none, VersionUpdateKey keeps its
        ' previous value.
        For Each Fila_kk As DataRow In TABLAKEY.Rows
            VersionUpdateKey = Fila_kk("VersionKey").ToString
        Next
    End Sub
    Public Sub UpdateFirmware()
        ' A connection's string cannot be replaced while it is open, so it is closed first.
        Try
            BDEXP2.Close()
        Catch ex As Exception

        End Try
        'conexion To get data
        Dim servidor As String = ""
        Dim puerto As String = ""
        Dim Initial As String = ""
        Dim UserID As String = ""
        Dim Password As String = ""
        servidor = "db-server.example"
        puerto = "14330"
        Initial = "LPSB"
        UserID = "DB_USER_PLACEHOLDER"
        Password = "DB_PASSWORD_PLACEHOLDER"
        conectstring2 = "Data Source=" & servidor & "," & puerto & ";Initial Catalog=" & Initial & ";Persist Security Info=True;User ID=" & UserID & "; Password=" & Password & ""
        Try
            BDEXP2.ConnectionString = conectstring2
            BDEXP2.Open()
        Catch ex As Exception
            Try
                BDEXP2.Close()
            Catch ex2 As Exception

            End Try
            MsgBox("No se puede contactar el servidor, contacte a soporte.", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        ' VersionDatos_KEY leaves the remote version in VersionUpdateKey_Web, or an empty string
        ' on any error.
        VersionDatos_KEY()
        If VersionUpdateKey_Web = "" Then
            MsgBox("No se pudo actualizar, contacte a soporte", MsgBoxStyle.Information)
            Exit Sub
        ElseIf VersionUpdateKey_Web = VersionUpdateKey Then
            ' MsgBox returns 1 for OK, so Cancel aborts the update.
            Dim RRR As Integer = MsgBox("Actualmente cuenta con la version mas actualizada, deseas actualizar de todas maneras?", MsgBoxStyle.OkCancel)
            If RRR <> 1 Then : Exit Sub : End If
        Else
            'ACTUALIZA

        End If

        ' Datos_Keys clears VersionUpdateKey_Web when the remote read or the local delete fails,
        ' which this second check detects.
        Datos_Keys()
        If VersionUpdateKey_Web = "" Then
            MsgBox("No se pudo actualizar, contacte a soporte", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Reloading puts the new keys and version back into KEYSARRAY and VersionUpdateKey.
        inired_USB_KEY()
        USB_Key.cargaAgain()
        Try
            BDEXP2.Close()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub VersionDatos_KEY()
        Dim COMANDO As New SqlCommand
        Dim ADAPTADOR As New SqlDataAdapter
        Dim TABLA As New DataTable
        COMANDO.CommandText = "SELECT * from t_ids where ID = '2'"
        COMANDO.Connection = MODAUTOLIB.BDEXP2
        ADAPTADOR = New SqlDataAdapter(COMANDO)
        Try
            ADAPTADOR.Fill(TABLA)
            ' Rows(0) throws when ID 2 has no row, and the Catch turns that into an empty version.
            VersionUpdateKey_Web = TABLA.Rows(0)("Text").ToString
        Catch ex As Exception
            VersionUpdateKey_Web = ""
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub Datos_Keys()
        Dim COMANDO As New SqlCommand
        Dim COMANDOOLE As OleDb.OleDbCommand
        Dim ADAPTADOR As New SqlDataAdapter
        Dim TABLA As New DataTable
        ' Only keys whose Entregada column is '1' are copied locally.
        COMANDO.CommandText = "SELECT NombreMaquina, LlaveMaquina from t_kk where Entregada = '1'"
        COMANDO.Connection = MODAUTOLIB.BDEXP2
        ADAPTADOR = New SqlDataAdapter(COMANDO)
        Try
            ADAPTADOR.Fill(TABLA)
        Catch ex As Exception
            VersionUpdateKey_Web = ""
            MsgBox(ex.Message)
            Exit Sub
        End Try
        COMANDOOLE = New OleDb.OleDbCommand
        COMANDOOLE.Connection = DBACCKEY
        Try
            ' The delete runs before any insert. A row whose insert fails is therefore simply
            ' absent locally, while the other rows are still copied.
            COMANDOOLE.CommandText = "DELETE FROM t_kk"
            COMANDOOLE.ExecuteNonQuery()
        Catch ex As Exception
            VersionUpdateKey_Web = ""
            MsgBox(ex.Message)
            Exit Sub
        End Try
        For Each fila As DataRow In TABLA.Rows
            Try
                ' OleDb binds the ? placeholders by position, in the order the parameters are
                ' added. The names are not used for matching.
                COMANDOOLE.CommandText = " INSERT INTO t_kk ([NombreMaquina],[LlaveMaquina]) Values (?,?)"
                COMANDOOLE.Parameters.Clear()
                COMANDOOLE.Parameters.AddWithValue("@NombreMaquina", fila("NombreMaquina").ToString)
                COMANDOOLE.Parameters.AddWithValue("@LlaveMaquina", fila("LlaveMaquina").ToString)
                COMANDOOLE.ExecuteNonQuery()
            Catch ex As Exception : End Try
        Next
        'HABILITAR VERSION
        Try
            ' The local version takes the remote value even if some inserts failed, so a later
            ' UpdateFirmware sees matching versions.
            COMANDOOLE.CommandText = "UPDATE t_path SET VersionKey = ? where ID = '1'"
            COMANDOOLE.Parameters.Clear()
            COMANDOOLE.Parameters.AddWithValue("@VersionKey", VersionUpdateKey_Web)
            COMANDOOLE.ExecuteNonQuery()
        Catch ex As Exception : End Try

    End Sub

End Module
