Imports System
Imports System.IO ' para leer archivos
Imports Microsoft.Office.Interop ' para manejar excel
Imports System.Xml.XPath
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.Application
Imports System.Text
Imports Microsoft.Win32
Imports System.Net.Mail

Module MODkey

    ''' <summary>
    ''' Base name, without the .mdb extension, of the copy makebackup writes into the Respaldos
    ''' folder; makebackup2 replaces it with a dated, numbered name when a file of that name already
    ''' exists.
    ''' </summary>
    Public nombreresp As String
    ''' <summary>
    ''' Set to "1" by sistemaoff and setaccesspath just before the application closes.
    ''' </summary>
    Public salir As String = "0"
    ''' <summary>
    ''' Stays "0" until minimizamenu first runs, so the tray balloon tip appears only on the first
    ''' minimization of the session.
    ''' </summary>
    Public minimenu As String = "0"
    ''' <summary>
    ''' Set to 1 by asignmaquina when no t_maquinas row matches this terminal. chekversionDatabase
    ''' then skips the login form, and savemaquina resets it to 0 after inserting the machine.
    ''' </summary>
    Public muestratemaquinas As Integer = 0

    ''' <summary>
    ''' Closes the connections for the active mode before exiting: DBACC1 and DBACC when TIPCON is
    ''' 1, otherwise DBACC1 and BDEXP. Closing an ADO.NET connection that is already closed does
    ''' nothing, so this still works after SerialSET has closed DBACC1.
    ''' </summary>
    Public Sub sistemaoff()
        salir = "1"
        If TIPCON = 1 Then
            DBACC1.Close()
            DBACC.Close()
        Else
            DBACC1.Close()
            BDEXP.Close()
        End If

        Application.Exit()
    End Sub

    ''' <summary>
    ''' SerialSET must run first because cod reads the SERIAL it builds to produce CODLIB. regstart
    ''' then makes sure the registry key exists before verifikey reads it. cod runs before the
    ''' USB-key branch, so CODLIB comes from the network-derived serial even when SerialCaja later
    ''' replaces SERIAL.
    ''' </summary>
    Public Sub dupsystem()
        SerialSET()
        cod()
        ' With the USB key the terminal is the key's machine; without it, the serial SerialSET took
        ' from the network card stays, so an evaluation terminal can be registered and found.
        If PRUEBAOLLAVE = 1 Then
            SERIALMACHINE = SerialCaja
            SERIAL = SerialCaja
        End If
        ' regstart may create a key under HKEY_LOCAL_MACHINE, which Windows refuses without
        ' administrator rights. Any exception it raises is reported as missing permissions, and
        ' start-up stops before verifikey.
        Try
            regstart()
        Catch ex As Exception
            MsgBox("El sistema no puede correr por falta de permisos de administrador.", MsgBoxStyle.Exclamation)
            Dim pro As New Process
            With pro
                .StartInfo.FileName = "http://youtu.be/FWstJ7fScZM"
                .Start()
            End With
            ' Application.Exit only asks the message loop to close and then returns, so Exit Sub
            ' is what keeps verifikey from running.
            Application.Exit()
            Exit Sub
        End Try
        verifikey()
    End Sub

    ''' <summary>
    ''' Turns an empty string into DBNull for use as a parameter value. In Visual Basic a Nothing
    ''' string compares equal to "", so Nothing also comes back as DBNull; any other text is
    ''' returned unchanged.
    ''' </summary>
    Function NullCheck(ByVal Valor As String) As Object
        If Valor = "" Then Return DBNull.Value Else _
        Return Valor
    End Function

    Public Sub minimizamenu()
        MainMenu.ShowInTaskbar = True
        MainMenu.Hide()
        MainMenu.Enabled = True
        MainMenu.trayicon.visible = True
        ' The balloon is shown only while minimenu is still "0"; the assignment below turns it off
        ' for the rest of the session.
        If minimenu = "0" Then
            MainMenu.trayicon.ShowBalloonTip(1000)
        End If
        minimenu = "1"
    End Sub


    ''' <summary>
    ''' Rebuilds the terminal serial from the network card recorded in t_path. The method opens
    ''' DB.mdb from the startup folder as DBACC1, reads column MC of row ID '1' and looks for a
    ''' current interface with that physical address. If MC is empty or no interface matches,
    ''' macserial picks and stores an address; otherwise the stored address is turned into SERIAL
    ''' and SERIALMACHINE here.
    ''' </summary>
    Public Sub SerialSET()

        'CAJA EXP @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@
        Dim path As String = ""
        Dim ruta2 As String
        Try
            path = Application.StartupPath
            ruta2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path & "\DB.mdb;Jet OLEDB:Database Password= YOUR_DB_PASSWORD"
            DBACC1 = New System.Data.OleDb.OleDbConnection(ruta2)
            DBACC1.Open()
        Catch ex As Exception
            MessageBox.Show("Excepcion: " & ex.Message, "... Base Principal No Encontrada")
            ' Nothing else can be read without this database, so the application closes. Exit Sub
            ' is needed because Application.Exit returns to the caller.
            Application.Exit()
            Exit Sub
        Finally

        End Try

        '---------Traer informacion del Sistema. 
        Dim DTNEW As New DataTable
        Dim COM1 As New OleDb.OleDbCommand
        COM1.Connection = DBACC1
        'CONECTAR A LA BASE
        Dim DA1 As New OleDb.OleDbDataAdapter
        COM1.CommandText = "SELECT * from t_path where ID= '1'"
        DA1 = New OleDb.OleDbDataAdapter(COM1)
        ' If the ID '1' row is missing, Rows(0) throws. The message is shown and LASTSERIAL keeps
        ' its previous value.
        Try
            DA1.Fill(DTNEW)
            LASTSERIAL = DTNEW.Rows(0)("MC").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' No address is stored yet, so macserial picks one and writes it to MC over DBACC1. That
        ' is why the connection is closed only after that call.
        If LASTSERIAL = "" Then
            macserial()
            DBACC1.Close()
            Exit Sub
        End If

        '---------------------------------------------------------------------------------------------------------------
        Dim niC As System.Net.NetworkInformation.NetworkInterface() = _
        System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Dim mac As String = ""
        Dim mac2 As String = ""
        Dim max As Integer = 1
        ' The loop stops at the first interface whose address equals the stored one. If none
        ' matches, mac ends up with the last interface's address, so the test below is what tells
        ' a match from no match.
        For Each nI As System.Net.NetworkInformation.NetworkInterface In niC
            mac = nI.GetPhysicalAddress.ToString
            If mac = LASTSERIAL Then Exit For
        Next
        If mac = LASTSERIAL Then
        Else
            ' The recorded card is no longer present, so macserial chooses an address again and
            ' overwrites MC.
            macserial()
            Exit Sub
        End If

        SERIAL = mac

        Dim s, mc As String
        Dim NUMSERIALL As String = ""
        Dim CHARSERIALL As String = ""

        Try
            For Each mc In SERIAL
                If Char.IsDigit(mc) Then
                    NUMSERIALL = NUMSERIALL & mc
                Else
                    CHARSERIALL = CHARSERIALL & mc
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Example: address 001A2B3C4D5E gives letters ABCDE and digits 0012345, so SERIAL becomes
        ' ABCDE001A2B3C4D5E0012345. PhysicalAddress.ToString gives hex digits without separators,
        ' so the two replacements below leave such text as it is. The "M" and the fixed prefix are
        ' then put in front.
        SERIAL = CHARSERIALL & SERIAL & NUMSERIALL
        SERIAL = SERIAL.Replace(":", "1S9")
        SERIAL = SERIAL.Replace("-", "1E9")
        SERIAL = "M" & SERIAL
        SERIAL = "CE135780" & SERIAL

        ' SERIALMACHINE keeps the derived serial; dupsystem may overwrite both it and SERIAL with
        ' SerialCaja when a USB key is present.
        SERIALMACHINE = SERIAL

        DBACC1.Close()

    End Sub


    ''' <summary>
    ''' Builds an alternative serial from the first disk that WMI's Win32_DiskDrive reports with a
    ''' SerialNumber; drives whose SerialNumber is Nothing are skipped.
    ''' </summary>
    Public Sub hdserial()

        'CAJA EXP @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@
        SERIAL = ""
        Dim contador As Integer
        Dim obsearcher As Management.ManagementObjectSearcher
        Dim strwmiquery = "SELECT * FROM Win32_DiskDrive"
        obsearcher = New Management.ManagementObjectSearcher(strwmiquery)
        contador = 0
        For Each Ob As Management.ManagementObject In obsearcher.Get
            Try
                If Ob("SerialNumber") Is Nothing Then
                Else
                    SERIAL = Ob("SerialNumber").ToString
                    Exit For
                End If
                contador += 1
            Catch ex As Exception
                ' If any exception occurs while reading a drive, the disk serial is dropped and
                ' macserial's network serial is used instead.
                macserial()
                Exit Sub
            End Try
        Next

        SERIAL = UCase(SERIAL)

        SERIAL = "S" & SERIAL
        ' After the upper-casing and the "S" prefix, a result shorter than five characters falls
        ' back to macserial. Examples are "S" alone when no drive had a serial, or "SAB1" from a
        ' three-character serial.
        If Len(SERIAL) < 5 Then
            macserial()
        Else
        End If

    End Sub

    ''' <summary>
    ''' Picks one network address and stores it in column MC of t_path row ID '1' through DBACC1. It
    ''' then turns the address into SERIAL and SERIALMACHINE with the same regrouping as SerialSET.
    ''' DBACC1 must already be open; SerialSET opens it before calling here.
    ''' </summary>
    Public Sub macserial()
        Dim s, mc, mc1 As String
        Dim NUMSERIALL As String = ""
        Dim CHARSERIALL As String = ""

        Try
            Dim nic As System.Net.NetworkInformation.NetworkInterface() = _
            System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            Dim mac As String = ""
            Dim mac2 As String = ""
            Dim max As Integer = 1
            ' The first interface's address is the starting value, and each later one replaces it
            ' if it compares lower as a string. Of 0A1B2C3D4E5F and 3C1B2C3D4E5F, the first is
            ' kept. An interface with an empty address ends the scan, so interfaces enumerated
            ' after it are ignored.
            For Each nI As System.Net.NetworkInformation.NetworkInterface In nic
                If max = 1 Then
                    mac = nI.GetPhysicalAddress.ToString
                    max += 1
                Else
                    mac2 = nI.GetPhysicalAddress.ToString
                    If mac2 = "" Then Exit For
                    If mac2 < mac Then mac = mac2
                End If

            Next

            ' OleDb binds "?" placeholders by position, not by name. A failed update is ignored:
            ' SERIAL is still built, and the next SerialSET finds MC empty or unmatched and comes
            ' back here.
            Try
                Dim COM3 As New OleDb.OleDbCommand
                COM3.Connection = DBACC1
                COM3.CommandText = "UPDATE t_path SET MC = ? where ID = '1'"
                COM3.Parameters.AddWithValue("?", mac)
                COM3.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            SERIAL = mac

            Try
                For Each mc In SERIAL
                    If Char.IsDigit(mc) Then
                        NUMSERIALL = NUMSERIALL & mc
                    Else
                        CHARSERIALL = CHARSERIALL & mc
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            SERIAL = CHARSERIALL & SERIAL & NUMSERIALL
            SERIAL = SERIAL.Replace(":", "1S9")
            SERIAL = SERIAL.Replace("-", "1E9")
            SERIAL = "M" & SERIAL
            SERIAL = "CE135780" & SERIAL

            SERIALMACHINE = SERIAL

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds an alternative serial from the Windows installation serial that WMI's
    ''' Win32_OperatingSystem reports; with several objects, the last one's value is kept.
    ''' </summary>
    Public Sub winserial()

        'CAJA EXP @@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@
        Dim winos As New Management.ManagementObjectSearcher("Select * From Win32_OperatingSystem")
        Dim windows As Management.ManagementObjectCollection = winos.Get()
        Dim winOSserial As String = String.Empty
        For Each obj As Management.ManagementObject In windows
            winOSserial = obj("SerialNumber")
        Next
        SERIAL = winOSserial

        Dim s, mc As String
        Dim NUMSERIALL As String = ""
        Dim CHARSERIALL As String = ""

        ' No letter and digit regrouping is done here. Example: 00330-80000-00000-AA123 becomes
        ' W00330E980000E900000E9AA123.
        SERIAL = SERIAL.Replace(":", "S4")
        SERIAL = SERIAL.Replace("-", "E9")
        SERIAL = "W" & SERIAL

    End Sub

    ''' <summary>
    ''' Derives the licence code CODLIB from SERIAL, so SERIAL must be set first. Digits are split
    ''' alternately into two numbers, and each is divided by a constant and then by the letter
    ''' count. Both results are joined with their hexadecimal forms, and registrarAUTO writes the
    ''' result to the registry.
    ''' </summary>
    Public Sub cod()
        Dim NUMSERIALL As String = ""
        Dim CHARSERIALL As String = ""
        ' obteniendo los digitos del numero serial
        Try
            For Each n As String In SERIAL
                If Char.IsDigit(n) Then
                    NUMSERIALL = NUMSERIALL & n
                Else
                    CHARSERIALL = CHARSERIALL & n
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        SERIALNUM = NUMSERIALL
        SERIALCHAR = CHARSERIALL

        ' Only serials with more than 30 digits are cut, to their first 30 digits; shorter ones
        ' stay whole.
        If Len(SERIALNUM) < 16 Then
        Else
            SERIALNUM = Mid(SERIALNUM, 1, 30)
        End If
        Dim icont As Integer = 0
        Dim num As String = ""
        Dim num1 As String = ""
        Try
            ' Digits at odd positions go to num and those at even positions to num1; digits
            ' 12345678 give num 1357 and num1 2468.
            For Each n As String In SERIALNUM
                If icont = 0 Then
                    num = num & n
                    icont = 1
                Else
                    num1 = num1 & n
                    icont = 0
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Dim prev1, prev2 As Long
        Try
            ' The digit strings are converted to numbers, and the quotients are stored in Long,
            ' which rounds to the nearest whole number with ties going to the even value. With no
            ' digits, num is empty, the conversion throws and both values stay 0. With a single
            ' digit, only prev2 stays 0.
            prev1 = num / 38
            prev2 = num1 / 67
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Dim ti1 As Integer
        ti1 = Len(SERIALCHAR)
        ' With fewer than two letters the divisor becomes 4, so the division is never by 0 or 1.
        If ti1 < 2 Then
            ti1 = 4
        Else
        End If

        ' Example for SERIAL AB12345678: 1357 / 38 = 35.71 rounds to 36, and 2468 / 67 = 36.84
        ' rounds to 37. With two letters, 36 / 2 gives 18, and 37 / 2 = 18.5 rounds to 18.
        prev1 = prev1 / ti1
        prev2 = prev2 / ti1

        '------------------------------
        ' los pasamos a Hexadecimal
        Dim prevHEX1, prevHEX2 As String

        prevHEX1 = Hex(prev1)
        prevHEX2 = Hex(prev2)

        '-----------------------------
        'asignamos todo para el serial final
        Try
            ' Continuing the example, Hex(18) is "12", so CODLIB = "18" & "12" & "18" & "12" =
            ' "18121812", with the prev2 pair placed first.
            CODLIB = prev2.ToString & prevHEX2.ToString & prev1.ToString & prevHEX1.ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


