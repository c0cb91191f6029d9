Imports System.Reflection
Imports Mono.Data.Sqlite

''' <summary>
''' Shared base of FentaTec's tests. Each test starts from a new installation: DB.mdb and SAA.mdb made
''' anew from the shipped Data\DB.sql and Data\SAA.sql in Application.StartupPath (the runner's folder;
''' test.sh runs the copy of the runner that the build puts beside these tests). It begins behind the
''' licence check where the program's own start leaves a user without a USB key: KEY's evaluation path
''' (trial "0"), then inired, a registered terminal as asignmaquina reads it, and the administrator as
''' login sets him, with the procedures login and MainCargando run that need no form. Dialogs answers
''' the message boxes the test raises. No window outlives a test (CloseWindows).
''' </summary>
Public MustInherit Class TestBase
    Implements IDisposable

    ''' <summary>This terminal, as maquinas/savemaquina registers it (t_maquinas.Nombre and NumMaquina).</summary>
    Protected Const Terminal As String = "CAJA1"
    Protected Const TerminalSerial As String = "TEST-SERIAL"

    Protected ReadOnly Dialogs As MessageBoxes

    Protected Sub New()
        CloseWindows()
        NewInstallation()
        Dialogs = New MessageBoxes()
        StartBehindLicence()
    End Sub

    ''' <summary>Closes the data files the program holds and makes DB.mdb and SAA.mdb anew.</summary>
    Protected Shared Sub NewInstallation()
        For Each cn In {DBACC, DBACC1, DBACCKEY}
            If cn.State = ConnectionState.Open Then cn.Close()
        Next
        For Each name In {"DB", "SAA"}
            Dim file As String = DataFile(name)
            IO.File.Delete(file)
            Using cn As New SqliteConnection("Data Source=" & file & ";Version=3"), cmd As SqliteCommand = cn.CreateCommand()
                cn.Open()
                cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "Data", name & ".sql"))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>The program's default form instances (RED, clientes ...), the ones its modules use.</summary>
    Friend Shared ReadOnly Property Forms As Global.FentaTec.My.MyProject.MyForms
        Get
            Return Global.FentaTec.My.MyProject.Forms
        End Get
    End Property

    Protected Shared Function DataFile(name As String) As String
        Return IO.Path.Combine(Application.StartupPath, name & ".mdb")
    End Function

    Private Sub StartBehindLicence()
        ' MODSTART.Main; verifikey without a key leaves the evaluation (trial "0"); KEY then runs inired.
        VERSIONSYS = "3.1"
        TESTKEY = 0
        trial = "0"
        inired()

        ' The terminal's row as savemaquina inserts it, then what asignmaquina takes from it.
        Query("SAA", "INSERT INTO t_maquinas (NumMaquina, idticket, idremisiones, idnotacredito, ImpresoraPOS, ImpresoraEtiqueta, ImpresoraLaser, ImpresoraCrede, Nombre, Sucursal, CorteX, IDcamionetasEMB) VALUES (@p0, '0', '0', '0', '', '', '', '', @p1, '1', '1', '0')", TerminalSerial, Terminal)
        Dim registered As DataRow = Query("SAA", "SELECT * FROM t_maquinas WHERE NumMaquina = @p0", TerminalSerial).Rows(0)
        MAQUINA = registered("Nombre").ToString
        idticket = registered("idticket").ToString
        idsucursal = registered("Sucursal").ToString
        usuariolastmaquina = registered("Lastuser").ToString
        SERIALMACHINE = TerminalSerial
        SERIAL = MAQUINA

        ' What login sets for the administrator, then the procedures login and MainCargando run.
        Dim user As DataRow = Query("SAA", "SELECT * FROM t_user WHERE Usuario = 'admin'").Rows(0)
        Usuario = "admin"
        UsuarioName = user("Nombre").ToString
        ShowEmpresa = user("c1").ToString
        ShowVentas = user("c2").ToString
        ShowProv = user("c3").ToString
        ShowArti = user("c4").ToString
        ShowConfiguracion = user("c5").ToString
        ShowAyuda = user("c6").ToString
        ShowReportes = user("c7").ToString
        PVDP = user("c8").ToString
        PVDG = user("c9").ToString
        PVMAC = user("c10").ToString
        PVMAM = user("c11").ToString
        PVMAP = user("c12").ToString
        PVCC = user("c13").ToString
        PVApartadosCancelar = user("c14").ToString
        PVVerListaVentas = user("c15").ToString
        checadatosCORREO()
        monestatus()
        cargimpresoraeti()
        sucFIND()
        fechaactual()
    End Sub

    ''' <summary>Runs sql on DB.mdb or SAA.mdb straight through SQLite (values bound as @p0, @p1 ...).</summary>
    Protected Shared Function Query(database As String, sql As String, ParamArray values() As Object) As DataTable
        Dim table As New DataTable
        Using cn As New SqliteConnection("Data Source=" & DataFile(database) & ";Version=3"), cmd As SqliteCommand = cn.CreateCommand()
            cn.Open()
            cmd.CommandText = sql
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Using reader As SqliteDataReader = cmd.ExecuteReader()
                table.Load(reader)
            End Using
        End Using
        Return table
    End Function

    ''' <summary>The stock of an article in branch 1 (t_productos.suc1).</summary>
    Protected Shared Function Existencia(codigo As String) As Decimal
        Return CDec(Query("SAA", "SELECT suc1 FROM t_productos WHERE codigo = @p0", codigo).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Leaves no window to the next test, as a new start of the program finds none: every default form
    ''' instance (the next use makes a new one) and every other window still open is disposed. Then the
    ''' queued messages are handled, among them a quit message that Application.Exit posted, which would
    ''' end the next test's modal loops at once.
    ''' </summary>
    Private Shared Sub CloseWindows()
        For Each field As FieldInfo In GetType(Global.FentaTec.My.MyProject.MyForms).GetFields(BindingFlags.Instance Or BindingFlags.Public)
            Dim window As Form = TryCast(field.GetValue(Forms), Form)
            If window Is Nothing Then Continue For
            field.SetValue(Forms, Nothing)
            DisposeWindow(window)
        Next
        For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
            DisposeWindow(window)
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Disposes the form and its tray icons (MainMenu.trayicon). Mono's NotifyIcon doesn't join the
    ''' container it is made with, so the form's Dispose leaves a shown icon, whose finalizer then talks
    ''' to the X display from the finalizer thread (at the end of a run, when the display is gone, that
    ''' hung the runner).
    ''' </summary>
    Private Shared Sub DisposeWindow(window As Form)
        For Each field As FieldInfo In window.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If GetType(NotifyIcon).IsAssignableFrom(field.FieldType) Then CType(field.GetValue(window), NotifyIcon)?.Dispose()
        Next
        window.Dispose()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Dialogs.Dispose()
        CloseWindows()
    End Sub
End Class
