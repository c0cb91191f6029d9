Imports Microsoft.Win32

''' <summary>
''' The start of the program: the evaluation without a USB key, registering this terminal,
''' the login into the main window, a wrong password, and the data connection (RED).
''' </summary>
Public Class InicioTests
    Inherits TestBase

    <Fact>
    Public Sub Start_NewTerminal_IsRegistered_AndTheAdministratorReachesTheMainWindow()
        SERIAL = "CE135780M0A1B2C3"
        asignmaquina()
        Assert.True(Forms.maquinas.Visible)
        Forms.maquinas.TextBox1.Text = "CAJA2"
        Forms.maquinas.ComboBox1.SelectedItem = "MATRIZ"
        Forms.maquinas.Button1.PerformClick()

        Assert.Equal(1, Query("SAA", "SELECT * FROM t_maquinas WHERE NumMaquina = @p0 AND Nombre = 'CAJA2' AND Sucursal = '1'", "CE135780M0A1B2C3").Rows.Count)
        Assert.True(Forms.inicio.Visible)
        Forms.inicio.ComboBox1.Text = "admin"
        Forms.inicio.TextBox1.Text = "admin"
        Forms.inicio.Button1.PerformClick()
        ' MainCargando's timer brings up the main window.
        Espera(Function() Forms.MainMenu.Visible)
        Assert.Equal("Administrador", Forms.MainMenu.ToolStripStatusLabel1.Text)
        Assert.Equal("CAJA2 - MATRIZ", Forms.MainMenu.ToolStripStatusLabel7.Text)
        Assert.True(Forms.MainMenu.menu1.Visible AndAlso Forms.MainMenu.menu7.Visible)
        Assert.Equal("admin", Query("SAA", "SELECT Lastuser FROM t_maquinas WHERE Nombre = 'CAJA2'").Rows(0)(0))
        Assert.Empty(Dialogs.Texts)
        Forms.MainMenu = Nothing
    End Sub

    <Fact>
    Public Sub Login_WrongPassword_IsRefused()
        loadlogin()
        Forms.inicio.ComboBox1.Text = "admin"
        Forms.inicio.TextBox1.Text = "otra"
        login()
        Assert.Equal("Contraseña Incorrecta", Dialogs.Texts.Single())
        Assert.Equal("", Forms.inicio.TextBox1.Text)
        Assert.False(Forms.MainCargando.Visible)
    End Sub

    ''' <summary>
    ''' Without the key the licence screen counts the days from the first start (kept in the registry,
    ''' here a store of its own); from day 15 on it no longer lets the evaluation go on.
    ''' </summary>
    <Fact>
    Public Sub Evaluation_WithoutKey_ShowsTheDays_AndEndsAfterFifteen()
        Dim store As String = IO.Path.Combine(Application.StartupPath, "registro")
        If IO.Directory.Exists(store) Then IO.Directory.Delete(store, True)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", store)
        PRUEBAOLLAVE = 0

        dupsystem()
        Assert.True(IO.Directory.Exists(store))
        Assert.Equal("0", trial)
        Assert.True(Forms.KEY.Visible)
        Assert.Equal("0 de 15 dias de Prueba", Forms.KEY.Label5.Text)
        Assert.True(Forms.KEY.Button4.Visible)
        ' The evaluation terminal is known by its network serial.
        Assert.StartsWith("CE135780M", SERIAL)

        ' Acerca de (MainMenu) tells the evaluation too.
        Forms.MainMenu.AboutToolStripMenuItem.PerformClick()
        Assert.Equal("LICENCIA DE PRUEBA", Forms.about.Label2.Text)

        Registry.LocalMachine.OpenSubKey("Software\RALNONO", True).SetValue("FACB", CStr(Today.AddDays(-15)))
        leerdat()
        Assert.Equal("Evaluacion de Sistema Finalizado", Forms.KEY.Label5.Text)
        Assert.False(Forms.KEY.Button4.Visible)
        Forms.KEY = Nothing
    End Sub

    ''' <summary>Salir (MainMenu) asks first; going on closes the data files and ends the program.</summary>
    <Fact>
    Public Sub Salir_PideConfirmacion_YCierraLosDatos()
        Forms.MainMenu.ExitToolStripMenuItem.PerformClick()
        Assert.False(Forms.MainMenu.Enabled)
        Forms.ClosingSYS.Button2.PerformClick()
        Assert.True(Forms.MainMenu.Enabled)
        Assert.Equal(ConnectionState.Open, DBACC.State)

        Forms.MainMenu.ExitToolStripMenuItem.PerformClick()
        Forms.ClosingSYS.Button1.PerformClick()
        ' Application.Exit's quit message is taken here, so that the next tests' windows still run.
        Application.DoEvents()
        Assert.Equal("1", salir)
        Assert.Equal(ConnectionState.Closed, DBACC.State)
        salir = "0"
    End Sub

    <Fact>
    Public Sub Red_SavesTheAccessFile_AndTheNextStartOpensIt()
        Dim other As String = IO.Path.Combine(Application.StartupPath, "SAA2.mdb")
        DBACC.Close()
        IO.File.Copy(DataFile("SAA"), other, True)
        Query("SAA2", "UPDATE t_empresa SET Nombre = 'Sucursal Norte'")
        inired()

        getaccesspath()
        Forms.RED.TextBox1.Text = other
        setaccesspath()
        ' sistemaoff ended the program with Application.Exit; its quit message is taken here, so that
        ' the next tests' windows and message boxes still run.
        Application.DoEvents()
        Assert.Equal("Se cerrara el Sistema, vuelva a Iniciar...", Dialogs.Texts.Single())
        Assert.Equal(other, Query("DB", "SELECT Direccion FROM t_path WHERE ID = '1'").Rows(0)(0))

        salir = "0"
        inired()
        monestatus()
        Assert.Equal(other, wp)
        Assert.Equal("Sucursal Norte", tnombre)
        Forms.RED = Nothing
    End Sub

    ''' <summary>
    ''' The error report goes to the SMTP server that the settings name (the tests' App.config names a
    ''' local one), with the screenshot attached.
    ''' </summary>
    <Fact>
    Public Sub ErrorReport_IsMailedToTheServerOfTheSettings_WithTheScreenshot()
        Using sink As New SmtpSink(25250)
            ERRCAP = "Falla de prueba"
            capturapantalla()
            enviamailerror()
            Assert.Equal("Se ha enviado el reporte correctamente", Dialogs.Texts.Single())
            Assert.Contains("Subject: Error FentaTec V.3.1", sink.Messages.Single())
            Assert.Contains("IMGErr.jpg", sink.Messages.Single())
        End Using
    End Sub

    ''' <summary>The terminal's last user has been deleted since: no name is chosen, and the login refuses.</summary>
    <Fact>
    Public Sub Login_LastUserDeleted_IsRefused()
        usuariolastmaquina = "cajero"
        loadlogin()
        Forms.inicio.TextBox1.Text = "1234"
        login()
        Assert.Equal("Contraseña Incorrecta", Dialogs.Texts.Single())
        Assert.False(Forms.MainCargando.Visible)
    End Sub
End Class