#Region "Manejo de Registro"
    ''' <summary>
    ''' Dempresa and Dsoft set here are combined by every registry method in this region. They form
    ''' the key Software\&lt;Dempresa&gt; under HKEY_LOCAL_MACHINE, the licence value named Dsoft
    ''' and the date value named "F" &amp; Dsoft.
    ''' </summary>
    Public Sub regstart()
        Dempresa = "RALNONO"
        Dsoft = "ACB"
        leerreg()
    End Sub

    ''' <summary>
    ''' Reads the trial start date that crearreg stored in "F" &amp; Dsoft into datekey and
    ''' refreshes the trial display. If the key is missing, nothing is read.
    ''' </summary>
    Public Sub leerdat()
        Dim rk As RegistryKey
        Dim RAIZRK As String = "Software\" & Dempresa
        Dim VALRK As String = "F" & Dsoft
        rk = Registry.LocalMachine.OpenSubKey(RAIZRK, False)
        If rk Is Nothing Then

        Else
            Dim str As New System.Text.StringBuilder
            datekey = rk.GetValue(VALRK)
            datekeytrial()
        End If
    End Sub

    ''' <summary>
    ''' Counts whole days from datekey to today and shows the trial state on KEY. Example: a stored
    ''' date ten days back shows "10 de 15 dias de Prueba" with ProgressBar2 at 10. At 15 days or
    ''' more, Button4 is hidden and the bar is held at 15. A negative count, where today is earlier
    ''' than the stored date, asks the application to close.
    ''' </summary>
    Public Sub datekeytrial()
        Dim regdate As Date
        regdate = Today
        Dim diasdif As Integer

        ' The date was written with CStr(Today) and is parsed here by DateDiff, both in the
        ' current culture's date format. The text parses the same way only while that format is
        ' unchanged.
        diasdif = DateDiff(DateInterval.Day, datekey, regdate)
        If diasdif < 0 Then
            Application.Exit()
        End If
        If diasdif >= 15 Then
            KEY.Button4.Visible = False
            KEY.Label5.Text = "Evaluacion de Sistema Finalizado"
            KEY.ProgressBar2.Value = 15
        Else
            KEY.Label5.Text = diasdif & " de 15 dias de Prueba"
            KEY.ProgressBar2.Value = diasdif
        End If

    End Sub

    ''' <summary>
    ''' Loads the licence value into regkey. GetValue returns Nothing for a missing value, so when
    ''' the value or the key is absent, crearreg creates them and this method runs again. crearreg
    ''' stores an empty string, not Nothing, so the second pass finds a value and the recursion
    ''' ends.
    ''' </summary>
    Public Sub leerreg()
        Dim rk As RegistryKey
        Dim RAIZRK As String = "Software\" & Dempresa
        Dim VALRK As String = Dsoft
        rk = Registry.LocalMachine.OpenSubKey(RAIZRK, False)
        If rk IsNot Nothing Then
            Dim str As New System.Text.StringBuilder
            regkey = rk.GetValue(VALRK)
        Else
            crearreg()
            leerreg()
        End If
        If regkey Is Nothing Then
            crearreg()
            leerreg()
        End If
    End Sub

    ''' <summary>
    ''' Opens the key for writing and writes an empty licence value plus today's date as the trial
    ''' start. If the key is missing, crearkey creates it and this method is re-entered. Both values
    ''' are rewritten, so each call resets the trial start date.
    ''' </summary>
    Public Sub crearreg()

        Dim RAIZRK As String = "Software\" & Dempresa
        Dim VALRK As String = Dsoft
        Dim VALDAT As String = "F" & Dsoft

        Dim rk As RegistryKey = Registry.LocalMachine.OpenSubKey(RAIZRK, True)
        If rk IsNot Nothing Then
            rk.SetValue(VALRK, "", RegistryValueKind.String)
            rk.SetValue(VALDAT, "" & CStr(Today) & "", RegistryValueKind.String)
        Else
            crearkey()
            crearreg()
        End If

    End Sub

    ''' <summary>
    ''' CreateSubKey under HKEY_LOCAL_MACHINE needs administrator rights; the exception it raises
    ''' without them is the one dupsystem catches around regstart.
    ''' </summary>
    Public Sub crearkey()
        Dim RAIZRK As String = "Software\" & Dempresa
        Registry.LocalMachine.CreateSubKey(RAIZRK)
    End Sub

    ''' <summary>
    ''' With a USB key (PRUEBAOLLAVE = 1), KEY is shown in its short layout, the about form reads
    ''' "LICENCIA LIBERADA", trial is set to 1 and the registry is not read. Otherwise Timer3
    ''' starts, trial is 0, and leerreg and leerdat load the licence value and the trial days.
    ''' </summary>
    Public Sub verifikey()
        If PRUEBAOLLAVE = 1 Then
            KEY.GroupBox1.Visible = False
            KEY.GroupBox2.Visible = False
            KEY.Timer1.Enabled = True
            about.Label2.Text = "LICENCIA LIBERADA"
            about.Label2.ForeColor = Color.Green
            KEY.ProgressBar1.Visible = True
            KEY.Button2.Visible = False
            trial = 1
            KEY.Height = 200
            KEY.Show()
            Exit Sub
        End If


        KEY.Show()
        KEY.Timer3.Enabled = True

        trial = 0
        leerreg()
        leerdat()
    End Sub

    Public Sub registrar()
    End Sub

    ''' <summary>
    ''' Stores CODLIB, computed by cod during dupsystem, as the licence value, then closes so the
    ''' next start reads it through leerreg. If the key cannot be opened, nothing is written, but
    ''' the message and the shutdown still follow.
    ''' </summary>
    Public Sub registrarAUTO()
        Dim regko As RegistryKey
        Dim prod As String = CODLIB
        Dim RAIZRK As String = "Software\" & Dempresa
        Dim VALRK As String = Dsoft

        regko = Registry.LocalMachine.OpenSubKey(RAIZRK, True)
        If regko IsNot Nothing Then
            regko.SetValue(VALRK, "" & prod & "", RegistryValueKind.String)
        End If
        MsgBox("Producto Registrado, se cerrara el sistema. Vuelva a iniciarlo", MsgBoxStyle.Information, "REGISTRO CORRECTO")
        sistemaoff()
    End Sub


