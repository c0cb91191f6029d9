Imports System.IO
Imports System.Xml.Linq
Imports Mono.Data.Sqlite

''' <summary>
''' The stamping console against the provider stand-in (stubs/PAC, on 127.0.0.1:8090 with user "usuario"
''' and password "contrasena", as test.sh starts it). Each test makes DB.mdb and SAA.mdb anew beside the console
''' (Application.StartupPath, the runner's folder), configured as FentaTec's ConfiguracionesCFID leaves
''' them with a throwaway CSD, and one invoice sent to the console as FentaTec's e-invoicing panel does
''' (FacturadaCFID 1); then it opens TimbrarCFDI as the program's start does and presses its buttons.
''' </summary>
Public Class ConsolaTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary folder. The trailing "/" lets paths be built by
    ''' plain concatenation, as in Archivos &amp; "csd.cer". The same folder becomes
    ''' PathGuardarArchivos, which is why the stamped XML is read from Archivos &amp; "7.xml".
    ''' Dispose deletes it.
    ''' </summary>
    ReadOnly Archivos As String = Path.Combine(Path.GetTempPath(), "cfdi-" & Guid.NewGuid().ToString("N")) & "/"
    ''' <summary>
    ''' Holds every console Abrir opened, so Dispose can close the ones a test leaves open.
    ''' </summary>
    ReadOnly Abiertas As New List(Of TimbrarCFDI)
    ''' <summary>In SQL Server mode, the catalog of the SQL Server stand-in (127.0.0.1 port 14330, user sa, as test.sh starts it) that holds the data.</summary>
    Dim Catalogo As String

    Public Sub New()
        For Each nombre In {"DB", "SAA"}
            File.Delete(BaseDatos(nombre))
            Consulta(nombre, File.ReadAllText(Path.Combine(Application.StartupPath, "Data", nombre & ".sql")))
        Next
        ' Points t_path.Direccion in DB.mdb at the SAA.mdb just made. That file is the data the
        ' SQLite branch of Consulta also writes.
        Consulta("DB", "UPDATE t_path SET Direccion = @p0", BaseDatos("SAA"))
        ' Old logs are removed so that Timbrar_RechazoDelPAC_QuedaConError, which expects exactly
        ' one 7_*.txt file, finds only the log of its own run.
        If Directory.Exists(Path.Combine(Application.StartupPath, "CFDI", "Logs")) Then Directory.Delete(Path.Combine(Application.StartupPath, "CFDI", "Logs"), True)

        ' The folder must exist before Openssl runs, because each openssl call uses it as the
        ' working directory and writes its relative file names there.
        Directory.CreateDirectory(Archivos)
        ' Makes a self-signed certificate and an unencrypted key. The next three calls turn them
        ' into a DER .cer, a DES3-encrypted PKCS#8 DER .key and a .pfx. Both of the last two use
        ' the password that Prepara stores as PassSAT and PassPFX.
        Openssl("req -x509 -newkey rsa:2048 -nodes -keyout k.pem -subj /CN=PRUEBA -days 30 -out c.pem -set_serial 0x3330303031303030303030333030303233373038")
        Openssl("x509 -in c.pem -outform DER -out csd.cer")
        Openssl("pkcs8 -topk8 -v2 des3 -in k.pem -outform DER -out csd.key -passout pass:12345678a")
        Openssl("pkcs12 -export -inkey k.pem -in c.pem -out csd.pfx -passout pass:12345678a")
        Prepara()
    End Sub

    ''' <summary>The configuration and invoice 7, in the data the console opens.</summary>
    Private Sub Prepara()
        ' Goes through Consulta, so once Catalogo is set the same configuration lands in the SQL
        ' Server catalog instead of SAA.mdb. ID_Cliente gets a new Guid on every call.
        Consulta("SAA", "UPDATE CFIDCONFI SET RFCEmisor = 'AAA010101AAA', CuentaEmisor = 'usuario', PasswordEmisor = 'contrasena', ID_Cliente = @p0, " & _
                 "NombreEMP = 'EMPRESA DE PRUEBA', CalleEMP = 'Calle 1', NoExtEMP = '10', ColoniaEMP = 'Centro', MunicipioEMP = 'Monterrey', " & _
                 "EstadoEMP = 'Nuevo León', PaisEMP = 'México', CPEMP = '64000', RegimenA = 'Régimen General de Ley Personas Morales', " & _
                 "PathCertificado = @p1, PathKEY = @p2, PassSAT = '12345678a', PathPFX = @p3, PassPFX = '12345678a', PathGuardarArchivos = @p4",
                 Guid.NewGuid().ToString(), Archivos & "csd.cer", Archivos & "csd.key", Archivos & "csd.pfx", Archivos)

        ' Invoice 7 of one line: 2 pieces at 100, 16% IVA.
        Dim Hoy As String = Date.Today.ToString("yyyy/MM/dd")
        Consulta("SAA", "INSERT INTO t_productos (codigo, Descripcion, Medida) VALUES ('P1', 'Articulo de prueba', 'PIEZA')")
        Consulta("SAA", "INSERT INTO t_clientes (ID, Nombre, Rfc, Contacto, Telefono) VALUES ('1', 'CLIENTE DE PRUEBA', 'XAXX010101000', 'Juan', '5550000')")
        ' The header carries Subtotal 200, Impuesto 32 (16% of 200) and Neto 232. FacturadaCFID
        ' '1' is what puts the invoice in the console's queue.
        Consulta("SAA", "INSERT INTO t_ventasDetalle (Caja, IDFact, Cajero, IDCliente, Fechaventa, Descuentos, Subtotal, Impuesto, Neto, FormaPago, MonedaPago, " & _
                 "Cheque, Transferencia, Pagada, Cancelada, Facturada, FechaFact, NombreCli, RfcCli, DireccionCli, NumExtCli, ColoniaCli, CPCli, CiudadCli, " & _
                 "EstadoCli, PaisCli, FormaPagoCFID, TipoCambio, FacturadaCFID) VALUES ('CAJA1', '7', 'admin', '1', @p0, 0, 200, 32, 232, 'EFECTIVO', '0', " & _
                 "0, 0, '1', '0', '1', @p0, 'CLIENTE DE PRUEBA', 'XAXX010101000', 'Calle 2', '5', 'Centro', '64000', 'Monterrey', 'Nuevo León', 'México', " & _
                 "'Efectivo', '1', '1')", Hoy)
        ' Subtotal 200 over cantidad 2 makes ObtenerConceptos_Factura give a valor unitario of
        ' 100. That is the cantidad, valorUnitario and importe of 2, 100 and 200 that
        ' Timbrar_FacturaEnCola checks.
        Consulta("SAA", "INSERT INTO t_ventasREG (Caja, IDFact, codigoart, cantidad, precio, subtotal, neto) VALUES ('CAJA1', '7', 'P1', 2, 116, 200, 232)")
    End Sub

    <Fact>
    Public Sub Timbrar_FacturaEnCola()
        Dim Consola As TimbrarCFDI = Abrir()
        Dim Grid As DataGridView = Control(Of DataGridView)(Consola, "dgv_facturas")
        Assert.Equal(1, Grid.Rows.Count)
        Assert.Equal("1", Grid.Rows(0).Cells(10).Value.ToString)

        ' Pressed twice it selects none, and nothing is stamped.
        Control(Of Button)(Consola, "btn_Sel_Todas").PerformClick()
        Control(Of Button)(Consola, "btn_Sel_Todas").PerformClick()
        Control(Of Button)(Consola, "btn_timbrar").PerformClick()
        ' Status '1' shows that stamping with nothing selected left the invoice untouched.
        Assert.Equal("1", Estatus())
        Control(Of Button)(Consola, "btn_Sel_Todas").PerformClick()
        Control(Of Button)(Consola, "btn_timbrar").PerformClick()

        ' After stamping, the saved row must agree with the XML file written: the TFD's UUID and
        ' SAT certificate number, and the comprobante's certificate number and folio. The stored
        ' cadena original starts with the TFD version 1.0 followed by the same UUID. With status 2
        ' the invoice has also left the grid.
        Assert.Equal("2", Estatus())
        Dim Timbre As DataRow = Consulta("SAA", "SELECT * FROM CFIDFACTURAS WHERE IDFacturaCE = '7'").Rows(0)
        Dim Cfdi As XDocument = XDocument.Load(Archivos & "7.xml")
        Dim Comprobante As XElement = Cfdi.Root
        Dim Tfd As XElement = Cfdi.Descendants().Single(Function(e) e.Name.LocalName = "TimbreFiscalDigital")
        Dim Concepto As XElement = Cfdi.Descendants().Single(Function(e) e.Name.LocalName = "Concepto")
        Assert.Equal(CStr(Tfd.Attribute("UUID")), Timbre("UUID").ToString)
        Assert.Equal(CStr(Tfd.Attribute("noCertificadoSAT")), Timbre("NumCertSATCFID").ToString)
        Assert.Equal(CStr(Comprobante.Attribute("noCertificado")), Timbre("NumCertCFID").ToString)
        Assert.Equal(CStr(Comprobante.Attribute("folio")), Timbre("FolioCFID").ToString)
        Assert.StartsWith("||1.0|" & CStr(Tfd.Attribute("UUID")) & "|", Timbre("CadenaOriginalTimbreCFID").ToString)
        Assert.NotEmpty(CType(Timbre("CodigoQR"), Byte()))
        Assert.Equal({2D, 100D, 200D}, {CDec(Concepto.Attribute("cantidad")), CDec(Concepto.Attribute("valorUnitario")), CDec(Concepto.Attribute("importe"))})
        Assert.Equal(0, Grid.Rows.Count)

        Control(Of Button)(Consola, "btn_salir").PerformClick()
        ' btn_salir disposes the console rather than only hiding it.
        Assert.True(Consola.IsDisposed)
    End Sub

    <Fact>
    Public Sub Timbrar_RechazoDelPAC_QuedaConError()
        ' With a wrong password the provider refuses. The invoice ends in status 3, no stamp row
        ' is written, and the provider's message reaches the log named after invoice 7.
        Consulta("SAA", "UPDATE CFIDCONFI SET PasswordEmisor = 'otra'")
        Dim Consola As TimbrarCFDI = Abrir()
        Control(Of Button)(Consola, "btn_Sel_Todas").PerformClick()
        Control(Of Button)(Consola, "btn_timbrar").PerformClick()

        Assert.Equal("3", Estatus())
        Assert.Equal(0, Consulta("SAA", "SELECT * FROM CFIDFACTURAS").Rows.Count)
        Dim Log As String = File.ReadAllText(Directory.GetFiles(Path.Combine(Application.StartupPath, "CFDI", "Logs"), "7_*.txt").Single())
        Assert.Contains("El usuario o la contraseña no son válidos.", Log)
    End Sub

    ''' <summary>In SQL Server mode (t_path conexion '2', as FentaTec's RED saves it) the queue is read from the catalog and the stamp saved there.</summary>
    <Fact>
    Public Sub Timbrar_EnModoSQLServer()
        ' A new catalog name per test keeps runs apart. Setting Catalogo also sends every later
        ' Consulta("SAA") to SQL Server, including Prepara and Estatus.
        Catalogo = "Consola" & Guid.NewGuid().ToString("N")
        Consulta("DB", "UPDATE t_path SET conexion = '2', ip = '127.0.0.1', port = '14330', base = @p0, use1 = 'sa', pass = 'Secreto1'", Catalogo)
        ' Prepara runs again so the catalog gets the configuration and invoice 7. The SQLite copy
        ' made by the constructor is no longer read.
        Prepara()
        Dim Consola As TimbrarCFDI = Abrir()
        Assert.Equal(1, Control(Of DataGridView)(Consola, "dgv_facturas").Rows.Count)
        Control(Of Button)(Consola, "btn_Sel_Todas").PerformClick()
        Control(Of Button)(Consola, "btn_timbrar").PerformClick()

        Assert.Equal("2", Estatus())
        Assert.Equal(1, Consulta("SAA", "SELECT * FROM CFIDFACTURAS WHERE IDFacturaCE = '7' AND UUID <> ''").Rows.Count)
    End Sub

    ''' <summary>Stamped, then sent to cancel as FentaTec's Cancelacion_CFID does (4): cancelled once, refused the second time.</summary>
    <Fact>
    Public Sub Cancelar_FacturaTimbrada()
        Dim Consola As TimbrarCFDI = Abrir()
        Control(Of Button)(Consola, "btn_Sel_Todas").PerformClick()
        Control(Of Button)(Consola, "btn_timbrar").PerformClick()
        Dim UUID As String = Consulta("SAA", "SELECT UUID FROM CFIDFACTURAS").Rows(0)(0).ToString

        ' Each pass puts the stamped invoice back in the queue with status 4 and opens a new
        ' console, whose grid shows the stamp's UUID in cell 12. The first cancellation ends in 5
        ' and the second in 6.
        For Each Esperado In {"5", "6"}
            Consulta("SAA", "UPDATE t_ventasDetalle SET FacturadaCFID = '4' WHERE IDFact = '7'")
            Consola = Abrir()
            Dim Grid As DataGridView = Control(Of DataGridView)(Consola, "dgv_facturas")
            Assert.Equal(UUID, Grid.Rows(0).Cells(12).Value.ToString)
            Control(Of Button)(Consola, "btn_Sel_Todas").PerformClick()
            Control(Of Button)(Consola, "btn_timbrar").PerformClick()
            Assert.Equal(Esperado, Estatus())
        Next
        Dim Acuse As XDocument = XDocument.Parse(Consulta("SAA", "SELECT AcuseCancelacionCFID FROM CFIDFACTURAS").Rows(0)(0).ToString)
        ' The UUID in the acuse is compared without regard to case.
        Assert.Equal(UUID, Acuse.Descendants().Single(Function(e) e.Name.LocalName = "UUID").Value, StringComparer.OrdinalIgnoreCase)
    End Sub

    ''' <summary>
    ''' DoEvents handles the messages queued by Show before the test reads the grid or presses
    ''' buttons.
    ''' </summary>
    Private Function Abrir() As TimbrarCFDI
        Dim Consola As New TimbrarCFDI
        Abiertas.Add(Consola)
        Consola.Show()
        Application.DoEvents()
        Return Consola
    End Function

    ''' <summary>
    ''' Find with True searches nested containers too. Single throws when the name is missing or
    ''' repeated, and CType throws when the control has another type.
    ''' </summary>
    Private Shared Function Control(Of T As Control)(Consola As Form, Nombre As String) As T
        Return CType(Consola.Controls.Find(Nombre, True).Single(), T)
    End Function

    Private Function Estatus() As String
        Return Consulta("SAA", "SELECT FacturadaCFID FROM t_ventasDetalle WHERE IDFact = '7'").Rows(0)(0).ToString
    End Function

    Private Shared Function BaseDatos(Nombre As String) As String
        Return Path.Combine(Application.StartupPath, Nombre & ".mdb")
    End Function

    ''' <summary>Runs sql on DB.mdb or SAA.mdb straight through SQLite, or on the catalog (values bound as @p0, @p1 ...).</summary>
    Private Function Consulta(Base As String, Sql As String, ParamArray Valores() As Object) As DataTable
        Dim Tabla As New DataTable
        ' Only SAA is routed, and only after a test sets Catalogo; DB.mdb is always read through
        ' SQLite.
        If Base = "SAA" AndAlso Catalogo IsNot Nothing Then
            ' SqlDataAdapter.Fill opens and closes the connection itself, which is why there is no
            ' Open call here.
            Using cn As New SqlClient.SqlConnection("Data Source=127.0.0.1,14330;Initial Catalog=" & Catalogo & ";User ID=sa;Password=Secreto1"), cmd As New SqlClient.SqlCommand(Sql, cn)
                For i As Integer = 0 To Valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, Valores(i))
                Next
                Dim Adaptador As New SqlClient.SqlDataAdapter(cmd)
                Adaptador.Fill(Tabla)
            End Using
            Return Tabla
        End If
        Using cn As New SqliteConnection("Data Source=" & BaseDatos(Base) & ";Version=3"), cmd As SqliteCommand = cn.CreateCommand()
            cn.Open()
            cmd.CommandText = Sql
            For i As Integer = 0 To Valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Valores(i))
            Next
            ' Load also works for statements that return no rows, such as the UPDATE and INSERT
            ' calls and the creation scripts, and then yields an empty table.
            Using Lector As SqliteDataReader = cmd.ExecuteReader()
                Tabla.Load(Lector)
            End Using
        End Using
        Return Tabla
    End Function

    Private Sub Openssl(Argumentos As String)
        ' Standard error is read to the end before WaitForExit, so openssl can't block on a full
        ' pipe. Its text and exit code are discarded.
        Dim Proceso As Process = Process.Start(New ProcessStartInfo("openssl", Argumentos) With {.WorkingDirectory = Archivos, .UseShellExecute = False, .RedirectStandardError = True})
        Proceso.StandardError.ReadToEnd()
        Proceso.WaitForExit()
    End Sub

    ''' <summary>
    ''' Consoles that btn_salir already disposed are skipped. Deleting the folder recursively
    ''' removes the certificates and the stamped files.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Consola In Abiertas
            If Not Consola.IsDisposed Then Consola.Dispose()
        Next
        Directory.Delete(Archivos, True)
    End Sub
End Class
