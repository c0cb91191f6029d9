''' <summary>
''' The catalogue jobs of the Compañia, Ventas, Proveedores and Venta en Ruta menus: clients,
''' suppliers, bank accounts, commission agents, trucks, branches, branch stock, wallet cards and
''' their top-ups. Each is opened from its menu entry and the toolbar, saved once with a required
''' field empty (the code's message, nothing saved), then saved and edited through its form.
''' </summary>
Public Class CatalogosTests
    Inherits TestBase

    ''' <summary>
    ''' The main window is taken once per instance; its menus and toolbar (Button1 new, Button2
    ''' edit) drive every test.
    ''' </summary>
    Private ReadOnly Menu As MainMenu = Forms.MainMenu
    ''' <summary>
    ''' The answers queued here feed the input boxes the forms ask, such as the new city name.
    ''' </summary>
    Private ReadOnly Inputs As New InputBoxes()

    Public Sub New()
        Menu.Show()
    End Sub

    Public Overrides Sub Dispose()
        ' salirclick runs first, then the queued input answers are released, and the base cleanup
        ' comes last.
        salirclick()
        Inputs.Dispose()
        MyBase.Dispose()
    End Sub

    Private Shared Function Filas(lista As ListView) As String()()
        ' Each row becomes the texts of all its subitems; SubItems(0) is the row's own text, so
        ' the first column is included.
        Return lista.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()).ToArray()
    End Function

    Private Shared Function Tabla(sql As String) As String()()
        ' Every value is turned to text, so numbers are compared as strings such as "149" or
        ' "15000".
        Return Query("SAA", sql).Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray.Select(Function(v) v.ToString).ToArray()).ToArray()
    End Function

    <Fact>
    Public Sub Cliente_ConCiudadNueva_SinRazonSocialSeRechaza_YSeEdita()
        ' Menu entry "d333" opens the clients. Button4 asks for a city by input box; the answer
        ' "saltillo" is stored upper-cased with region ID 1 and added to ComboBox1.
        Clic(Menu.menu2.Items("d333"))
        Clic(Menu.Button1)
        Dim alta As clientesalta = Forms.clientesalta
        Inputs.Answers.Enqueue("saltillo")
        Clic(alta.Button4)
        Assert.Equal({"1", "SALTILLO"}, Tabla("SELECT ID, Region FROM t_regiones").Single())
        Assert.Contains("SALTILLO", alta.ComboBox1.Items.Cast(Of String))
        alta.TextBox11.Text = "ABARROTES LA PAZ"
        alta.TextBox2.Text = "XAXX010101000"
        alta.TextBox3.Text = "JUAREZ"
        alta.TextBox12.Text = "12"
        alta.TextBox4.Text = "CENTRO"
        alta.TextBox5.Text = "25000"
        alta.ComboBox1.Text = "SALTILLO"
        alta.ComboBox2.Text = "COAHUILA"
        alta.ComboBox3.Text = "MEXICO"
        alta.TextBox7.Text = "8441234567"
        alta.ComboBox4.Text = "5"
        ' The business name (TextBox1) is empty, so only the message appears.
        Clic(alta.Button2)
        Assert.Equal({"Favor de escribir la Razon Social"}, Dialogs.Texts)
        ' Only rows other than ID '0' are counted, so the check holds whether or not such a row
        ' already exists.
        Assert.Empty(Tabla("SELECT * FROM t_clientes WHERE ID <> '0'"))

        alta.TextBox1.Text = "ABARROTES LA PAZ SA"
        Clic(alta.Button2)
        Dim lista As ListView = Forms.clientes.ListView1
        ' The first three columns are the new ID 1, the business name and the phone.
        Assert.Equal({"1", "ABARROTES LA PAZ SA", "8441234567"}, Filas(lista).Single().Take(3).ToArray())
        Selecciona(lista, 0)
        Clic(Menu.Button2)
        alta = Forms.clientesalta
        ' The edit form reloads the city, the discount level from ComboBox4 and the phone.
        Assert.Equal({"SALTILLO", "5", "8441234567"}, {alta.ComboBox1.Text, alta.ComboBox4.Text, alta.TextBox7.Text})
        alta.TextBox7.Text = "8447654321"
        Clic(alta.Button1)
        ' Only the phone changes; the city and NDescuento keep their saved values.
        Assert.Equal({"1", "ABARROTES LA PAZ SA", "8447654321", "SALTILLO", "5"}, Tabla("SELECT ID, Nombre, Telefono, Ciudad, NDescuento FROM t_clientes WHERE ID <> '0'").Single())
        Assert.Equal("8447654321", Forms.clientes.ListView1.Items(0).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub Proveedor_SinRfcSeRechaza_YSeEdita()
        ' Menu entry "m6" of menu3 opens the suppliers. The first save lacks the RFC (TextBox2).
        Clic(Menu.menu3.Items("m6"))
        Clic(Menu.Button1)
        Dim alta As proveedoresalta = Forms.proveedoresalta
        alta.TextBox1.Text = "DISTRIBUIDORA DEL NORTE"
        alta.TextBox3.Text = "CONSTITUCION 100"
        alta.TextBox10.Text = "CENTRO"
        alta.TextBox4.Text = "64000"
        alta.ComboBox1.Text = "MONTERREY"
        alta.ComboBox2.Text = "NUEVO LEON"
        alta.ComboBox3.Text = "MEXICO"
        alta.TextBox9.Text = "10000"
        Clic(alta.Button2)
        Assert.Equal({"Favor de escribir el RFC del proveedor"}, Dialogs.Texts)
        Assert.Empty(Tabla("SELECT * FROM t_proveedores"))

        alta.TextBox2.Text = "DNO030303EF3"
        Clic(alta.Button2)
        Dim lista As ListView = Forms.proveedores.ListView1
        Assert.Equal("DISTRIBUIDORA DEL NORTE", Filas(lista).Single()(1))
        Selecciona(lista, 0)
        Clic(Menu.Button2)
        alta = Forms.proveedoresalta
        ' The edit form reloads the RFC saved with the new supplier.
        Assert.Equal("DNO030303EF3", alta.TextBox2.Text)
        alta.TextBox9.Text = "15000"
        Clic(alta.Button1)
        ' TextBox9 is the supplier's credit, stored in Credito as 15000.
        Assert.Equal({"DISTRIBUIDORA DEL NORTE", "DNO030303EF3", "15000"}, Tabla("SELECT Nombre, Rfc, Credito FROM t_proveedores").Single())
    End Sub

    <Fact>
    Public Sub Chequera_SinMonedaSeRechaza_YSeEdita()
        ' Bank account: the currency combo is required, so the first save writes nothing.
        Clic(Menu.menu1.Items("TaskItem1"))
        Clic(Menu.Button1)
        Dim alta As bancosalta = Forms.bancosalta
        alta.TextBox1.Text = "BANORTE"
        alta.TextBox2.Text = "101"
        Clic(alta.Button2)
        Assert.Equal({"Selecciona el tipo de moneda"}, Dialogs.Texts)
        Assert.Empty(Tabla("SELECT * FROM t_bancos"))

        alta.ComboBox1.Text = "DOLLAR"
        Clic(alta.Button2)
        Dim lista As ListView = Forms.bancos.ListView1
        ' The list shows the ID, the bank, the currency as text and "SI" for active.
        Assert.Equal({"1", "BANORTE", "DOLLAR", "SI"}, Filas(lista).Single())
        Selecciona(lista, 0)
        Clic(Menu.Button2)
        alta = Forms.bancosalta
        Assert.Equal("101", alta.TextBox2.Text)
        alta.TextBox2.Text = "150"
        alta.CheckBox1.Checked = False
        Clic(alta.Button1)
        ' A cheque number typed as 150 is stored as IDCheque 149, one less. DOLLAR is stored as
        ' Moneda 1, and the unticked CheckBox1 as Activo 0.
        Assert.Equal({"1", "BANORTE", "149", "1", "0"}, Tabla("SELECT ID, Banco, IDCheque, Moneda, Activo FROM t_bancos").Single())
    End Sub

    <Fact>
    Public Sub Comisionista_ConComisionEnteraSeRechaza_YSeEdita()
        Clic(Menu.menu1.Items("TaskItem46"))
        Clic(Menu.Button1)
        Dim alta As comialta = Forms.comialta
        alta.TextBox1.Text = "7"
        alta.TextBox2.Text = "PEDRO LOPEZ"
        alta.TextBox3.Text = "5"
        ' A commission of 5 is refused; it must be a decimal fraction such as 0.05.
        Clic(alta.Button2)
        Assert.Equal({"Favor de escribir la comision en Decimal"}, Dialogs.Texts)
        Assert.Empty(Tabla("SELECT * FROM t_comisionistas"))

        alta.TextBox3.Text = "0.05"
        Clic(alta.Button2)
        Dim lista As ListView = Forms.comicionistas.ListView1
        Assert.Equal({"7", "PEDRO LOPEZ", "0.05"}, Filas(lista).Single())
        Selecciona(lista, 0)
        Clic(Menu.Button2)
        alta = Forms.comialta
        ' The agent's ID is locked on edit, so only the name and commission can change.
        Assert.False(alta.TextBox1.Enabled)
        alta.TextBox3.Text = "0.08"
        Clic(alta.Button1)
        Assert.Equal({"7", "PEDRO LOPEZ", "0.08"}, Tabla("SELECT IDCOM, Nombre, Comision FROM t_comisionistas").Single())
    End Sub

    <Fact>
    Public Sub Camioneta_SinPlacaSeRechaza_YSeEdita()
        ' Every machine row gets Terminal = 1. The truck form's terminal combo then offers exactly
        ' the value of the Terminal variable.
        Query("SAA", "UPDATE t_maquinas SET Terminal = 1")
        Clic(Menu.menu9.Items("TaskItem36"))
        Clic(Menu.Button1)
        Dim alta As CamionetasAlta = Forms.CamionetasAlta
        Assert.Equal({Terminal}, alta.ComboBox1.Items.Cast(Of String).ToArray())
        alta.TextBox2.Text = "RUTA NORTE"
        alta.TextBox3.Text = "JOSE RAMIREZ"
        ' The plate (TextBox4) is empty, so nothing reaches t_camionetasVR.
        Clic(alta.Button2)
        Assert.Equal({"Favor de Escribir la Placa de la Camioneta"}, Dialogs.Texts)
        Assert.Empty(Tabla("SELECT * FROM t_camionetasVR"))

        alta.TextBox4.Text = "ABC-123"
        Clic(alta.Button2)
        Dim lista As ListView = Forms.CamionetasLista.ListView1
        Assert.Equal({"1", "RUTA NORTE", "JOSE RAMIREZ", "ABC-123"}, Filas(lista).Single())
        Selecciona(lista, 0)
        Clic(Menu.Button2)
        alta = Forms.CamionetasAlta
        alta.TextBox4.Text = "ABC-124"
        Clic(alta.Button1)
        Assert.Equal({"1", "RUTA NORTE", "JOSE RAMIREZ", "ABC-124"}, Tabla("SELECT IDCamioneta, NombreCamioneta, ConductorCamioneta, PlacaCamioneta FROM t_camionetasVR").Single())
    End Sub

    <Fact>
    Public Sub Sucursal_SinEncargadoSeRechaza_YSeEdita()
        ' Branches are not added from this form, so the existing MATRIZ row is edited. The first
        ' save lacks the manager (TextBox3).
        Clic(Menu.menu1.Items("TaskItem15"))
        Dim lista As ListView = Forms.sucursales.ListView1
        Selecciona(lista, 0)
        Clic(Menu.Button2)
        Dim alta As sucursalesalta = Forms.sucursalesalta
        Assert.Equal("MATRIZ", alta.TextBox2.Text)
        alta.TextBox4.Text = "8183334444"
        alta.TextBox5.Text = "matriz@example.com"
        Clic(alta.Button1)
        Assert.Equal({"Favor de escribir el nombre del encargado"}, Dialogs.Texts)

        alta.TextBox3.Text = "MARIA TORRES"
        Clic(alta.Button1)
        ' Single shows that MATRIZ is the only branch row; all four edited fields are stored.
        Assert.Equal({"MATRIZ", "MARIA TORRES", "8183334444", "matriz@example.com"}, Tabla("SELECT Nombre, Encargado, Telefono, email FROM t_sucursales").Single())
        ' Column 2 of the branch list shows the manager.
        Assert.Equal("MARIA TORRES", Forms.sucursales.ListView1.Items(0).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub StockDeSucursal_SeSuma_YSeReemplaza()
        ' One article with 30 units in suc1, written straight into the table.
        Query("SAA", "INSERT INTO t_productos (codigo, descripcion, Tipo, Medida, pre_venta, pre_ventaDOLLAR, impuesto, activo, suc1) VALUES ('7601', 'ATUN EN AGUA', '2', 'PIEZA', 18, 1, 16, '1', 30)")
        Clic(Menu.menu1.Items("TaskItem25"))
        Dim stock As StockSucursales = Forms.StockSucursales
        ' The stock screen opens on MATRIZ, with "1" in Label3.
        Assert.Equal({"MATRIZ", "1"}, {stock.ComboBox1.Text, stock.Label3.Text})
        Selecciona(stock.ListView1, 0)
        Clic(Menu.Button2)
        Dim cambio As SUCArtiMOD = Forms.SUCArtiMOD
        Assert.Equal({"7601", "30"}, {cambio.TextBox1.Text, cambio.TextBox3.Text})
        cambio.TextBox4.Text = "10"
        ' Button1 adds to the stock: 30 + 10 = 40, both in suc1 and in column 7 of the list.
        Clic(cambio.Button1)
        Assert.Equal("40", Tabla("SELECT suc1 FROM t_productos").Single()(0))
        Assert.Equal("40", stock.ListView1.Items(0).SubItems(7).Text)
        ' The main menu is enabled again once the change form is done.
        Assert.True(Menu.Enabled)

        Selecciona(stock.ListView1, 0)
        Clic(Menu.Button2)
        Forms.SUCArtiMOD.TextBox4.Text = "12"
        ' Button2 replaces the stock: 40 becomes 12, not 52.
        Clic(Forms.SUCArtiMOD.Button2)
        Assert.Equal("12", Tabla("SELECT suc1 FROM t_productos").Single()(0))
    End Sub

    <Fact>
    Public Sub Monedero_SinTelefonoSeRechaza_SeImprime_YMuestraSusMovimientos()
        Clic(Menu.menu2.Items("d334"))
        Clic(Menu.Button1)
        Dim alta As monederoalta = Forms.monederoalta
        ' On a new card Button2 is hidden. The first save lacks the phone (TextBox3).
        Assert.False(alta.Button2.Visible)
        alta.TextBox1.Text = "1000001"
        alta.TextBox2.Text = "CARMEN FLORES"
        Clic(alta.Button3)
        Assert.Equal({"Favor de escribir el telefono del cliente"}, Dialogs.Texts)
        Assert.Empty(Tabla("SELECT * FROM t_monedero"))

        alta.TextBox3.Text = "8185556666"
        Clic(alta.Button3)
        ' The card is stored as registered by "admin" and as active.
        Assert.Equal({"1000001", "CARMEN FLORES", "8185556666", "admin", "1"}, Tabla("SELECT Codigo, Nombre, Telefono, RegistradaPor, Activa FROM t_monedero").Single())
        ' The printed card report names its template Monedero.mrt and holds the customer's name.
        Dim credencial As String = Reporte()
        Assert.Contains("Monedero.mrt", credencial)
        Assert.Contains("CARMEN FLORES", credencial)

        ' Sale 5 gives 12.5 points to the card and sale 6 spends 8 from it. Sale 7 gives 30 but is
        ' cancelled.
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, Cajero, Fechaventa, PuntosRegalo, IDPuntosregalo, Monedero, IDMonedero, Cancelada) VALUES ('CAJA1', '5', 'admin', '2026/01/10', 12.5, '1000001', 0, '', '0'), ('CAJA1', '6', 'admin', '2026/01/11', 0, '', 8, '1000001', '0'), ('CAJA1', '7', 'admin', '2026/01/12', 30, '1000001', 0, '', '1')")
        Dim monedero As monedero = Forms.monedero
        Selecciona(monedero.ListView1, 0)
        Clic(monedero.Button1)
        Dim detalle As monederoDetalle = Forms.monederoDetalle
        ' ListView1 lists only sale 5 (the cancelled sale 7 is left out), and ListView2 lists sale
        ' 6.
        Assert.Equal({"5"}, detalle.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
        Assert.Equal({"6"}, detalle.ListView2.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
        ' Points given 12.5, points spent 8, balance 12.5 − 8 = 4.5.
        Assert.Equal({FormatCurrency(12.5), FormatCurrency(8), FormatCurrency(4.5)}, {detalle.TextBox6.Text, detalle.TextBox7.Text, detalle.TextBox8.Text})
        Clic(detalle.Button1)
    End Sub

    <Fact>
    Public Sub Recargas_SeListanLasDelPeriodo()
        Dim hoy As String = Today.ToString("yyyy/MM/dd")
        ' Two top-ups dated today and one from 2020, with the dates stored as yyyy/MM/dd text.
        Query("SAA", "INSERT INTO t_monederoFIJO (Caja, Codigo, Nombre, Cajero, Fecha, Monto, CORTEX) VALUES ('CAJA1', '1000001', 'CARMEN FLORES', 'admin', @p0, 150, '1'), ('CAJA1', '1000002', 'ROBERTO SANCHEZ', 'admin', @p0, 80.5, '1'), ('CAJA1', '1000002', 'ROBERTO SANCHEZ', 'admin', '2020/01/05', 20, '1')", hoy)
        Clic(Menu.menu2.Items("TaskItem33"))
        Dim recargas As recargas = Forms.recargas
        ' The screen opens on a period that holds today's two top-ups and not the 2020 one.
        Assert.Equal({"1000002", "1000001"}, recargas.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
        recargas.DateTimePicker1.Value = New Date(2020, 1, 1)
        ' Moving the start back to 2020-01-01 and filtering again brings in all three.
        Clic(recargas.Button1)
        Assert.Equal(3, recargas.ListView1.Items.Count)
    End Sub

    <Fact>
    Public Sub StockDeSucursal_ListaSoloArticulosConInventario()
        ' A Tipo '2' article with 30 units and a Tipo '3' service with none; only the first is
        ' listed.
        Query("SAA", "INSERT INTO t_productos (codigo, descripcion, Tipo, Medida, pre_venta, pre_ventaDOLLAR, impuesto, activo, suc1) VALUES ('7601', 'ATUN EN AGUA', '2', 'PIEZA', 18, 1, 16, '1', 30), ('9001', 'FLETE', '3', 'SERV', 100, 1, 16, '1', 0)")
        Clic(Menu.menu1.Items("TaskItem25"))
        Assert.Equal({"7601"}, Forms.StockSucursales.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
    End Sub
End Class