#End Region

    ''' <summary>
    ''' Opens DB.mdb as DBACC1 and connects to the working database described by t_path row ID '1'.
    ''' Column conexion sets TIPCON: 1 opens an Access file through ConnAcc, and 2 builds a SQL
    ''' Server connection string for LOADSQL. Any other value opens neither.
    ''' </summary>
    Public Sub inired()

        Dim path As String = ""
        Dim ruta2 As String
        Try
            path = Application.StartupPath
            ruta2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path & "\DB.mdb;Jet OLEDB:Database Password= YOUR_DB_PASSWORD"
            DBACC1 = New System.Data.OleDb.OleDbConnection(ruta2)
            DBACC1.Open()
        Catch ex As Exception
            USB_key_close = 1
            MessageBox.Show("Excepcion: " & ex.Message, "... Base Principal No Encontrada")
            Application.Exit()
            Exit Sub
        Finally

        End Try

        '---------Traer informacion del Sistema. 

        Dim COM1 As New OleDb.OleDbCommand
        Dim DA1 As New OleDb.OleDbDataAdapter
        Dim DTNEW As New DataTable

        COM1.CommandText = "SELECT * from t_path where ID = '1'"
        COM1.Connection = DBACC1
        DA1 = New OleDb.OleDbDataAdapter(COM1)

        Try
            DA1.Fill(DTNEW)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        '---------Llenar varables con valores de la tabla t_path
        TIPCON = DTNEW.Rows(0)("conexion").ToString

        If TIPCON = 1 Then 'access conection str

            Dim row As DataRow
            ' The Fecha column is copied only when it is not empty, so an empty Fecha keeps
            ' DBfecha as it was.
            For Each row In DTNEW.Rows
                wp = row.Item("Direccion").ToString
                MAQUINA = row.Item("Maquina").ToString
                If row.Item("Fecha").ToString = "" Then
                Else
                    DBfecha = row.Item("Fecha").ToString
                End If
            Next

            ' With no path configured, SAA.mdb in the startup folder becomes the default. It is
            ' written back to t_path with today's date, so later starts read it from there.
            If wp = "" Then
                wp = Application.StartupPath & "\SAA.mdb"
                DBfecha = Today
                COM1.CommandText = "UPDATE t_path SET Direccion = ?, Fecha = ? where ID = '1'"
                ' Parameters fill the placeholders in the order they are added, so Direccion takes
                ' the path and Fecha the date text.
                COM1.Parameters.AddWithValue("?", wp)
                COM1.Parameters.AddWithValue("?", CStr(DBfecha))
                COM1.ExecuteNonQuery()
            End If

            ConnAcc()

        ElseIf TIPCON = 2 Then ' SQL conection str


            Dim p_server As String = ""
            Dim p_port As String = ""
            Dim p_database As String = ""
            Dim p_user As String = ""
            Dim p_password As String = ""
            Dim fechasql As String

            Dim row2 As DataRow
            For Each row2 In DTNEW.Rows
                MAQUINA = row2.Item("Maquina").ToString
                p_server = row2.Item("ip").ToString
                p_port = row2.Item("port").ToString
                p_database = row2.Item("base").ToString
                p_user = row2.Item("use1").ToString
                p_password = row2.Item("pass").ToString
                ' All five SQL Server settings must be filled in. If any is empty, RED is shown so
                ' it can be entered, and no connection is attempted.
                If p_server = "" Or p_port = "" Or p_database = "" Or p_user = "" Or p_password = "" Then
                    MsgBox("Hay campos vacios en la conexion SQL, favor de verificar su conexion", MsgBoxStyle.Information)
                    RED.Show()
                    Exit Sub
                End If
                fechasql = row2.Item("Fecha").ToString
                If fechasql = "" Then
                Else
                    DBfecha = row2.Item("Fecha").ToString
                End If
            Next
            ' SqlClient takes the port after a comma in Data Source; server srv01 with port 1433
            ' gives "Data Source=srv01,1433".
            conectstring = "Data Source=" & p_server & "," & p_port & ";Initial Catalog=" & p_database & ";Persist Security Info=True;User ID=" & p_user & "; Password=" & p_password & ""
            LOADSQL()

        End If


    End Sub

#Region "Manejo de Bases de Datos"

    ''' <summary>
    ''' Opens the Access working database at wp as DBACC and keeps the connection string in
    ''' conectstringacc. On failure, getaccesspath loads the current settings into RED, RED is shown
    ''' with Button3, and loginfail is set to 1.
    ''' </summary>
    Public Sub ConnAcc()

        Try
            Dim ruta As String
            ruta = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & wp & ";Jet OLEDB:Database Password= YOUR_DB_PASSWORD"
            conectstringacc = ruta
            DBACC = New System.Data.OleDb.OleDbConnection(ruta)
            DBACC.Open()
        Catch ex As Exception

            MessageBox.Show("La base de datos Secundaria ha sido removida de su lugar, favor de seleccionar su nueva ubicacion.", "Base de Datos SAA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            getaccesspath()
            RED.Show()
            RED.Button3.Visible = True
            loginfail = 1
            Exit Sub
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Loads t_path row ID '1' through DBACC1, which must already be open, into RED for editing.
    ''' RadioButton1 is checked when conexion is 1, otherwise RadioButton2. TextBox1 to TextBox6
    ''' receive the path, server, port, database, user and password in that order.
    ''' </summary>
    Public Sub getaccesspath()


        '---------Traer informacion del Sistema. 
        'CONECTAR A LA BASE
        Dim COM1 As New OleDb.OleDbCommand
        Dim DA1 As New OleDb.OleDbDataAdapter
        Dim DTNEW As New DataTable


        Dim server As String = ""
        Dim port As String = ""
        Dim endata As String = ""
        Dim enuse1 As String = ""
        Dim enpas As String = ""
        Dim aentcon As String = ""
        Dim adir As String = ""

        COM1.CommandText = "SELECT * from t_path where ID = '1'"
        COM1.Connection = DBACC1
        DA1 = New OleDb.OleDbDataAdapter(COM1)

        Try
            DA1.Fill(DTNEW)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Dim row As DataRow
        For Each row In DTNEW.Rows
            aentcon = row.Item("conexion").ToString
            adir = row.Item("Direccion").ToString
            server = row.Item("ip").ToString
            port = row.Item("port").ToString
            endata = row.Item("base").ToString
            enuse1 = row.Item("use1").ToString
            enpas = row.Item("pass").ToString
        Next

        '-----Cargar el formulario de registro
        If aentcon = 1 Then
            RED.RadioButton1.Checked = True
            RED.RadioButton2.Checked = False
        Else
            RED.RadioButton1.Checked = False
            RED.RadioButton2.Checked = True
        End If

        RED.TextBox1.Text = adir
        RED.TextBox2.Text = server
        RED.TextBox3.Text = port
        RED.TextBox4.Text = endata
        RED.TextBox5.Text = enuse1
        RED.TextBox6.Text = enpas
    End Sub

    ''' <summary>
    ''' Opens BDEXP with conectstring. bdexpfail is cleared first and set to 1 only on failure, when
    ''' RED is also shown with the stored settings, so it reflects the last attempt.
    ''' </summary>
    Public Sub LOADSQL()
        bdexpfail = 0
        Try
            ' ConnectionString can be changed only while the connection is closed; on an open
            ' connection this throws and the failure path below runs.
            BDEXP.ConnectionString = conectstring
            BDEXP.Open()
        Catch ex As Exception
            MessageBox.Show("" & ex.Message, " Error de Conexion")
            getaccesspath()
            RED.Show()
            RED.Button3.Visible = True
            bdexpfail = 1
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Saves the RED fields to t_path row ID '1' and closes the application, so inired applies them
    ''' on the next start. conexion is stored as 1 when RadioButton1 is checked and 2 otherwise.
    ''' </summary>
    Public Sub setaccesspath()

        '-----Cargar el formulario de registro
        Dim entcon As String
        Dim server As String
        Dim port As String
        Dim endata As String
        Dim endts As String
        Dim enpas As String

        Dim wpe As String = RED.TextBox1.Text
        server = RED.TextBox2.Text
        port = RED.TextBox3.Text
        endata = RED.TextBox4.Text
        endts = RED.TextBox5.Text
        enpas = RED.TextBox6.Text

        entcon = 1
        If RED.RadioButton1.Checked = True Then
            entcon = 1
        Else
            entcon = 2
        End If

        Dim COM1 As New OleDb.OleDbCommand
        COM1.Connection = DBACC1

        '-----Cargar la base DB.mdb'
        COM1.CommandText = "UPDATE t_path SET Direccion = ?, conexion = ?, ip = ?, port = ?, base = ?, use1 = ?, pass = ? where ID = '1'"
        ' Values are added in the same order as the UPDATE's placeholders, which is how OleDb
        ' matches them.
        COM1.Parameters.AddWithValue("?", wpe)
        COM1.Parameters.AddWithValue("?", entcon)
        COM1.Parameters.AddWithValue("?", server)
        COM1.Parameters.AddWithValue("?", port)
        COM1.Parameters.AddWithValue("?", endata)
        COM1.Parameters.AddWithValue("?", endts)
        COM1.Parameters.AddWithValue("?", enpas)
        COM1.ExecuteNonQuery()
        salir = 1

        MsgBox("Se cerrara el Sistema, vuelva a Iniciar...", MsgBoxStyle.Information, "Cerrando Sistema...")
        sistemaoff()
    End Sub

    ''' <summary>
    ''' Lets the user pick an .mdb file, starting in the application folder. The chosen path goes to
    ''' RED.TextBox1; a cancelled dialog leaves the field unchanged.
    ''' </summary>
    Public Sub selebase()
        Dim ofndir As New OpenFileDialog
        ofndir.InitialDirectory = Application.StartupPath
        ofndir.Filter = "Access Files (*.mdb)|*.mdb"
        ofndir.FilterIndex = 1
        If ofndir.ShowDialog = Windows.Forms.DialogResult.OK Then
            RED.TextBox1.Text = ofndir.FileName.ToString
            Exit Sub
        Else
            Exit Sub
        End If
    End Sub

#End Region


#Region "LOGIN"

    ''' <summary>
    ''' Fills the user combo on inicio from t_user, through DBACC when TIPCON is 1 and through BDEXP
    ''' otherwise. The combo is preselected with usuariolastmaquina, read by asignmaquina from
    ''' t_maquinas.Lastuser, or with the first user when that is empty. An empty t_user leaves the
    ''' combo and the window title untouched.
    ''' </summary>
    Public Sub loadlogin()

        If TIPCON = 1 Then

            Dim COM1 As New OleDb.OleDbCommand
            Dim DA1 As New OleDb.OleDbDataAdapter
            Dim DTNEW As New DataTable

            COM1.CommandText = "SELECT Usuario from t_user"
            COM1.Connection = DBACC
            DA1 = New OleDb.OleDbDataAdapter(COM1)

            DA1.Fill(DTNEW)

            If DTNEW.Rows.Count = 0 Then

            Else

                Dim PROC As String
                Dim icontador As Integer = 0

                inicio.ComboBox1.Items.Clear()
                Dim row As DataRow
                For Each row In DTNEW.Rows
                    PROC = row.Item("Usuario").ToString

                    inicio.ComboBox1.Items.Add("" & PROC & "")
                Next

                If usuariolastmaquina = "" Then
                    inicio.ComboBox1.Text = DTNEW.Rows(icontador)("Usuario").ToString
                Else
                    inicio.ComboBox1.Text = usuariolastmaquina
                End If
                inicio.Text = "FENTATEC V." & VERSIONSYS & " - MAQUINA EN USO: " & UCase(MAQUINA)
            End If

        Else

            Dim COM1 As New SqlClient.SqlCommand
            Dim DA1 As New SqlClient.SqlDataAdapter
            Dim DTNEW As New DataTable

            COM1.CommandText = "SELECT Usuario from t_user"
            COM1.Connection = BDEXP
            DA1 = New SqlClient.SqlDataAdapter(COM1)
            DA1.Fill(DTNEW)

            If DTNEW.Rows.Count = 0 Then

            Else

                Dim PROC As String
                Dim icontador As Integer = 0

                inicio.ComboBox1.Items.Clear()
                Dim row As DataRow
                For Each row In DTNEW.Rows
                    PROC = row.Item("Usuario").ToString

                    inicio.ComboBox1.Items.Add("" & PROC & "")
                Next
                If usuariolastmaquina = "" Then
                    inicio.ComboBox1.Text = DTNEW.Rows(icontador)("Usuario").ToString
                Else
                    inicio.ComboBox1.Text = usuariolastmaquina
                End If
                inicio.Text = "FENTATEC V." & VERSIONSYS & " - MAQUINA EN USO: " & UCase(MAQUINA)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Checks the name and password entered on inicio against t_user. On a match, it loads the
    ''' user's columns into globals, records the last user for this machine and starts the loading
    ''' form. The Access and SQL Server branches do the same steps with their own providers.
    ''' </summary>
    Public Sub login()

        Dim prueva, usuariosel As String
        Dim str4 As String = ".05"
        Dim str5 As Decimal

        ' A conversion failure here stops the login with a message asking for Spanish (Mexico)
        ' regional settings.
        Try
            str5 = CDec(Val(str4))
        Catch ex As Exception
            MsgBox("Favor de situar su Region e Idioma en (Español - Mexico) antes de continuar, Gracias.", MsgBoxStyle.Information, "Configuración de idioma en Windows")
            Exit Sub
        End Try

        usuariosel = inicio.ComboBox1.Text
        prueva = inicio.TextBox1.Text

        If TIPCON = 1 Then

            Dim COM1 As New OleDb.OleDbCommand
            Dim DA1 As New OleDb.OleDbDataAdapter
            Dim DTNEW As New DataTable

            COM1.CommandText = "SELECT * from t_user where Usuario= ?"
            COM1.Parameters.AddWithValue("?", usuariosel)
            COM1.Connection = DBACC
            DA1 = New OleDb.OleDbDataAdapter(COM1)
            DA1.Fill(DTNEW)

            ' AndAlso tests the row count first, so Rows(0) is read only when the user exists. The
            ' entered text must equal column Contra.
            If DTNEW.Rows.Count > 0 AndAlso prueva = DTNEW.Rows(0)("Contra").ToString Then
                inicio.Hide()
                MainCargando.Show()
                MainCargando.Label1.Text = "FentaTec V." & VERSIONSYS
                MainCargando.ProgressBar1.Value = 0
                MainCargando.Refresh()

                Usuario = usuariosel

                UsuarioName = DTNEW.Rows(0)("Nombre").ToString

                ' Columns c1 to c15 are copied as text into the Show... and PV... globals in
                ' column order.
                ShowEmpresa = DTNEW.Rows(0)("c1").ToString
                ShowVentas = DTNEW.Rows(0)("c2").ToString
                ShowProv = DTNEW.Rows(0)("c3").ToString
                ShowArti = DTNEW.Rows(0)("c4").ToString
                ShowConfiguracion = DTNEW.Rows(0)("c5").ToString
                ShowAyuda = DTNEW.Rows(0)("c6").ToString
                ShowReportes = DTNEW.Rows(0)("c7").ToString
                MainCargando.ProgressBar1.Value = 10
                MainCargando.Refresh()

                PVDP = DTNEW.Rows(0)("c8").ToString
                PVDG = DTNEW.Rows(0)("c9").ToString
                PVMAC = DTNEW.Rows(0)("c10").ToString
                PVMAM = DTNEW.Rows(0)("c11").ToString
                PVMAP = DTNEW.Rows(0)("c12").ToString
                PVCC = DTNEW.Rows(0)("c13").ToString
                PVApartadosCancelar = DTNEW.Rows(0)("c14").ToString
                PVVerListaVentas = DTNEW.Rows(0)("c15").ToString
                MainCargando.ProgressBar1.Value = 20
                MainCargando.Refresh()
                If TIPCON = 1 Then
                    Dim CMDW1 As New OleDbCommand
                    CMDW1.Connection = DBACC
                    ' Once asignmaquina finds this terminal, it sets SERIAL to the machine name.
                    ' Nombre = SERIAL therefore picks this machine's row, and its Lastuser is what
                    ' loadlogin preselects next time.
                    CMDW1.CommandText = "UPDATE t_maquinas SET Lastuser = ? where Nombre = ?"
                    CMDW1.Parameters.AddWithValue("?", inicio.ComboBox1.Text)
                    CMDW1.Parameters.AddWithValue("?", SERIAL)
                    CMDW1.ExecuteNonQuery()
                Else
                    Dim CMDW1 As New SqlCommand
                    CMDW1.Connection = BDEXP
                    CMDW1.CommandText = "UPDATE t_maquinas SET Lastuser = @lastuser where Nombre = @nombre"
                    CMDW1.Parameters.AddWithValue("@lastuser", inicio.ComboBox1.Text)
                    CMDW1.Parameters.AddWithValue("@nombre", SERIAL)
                    CMDW1.ExecuteNonQuery()
                End If

                checadatosCORREO()
                monestatus()
                MainCargando.ProgressBar1.Value = 30
                MainCargando.Refresh()
                MainCargando.Timer1.Enabled = True
            Else
                ' Reached for an unknown user as well as for a wrong password; the password box is
                ' cleared and focused for another try.
                MsgBox("Contraseña Incorrecta", MsgBoxStyle.Critical, "Falla al Ingresar al Sistema")
                inicio.TextBox1.Text = ""
                inicio.TextBox1.Focus()

                Exit Sub

            End If

        Else

            Dim COM1 As New SqlClient.SqlCommand
            Dim DA1 As New SqlClient.SqlDataAdapter
            Dim DTNEW As New DataTable

            COM1.CommandText = "SELECT * from t_user where Usuario= @usuario"
            COM1.Parameters.AddWithValue("@usuario", usuariosel)
            COM1.Connection = BDEXP
            DA1 = New SqlClient.SqlDataAdapter(COM1)
            DA1.Fill(DTNEW)

            If DTNEW.Rows.Count > 0 AndAlso prueva = DTNEW.Rows(0)("Contra").ToString Then
                inicio.Hide()
                MainCargando.Show()
                MainCargando.Label1.Text = "FentaTec V." & VERSIONSYS
                MainCargando.ProgressBar1.Value = 0
                MainCargando.Refresh()

                Usuario = usuariosel

                UsuarioName = DTNEW.Rows(0)("Nombre").ToString

                ShowEmpresa = DTNEW.Rows(0)("c1").ToString
                ShowVentas = DTNEW.Rows(0)("c2").ToString
                ShowProv = DTNEW.Rows(0)("c3").ToString
                ShowArti = DTNEW.Rows(0)("c4").ToString
                ShowConfiguracion = DTNEW.Rows(0)("c5").ToString
                ShowAyuda = DTNEW.Rows(0)("c6").ToString
                ShowReportes = DTNEW.Rows(0)("c7").ToString
                MainCargando.ProgressBar1.Value = 10
                MainCargando.Refresh()

                PVDP = DTNEW.Rows(0)("c8").ToString
                PVDG = DTNEW.Rows(0)("c9").ToString
                PVMAC = DTNEW.Rows(0)("c10").ToString
                PVMAM = DTNEW.Rows(0)("c11").ToString
                PVMAP = DTNEW.Rows(0)("c12").ToString
                PVCC = DTNEW.Rows(0)("c13").ToString
                PVApartadosCancelar = DTNEW.Rows(0)("c14").ToString
                PVVerListaVentas = DTNEW.Rows(0)("c15").ToString
                MainCargando.ProgressBar1.Value = 20
                MainCargando.Refresh()
                If TIPCON = 1 Then
                    Dim CMDW1 As New OleDbCommand
                    CMDW1.Connection = DBACC
                    CMDW1.CommandText = "UPDATE t_maquinas SET Lastuser = ? where Nombre = ?"
                    CMDW1.Parameters.AddWithValue("?", inicio.ComboBox1.Text)
                    ' After asignmaquina, MAQUINA holds the same machine name that SERIAL does, so
                    ' this matches the same t_maquinas row.
                    CMDW1.Parameters.AddWithValue("?", MAQUINA)
                    CMDW1.ExecuteNonQuery()
                Else
                    Dim CMDW1 As New SqlCommand
                    CMDW1.Connection = BDEXP
                    CMDW1.CommandText = "UPDATE t_maquinas SET Lastuser = @lastuser where Nombre = @nombre"
                    CMDW1.Parameters.AddWithValue("@lastuser", inicio.ComboBox1.Text)
                    CMDW1.Parameters.AddWithValue("@nombre", MAQUINA)
                    CMDW1.ExecuteNonQuery()
                End If


                checadatosCORREO()
                monestatus()
                MainCargando.ProgressBar1.Value = 30
                MainCargando.Refresh()
                MainCargando.Timer1.Enabled = True
            Else
                MsgBox("Contraseña Incorrecta", MsgBoxStyle.Critical, "Falla al Ingresar al Sistema")
                inicio.TextBox1.Text = ""
                inicio.TextBox1.Focus()


                Exit Sub

            End If

        End If
    End Sub

#End Region

#Region "Maquinas"

    ''' <summary>
    ''' Looks up this terminal in t_maquinas by NumMaquina = SERIAL, the hardware-derived serial.
    ''' When found, the machine name, idticket, branch id and last user are loaded. SERIAL is then
    ''' replaced with the machine name, which later updates use to match t_maquinas.Nombre. When not
    ''' found, the maquinas form opens for registration. In every case chekversionDatabase runs
    ''' afterwards.
    ''' </summary>
    Public Sub asignmaquina()
        KEY.Timer2.Enabled = False
        If TIPCON = 1 Then

            Dim DTWS As New DataTable
            Dim CMDW As New OleDbCommand
            CMDW.Connection = DBACC
            Dim DAW As New OleDbDataAdapter
            CMDW.CommandText = "SELECT * from t_maquinas where NumMaquina= ?"
            CMDW.Parameters.AddWithValue("?", SERIAL)
            DAW = New OleDb.OleDbDataAdapter(CMDW)

            Try
                DAW.Fill(DTWS)
                ' For an unregistered terminal, muestratemaquinas = 1 makes chekversionDatabase
                ' check the version without opening the login form.
                If DTWS.Rows.Count = 0 Then
                    loginfail = 1
                    maquinas.Show()
                    muestratemaquinas = 1
                    chekversionDatabase()
                    Exit Sub
                End If
                MAQUINA = DTWS.Rows(0)("Nombre").ToString
                idticket = DTWS.Rows(0)("idticket").ToString
                idsucursal = DTWS.Rows(0)("Sucursal").ToString
                usuariolastmaquina = DTWS.Rows(0)("Lastuser").ToString
                ' From here on SERIAL holds the machine name, not the hardware serial.
                SERIAL = MAQUINA

            Catch ex As Exception

            End Try

        Else

            Dim CMDW As New SqlCommand
            CMDW.Connection = BDEXP
            Dim DAW As New SqlDataAdapter
            Dim DTWS As New DataTable
            CMDW.CommandText = "SELECT * from t_maquinas where NumMaquina= @nummaquina"
            CMDW.Parameters.AddWithValue("@nummaquina", SERIAL)
            DAW = New SqlDataAdapter(CMDW)
            DAW.Fill(DTWS)

            Try
                If DTWS.Rows.Count = 0 Then
                    loginfail = 1
                    maquinas.Show()
                    muestratemaquinas = 1
                    chekversionDatabase()
                    Exit Sub
                Else
                    MAQUINA = DTWS.Rows(0)("Nombre").ToString
                    idticket = DTWS.Rows(0)("idticket").ToString
                    idsucursal = DTWS.Rows(0)("Sucursal").ToString
                    usuariolastmaquina = DTWS.Rows(0)("Lastuser").ToString
                    SERIAL = MAQUINA
                End If


            Catch ex As Exception

            End Try

        End If
        chekversionDatabase()
    End Sub

    ''' <summary>
    ''' Reads Version from ADBDATA row ID '1' and compares it with VERSIONSYS. A missing row or
    ''' failed read shows a support message and calls sistemaoff. On a match the login form loads
    ''' unless machine registration is pending. On a mismatch, for example database 3.1 against
    ''' system 3.2, only a warning appears and no login form opens.
    ''' </summary>
    Public Sub chekversionDatabase()
        Dim verdatabase As String = ""

        If TIPCON = 1 Then
            Dim DTWS As New DataTable
            Dim CMDW As New OleDbCommand
            CMDW.Connection = DBACC
            Dim DAW As New OleDbDataAdapter
            CMDW.CommandText = "SELECT * from ADBDATA where ID= '1'"
            DAW = New OleDb.OleDbDataAdapter(CMDW)
            Try
                DAW.Fill(DTWS)
                If DTWS.Rows.Count = 0 Then
                    MsgBox("Contacte a soporte, ADBDATA REG NOT FOUND", MsgBoxStyle.Exclamation)
                    sistemaoff()
                    Exit Sub
                End If
                verdatabase = DTWS.Rows(0)("Version").ToString
            Catch ex As Exception
                MsgBox("Contacte a soporte, ADBDATA NOT FOUND", MsgBoxStyle.Exclamation)
                sistemaoff()
                Exit Sub
            End Try

            If verdatabase = VERSIONSYS Then
                If muestratemaquinas = 1 Then

                Else
                    loadlogin()
                    inicio.Show()
                End If
            Else
                MsgBox("Se tiene una base de datos version " & verdatabase & ", no concuerda con la version actual del sistema " & VERSIONSYS & "", MsgBoxStyle.Exclamation)
            End If

        Else
            Dim CMDW As New SqlCommand
            CMDW.Connection = BDEXP
            Dim DAW As New SqlDataAdapter
            Dim DTWS As New DataTable
            CMDW.CommandText = "SELECT * from ADBDATA where ID= '1'"
            DAW = New SqlDataAdapter(CMDW)
            Try
                DAW.Fill(DTWS)
                If DTWS.Rows.Count = 0 Then
                    MsgBox("Contacte a soporte, ADBDATA REG NOT FOUND", MsgBoxStyle.Exclamation)
                    sistemaoff()
                    Exit Sub
                End If
                verdatabase = DTWS.Rows(0)("Version").ToString
            Catch ex As Exception
                MsgBox("Contacte a soporte, ADBDATA NOT FOUND", MsgBoxStyle.Exclamation)
                sistemaoff()
                Exit Sub
            End Try

            If verdatabase = VERSIONSYS Then
                If muestratemaquinas = 1 Then

                Else
                    loadlogin()
                    inicio.Show()
                End If
            Else
                MsgBox("Se tiene una base de datos version " & verdatabase & ", no concuerda con la version actual del sistema " & VERSIONSYS & "", MsgBoxStyle.Exclamation)

            End If
        End If

    End Sub


    ''' <summary>
    ''' Copies four printer names from impresorasalta into globals and saves them on the t_maquinas
    ''' row whose Nombre equals SERIAL, the machine name after asignmaquina. The form is disposed
    ''' afterwards.
    ''' </summary>
    Public Sub saveprinters()

        imppos = impresorasalta.TextBox2.Text
        impfact = impresorasalta.TextBox3.Text
        impeti = impresorasalta.TextBox4.Text
        impmone = impresorasalta.TextBox5.Text

        If TIPCON = 1 Then

            Dim CMDS As New OleDbCommand
            CMDS.Connection = DBACC
            ' By position: TextBox2 goes to ImpresoraPOS, TextBox4 to ImpresoraEtiqueta, TextBox3
            ' to ImpresoraLaser and TextBox5 to ImpresoraCrede.
            CMDS.CommandText = "UPDATE t_maquinas SET ImpresoraPOS = ?,ImpresoraEtiqueta = ?,ImpresoraLaser = ?,ImpresoraCrede = ? where Nombre = ?"
            CMDS.Parameters.AddWithValue("?", imppos)
            CMDS.Parameters.AddWithValue("?", impeti)
            CMDS.Parameters.AddWithValue("?", impfact)
            CMDS.Parameters.AddWithValue("?", impmone)
            CMDS.Parameters.AddWithValue("?", SERIAL)
            CMDS.ExecuteNonQuery()

        Else

            Dim CMDS As New SqlCommand
            CMDS.Connection = BDEXP
            CMDS.CommandText = "UPDATE t_maquinas SET ImpresoraPOS = @imppos,ImpresoraEtiqueta = @impeti,ImpresoraLaser = @impfact,ImpresoraCrede = @impmone where Nombre = @nombre"
            CMDS.Parameters.AddWithValue("@imppos", imppos)
            CMDS.Parameters.AddWithValue("@impeti", impeti)
            CMDS.Parameters.AddWithValue("@impfact", impfact)
            CMDS.Parameters.AddWithValue("@impmone", impmone)
            CMDS.Parameters.AddWithValue("@nombre", SERIAL)
            CMDS.ExecuteNonQuery()

        End If

        impresorasalta.Dispose()
    End Sub

    ''' <summary>
    ''' Registers this terminal from the maquinas form. The name must not be empty, a branch must be
    ''' chosen (Label10 is "0" until bussuc1 writes an ID), and the name must be unused. After the
    ''' insert, the form is disposed and asignmaquina runs again, now finding the row and going on
    ''' to the version check and login.
    ''' </summary>
    Public Sub savemaquina()

        Dim Nombre As String
        Dim NumMaq As String
        Dim imppos As String
        Dim impfact As String
        Dim impmone As String
        Dim idsuc As String

        If TIPCON = 1 Then

            Dim CMD As New OleDbCommand
            Dim DAF As New OleDbDataAdapter
            Dim DTF As New DataTable

            Nombre = maquinas.TextBox1.Text
            NumMaq = maquinas.TextBox2.Text
            imppos = maquinas.TextBox4.Text
            impfact = maquinas.TextBox3.Text
            impmone = maquinas.TextBox5.Text
            idsuc = maquinas.Label10.Text

            If Nombre = "" Then
                MsgBox("No se puede dejar el nombre en blanco", MsgBoxStyle.Information)
                Exit Sub
            End If

            If idsuc = "0" Then
                MsgBox("Selecciona la Sucursal antes de continuar.", MsgBoxStyle.Information)
                Exit Sub
            End If

            CMD.CommandText = "SELECT * from t_maquinas where Nombre= ?"
            CMD.Parameters.AddWithValue("?", Nombre)
            CMD.Connection = DBACC
            DAF = New OleDb.OleDbDataAdapter(CMD)
            DAF.Fill(DTF)

            If DTF.Rows.Count = 0 Then
                Try
                    ' The SELECT's parameter is cleared so that, with positional binding, the
                    ' INSERT's first "?" receives SERIAL and not the name.
                    CMD.Parameters.Clear()
                    CMD.CommandText = " INSERT INTO t_maquinas ([NumMaquina],[idticket],[idremisiones],[idnotacredito],[ImpresoraPOS],[ImpresoraEtiqueta],[ImpresoraLaser],[ImpresoraCrede],[Nombre],[Sucursal],[CorteX],[IDcamionetasEMB]) Values (?,'0','0','0',?,?,?,?,?,?,'1','0')"
                    ' By position: SERIAL fills NumMaquina, then TextBox2, TextBox4, TextBox3 and
                    ' TextBox5 fill ImpresoraPOS, ImpresoraEtiqueta, ImpresoraLaser and
                    ' ImpresoraCrede. The name and branch ID follow; the counters get '0' and
                    ' CorteX '1'.
                    CMD.Parameters.AddWithValue("?", SERIAL)
                    CMD.Parameters.AddWithValue("?", NumMaq)
                    CMD.Parameters.AddWithValue("?", imppos)
                    CMD.Parameters.AddWithValue("?", impfact)
                    CMD.Parameters.AddWithValue("?", impmone)
                    CMD.Parameters.AddWithValue("?", Nombre)
                    CMD.Parameters.AddWithValue("?", idsuc)
                    CMD.ExecuteNonQuery()

                    ' Resetting muestratemaquinas to 0 lets the next chekversionDatabase open the
                    ' login form.
                    MAQUINA = Nombre
                    muestratemaquinas = 0

                Catch ex As Exception
                    MsgBox("Ha ocurrido un error al registrar la maquina...")
                    Application.Exit()
                End Try
                maquinas.Dispose()
                asignmaquina()

            Else
                ' A row with the same Nombre blocks the insert; the form stays open so another
                ' name can be entered.
                MsgBox("Favor de seleccionar otro nombre, el nombre indicado ya esta siendo usado por otro usuario.", MsgBoxStyle.Information)
            End If


        Else


            Dim CMD As New SqlCommand
            Dim DAF As New SqlDataAdapter
            Dim DTF As New DataTable

            Nombre = maquinas.TextBox1.Text
            NumMaq = maquinas.TextBox2.Text
            imppos = maquinas.TextBox4.Text
            impfact = maquinas.TextBox3.Text
            impmone = maquinas.TextBox5.Text
            idsuc = maquinas.Label10.Text

            If Nombre = "" Then
                MsgBox("No se puede dejar el nombre en blanco", MsgBoxStyle.Information)
                Exit Sub
            End If
            If idsuc = "0" Then
                MsgBox("Selecciona la Sucursal antes de continuar.", MsgBoxStyle.Information)
                Exit Sub
            End If
            CMD.CommandText = "SELECT * from t_maquinas where Nombre= @nombre"
            CMD.Parameters.AddWithValue("@nombre", Nombre)

            CMD.Connection = BDEXP
            DAF = New SqlClient.SqlDataAdapter(CMD)
            DAF.Fill(DTF)

            If DTF.Rows.Count = 0 Then
                Try
                    CMD.Parameters.Clear()
                    CMD.CommandText = " INSERT INTO t_maquinas ([NumMaquina],[idticket],[idremisiones],[idnotacredito],[ImpresoraPOS],[ImpresoraEtiqueta],[ImpresoraLaser],[ImpresoraCrede],[Nombre],[Sucursal],[CorteX],[IDcamionetasEMB]) Values (@serial,'0','0','0',@nummaq,@imppos,@impfact,@impmone,@nombre,@idsuc,'1','0')"
                    CMD.Parameters.AddWithValue("@serial", SERIAL)
                    CMD.Parameters.AddWithValue("@nummaq", NumMaq)
                    CMD.Parameters.AddWithValue("@imppos", imppos)
                    CMD.Parameters.AddWithValue("@impfact", impfact)
                    CMD.Parameters.AddWithValue("@impmone", impmone)
                    CMD.Parameters.AddWithValue("@nombre", Nombre)
                    CMD.Parameters.AddWithValue("@idsuc", idsuc)
                    CMD.ExecuteNonQuery()

                    MAQUINA = Nombre
                    muestratemaquinas = 0
                Catch ex As Exception
                    MsgBox("Ha ocurrido un error al registrar la maquina...")
                    Application.Exit()
                End Try
                maquinas.Dispose()
                asignmaquina()

            Else
                MsgBox("Favor de seleccionar otro nombre, el nombre indicado ya esta siendo usado por otro usuario.", MsgBoxStyle.Information)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Lists the names of active branches (activo = '1') in maquinas.ComboBox1. Only names are
    ''' shown; bussuc1 maps the chosen name back to its ID.
    ''' </summary>
    Public Sub combosucmaquinas()

        Dim DafF As New DataTable
        If TIPCON = 1 Then

            Dim CMDF As New OleDbCommand
            Dim DAF As New OleDbDataAdapter

            CMDF.CommandText = "SELECT * from t_sucursales where activo = '1'"
            CMDF.Connection = DBACC
            DAF = New OleDb.OleDbDataAdapter(CMDF)
            DAF.Fill(DafF)

        Else

            Dim CMDF As New SqlCommand
            Dim DAF As New SqlDataAdapter

            CMDF.CommandText = "SELECT * from t_sucursales where activo = '1'"
            CMDF.Connection = BDEXP
            DAF = New SqlDataAdapter(CMDF)
            DAF.Fill(DafF)

        End If

        maquinas.ComboBox1.Items.Clear()
        Dim row As DataRow
        For Each row In DafF.Rows
            maquinas.ComboBox1.Items.Add("" & row.Item("Nombre").ToString & "")
        Next

    End Sub

    ''' <summary>
    ''' Writes the ID of the branch whose Nombre equals the combo text into maquinas.Label10, which
    ''' savemaquina reads. With several matches the last row's ID is kept; with none, Label10 keeps
    ''' its previous text.
    ''' </summary>
    Public Sub bussuc1()

        Dim DafF As New DataTable
        If TIPCON = 1 Then

            Dim CMDF As New OleDbCommand
            Dim DAF As New OleDbDataAdapter

            CMDF.CommandText = "SELECT * from t_sucursales where Nombre = ?"
            CMDF.Parameters.AddWithValue("?", maquinas.ComboBox1.Text)
            CMDF.Connection = DBACC
            DAF = New OleDb.OleDbDataAdapter(CMDF)
            DAF.Fill(DafF)

        Else

            Dim CMDF As New SqlCommand
            Dim DAF As New SqlDataAdapter

            CMDF.CommandText = "SELECT * from t_sucursales where Nombre = @nombre"
            CMDF.Parameters.AddWithValue("@nombre", maquinas.ComboBox1.Text)
            CMDF.Connection = BDEXP
            DAF = New SqlDataAdapter(CMDF)
            DAF.Fill(DafF)

        End If

        Dim row As DataRow
        For Each row In DafF.Rows
            maquinas.Label10.Text = row.Item("ID").ToString
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Copies the Access working database file to Respaldos\&lt;nombreresp&gt;.mdb under the
    ''' startup folder. DBACC is closed first so the file is not in use during the copy, then
    ''' reopened. The Respaldos folder must exist, or File.Copy throws and the error message
    ''' appears.
    ''' </summary>
    Public Sub makebackup()

        ''---------Desconectar de la base----------

        DBACC.Close()

        ''---------Crear copia y respaldar DB secundaria----------
        Dim filename As String = Application.StartupPath & "\Respaldos\" & nombreresp & ".mdb"

        If System.IO.File.Exists(filename) = True Then
            ' An existing file is not overwritten. makebackup2 builds a new name and calls
            ' makebackup again, repeating until a free name is found.
            makebackup2()
        Else
            Try
                System.IO.File.Copy(wp, Application.StartupPath & "\Respaldos\" & nombreresp & ".mdb")
                MsgBox("Se respaldo la base de datos correctamente con el nombre de: " & nombreresp & " en:" & vbCrLf & Application.StartupPath & "\Respaldos\" & nombreresp & ".mdb", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("ocurrio un error al respaldar la base de datos" & vbCrLf & ex.Message)
            End Try
        End If


        ' When the copy ran in a nested call, that call already reopened DBACC; checking State
        ' keeps the outer call from opening it again.
        If DBACC.State = ConnectionState.Closed Then
            DBACC.Open()
        End If

    End Sub
    ''' <summary>
    ''' Runs T-SQL BACKUP DATABASE on the database BDEXP is connected to. The target path is
    ''' resolved on the SQL Server machine; a database named ventas goes to C:\ventasResp.BAK. The
    ''' file name is fixed, and BACKUP without INIT appends each new backup set to an existing file.
    ''' </summary>
    Public Sub makebackupSQL()

        Dim Archivo As String = "C:\" & BDEXP.Database & "Resp.BAK"
        Dim base As String = BDEXP.Database
        Dim sql As String = "BACKUP DATABASE " & base & " TO DISK = '" & Archivo & "' WITH DESCRIPTION = 'Full backup for Sql'"

        Dim COM1 As New SqlCommand

        COM1.Connection = BDEXP
        'CONECTAR A LA BASE

        Try

            COM1.CommandText = sql
            COM1.ExecuteNonQuery()
            MessageBox.Show("Se ha creado un BackUp de La base de datos satisfactoria" & vbCrLf & "Copia de seguridad de base de datos")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error al copiar la base de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Suffix counter for backup names. It lives for the whole process and is never reset, so
    ''' suffixes keep growing across backups in one session.
    ''' </summary>
    Public nombrerespnum As Integer = 0
    Public Sub makebackup2()
        nombrerespnum += 1
        ' In a custom format, "/" stands for the culture's date separator, and the Replace turns
        ' it into "-" only where that separator is "/". The name is today's date as yyyy-MM-dd
        ' followed by _1, then _2 if that file also exists.
        nombreresp = Date.Today.ToString("yyyy/MM/dd")
        nombreresp = nombreresp.Replace("/", "-")
        nombreresp += "_" & nombrerespnum.ToString
        makebackup()
    End Sub

End Module
