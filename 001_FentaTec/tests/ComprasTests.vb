Imports System.Reflection

''' <summary>
''' Ways of working the screens of these tests as a user does: a control's own event handlers are run
''' (a click on a menu item that need not be shown, a key, a double click on the focused row).
''' </summary>
Friend Module Pantallas
    Sub Clic(control As Control)
        Evento(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>A key pressed on a control: its KeyDown (or KeyUp) event, as the form handles it.</summary>
    Sub Tecla(control As Control, key As Keys, Optional metodo As String = "OnKeyDown")
        Evento(control, metodo, New KeyEventArgs(key))
    End Sub

    ''' <summary>A double click on row index of the list, which gets the focus first.</summary>
    Sub DobleClic(lista As ListView, index As Integer)
        lista.Items(index).Focused = True
        lista.Items(index).Selected = True
        Evento(lista, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
    End Sub

    Sub Selecciona(lista As ListView, index As Integer)
        lista.Items(index).Focused = True
        lista.Items(index).Selected = True
    End Sub

    Private Sub Evento(control As Control, metodo As String, args As EventArgs)
        GetType(Control).GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {args})
    End Sub

    ''' <summary>Punto de Venta from the menu: the shift opens with a float of 500, then the sale screen loads.</summary>
    Sub AbreCaja()
        Clic(TestBase.Forms.MainMenu.menu2.Items("d3"))
        TestBase.Forms.cortex.TextBox1.Text = "500"
        TestBase.Forms.cortex.Button1.PerformClick()
        Espera(Function() TestBase.Forms.PuntoVenta.Visible)
    End Sub

    ''' <summary>Runs the window messages until cond holds (timers, shown forms).</summary>
    Sub Espera(cond As Func(Of Boolean))
        Dim limite As Date = Now.AddSeconds(10)
        While Not cond() AndAlso Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(cond())
    End Sub

    Function Campos(row As DataRow, ParamArray columnas() As String) As String()
        Return columnas.Select(Function(c) row(c).ToString).ToArray()
    End Function

    ''' <summary>The text of the report window that Show opened last (stubs/Stimulsoft), which is closed.</summary>
    Function Reporte() As String
        Dim window As Form = Application.OpenForms("StiReportWindow")
        Assert.NotNull(window)
        Dim text As String = window.Text & vbLf & window.Controls(0).Text
        window.Close()
        Return text
    End Function

    ''' <summary>The data a ticket procedure gave the report (MainMenu.StiReport2) before printing.</summary>
    Function Ticket() As DataSet
        Dim datos = CType(GetType(Stimulsoft.Report.StiReport).GetField("_data", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(TestBase.Forms.MainMenu.StiReport2), List(Of DataSet))
        Return datos.Last()
    End Function

    ''' <summary>
    ''' A purchase order of the first supplier on fecha, made as a user does (MainMenu "OC. &amp; Gastos", New, "Orden de
    ''' Compra"), with lines of article code, quantity and cost; the list is shown again. Returns the total the screen showed.
    ''' </summary>
    Function NuevaOrden(fecha As Date, ParamArray lineas As String()()) As String
        Clic(TestBase.Forms.MainMenu.m31)
        TestBase.Forms.MainMenu.Button1.PerformClick()
        TestBase.Forms.ordencompra.Button4.PerformClick()
        Dim orden As ordencompraalta = TestBase.Forms.ordencompraalta
        orden.ComboBox1.SelectedIndex = 0
        orden.DateTimePicker1.Value = fecha
        For Each linea In lineas
            orden.TextBox7.Text = linea(0)
            orden.TextBox8.Text = linea(1)
            orden.TextBox9.Text = linea(2)
            orden.Button3.PerformClick()
        Next
        NuevaOrden = orden.TextBox4.Text
        orden.Button4.PerformClick()
    End Function

    ''' <summary>An expense of the first supplier on fecha with one concept of importe before VAT, made the same way ("Gasto").</summary>
    Sub NuevoGasto(fecha As Date, importe As String)
        Clic(TestBase.Forms.MainMenu.m31)
        TestBase.Forms.MainMenu.Button1.PerformClick()
        TestBase.Forms.ordencompra.Button2.PerformClick()
        Dim gasto As gastosalta = TestBase.Forms.gastosalta
        gasto.ComboBox1.SelectedIndex = 0
        gasto.DateTimePicker1.Value = fecha
        gasto.ComboBox3.Text = "Papel"
        gasto.TextBox16.Text = importe
        gasto.Button1.PerformClick()
        gasto.Button3.PerformClick()
    End Sub

    ''' <summary>The ticket's lines (TICKETPOSVENTA) by name.</summary>
    Function Renglones(ds As DataSet) As Dictionary(Of String, String)
        Return ds.Tables("TICKETPOSVENTA").Rows.Cast(Of DataRow).GroupBy(Function(r) r("NombreDATO").ToString).
            ToDictionary(Function(g) g.Key, Function(g) g.First()("DATOS").ToString)
    End Function
End Module

''' <summary>
''' Purchase orders, expenses, supplier payments and cheques (MainMenu, Proveedores). Two suppliers,
''' three articles (one without stock, Tipo 3) and a bank account are written straight into SAA.mdb.
''' </summary>
Public Class ComprasTests
    Inherits TestBase

    Public Sub New()
        Query("SAA", "INSERT INTO t_proveedores (ID, Nombre, Rfc, Direccion, Ciudad, Activo) VALUES ('1', 'PAPELERIA DEL CENTRO', 'PCE010101AB1', 'Av. Juarez 10', 'CDMX', '1'), ('2', 'LIMPIEZA TOTAL', 'LTO020202CD2', 'Calle 5', 'CDMX', '1')")
        Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, Medida, pre_venta, impuesto, activo, suc1) VALUES ('750100', 'REFRESCO COLA', '2', 'PZA', 15, 16, '1', 40), ('750200', 'GALLETAS', '2', 'PZA', 18, 0, '1', 30), ('750300', 'FLETE', '3', 'SERV', 100, 16, '1', 0)")
        Query("SAA", "INSERT INTO t_bancos (ID, Banco, IDCheque, Moneda, Activo) VALUES ('1', 'BANORTE 1234', '1000', '0', '1')")
        Forms.MainMenu.Show()
    End Sub

    <Fact>
    Public Sub Gasto_DosConceptos_SeGuardaYSeVeEnLaLista()
        Clic(Forms.MainMenu.m31)
        Forms.MainMenu.Button1.PerformClick()
        Assert.True(Forms.ordencompra.GroupBox2.Visible)
        Forms.ordencompra.Button2.PerformClick()
        Dim gasto As gastosalta = Forms.gastosalta
        Assert.Equal("1", gasto.TextBox19.Text)
        gasto.ComboBox1.SelectedIndex = 0
        Assert.Equal("PCE010101AB1", gasto.TextBox1.Text)
        For Each linea In {({"Papel", "500"}), ({"Toner", "1200.50"})}
            gasto.ComboBox3.Text = linea(0)
            gasto.TextBox16.Text = linea(1)
            gasto.Button1.PerformClick()
        Next
        Assert.Equal("1972.58", gasto.TextBox23.Text)
        gasto.Button3.PerformClick()

        Dim cabecera As DataRow = Query("SAA", "SELECT * FROM t_OCDetalle").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"1", "1", "0", "2"}, Campos(cabecera, "ID", "IDProv", "GYO", "CantArticulos"))
        Assert.Equal(1972.58D, CDec(cabecera("Neto")))
        Assert.Equal({"Papel:580", "Toner:1392.58"}, Query("SAA", "SELECT codigoart, neto FROM t_OCREG WHERE ID = '1' ORDER BY codigoart").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & ":" & r(1).ToString))
        Assert.Empty(Query("SAA", "SELECT * FROM t_OCREGTemp").Rows)
        Assert.Equal("1", Query("SAA", "SELECT Num FROM t_ids WHERE ID = '4'").Rows(0)(0).ToString)
        Dim fila As ListViewItem = Forms.ordencompra.ListView1.Items.Cast(Of ListViewItem).Single()
        Assert.Equal({"1", "GASTO", "PAPELERIA DEL CENTRO", "N/A"}, {fila.Text, fila.SubItems(1).Text, fila.SubItems(2).Text, fila.SubItems(8).Text})
        salirclick()
    End Sub

    <Fact>
    Public Sub Lista_PorMes_AbreElGastoYLaOrden()
        NuevaOrden(New Date(2024, 2, 10), {"750200", "5", "10"})
        NuevoGasto(New Date(2024, 3, 5), "100")
        NuevaOrden(New Date(2024, 3, 20), {"750100", "10", "20"})
        Dim lista As ordencompra = Forms.ordencompra
        lista.DateTimePicker1.Value = New Date(2024, 3, 1)
        lista.DateTimePicker2.Value = New Date(2024, 3, 31)
        lista.Button1.PerformClick()
        Assert.Equal({"3", "2"}, lista.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' Editing with no row chosen is refused.
        Forms.MainMenu.Button2.PerformClick()
        Assert.Equal({"Selecciona una Orden de Compra"}, Dialogs.Texts)

        Selecciona(lista.ListView1, 1)
        Assert.Equal("N/A", lista.TextBox2.Text)
        Forms.MainMenu.Button2.PerformClick()
        Assert.True(Forms.gastosalta.Visible)
        Assert.Equal("116", Forms.gastosalta.TextBox23.Text)
        Assert.False(Forms.gastosalta.GroupBox4.Enabled)
        ' The menu entry leaves the expense for the list, which is asked for March again.
        Clic(Forms.MainMenu.m31)
        lista = Forms.ordencompra
        lista.DateTimePicker1.Value = New Date(2024, 3, 1)
        lista.DateTimePicker2.Value = New Date(2024, 3, 31)
        lista.Button1.PerformClick()
        Selecciona(lista.ListView1, 0)
        Forms.MainMenu.Button2.PerformClick()
        Dim orden As ordencompraalta = Forms.ordencompraalta
        Assert.True(orden.Visible)
        Assert.Equal("PAPELERIA DEL CENTRO", orden.ComboBox1.Text)
        Dim renglon As ListViewItem = orden.ListView1.Items.Cast(Of ListViewItem).Single()
        Assert.Equal({"750100", "REFRESCO COLA", "10"}, {renglon.Text, renglon.SubItems(1).Text, renglon.SubItems(2).Text})
        salirclick()
    End Sub

    ''' <summary>
    ''' A new order of a stocked article and one without stock (Tipo 3) is saved as not received; received, only the
    ''' stocked line goes into the branch's column (suc1), once: the receipt is not offered again.
    ''' </summary>
    <Fact>
    Public Sub OrdenNueva_SeRecibeUnaVezEnElStockDeLaSucursal()
        Assert.Equal(FormatCurrency(394.4), NuevaOrden(Date.Today, {"750100", "12", "20"}, {"750300", "1", "100"}))
        Dim cabecera As DataRow = Query("SAA", "SELECT * FROM t_OCDetalle").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"1", "1", "1", "0", "2"}, Campos(cabecera, "ID", "IDProv", "GYO", "Mercrecibida", "CantArticulos"))
        Assert.Equal(394.4D, CDec(cabecera("Neto")))
        Assert.Equal({"750100:2", "750300:3"}, Query("SAA", "SELECT codigoart || ':' || Tipo FROM t_OCREG WHERE ID = '1' ORDER BY codigoart").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))

        Selecciona(Forms.ordencompra.ListView1, 0)
        Forms.MainMenu.Button2.PerformClick()
        Dim orden As ordencompraalta = Forms.ordencompraalta
        orden.Button5.PerformClick()
        Assert.Equal({52D, 0D}, {Existencia("750100"), Existencia("750300")})
        Assert.Equal("1", Query("SAA", "SELECT Mercrecibida FROM t_OCDetalle").Rows(0)(0).ToString)
        Assert.False(orden.Button5.Visible)
        salirclick()
    End Sub

    <Fact>
    Public Sub OrdenNueva_CodigoDesconocidoOSinCantidad_NoSeAgrega()
        NuevaOrden(Date.Today, {"999", "1", "5"}, {"750100", "", "5"})
        Assert.Equal({"No existe articulo.", "Escribe la cantidad"}, Dialogs.Texts)
        Assert.Empty(Query("SAA", "SELECT * FROM t_OCREG").Rows)
        salirclick()
    End Sub

    ''' <summary>A received order paid in cash, cancelled: its goods leave the stock again and a credit note is offered for the payment.</summary>
    <Fact>
    Public Sub CancelarCompra_RegresaElStock_YDaNotaDeCredito()
        NuevaOrden(Date.Today, {"750100", "10", "50"})
        Selecciona(Forms.ordencompra.ListView1, 0)
        Forms.MainMenu.Button2.PerformClick()
        Forms.ordencompraalta.Button5.PerformClick()
        Clic(Forms.MainMenu.m32)
        Forms.pagoprov.ComboBox1.SelectedIndex = 0
        Selecciona(Forms.pagoprov.ListView1, 0)
        Forms.pagoprov.TextBox1.Text = "580"
        Forms.pagoprov.Button1.PerformClick()
        Query("SAA", "INSERT INTO t_notacreditoprov (Caja, ID, IDProv, NomProv, CantUtilizada, CantTotal, Estado, MonedaPago) VALUES (@p0, 'NC-1', '1', 'PAPELERIA DEL CENTRO', 0, 100, '0', '0')", Terminal)
        Clic(Forms.MainMenu.m31)
        Selecciona(Forms.ordencompra.ListView1, 0)
        Forms.MainMenu.Button2.PerformClick()
        Dim orden As ordencompraalta = Forms.ordencompraalta
        orden.CheckBox3.Checked = True
        orden.CheckBox2.Checked = True
        orden.Button1.PerformClick()

        Assert.Equal("1", Query("SAA", "SELECT Cancelada FROM t_OCDetalle WHERE ID = '1'").Rows(0)(0).ToString)
        Assert.Equal(40D, Existencia("750100"))
        Dim nota As NCProveedor = Forms.NCProveedor
        Assert.True(nota.Visible)
        Assert.Equal("1", nota.TextBox4.Text)
        Assert.Equal(580D, CDec(nota.TextBox3.Text))
        ' A credit note number that exists already is refused.
        nota.TextBox1.Text = "NC-1"
        nota.Button1.PerformClick()
        Assert.Contains("El Numero de ID que se escribio ya existe en la base de datos, favor de verificarlo", Dialogs.Texts)
        nota.TextBox1.Text = "NC-2"
        nota.Button1.PerformClick()
        Dim nueva As DataRow = Query("SAA", "SELECT * FROM t_notacreditoprov WHERE ID = 'NC-2'").Rows(0)
        Assert.Equal({"1", "0", "0"}, Campos(nueva, "IDProv", "Estado", "MonedaPago"))
        ' Read as the text the amount was written as (OleDb hands over FormatCurrency's text).
        Assert.Equal(580D, CDec(Query("SAA", "SELECT CantTotal || '' FROM t_notacreditoprov WHERE ID = 'NC-2'").Rows(0)(0)))
        salirclick()
    End Sub

    <Fact>
    Public Sub PagoConCheque_PagaLaOrden_YImprimeLaPoliza()
        NuevoGasto(Date.Today, "1000")
        Clic(Forms.MainMenu.m32)
        Dim pago As pagoprov = Forms.pagoprov
        pago.ComboBox1.SelectedIndex = 0
        Selecciona(pago.ListView1, 0)
        Assert.Equal("1", pago.Label9.Text)
        Assert.Equal("GASTO", pago.Label39.Text)
        pago.ComboBox3.SelectedIndex = 0
        Assert.Equal("1001", pago.Label35.Text)
        pago.TextBox3.Text = "1160"
        Assert.Contains("UN MIL CIENTO SESENTA PESOS", pago.Label25.Text)
        pago.Button3.PerformClick()

        Dim orden As DataRow = Query("SAA", "SELECT * FROM t_OCDetalle WHERE ID = '1'").Rows(0)
        Assert.Equal({"CHEQUE", "1", "1"}, Campos(orden, "FormaPago", "Pagada", "Poliza"))
        Dim poliza As DataRow = Query("SAA", "SELECT * FROM t_polizas").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"1", "1", "1001", "BANORTE 1234", "PAPELERIA DEL CENTRO"}, Campos(poliza, "PolizaNum", "IDOC", "ChequeNum", "Chequebanco", "Afavor"))
        Assert.Equal("1001", Query("SAA", "SELECT IDCheque FROM t_bancos").Rows(0)(0).ToString)
        Assert.Equal("1", Query("SAA", "SELECT Num FROM t_ids WHERE ID = '7'").Rows(0)(0).ToString)
        Assert.Contains("PolizaG.mrt", Reporte())
        salirclick()
    End Sub

    <Fact>
    Public Sub PagoEnEfectivoYConTarjeta_SinConfirmarNoSePaga()
        NuevaOrden(Date.Today, {"750100", "10", "100"})
        NuevaOrden(Date.Today, {"750200", "10", "30"})
        Clic(Forms.MainMenu.m32)
        Dim pago As pagoprov = Forms.pagoprov
        pago.ComboBox1.SelectedIndex = 0
        Selecciona(pago.ListView1, pago.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "1").Index)
        pago.TextBox1.Text = "1160"
        Dialogs.Answers.Enqueue(DialogResult.Cancel)
        pago.Button1.PerformClick()
        Assert.Equal({"Estas seguro de realizar el pago en Efectivo?"}, Dialogs.Texts)
        Assert.Equal("0", Query("SAA", "SELECT Pagada FROM t_OCDetalle WHERE ID = '1'").Rows(0)(0))
        pago.Button1.PerformClick()
        Assert.Equal({"EFECTIVO", "1160", "1"}, Campos(Query("SAA", "SELECT * FROM t_OCDetalle WHERE ID = '1'").Rows(0), "FormaPago", "Efectivo", "Pagada"))

        ' The payment screen opens again with the orders still unpaid.
        pago = Forms.pagoprov
        pago.ComboBox1.SelectedIndex = 0
        Selecciona(pago.ListView1, 0)
        Assert.Equal("2", pago.Label9.Text)
        pago.TextBox2.Text = "300"
        pago.TextBox10.Text = "4111"
        pago.TextBox11.Text = "A77"
        pago.Button2.PerformClick()
        Assert.Equal({"T.CREDITO", "300", "4111", "A77", "1"}, Campos(Query("SAA", "SELECT * FROM t_OCDetalle WHERE ID = '2'").Rows(0), "FormaPago", "Tcredito", "NumTarjCredito", "NumAutoriza", "Pagada"))
        salirclick()
    End Sub

    ''' <summary>A credit note smaller than the order pays part of it: the note is used up and the order stays unpaid.</summary>
    <Fact>
    Public Sub PagoConNotaDeCredito_AbonaLaNotaALaOrden()
        NuevaOrden(Date.Today, {"750100", "10", "100"})
        Query("SAA", "INSERT INTO t_notacreditoprov (Caja, ID, IDProv, NomProv, CantUtilizada, CantTotal, Estado, MonedaPago) VALUES (@p0, 'NC-1', '1', 'PAPELERIA DEL CENTRO', 0, 100, '0', '0')", Terminal)
        Clic(Forms.MainMenu.m32)
        Dim pago As pagoprov = Forms.pagoprov
        pago.ComboBox1.SelectedIndex = 0
        Selecciona(pago.ListView1, 0)
        pago.ComboBox2.SelectedItem = "NC-1"
        pago.Button4.PerformClick()
        Assert.Equal({"2", "NC-1", "0"}, Campos(Query("SAA", "SELECT * FROM t_OCDetalle WHERE ID = '1'").Rows(0), "UsoNcredito", "NotaCredito", "Pagada"))
        Assert.Equal({"100", "1"}, Campos(Query("SAA", "SELECT * FROM t_notacreditoprov WHERE ID = 'NC-1'").Rows(0), "CantUtilizada", "Estado"))
        Assert.Equal({"NC-1", "1", "100"}, Campos(Query("SAA", "SELECT * FROM t_notacreditoprovDETALLE").Rows.Cast(Of DataRow).Single(), "ID", "IDOrdenCompra", "Monto"))
        salirclick()
    End Sub

    <Fact>
    Public Sub Cheques_Cobrado_Comentario_YExportar()
        Dim hoy As String = Date.Today.ToString("yyyy/MM/dd")
        Query("SAA", "INSERT INTO t_polizas (PolizaNum, IDOC, ChequeNum, Chequebanco, Afavor, TipoMoneda, Fechahecho, Fechavence, Monto, Concepto, Observaciones, cancelada, rebotado) VALUES ('1', '5', '1001', 'BANORTE 1234', 'PAPELERIA DEL CENTRO', '0', @p0, @p0, 1160, 'Pago de Orden: 5', '', '0', '0'), ('2', '6', '1002', 'BANORTE 1234', 'LIMPIEZA TOTAL', '0', @p0, @p0, 300, 'Pago de Orden: 6', '', '0', '0')", hoy)
        Clic(Forms.MainMenu.TaskItem12)
        Dim cheques As Fcheques = Forms.Fcheques
        Assert.Equal(2, cheques.ListView1.Items.Count)
        Assert.Equal(FormatCurrency(1460), cheques.Label9.Text)
        cheques.ListView1.Items(1).Checked = True
        cheques.Button2.PerformClick()
        Assert.Equal("1", Query("SAA", "SELECT cobrado FROM t_polizas WHERE PolizaNum = '1'").Rows(0)(0).ToString)
        Assert.Equal(FormatCurrency(1160), cheques.Label10.Text)

        Selecciona(cheques.ListView1, 0)
        cheques.Button4.PerformClick()
        Forms.PasswordCheques.TextBox2.Text = "entregado"
        Forms.PasswordCheques.Button1.PerformClick()
        Assert.EndsWith("ENTREGADO", Query("SAA", "SELECT Observaciones FROM t_polizas WHERE PolizaNum = '2'").Rows(0)(0).ToString)
        ' Changing a comment that exists asks for the password.
        cheques.Button4.PerformClick()
        Forms.PasswordCheques.TextBox2.Text = "otro"
        Forms.PasswordCheques.TextBox3.Text = "mala"
        Forms.PasswordCheques.Button1.PerformClick()
        Assert.Contains("WRONG! Password", Dialogs.Texts)
        Forms.PasswordCheques.Button2.PerformClick()

        Dim carpeta As String = IO.Path.Combine(Application.StartupPath, "Excel")
        Dim antes As String() = If(IO.Directory.Exists(carpeta), IO.Directory.GetFiles(carpeta), {})
        cheques.Button5.PerformClick()
        Using libro As IO.Stream = IO.File.OpenRead(IO.Directory.GetFiles(carpeta).Except(antes).Single())
            Dim hoja = New NPOI.HSSF.UserModel.HSSFWorkbook(libro).GetSheetAt(0)
            ' The list as shown: the cheque marked as cashed is no longer listed.
            Assert.Equal({"1002", "LIMPIEZA TOTAL", FormatCurrency(300)}, {1, 3, 5}.Select(Function(c) hoja.GetRow(1).GetCell(c).ToString).ToArray())
            Assert.Null(hoja.GetRow(2))
        End Using
        Forms.MainMenu.WindowState = FormWindowState.Normal
        salirclick()
    End Sub

    ''' <summary>A second credit note pays what the first one left of the order, not the whole order again.</summary>
    <Fact>
    Public Sub PagoConOtraNotaDeCredito_TomaSoloLoQueFaltaDeLaOrden()
        NuevaOrden(Date.Today, {"750100", "10", "100"})
        Query("SAA", "INSERT INTO t_notacreditoprov (Caja, ID, IDProv, NomProv, CantUtilizada, CantTotal, Estado, MonedaPago) VALUES " &
              "(@p0, 'NC-1', '1', 'PAPELERIA DEL CENTRO', 0, 100, '0', '0'), (@p0, 'NC-2', '1', 'PAPELERIA DEL CENTRO', 0, 2000, '0', '0')", Terminal)
        Clic(Forms.MainMenu.m32)
        For Each nota In {"NC-1", "NC-2"}
            Dim pago As pagoprov = Forms.pagoprov
            pago.ComboBox1.SelectedIndex = 0
            Selecciona(pago.ListView1, 0)
            pago.ComboBox2.SelectedItem = nota
            pago.Button4.PerformClick()
        Next
        Assert.Equal("1", Query("SAA", "SELECT Pagada FROM t_OCDetalle WHERE ID = '1'").Rows(0)(0))
        Assert.Equal({"1060", "0"}, Campos(Query("SAA", "SELECT * FROM t_notacreditoprov WHERE ID = 'NC-2'").Rows(0), "CantUtilizada", "Estado"))
        salirclick()
    End Sub

    Public Overrides Sub Dispose()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(w) w.Name = "StiReportWindow").ToList()
            f.Close()
        Next
        Forms.gastosalta = Nothing
        Forms.ordencompraalta = Nothing
        Forms.NCProveedor = Nothing
        Forms.ordencompra = Nothing
        Forms.pagoprov = Nothing
        Forms.PasswordCheques = Nothing
        Forms.Fcheques = Nothing
        Forms.MainMenu.Hide()
        MyBase.Dispose()
    End Sub
End Class
