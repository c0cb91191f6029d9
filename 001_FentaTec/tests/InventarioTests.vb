Imports System.Reflection

''' <summary>
''' Stock jobs of the Articulos and Venta en Ruta menus: the physical count and its application to
''' stock, price labels, and a route truck loaded, received back and looked up. Three articles with
''' stock in branch 1 and two trucks are written straight into SAA.mdb.
''' </summary>
Public Class InventarioTests
    Inherits TestBase

    ''' <summary>
    ''' xUnit builds a new instance for each test, so these rows are written again before every
    ''' test. Each test then finds three articles with stock 50, 30 and 40 in suc1 and two open
    ''' trucks. MainMenu is shown because every test reaches its screen through a click on one of
    ''' the menu's task items, and Dispose hides it again.
    ''' </summary>
    Public Sub New()
        ' Stock starts at 750100 = 50, 750200 = 30 and 750300 = 40. Every later stock assert is
        ' one of these numbers moved by a count, a load or a reception.
        Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, Medida, pre_venta, impuesto, activo, suc1) VALUES ('750100', 'REFRESCO COLA', '2', 'PZA', 15, 16, '1', 50), ('750200', 'GALLETAS', '2', 'PZA', 18, 0, '1', 30), ('750300', 'AGUA 1L', '2', 'PZA', 10, 16, '1', 40)")
        ' Both trucks have OpenInv '1'. The load test picks the second row of the truck list,
        ' which must be RUTA SUR (ID 2).
        Query("SAA", "INSERT INTO t_camionetasVR (IDCamioneta, NombreCamioneta, ConductorCamioneta, PlacaCamioneta, OpenInv) VALUES ('1', 'RUTA NORTE', 'PEDRO', 'ABC-123', '1'), ('2', 'RUTA SUR', 'LUIS', 'XYZ-987', '1')")
        Forms.MainMenu.Show()
    End Sub

    ''' <summary>
    ''' Stands in for a barcode scanner: the code is typed, then Enter is pressed. Scanning the same
    ''' code twice is how the tests count two pieces of it.
    ''' </summary>
    Private Shared Sub Escanea(caja As TextBox, ParamArray codigos() As String)
        For Each codigo In codigos
            caja.Text = codigo
            Tecla(caja, Keys.Enter)
        Next
    End Sub

    <Fact>
    Public Sub InventarioFisico_PorEscaneo_SeCierraYActualizaElStock()
        ' Clic opens the task item's screen. MainMenu.Button1 then starts a new count after the
        ' question asserted just below.
        Clic(Forms.MainMenu.TaskItem3)
        Forms.MainMenu.Button1.PerformClick()
        Assert.Equal({"Deseas iniciar un nuevo inventario?"}, Dialogs.Texts)
        ' Closing invlist through its Button1 leaves the counting form open, and the test keeps it
        ' as conteo.
        Forms.invlist.Button1.PerformClick()
        Dim conteo As inventario = Forms.inventario
        Assert.True(conteo.Visible)
        ' Two scans of 750100, one of 750200, and 999, which has no article. Only the unknown code
        ' writes its error into TextBox8 instead of adding a line.
        Escanea(conteo.TextBox5, "750100", "750100", "750200", "999")
        Assert.Equal("El codigo no existe en la Base de Datos", conteo.TextBox8.Text)
        ' 750300 is not scanned: it goes through Button1, and Button6 then sets the typed quantity
        ' of 5.
        conteo.TextBox5.Text = "750300"
        conteo.Button1.PerformClick()
        conteo.TextBox6.Text = "5"
        conteo.Button6.PerformClick()
        ' Ordered by their second column, the counted quantities are 2, 1 and 5. The code 999
        ' added no line.
        Assert.Equal({"2", "1", "5"}, conteo.ListView1.Items.Cast(Of ListViewItem).OrderBy(Function(i) i.SubItems(1).Text).Select(Function(i) i.Text))
        ' Button7 closes the count. The header with ID 1 becomes Verificado '1', and
        ' t_invFisicoREG gets one row for each of the three counted articles.
        conteo.Button7.PerformClick()
        Assert.Equal("1", Query("SAA", "SELECT Verificado FROM t_invFisicoDetalle WHERE ID = '1'").Rows(0)(0).ToString)
        Assert.Equal(3, Query("SAA", "SELECT * FROM t_invFisicoREG").Rows.Count)

        ' The closed count is applied from a separate screen (veriinv), picked from its ComboBox1.
        Clic(Forms.MainMenu.TaskItem16)
        Dim aplica As veriinv = Forms.veriinv
        aplica.ComboBox1.SelectedIndex = 0
        Assert.Equal(3, aplica.ListView1.Items.Count)
        ' The counted quantities replace the stock, not add to it: 50 becomes 2, 30 becomes 1, 40
        ' becomes 5.
        aplica.Button2.PerformClick()
        Assert.Equal({2D, 1D, 5D}, {Existencia("750100"), Existencia("750200"), Existencia("750300")})
        Assert.True(aplica.CheckBox1.Checked)
        ' Button1 prints the application report, fed with one row per counted article (3 rows).
        aplica.Button1.PerformClick()
        Dim texto As String = Reporte()
        Assert.Contains("ActualizaINV.mrt", texto)
        Assert.Contains("Tabla REPVIEWqinv (3 filas)", texto)
        salirclick()
    End Sub

    <Fact>
    Public Sub Etiquetas_DeLosArticulosMarcados_ConSusCopias()
        ' With no filter the label list shows all three seeded articles.
        Clic(Forms.MainMenu.TaskItem2)
        Dim etiquetas As Etiquetas = Forms.Etiquetas
        Assert.Equal(3, etiquetas.ListView1.Items.Count)
        ' Printing with nothing checked only shows the message, and no report is filled.
        etiquetas.Button1.PerformClick()
        Assert.Equal({"No se selecionaron registros a imprimir"}, Dialogs.Texts)
        ' The description filter "AGUA" leaves a single item, so Single() fails if the filter lets
        ' more through.
        etiquetas.TextBox3.Text = "AGUA"
        Dim agua As ListViewItem = etiquetas.ListView1.Items.Cast(Of ListViewItem).Single()
        ' The item's text is its number of copies. Here 3 copies reach the printer settings of
        ' StiReport2.
        agua.Text = "3"
        agua.Checked = True
        ' RadioButton3 chooses the 3x2 template, which is read back from the report's private
        ' _template field in the last assert.
        etiquetas.RadioButton3.Checked = True
        etiquetas.Button1.PerformClick()
        Dim reporte As Stimulsoft.Report.StiReport = Forms.MainMenu.StiReport2
        Assert.Equal("750300", reporte("Codigo"))
        Assert.Equal("AGUA 1L", reporte("Descripcion"))
        Assert.Equal(3, reporte.PrinterSettings.Copies)
        Assert.EndsWith("Etiqueta3x2.mrt", CStr(GetType(Stimulsoft.Report.StiReport).GetField("_template", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(reporte)))
        salirclick()
    End Sub

    <Fact>
    Public Sub Embarque_LaCamionetaSaleConLosArticulos()
        ' TaskItem37 followed by MainMenu.Button1 opens a new load on CamionetasEmbarques. With no
        ' earlier load its ID reads "1".
        Clic(Forms.MainMenu.TaskItem37)
        Forms.MainMenu.Button1.PerformClick()
        Dim embarque As CamionetasEmbarques = Forms.CamionetasEmbarques
        Assert.Equal("1", embarque.TextBox4.Text)
        ' Closing the load before a truck is chosen only shows the message.
        embarque.Button7.PerformClick()
        Assert.Equal({"Favor de Seleccionar la Camioneta"}, Dialogs.Texts)
        embarque.Button1.PerformClick()
        Assert.Equal(2, embarque.ListView2.Items.Count)
        ' The double click on the second row picks RUTA SUR, so the stored load carries
        ' IDCamionetaE 2.
        DobleClic(embarque.ListView2, 1)
        Assert.Equal("RUTA SUR", embarque.TextBox7.Text)
        ' Three scans of 750100 and one of 750200 become two lines with quantities 3 and 1.
        Escanea(embarque.TextBox1, "750100", "750100", "750100", "750200")
        ' Closing the load takes the stock out at once (50 − 3 = 47, 30 − 1 = 29). It also writes
        ' one header row with Verificado '0', which means not received yet.
        embarque.Button7.PerformClick()
        Assert.Equal({47D, 29D}, {Existencia("750100"), Existencia("750200")})
        Dim salida As DataRow = Query("SAA", "SELECT * FROM t_embarquesCamioneta_detalle").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"1", "2", "0"}, Campos(salida, "ID", "IDCamionetaE", "Verificado"))
        Assert.Equal({"750100:3", "750200:1"}, Query("SAA", "SELECT Codigo, Cantidad_Embarcada FROM t_embarquesCamioneta ORDER BY Codigo").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & ":" & r(1).ToString))
        Assert.Contains("EmbarquesCamioneta.mrt", Reporte())
        salirclick()
    End Sub

    ''' <summary>The load as embarqueclose leaves it: truck 1 out with 3 and 1 pieces, stock already taken.</summary>
    Private Shared Sub CamionetaEnRuta()
        ' The header is written under this terminal's Caja with ID 1 and Verificado '0'. The date
        ' uses the yyyy/MM/dd text form.
        Query("SAA", "INSERT INTO t_embarquesCamioneta_detalle (Caja, ID, Embarco, Fecha_Salida, Verificado, IDCamionetaE, NombreCamioneta) VALUES (@p0, '1', 'admin', @p1, '0', '1', 'RUTA NORTE')", Terminal, Date.Today.ToString("yyyy/MM/dd"))
        Query("SAA", "INSERT INTO t_embarquesCamioneta (Caja, ID, Codigo, Cantidad_Embarcada) VALUES (@p0, '1', '750100', '3'), (@p0, '1', '750200', '1')", Terminal)
        ' Stock is set to what the load left behind: 50 − 3 and 30 − 1.
        Query("SAA", "UPDATE t_productos SET suc1 = 47 WHERE codigo = '750100'")
        Query("SAA", "UPDATE t_productos SET suc1 = 29 WHERE codigo = '750200'")
    End Sub

    <Fact>
    Public Sub Recepcion_LoRecibidoRegresaAlStock()
        CamionetaEnRuta()
        ' Counts left from an earlier try of this reception are cleared when the load is chosen.
        Query("SAA", "UPDATE t_embarquesCamioneta SET Cantidad_Recibida = '9'")
        ' TaskItem38 opens the reception screen. The double click on row 0 chooses the load seeded
        ' above, and choosing it clears the stale 9s.
        Clic(Forms.MainMenu.TaskItem38)
        Dim recepcion As CamionetasRecepcion = Forms.CamionetasRecepcion
        DobleClic(recepcion.ListView2, 0)
        Assert.Equal("RUTA NORTE", recepcion.TextBox7.Text)
        ' Two scans of 750100, one of 750200, and the unknown 999. Only 999 brings up a message
        ' box.
        Escanea(recepcion.TextBox3, "750100", "750100", "750200", "999")
        Assert.Equal({"El Producto no Existe no Existe dentro del Inventario"}, Dialogs.Texts)
        ' Closing the reception returns what was scanned, not what was shipped, and leaves the old
        ' 9 out. Stock goes 47 + 2 = 49 and 29 + 1 = 30.
        recepcion.Button2.PerformClick()
        Assert.Equal({49D, 30D}, {Existencia("750100"), Existencia("750200")})
        Dim llegada As DataRow = Query("SAA", "SELECT * FROM t_embarquesCamioneta_detalle").Rows(0)
        ' The header now holds Verificado '1' and the receiving user.
        Assert.Equal({"1", "admin"}, Campos(llegada, "Verificado", "Recibio"))
        Assert.Contains("RecepcionCamioneta.mrt", Reporte())
        ' Once closed, the chooser covers "Cerrar Recepcion", so the load cannot go back to stock twice.
        Assert.Same(recepcion.GroupBox1, recepcion.GetChildAtPoint(New Drawing.Point(recepcion.Button2.Left + 10, recepcion.Button2.Bottom - 5)))
        salirclick()
    End Sub

    <Fact>
    Public Sub Recepcion_CargaConElMismoIDEnOtraCaja_NoSeToca()
        CamionetaEnRuta()
        ' This second load has the same ID 1 but belongs to CAJA2 and was already received by luis
        ' with 4 pieces. Only the Caja column tells the two loads apart.
        Query("SAA", "INSERT INTO t_embarquesCamioneta_detalle (Caja, ID, Embarco, Fecha_Salida, Verificado, IDCamionetaE, NombreCamioneta, Fecha_Entrada, Recibio) VALUES ('CAJA2', '1', 'admin', '2024/01/01', '1', '1', 'RUTA NORTE', '2024/01/02', 'luis')")
        Query("SAA", "INSERT INTO t_embarquesCamioneta (Caja, ID, Codigo, Cantidad_Embarcada, Cantidad_Recibida) VALUES ('CAJA2', '1', '750100', '4', '4')")
        Clic(Forms.MainMenu.TaskItem38)
        Dim recepcion As CamionetasRecepcion = Forms.CamionetasRecepcion
        DobleClic(recepcion.ListView2, 0)
        Escanea(recepcion.TextBox3, "750100")
        ' Two lines means only this terminal's load was read. CAJA2's 750100 line would make a
        ' third.
        Assert.Equal(2, recepcion.ListView1.Items.Count)
        recepcion.Button2.PerformClick()
        ' After closing, CAJA2's received count and receiver are still 4 and luis.
        Assert.Equal({"4", "luis"}, {Query("SAA", "SELECT Cantidad_Recibida FROM t_embarquesCamioneta WHERE Caja = 'CAJA2'").Rows(0)(0).ToString, Query("SAA", "SELECT Recibio FROM t_embarquesCamioneta_detalle WHERE Caja = 'CAJA2'").Rows(0)(0).ToString})
        salirclick()
    End Sub

    <Fact>
    Public Sub Recepcion_CargaElegidaDeLaListaFiltrada()
        CamionetaEnRuta()
        Clic(Forms.MainMenu.TaskItem38)
        Dim recepcion As CamionetasRecepcion = Forms.CamionetasRecepcion
        ' The filter text narrows ListView2. The double click at index 0 must then pick from the
        ' filtered rows, giving RUTA NORTE with load ID 1.
        recepcion.TextBox6.Text = "RUTA"
        DobleClic(recepcion.ListView2, 0)
        Assert.Equal({"RUTA NORTE", "1"}, {recepcion.TextBox7.Text, recepcion.TextBox1.Text})
        salirclick()
    End Sub

    <Fact>
    Public Sub Registros_MuestraLoEmbarcadoYLoRecibido()
        CamionetaEnRuta()
        ' The load is marked received by admin, with 2 of the 3 pieces of 750100 back. 750200 gets
        ' no received count.
        Query("SAA", "UPDATE t_embarquesCamioneta_detalle SET Verificado = '1', Recibio = 'admin'")
        Query("SAA", "UPDATE t_embarquesCamioneta SET Cantidad_Recibida = '2' WHERE Codigo = '750100'")
        Clic(Forms.MainMenu.TaskItem39)
        Dim registros As CamionetasRegistros = Forms.CamionetasRegistros
        ' Exactly one load row is listed, and its second column is the truck's name.
        Dim fila As ListViewItem = registros.ListView2.Items.Cast(Of ListViewItem).Single()
        Assert.Equal("RUTA NORTE", fila.SubItems(1).Text)
        DobleClic(registros.ListView2, 0)
        Assert.False(registros.GroupBox1.Visible)
        ' Columns 3 and 4 hold shipped and received. 750200 shows an empty received column because
        ' its Cantidad_Recibida was never set.
        Assert.Equal({"750100:3:2", "750200:1:"}, registros.ListView1.Items.Cast(Of ListViewItem).OrderBy(Function(i) i.Text).Select(Function(i) i.Text & ":" & i.SubItems(3).Text & ":" & i.SubItems(4).Text))
        salirclick()
    End Sub

    Public Overrides Sub Dispose()
        ' Report previews opened by the tests are closed by their window name.
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(w) w.Name = "StiReportWindow").ToList()
            f.Close()
        Next
        ' The forms these tests opened are released, so each test starts from its own instances.
        Forms.inventario = Nothing
        Forms.invlist = Nothing
        Forms.veriinv = Nothing
        Forms.Etiquetas = Nothing
        Forms.CamionetasEmbarques = Nothing
        Forms.CamionetasRecepcion = Nothing
        Forms.CamionetasRegistros = Nothing
        ' MainMenu is only hidden, matching the Show in the constructor.
        Forms.MainMenu.Hide()
        MyBase.Dispose()
    End Sub
End Class
