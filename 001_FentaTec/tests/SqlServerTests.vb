Imports System.Data.SqlClient

''' <summary>
''' SQL Server mode: t_path holds conexion '2' and the server fields as RED saves them, and the program's start
''' (inired) connects through Mono's SqlClient to the SQL Server stand-in that test.sh starts (stubs/SqlServer,
''' 127.0.0.1 port 14330, user sa). Each test gets a new catalog, which the stand-in makes from the main schema.
''' </summary>
Public Class SqlServerTests
    Inherits PuntoVentaBase

    Private Const Puerto As String = "14330"
    Private ReadOnly Catalogo As String = "Prueba" & Guid.NewGuid().ToString("N")

    Public Sub New()
        Query("DB", "UPDATE t_path SET conexion = '2', ip = '127.0.0.1', port = @p0, base = @p1, use1 = 'sa', pass = 'Secreto1' WHERE ID = '1'", Puerto, Catalogo)
        inired()
        ' This terminal as maquinas registers it, and an article, in the new catalog.
        Sql("INSERT INTO t_maquinas (NumMaquina, idticket, idremisiones, idnotacredito, ImpresoraPOS, ImpresoraEtiqueta, ImpresoraLaser, ImpresoraCrede, Nombre, Sucursal, CorteX, IDcamionetasEMB) VALUES (@serie, '0', '0', '0', '', '', '', '', @nombre, '1', '1', '0')",
            "@serie", TerminalSerial, "@nombre", Terminal)
        Sql("INSERT INTO t_productos (codigo, Descripcion, Tipo, categoria, pre_venta, impuesto, activo, suc1) VALUES ('1001', 'REFRESCO COLA', '2', '1', 15, 16, '1', 100)")
    End Sub

    ''' <summary>Runs sql on the test's catalog through SqlClient (name, value pairs as parameters).</summary>
    Private Function Sql(text As String, ParamArray parameters() As Object) As DataTable
        Dim table As New DataTable
        Using cn As New SqlConnection(conectstring), cmd As New SqlCommand(text, cn)
            For i As Integer = 0 To parameters.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(parameters(i)), parameters(i + 1))
            Next
            cn.Open()
            Using adapter As New SqlDataAdapter(cmd)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    <Fact>
    Public Sub VentaEnEfectivo_SeGuardaEnElServidor()
        Assert.Equal("2", TIPCON)
        Assert.Equal(ConnectionState.Open, BDEXP.State)
        AbreCaja()
        Vende("1001", "1001")
        Dim pago = Cobrar()
        Importe(pago.TextBox1, "50")
        pago.Button1.PerformClick()

        Assert.Empty(Dialogs.Texts)
        Dim venta As DataRow = Sql("SELECT * FROM t_ventasDetalle WHERE Caja = @caja AND ID = '1'", "@caja", Terminal).Rows.Cast(Of DataRow).Single()
        Assert.Equal("EFECTIVO", venta("FormaPago"))
        Assert.Equal(34.8D, venta("Neto"))
        Assert.Equal(50D, venta("Efectivo"))
        Dim linea As DataRow = Sql("SELECT * FROM t_ventasREG WHERE Caja = @caja AND ID = '1'", "@caja", Terminal).Rows.Cast(Of DataRow).Single()
        Assert.Equal(2D, linea("cantidad"))
        Assert.Equal(98D, Sql("SELECT suc1 FROM t_productos WHERE codigo = '1001'").Rows(0)(0))
        Assert.Equal(0, Sql("SELECT * FROM t_ventasTEMP").Rows.Count)
        ' The ticket number goes on, and nothing went into the Access file.
        Assert.Equal("2", Forms.PuntoVenta.Label11.Text)
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasDetalle").Rows.Count)
        Espera(Function() Forms.PuntoVenta.Enabled)
    End Sub

    ''' <summary>Terminales Portatiles, which the menu opens in SQL Server mode only (ConfiguracionTests): a terminal added, a client given to it and taken off.</summary>
    <Fact>
    Public Sub Terminales_UnaAgregada_RecibeYPierdeSusClientes()
        Sql("INSERT INTO t_clientes (ID, Nombre, Contacto, IDTERMINAL) VALUES ('7', 'Abarrotes La Paz', 'Juan', '')")
        Forms.MainMenu.TerminalesPortatilesToolStripMenuItem.PerformClick()
        Dim terminales As TerminalCONFI = Forms.TerminalCONFI
        terminales.ComboBox2.SelectedItem = "MATRIZ"
        terminales.TextBox4.Text = "Ruta Norte"
        terminales.Button2.PerformClick()
        Assert.Equal("Registro Guardado Correctamente, puede pasar a configurarla en Terminales", Dialogs.Texts.Last())

        ' The screen opens anew with the terminal in its list.
        terminales = Forms.TerminalCONFI
        terminales.ComboBox1.SelectedItem = "Ruta Norte"
        Assert.Equal({"Portatil1", "MATRIZ"}, {terminales.TextBox1.Text, terminales.TextBox2.Text})
        terminales.Button3.PerformClick()
        Forms.TERCLIENTES.ListView3.Items(0).Checked = True
        Forms.TERCLIENTES.Button1.PerformClick()
        Assert.Equal("Abarrotes La Paz", terminales.ListView1.Items(0).SubItems(1).Text)
        Assert.Equal("Portatil1", Sql("SELECT IDTERMINAL FROM t_clientes WHERE ID = '7'").Rows(0)(0))

        terminales.TextBox3.Text = "7"
        terminales.Button4.PerformClick()
        Assert.Empty(terminales.ListView1.Items)
        Assert.Equal("", Sql("SELECT IDTERMINAL FROM t_clientes WHERE ID = '7'").Rows(0)(0))
        Forms.TERCLIENTES = Nothing
        Forms.TerminalCONFI = Nothing
    End Sub

    ''' <summary>A purchase order made and received as in ComprasTests, through the server branch of its save and receipt.</summary>
    <Fact>
    Public Sub OrdenDeCompra_SeGuardaYSeRecibeEnElServidor()
        Sql("INSERT INTO t_proveedores (ID, Nombre, Activo) VALUES ('1', 'PAPELERIA DEL CENTRO', '1')")
        Forms.MainMenu.Show()
        NuevaOrden(Date.Today, {"1001", "5", "10"})
        Selecciona(Forms.ordencompra.ListView1, 0)
        Forms.MainMenu.Button2.PerformClick()
        Forms.ordencompraalta.Button5.PerformClick()
        Assert.Equal({"1", "1", "1", "58"}, Campos(Sql("SELECT * FROM t_OCDetalle").Rows.Cast(Of DataRow).Single(), "ID", "GYO", "Mercrecibida", "Neto"))
        Assert.Equal(105D, Sql("SELECT suc1 FROM t_productos WHERE codigo = '1001'").Rows(0)(0))
        Assert.Empty(Sql("SELECT * FROM t_OCREGTemp").Rows)
        salirclick()
    End Sub

    ''' <summary>An article with its picture, as in ArticulosTests, through the server branch of its save.</summary>
    <Fact>
    Public Sub Articulo_NuevoConImagen_SeGuardaEnElServidor()
        Sql("INSERT INTO t_categorias (ID, nombre, IDMaster, TipoCat) VALUES (11, 'BEBIDAS', 'PRINCIPAL', 1), (12, 'REFRESCOS', '11', 2)")
        Sql("INSERT INTO t_medidas (Medida) VALUES ('PIEZA')")
        Sql("INSERT INTO t_impuestos (Impuesto) VALUES (16)")
        Sql("INSERT INTO t_proveedores (ID, Nombre, Activo) VALUES ('1', 'BEBIDAS DEL NORTE', '1')")
        Dim foto As String = IO.Path.Combine(IO.Path.GetTempPath(), Catalogo & ".png")
        Using dibujo As New Drawing.Bitmap(24, 16)
            dibujo.Save(foto, Drawing.Imaging.ImageFormat.Png)
        End Using
        Forms.MainMenu.Show()
        Clic(Forms.MainMenu.menu5.Items("d8"))
        Clic(Forms.MainMenu.Button1)
        Dim alta As articulosalta = Forms.articulosalta
        alta.ComboBox1.SelectedIndex = 1
        alta.TextBox1.Text = "7501"
        alta.TextBox2.Text = "REFRESCO COLA 600ML"
        alta.ComboBox6.Text = "BEBIDAS"
        alta.ComboBox2.Text = "REFRESCOS"
        alta.ComboBox3.Text = "PIEZA"
        alta.ComboBox4.Text = "16"
        alta.ComboBox5.Text = "BEBIDAS DEL NORTE"
        alta.TextBox3.Text = "10"
        alta.TextBox4.Text = "15"
        alta.TextBox5.Text = "0.9"
        alta.TextBox6.Text = "5"
        alta.TextBox7.Text = "24"
        ' The web prices that only the server branch asks for.
        alta.TextBox9.Text = "0"
        alta.TextBox11.Text = "0"
        Using ArchivoElegido(foto)
            Clic(alta.Button8)
        End Using
        Clic(alta.Button2)
        IO.File.Delete(foto)
        Dim guardado As DataRow = Sql("SELECT * FROM t_productos WHERE codigo = '7501'").Rows.Cast(Of DataRow).Single()
        Using imagen As Drawing.Image = Drawing.Image.FromStream(New IO.MemoryStream(CType(guardado("IMAGEN"), Byte())))
            Assert.Equal(24, imagen.Width)
        End Using
        salirclick()
    End Sub

    ''' <summary>A van loaded at another station (CAJA2) and received here, as in InventarioTests: a scanned article of the load is counted.</summary>
    <Fact>
    Public Sub Recepcion_ArticuloDeOtraCaja_SeCuentaEnElServidor()
        Sql("INSERT INTO t_embarquesCamioneta_detalle (Caja, ID, Embarco, Fecha_Salida, Verificado, IDCamionetaE, NombreCamioneta) VALUES ('CAJA2', '1', 'admin', '2024/01/01', '0', '1', 'RUTA NORTE')")
        Sql("INSERT INTO t_embarquesCamioneta (Caja, ID, Codigo, Cantidad_Embarcada) VALUES ('CAJA2', '1', '1001', '3')")
        Forms.MainMenu.Show()
        Clic(Forms.MainMenu.TaskItem38)
        DobleClic(Forms.CamionetasRecepcion.ListView2, 0)
        Forms.CamionetasRecepcion.TextBox3.Text = "1001"
        Tecla(Forms.CamionetasRecepcion.TextBox3, Keys.Enter)
        Assert.Equal("1", Sql("SELECT Cantidad_Recibida FROM t_embarquesCamioneta").Rows(0)(0))
        Forms.CamionetasRecepcion = Nothing
        salirclick()
    End Sub

    ''' <summary>The sales detail report of the server template gets the chosen dates and this register, as the Access branch gives them.</summary>
    <Fact>
    Public Sub VentasDetalle_ReporteDelServidor_RecibeFechasYCaja()
        Forms.MainMenu.Show()
        Clic(Forms.MainMenu.TaskItem26)
        Forms.REPVentas.DateTimePicker1.Value = New Date(2024, 5, 1)
        Forms.REPVentas.DateTimePicker2.Value = New Date(2024, 5, 31)
        makeREPVentasDetalle()
        Dim texto As String = Reporte()
        Assert.Contains("SQL/NOEDIT/REPVentasDetalle.mrt", texto.Replace("\", "/"))
        Assert.Contains("@Fini = 2024/05/01", texto)
        Assert.Contains("@Fin = 2024/05/31", texto)
        Assert.Contains("@caja = " & SERIAL, texto)
        salirclick()
    End Sub

    ''' <summary>Load 1 of CAJA2 received here while CAJA3's load 1 was received before: only this load's count goes back to stock.</summary>
    <Fact>
    Public Sub Recepcion_CargaConElMismoIDEnOtraCaja_NoSeSumaAlStock()
        Sql("INSERT INTO t_productos (codigo, Descripcion, Tipo, categoria, pre_venta, impuesto, activo, suc1) VALUES ('1002', 'AGUA', '2', '1', 10, 16, '1', 50)")
        Sql("INSERT INTO t_embarquesCamioneta_detalle (Caja, ID, Embarco, Fecha_Salida, Verificado, IDCamionetaE, NombreCamioneta) VALUES ('CAJA2', '1', 'admin', '2024/01/01', '0', '1', 'RUTA NORTE'), ('CAJA3', '1', 'admin', '2024/01/01', '1', '2', 'RUTA SUR')")
        Sql("INSERT INTO t_embarquesCamioneta (Caja, ID, Codigo, Cantidad_Embarcada, Cantidad_Recibida) VALUES ('CAJA2', '1', '1001', '3', NULL), ('CAJA3', '1', '1002', '2', '2')")
        Forms.MainMenu.Show()
        Clic(Forms.MainMenu.TaskItem38)
        DobleClic(Forms.CamionetasRecepcion.ListView2, 0)
        Forms.CamionetasRecepcion.TextBox3.Text = "1001"
        Tecla(Forms.CamionetasRecepcion.TextBox3, Keys.Enter)
        Forms.CamionetasRecepcion.Button2.PerformClick()
        Assert.Equal({101D, 50D}, {Sql("SELECT suc1 FROM t_productos WHERE codigo = '1001'").Rows(0)(0), Sql("SELECT suc1 FROM t_productos WHERE codigo = '1002'").Rows(0)(0)})
        Forms.CamionetasRecepcion = Nothing
        salirclick()
    End Sub

    Public Overrides Sub Dispose()
        BDEXP.Close()
        MyBase.Dispose()
    End Sub
End Class
