Imports System.Reflection

''' <summary>
''' The sales documents as the user works them from the main menu's entries and the toolbar's New
''' and Edit: tickets from the point of sale, remissions, invoices and quotations with their
''' payment, invoicing, e-mail and cancellation, customer credit notes and payments, and the sales
''' list. The articles, a customer with credit and a ticket sold at the point of sale are written
''' straight into SAA.mdb. The start is the evaluation's (trial "0"), so each new document goes
''' through CHEKOVENTAS*.
''' </summary>
Public Class DocumentosTests
    Inherits TestBase

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this runs before every test and
    ''' Dispose runs after it. Each test starts from the same two articles, the same customer and
    ''' the same module fields.
    ''' </summary>
    Public Sub New()
        ' MARTILLO sells at 100 and DESARMADOR at 40, both taxed at 16, with 20 and 30 in stock in
        ' suc1. Every Existencia assertion below counts down from these: two MARTILLO sold leave
        ' 18, and a cancellation brings it back to 20.
        Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, categoria, pre_venta, pre_ventaDOLLAR, impuesto, activo, suc1) VALUES " &
              "('1001', 'MARTILLO', '2', '1', 100, 5, 16, '1', 20), ('1002', 'DESARMADOR', '2', '1', 40, 2, 16, '1', 30)")
        ' The customer starts with Balance 0 and a credit limit of 5000. So after a sale on
        ' credit, Balance equals that one sale's total (371.2 or 208.8), and the credit tests
        ' compare it directly.
        Query("SAA", "INSERT INTO t_clientes (ID, Nombre, Rfc, Calle, NoExterior, Colonia, CP, Ciudad, Estado, Pais, NDescuento, LimiteCredito, Balance, Terminos, activo, IDTERMINAL) " &
              "VALUES ('1', 'FERRETERIA EL CLAVO', 'FEC010101AB1', 'JUAREZ', '12', 'CENTRO', '64000', 'MONTERREY', 'NUEVO LEON', 'MEXICO', '0', 5000, 0, '30 DIAS', '1', '')")
        ' What a new start of the program holds (the module fields outlive a test).
        remid = 0
        factid = 0
        COTID = "0"
        Forms.MainMenu.TextBox1.Text = ""
        ' The menu entries and toolbar buttons the helpers click belong to this form, so it is
        ' shown before any test clicks them; Dispose hides it again.
        Forms.MainMenu.Show()
    End Sub

    ''' <summary>An article code typed and Enter, then the quantity and Agregar.</summary>
    Private Shared Sub Articulo(codigo As TextBox, cantidad As TextBox, agregar As Button, clave As String, cuantos As String)
        codigo.Text = clave
        ' OnKeyPress is protected on Control, so it is reached through reflection. Passing
        ' ChrW(13) raises the code box's KeyPress as if Enter were typed. The code must be entered
        ' this way before the quantity is set and Agregar is clicked.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(codigo, {New KeyPressEventArgs(ChrW(13))})
        cantidad.Text = cuantos
        Clic(agregar)
    End Sub

    ''' <summary>A menu entry, then toolbar New.</summary>
    Private Shared Sub Nuevo(menu As Control)
        Clic(menu)
        ' The menu entry is clicked first because the toolbar's New acts on whichever document
        ' list that entry opened.
        Clic(Forms.MainMenu.Button1)
    End Sub

    ''' <summary>The first row of a list chosen, then toolbar Edit.</summary>
    Private Shared Sub Abre(lista As ListView)
        ' Edit opens the selected row, so the first row is selected before the toolbar button is
        ' clicked.
        lista.Items(0).Selected = True
        Clic(Forms.MainMenu.Button2)
    End Sub

    ''' <summary>A new remission for the customer with 2 MARTILLO and 3 DESARMADOR, VAT charged: 371.20.
    ''' From the menu, or with the toolbar's New on the list a paid remission returns to.</summary>
    Private Function NuevaRemision(Optional desdeMenu As Boolean = True) As remisionesalta
        ' With desdeMenu False the menu is not clicked, because after a paid remission the program
        ' is already back on the remissions list and New works from there.
        If desdeMenu Then Clic(Forms.MainMenu.d336)
        Clic(Forms.MainMenu.Button1)
        Dim f As remisionesalta = Forms.remisionesalta
        ' The payment stays out of reach until a customer is chosen.
        Assert.False(f.GroupBox4.Enabled)
        ' Index 0 is the first customer in the combo. Choosing it is what enables GroupBox4, as
        ' the assertion above and the one in the first remission test show.
        f.ComboBox1.SelectedIndex = 0
        ' With VAT checked, 2 × 100 + 3 × 40 = 320, and 16 percent of that is 51.2, giving the
        ' 371.2 the tests expect.
        f.CheckBox1.Checked = True
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "1001", "2")
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "1002", "3")
        Return f
    End Function

    ''' <summary>
    ''' A remission paid with 400 in cash against 371.2, which leaves 28.8 in change. Several tests
    ''' start from this one saved remission.
    ''' </summary>
    Private Function RemisionEnEfectivo() As remisionesalta
        Dim f As remisionesalta = NuevaRemision()
        Clic(f.Button3)
        Forms.rempago.TextBox1.Text = "400"
        Clic(Forms.rempago.Button2)
        Return f
    End Function

    ''' <summary>A new invoice for the customer with 1 MARTILLO and 2 DESARMADOR, VAT charged (208.80), at its payment.</summary>
    Private Shared Function FacturaAPagar() As factpago
        ' 1 × 100 + 2 × 40 = 180, and 180 × 1.16 = 208.8. The caller picks the payment: Button2
        ' for cash, Button8 for credit, Button10 for cheque, Button12 for transfer.
        Nuevo(Forms.MainMenu.d337)
        Dim f As facturasalta = Forms.facturasalta
        f.ComboBox1.SelectedIndex = 0
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "1001", "1")
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "1002", "2")
        Assert.Equal("208.8", f.TextBox23.Text)
        Clic(f.Button3)
        Return Forms.factpago
    End Function

    Private Shared Function Venta(where As String) As DataRow
        ' The condition is joined straight into the SQL, and callers pass fixed literals. Rows(0)
        ' throws when no sale matches, which fails the test at that point.
        Return Query("SAA", "SELECT * FROM t_ventasDetalle WHERE " & where).Rows(0)
    End Function

    <Fact>
    Public Sub Remision_DosArticulosPagadaEnEfectivo_GuardaTotalesBajaStockEImprime()
        Dim f As remisionesalta = NuevaRemision()
        Assert.True(f.GroupBox4.Enabled)
        Assert.Equal("320", f.TextBox21.Text)
        Assert.Equal("51.2", f.TextBox22.Text)
        Assert.Equal("371.2", f.TextBox23.Text)

        Clic(f.Button3)
        Assert.Equal("371.2", Forms.rempago.Label14.Text)
        ' An amount below the 371.2 total must be refused with the message below, and nothing may
        ' reach t_ventasDetalle.
        Forms.rempago.TextBox1.Text = "300"
        Clic(Forms.rempago.Button2)
        Assert.Equal("El pago recibido es menor al monto de la compra, favor de checar los valores", Dialogs.Texts.Single())
        Assert.Empty(Query("SAA", "SELECT * FROM t_ventasDetalle").Rows)

        Forms.rempago.TextBox1.Text = "400"
        ' The change shows as soon as the amount is typed, before paying: 400 − 371.2 = 28.8.
        Assert.Equal("28.8", Forms.rempago.Label16.Text)
        Clic(Forms.rempago.Button2)
        Dim remi As DataRow = Venta("Remision = '1'")
        Assert.Equal("1", remi("IDRem").ToString)
        Assert.Equal(371.2D, CDec(remi("Neto")))
        Assert.Equal("EFECTIVO", remi("FormaPago"))
        Assert.Equal("28.8", remi("Cambio").ToString)
        Assert.Equal("1", remi("RemIVA"))
        Assert.Equal(2, Query("SAA", "SELECT * FROM t_ventasREG WHERE IDRem = '1'").Rows.Count)
        ' Saving moves the lines into t_ventasREG and leaves the working table t_ventasTEMP empty.
        Assert.Empty(Query("SAA", "SELECT * FROM t_ventasTEMP").Rows)
        ' Stock drops at once by the quantities sold: 20 − 2 = 18 and 30 − 3 = 27.
        Assert.Equal(18D, Existencia("1001"))
        Assert.Equal(27D, Existencia("1002"))
        Assert.Equal("1", Query("SAA", "SELECT idremisiones FROM t_maquinas").Rows(0)(0).ToString)
        Assert.NotNull(Application.OpenForms("StiReportWindow"))
        ' Back at the list, which shows the new remission.
        Assert.Equal("1", Forms.remisiones.ListView1.Items(0).Text)
    End Sub

    <Fact>
    Public Sub Remision_PagadaConCheque_SinNumeroSeRechaza_YPorTransferencia()
        Clic(NuevaRemision().Button3)
        ' A cheque with no number is refused. Once the number and bank are filled in, the whole
        ' 371.2 goes into the Cheque column.
        Clic(Forms.rempago.Button10)
        Assert.Equal("Favor de Escribir el numero de cheque", Dialogs.Texts.Single())
        Forms.rempago.TextBox8.Text = "000123"
        Forms.rempago.TextBox9.Text = "BANORTE"
        Clic(Forms.rempago.Button10)
        Dim remi As DataRow = Venta("IDRem = '1'")
        Assert.Equal({"CHEQUE", "000123", "BANORTE", "371.2"}, Campos(remi, "FormaPago", "NumCheque", "BancoCheque", "Cheque"))

        ' The second remission opens from the list the first payment returned to, and it gets
        ' IDRem '2'.
        Clic(NuevaRemision(False).Button3)
        Clic(Forms.rempago.Button12)
        Assert.Equal({"TRANSFERENCIA", "371.2"}, Campos(Venta("IDRem = '2'"), "FormaPago", "Transferencia"))
        ' Two remissions of 2 MARTILLO and 3 DESARMADOR each: 20 − 4 = 16 and 30 − 6 = 24.
        Assert.Equal({16D, 24D}, {Existencia("1001"), Existencia("1002")})
    End Sub

    <Fact>
    Public Sub Remision_PagadaSeFactura_ConElSiguienteFolio()
        RemisionEnEfectivo()
        Abre(Forms.remisiones.ListView1)
        Dim f As remisionesalta = Forms.remisionesalta
        Assert.True(f.Button2.Visible)
        Clic(f.Button2)
        ' Because the constructor reset factid, the first invoice offered is folio 1.
        Assert.Equal("1", Forms.remisionfact.TextBox4.Text)
        Clic(Forms.remisionfact.Button1)
        Dim remi As DataRow = Venta("IDRem = '1'")
        Assert.Equal("1", remi("Facturada"))
        Assert.Equal("1", remi("IDFact"))
        ' ventaletra holds the total in words: 371 pesos and 20 cents.
        Assert.Equal("[ TRESCIENTOS SETENTA Y UNO PESOS 20/100 M.N. ]", remi("ventaletra"))
        ' The counter in the t_ids row with ID '3' advances to 1 when the remission is invoiced.
        Assert.Equal("1", Query("SAA", "SELECT Num FROM t_ids WHERE ID = '3'").Rows(0)(0).ToString)
        Assert.True(Forms.MainMenu.Enabled)
    End Sub

    <Fact>
    Public Sub Remision_Cancelada_RegresaStockYAbreLaNotaDeCredito()
        RemisionEnEfectivo()
        Abre(Forms.remisiones.ListView1)
        Clic(Forms.remisionesalta.Button6)
        ' The confirmation names the sale and this terminal. After it is answered, the sale is
        ' marked cancelled and both articles return to their starting stock.
        Assert.Equal("Estas seguro que deseas borrar la venta 1 de la caja con numero de serie " & Terminal, Dialogs.Texts.Single())
        Assert.Equal("1", Venta("IDRem = '1'")("Cancelada"))
        Assert.Equal(20D, Existencia("1001"))
        Assert.Equal(30D, Existencia("1002"))
        ' The credit note form opens filled with the cancelled total and the reason.
        Assert.Equal("371.2", Forms.ncreditoalta.TextBox3.Text)
        Assert.Equal("Por cancelacion de Remision N°: 1", Forms.ncreditoalta.TextBox5.Text)
    End Sub

    <Fact>
    Public Sub Factura_PagadaPorTransferencia_YCancelada()
        Clic(FacturaAPagar().Button12)
        ' A transfer with no account number is refused. On the second click the number is stored
        ' in TransferenciaCuenta.
        Assert.Equal("Favor de escribir el numero de cuenta", Dialogs.Texts.Single())
        Forms.factpago.TextBox12.Text = "0123456789"
        Clic(Forms.factpago.Button12)
        Dim fac As DataRow = Venta("IDFact = '1'")
        Assert.Equal("TRANSFERENCIA", fac("FormaPago"))
        Assert.Equal("0123456789", fac("TransferenciaCuenta"))
        Assert.Equal(208.8D, CDec(fac("Neto")))
        ' 20 − 1 = 19. Cancelling the invoice brings the stock back to 20 and 30.
        Assert.Equal(19D, Existencia("1001"))

        Abre(Forms.facturas.ListView1)
        Assert.True(Forms.facturasalta.Button6.Visible)
        Clic(Forms.facturasalta.Button6)
        Assert.Equal("1", Venta("IDFact = '1'")("Cancelada"))
        Assert.Equal(20D, Existencia("1001"))
        Assert.Equal(30D, Existencia("1002"))
        Assert.Equal("208.8", Forms.ncreditoalta.TextBox3.Text)
    End Sub

    <Fact>
    Public Sub Factura_PagadaEnEfectivoACreditoYConCheque()
        Dim pago As factpago = FacturaAPagar()
        pago.TextBox1.Text = "300"
        Clic(pago.Button2)
        ' The change is computed from the amount handed over: 300 − 208.8 = 91.2.
        Assert.Equal({"EFECTIVO", "300", "91.2"}, Campos(Venta("IDFact = '1'"), "FormaPago", "Efectivo", "Cambio"))
        ' The paid invoice is printed with its lines (SETPRINTFACT).
        Dim impresa As String = Reporte()
        Assert.Contains("Factura.mrt", impresa)
        Assert.Contains("Tabla REPVentasREM (2 filas)", impresa)

        Clic(FacturaAPagar().Button8)
        Assert.Equal("CREDITO", Venta("IDFact = '2'")("FormaPago"))
        ' An invoice on credit adds its 208.8 to the customer's Balance, which started at 0.
        Assert.Equal(208.8D, CDec(Query("SAA", "SELECT Balance FROM t_clientes WHERE ID <> '0'").Rows(0)(0)))

        pago = FacturaAPagar()
        Clic(pago.Button10)
        Assert.Equal("Favor de Escribir el numero de cheque", Dialogs.Texts.Single())
        pago.TextBox8.Text = "000456"
        pago.TextBox9.Text = "BANAMEX"
        Clic(pago.Button10)
        ' Each invoice takes the next folio, so the third one is IDFact '3'.
        Assert.Equal({"CHEQUE", "000456", "208.8"}, Campos(Venta("IDFact = '3'"), "FormaPago", "NumCheque", "Cheque"))
        ' Three invoices of 1 MARTILLO and 2 DESARMADOR each: 20 − 3 = 17 and 30 − 6 = 24.
        Assert.Equal({17D, 24D}, {Existencia("1001"), Existencia("1002")})
    End Sub

    ''' <summary>The new quotation's form, with 4 MARTILLO and 5 DESARMADOR: 696.</summary>
    Private Function NuevaCotizacion() As cotizacionesalta
        ' The quotation form has no customer combo; the customer's name and e-mail are typed in. 4
        ' × 100 + 5 × 40 = 600, and with 16 percent that is 696.
        Nuevo(Forms.MainMenu.TaskItem18)
        Dim f As cotizacionesalta = Forms.cotizacionesalta
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "1001", "4")
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "1002", "5")
        Return f
    End Function

    Private Sub CotizacionGuardada()
        Dim f As cotizacionesalta = NuevaCotizacion()
        f.TextBox1.Text = "CONSTRUCTORA LOPEZ"
        ' This e-mail address is what COTEnvia later offers as the recipient.
        f.TextBox3.Text = "compras@constructora.test"
        Clic(f.Button3)
    End Sub

    <Fact>
    Public Sub Cotizacion_GuardadaYActualizada()
        Dim f As cotizacionesalta = NuevaCotizacion()
        Assert.Equal("696", f.TextBox23.Text)
        Clic(f.Button3)
        ' Saving without a name is refused, the form stays enabled and nothing is written to
        ' t_ventasCOTDetalle.
        Assert.Equal("Escribe el nombre del cliente para poder Guardar", Dialogs.Texts.Single())
        Assert.True(f.Enabled)
        Assert.Empty(Query("SAA", "SELECT * FROM t_ventasCOTDetalle").Rows)
        f.TextBox1.Text = "CONSTRUCTORA LOPEZ"
        Clic(f.Button3)
        Assert.Equal(696D, CDec(Query("SAA", "SELECT Neto FROM t_ventasCOTDetalle WHERE ID = '1'").Rows(0)(0)))
        ' The saved quotation is printed with its lines (SETPRINTCOT).
        Dim impresa As String = Reporte()
        Assert.Contains("Cotizacion.mrt", impresa)
        Assert.Contains("Tabla REPCOTREG (2 filas)", impresa)
        ' The counter in the t_ids row with ID '9' reaches 1 with the first saved quotation.
        Assert.Equal("1", Query("SAA", "SELECT Num FROM t_ids WHERE ID = '9'").Rows(0)(0).ToString)

        Abre(Forms.cotizaciones.ListView1)
        f = Forms.cotizacionesalta
        Assert.True(f.Button5.Visible)
        Assert.True(f.GroupBox4.Enabled)
        ' Row 1 is the DESARMADOR line, which Button9 removes from the opened quotation. One more
        ' MARTILLO is then added and Button5 updates the quotation.
        f.ListView1.Items(1).Selected = True
        Clic(f.Button9)
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "1001", "1")
        Clic(f.Button5)
        ' The added MARTILLO joins the existing line of 4, leaving one line of 5: 5 × 100 × 1.16 =
        ' 580.
        Assert.Equal(580D, CDec(Query("SAA", "SELECT Neto FROM t_ventasCOTDetalle WHERE ID = '1'").Rows(0)(0)))
        Assert.Equal("5", Query("SAA", "SELECT cantidad FROM t_ventasCOTREG WHERE ID = '1'").Rows.Cast(Of DataRow).Single()(0).ToString)
    End Sub

    <Fact>
    Public Sub Cotizacion_EnviadaPorCorreo_ConSuPdf()
        Using sink As New SmtpSink()
            ' The mail settings point at the local sink's port, which is passed as text.
            Query("SAA", "UPDATE t_user SET Email = 'ventas@ferreteria.test', ServSMTP = '127.0.0.1', PuertoSMTP = @p0, PassSMTP = 'x', EnvioSMTP = '1', ConexionSSL = '0'", CStr(sink.Port))
            ' This runs after the UPDATE, so what it reads from t_user is the sink's address and
            ' port.
            checadatosCORREO()
            CotizacionGuardada()
            Abre(Forms.cotizaciones.ListView1)
            Assert.True(Forms.cotizacionesalta.Button8.Visible)
            Clic(Forms.cotizacionesalta.Button8)
            ' The quotation's PDF is written under Reportes beside the exe before the send form
            ' opens, and it is attached as Cotizacion.pdf.
            Assert.True(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "Reportes", "Cotizacion.pdf")))
            Assert.Equal("compras@constructora.test", Forms.COTEnvia.TextBox1.Text)
            Clic(Forms.COTEnvia.Button1)
            ' Last is used because the message of success is the final dialog of the send.
            Assert.Equal("Se ha enviado el Email con exito.", Dialogs.Texts.Last())
            Dim mail As String = sink.Messages.Single()
            Assert.Contains("To: compras@constructora.test", mail)
            Assert.Contains("Subject: Cotizacion", mail)
            Assert.Contains("filename=Cotizacion.pdf", mail)
        End Using
    End Sub

    <Fact>
    Public Sub Cotizacion_SeFacturaYSeRemisiona_ConSusArticulos()
        CotizacionGuardada()
        Abre(Forms.cotizaciones.ListView1)
        Clic(Forms.cotizacionesalta.Button6)
        ' The invoice form opens with both of the quotation's lines and its total of 696.
        Assert.Equal("1", Forms.facturasalta.TextBox19.Text)
        Assert.Equal("696", Forms.facturasalta.TextBox23.Text)
        Assert.Equal(2, Forms.facturasalta.ListView1.Items.Count)

        ' The invoice form is dropped so that the remission step opens its own form and is not
        ' checked against it.
        Forms.facturasalta = Nothing
        Abre(Forms.cotizaciones.ListView1)
        Clic(Forms.cotizacionesalta.Button7)
        Assert.Equal("1", Forms.remisionesalta.TextBox19.Text)
        ' The quotation's two lines become the working lines of remission 1 in t_ventasTEMP. They
        ' are not yet saved as a sale.
        Assert.Equal(2, Query("SAA", "SELECT * FROM t_ventasTEMP WHERE IDRem = '1'").Rows.Count)
    End Sub

    <Fact>
    Public Sub NotaDeCredito_NuevaYDespuesPagada()
        Nuevo(Forms.MainMenu.d339)
        Dim f As ncreditoalta = Forms.ncreditoalta
        Assert.Equal("1", f.TextBox1.Text)
        f.TextBox2.Text = "FERRETERIA EL CLAVO"
        f.TextBox3.Text = "150"
        f.TextBox5.Text = "DEVOLUCION"
        Clic(f.Button5)
        ' Saving needs observations; the message names them, and the note is saved only once
        ' TextBox6 is filled.
        Assert.Equal("Favor de escribir las observaciones", Dialogs.Texts.Single())
        f.TextBox6.Text = "MERCANCIA DANADA"
        Clic(f.Button5)
        ' A new note is saved with Estado '0', and this terminal's counter in t_maquinas reaches
        ' 1.
        Assert.Equal("0", Query("SAA", "SELECT Estado FROM t_notacredito WHERE ID = '1'").Rows(0)(0))
        Assert.Equal("1", Query("SAA", "SELECT idnotacredito FROM t_maquinas").Rows(0)(0).ToString)

        Abre(Forms.ncredito.ListView1)
        f = Forms.ncreditoalta
        Assert.True(f.Button1.Visible)
        ' When the note is opened again, CheckBox1 with Button1 changes its Estado from '0' to
        ' '1'.
        f.CheckBox1.Checked = True
        Clic(f.Button1)
        Assert.Equal("1", Query("SAA", "SELECT Estado FROM t_notacredito WHERE ID = '1'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub PagosCliente_AbonoAlCreditoYTodosPagados()
        Dim f As remisionesalta = NuevaRemision()
        Clic(f.Button3)
        ' Button8 puts the remission on credit, so Balance rises from 0 to 371.2.
        Clic(Forms.rempago.Button8)
        Assert.Equal(371.2D, CDec(Query("SAA", "SELECT Balance FROM t_clientes WHERE ID <> '0'").Rows(0)(0)))

        Clic(Forms.MainMenu.d331)
        Dim p As pagoscliente = Forms.pagoscliente
        ' Choosing the customer fills the list with their documents on credit; the first one is
        ' the remission of 371.2.
        p.ComboBox1.SelectedIndex = 0
        p.ListView1.Items(0).Selected = True
        Assert.Equal("REMISION", p.TextBox9.Text)
        Assert.Equal("371.2", p.TextBox7.Text)
        ' A payment of 500 is more than the 371.2 owed, so it is refused. The 100 that follows is
        ' recorded in both t_abonos and t_creditoDetalle.
        p.TextBox8.Text = "500"
        Clic(p.Button1)
        Assert.Equal("No se puede realizar la transaccion ya que el monto que se especifico es mayor al Total de venta", Dialogs.Texts.Single())
        p.TextBox8.Text = "100"
        Clic(p.Button1)
        Assert.Equal("100", Query("SAA", "SELECT Abono FROM t_abonos WHERE IDRem = '1'").Rows(0)(0).ToString)
        Assert.Equal("100", Query("SAA", "SELECT Abonos FROM t_creditoDetalle").Rows(0)(0).ToString)

        p.ComboBox1.SelectedIndex = 0
        ' Button5, after the customer is chosen again, settles every pending document. With one
        ' remission pending it reports 1 record, marks it paid and brings the Balance back to 0.
        Clic(p.Button5)
        Assert.Equal("Se Actualizaron 1 Registros.", Dialogs.Texts.Last())
        Assert.Equal("1", Query("SAA", "SELECT estado FROM t_creditoDetalle").Rows(0)(0))
        Assert.Equal("1", Venta("IDRem = '1'")("Pagada"))
        Assert.Equal(0D, CDec(Query("SAA", "SELECT Balance FROM t_clientes WHERE ID <> '0'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ListaDeVentas_PorCajaYFechas_ConTotalesEImpresa()
        RemisionEnEfectivo()
        Dim f As remisionesalta = NuevaRemision(False)
        Clic(f.Button3)
        ' The second remission goes on credit, so the list holds one sale paid in cash and one on
        ' credit.
        Clic(Forms.rempago.Button8)
        Clic(Forms.MainMenu.d335)
        Dim l As Listareg = Forms.Listareg
        Assert.Equal(2, l.ListView1.Items.Count)
        Assert.Equal("MATRIZ", l.TextBox2.Text)
        ' 742.4 is 2 × 371.2. The two 371.2 values are one sale each, and 400 matches the cash
        ' handed over for the first remission.
        Assert.Equal(FormatCurrency(742.4), l.TextBox7.Text)
        Assert.Equal(FormatCurrency(371.2), l.TextBox5.Text)
        Assert.Equal(FormatCurrency(371.2), l.TextBox6.Text)
        Assert.Equal(FormatCurrency(400), l.TextBox9.Text)
        Clic(l.Button5)
        Assert.NotNull(Application.OpenForms("StiReportWindow"))
        ' Buscar with dates after today's sales.
        l.DateTimePicker1.Value = Today.AddDays(1)
        Clic(l.Button1)
        Assert.Equal(0, l.ListView1.Items.Count)
        Assert.Equal(FormatCurrency(0), l.TextBox7.Text)
        Clic(l.Button2)
        Assert.True(Forms.MainMenu.Visible)
    End Sub

    ''' <summary>A ticket as the point of sale stores it: 1 MARTILLO and 1 DESARMADOR paid in cash.</summary>
    Private Shared Sub TicketVendido()
        ' Fechaventa is stored as yyyy/MM/dd text. 140 plus 16 percent is 22.4, giving 162.4, and
        ' 200 handed over leaves 37.6 in change.
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, Cajero, IDCliente, IDSucursal, Fechaventa, CantArticulos, Subtotal, Impuesto, Neto, FormaPago, Efectivo, Cambio, Pagada, Cancelada, Ticket, Remision, Facturada, IDFact) " &
              "VALUES (@p0, '1', 'admin', '0', '1', @p1, 2, 140, 22.4, 162.4, 'EFECTIVO', 200, 37.6, '1', '0', '1', '0', '0', '')", Terminal, Today.ToString("yyyy/MM/dd"))
        ' The two lines add up to the ticket's total: 116 + 46.4 = 162.4.
        Query("SAA", "INSERT INTO t_ventasREG (Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal, Cancelada) VALUES " &
              "(@p0, '1', '1001', '2', 1, 100, 100, '0', 100, '16', 116, '0', '0', '0'), (@p0, '1', '1002', '2', 1, 40, 40, '0', 40, '16', 46.4, '0', '0', '0')", Terminal)
        ' The point of sale would already have lowered the stock, so each article loses one here.
        ' Cancelling then restores exactly 20 and 30.
        Query("SAA", "UPDATE t_productos SET suc1 = suc1 - 1")
        Clic(Forms.MainMenu.d338)
        Abre(Forms.tickets.ListView1)
    End Sub

    <Fact>
    Public Sub Ticket_FacturadoAlCliente()
        TicketVendido()
        Dim t As ticketalta = Forms.ticketalta
        Clic(t.Button2)
        ' A ticket cannot be invoiced until a customer is chosen in ticketalta.
        Assert.Equal("Selecciona un cliente", Dialogs.Texts.Single())
        t.ComboBox1.SelectedIndex = 0
        Clic(t.Button2)
        Assert.Equal("1", Forms.ticketfact.TextBox4.Text)
        Clic(Forms.ticketfact.Button1)
        Dim tic As DataRow = Venta("Ticket = '1'")
        Assert.Equal("1", tic("Facturada"))
        Assert.Equal("1", tic("IDFact"))
        Assert.Equal("FERRETERIA EL CLAVO", tic("NombreCli"))
        ' ventaletra holds the ticket's total in words: 162 pesos and 40 cents.
        Assert.Equal("[ CIENTO SESENTA Y DOS PESOS 40/100 M.N. ]", tic("ventaletra"))
        Assert.True(Forms.MainMenu.Enabled)
    End Sub

    <Fact>
    Public Sub Ticket_Reimpreso_EnLaImpresoraDeTicketsDeLaCaja()
        TicketVendido()
        Clic(Forms.ticketalta.Button3)
        Assert.Equal("No existe impresora de tickets, favor de seleccionarla en configuracion", Dialogs.Texts.Single())
        ' Without a POS printer in t_maquinas the reprint is refused. cargimpresoraeti runs after
        ' the UPDATE so the second click finds POS58.
        Query("SAA", "UPDATE t_maquinas SET ImpresoraPOS = 'POS58'")
        cargimpresoraeti()
        Clic(Forms.ticketalta.Button3)
        Dim datos = Renglones(Ticket())
        ' The reprinted ticket carries the stored total, the cash handed over and the change.
        Assert.Equal({FormatCurrency(162.4), FormatCurrency(200), FormatCurrency(37.6)}, {datos("Total:"), datos("Efectivo:"), datos("Cambio:")})
    End Sub

    <Fact>
    Public Sub Ticket_Cancelado_RegresaStockYAbreLaNotaDeCredito()
        TicketVendido()
        ' Button4 and then Button8 cancel the ticket. Its stock returns to 20 and 30, and a credit
        ' note opens with 162.4 and the reason.
        Clic(Forms.ticketalta.Button4)
        Clic(Forms.ticketalta.Button8)
        Assert.Equal("1", Venta("Ticket = '1'")("Cancelada"))
        Assert.Equal(20D, Existencia("1001"))
        Assert.Equal(30D, Existencia("1002"))
        Assert.Equal("162.4", Forms.ncreditoalta.TextBox3.Text)
        Assert.Equal("Por cancelacion de ticket N°: 1", Forms.ncreditoalta.TextBox5.Text)
    End Sub

    ''' <summary>The evaluation's limit of 50 sales lines stops a new remission, invoice or quotation before its form opens.</summary>
    <Fact>
    Public Sub Evaluacion_ConCincuentaVentas_NoAbreDocumentosNuevos()
        For i As Integer = 1 To 50
            ' Only Caja and ID are filled, so the rows are counted and never read as sales.
            Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID) VALUES (@p0, @p1)", Terminal, CStr(i))
        Next
        ' Each of the three entries is tried in turn. INFOCompra must appear, and Button1 closes
        ' it before the next entry is tried.
        For Each menu As Control In {Forms.MainMenu.d336, Forms.MainMenu.d337, Forms.MainMenu.TaskItem18}
            Nuevo(menu)
            Assert.True(Forms.INFOCompra.Visible)
            Clic(Forms.INFOCompra.Button1)
        Next
        ' Or evaluates all three forms, and none of them may be visible.
        Assert.False(Forms.remisionesalta.Visible Or Forms.facturasalta.Visible Or Forms.cotizacionesalta.Visible)
    End Sub

    ''' <summary>An article taxed at 8 % adds 8 %, not 80 %.</summary>
    <Fact>
    Public Sub Remision_ArticuloConIvaDeUnDigito()
        ' PINZAS is taxed at 8: 100 + 8 = 108.
        Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, categoria, pre_venta, pre_ventaDOLLAR, impuesto, activo, suc1) VALUES ('1003', 'PINZAS', '2', '1', 100, 5, 8, '1', 10)")
        Nuevo(Forms.MainMenu.d336)
        Dim f As remisionesalta = Forms.remisionesalta
        f.ComboBox1.SelectedIndex = 0
        f.CheckBox1.Checked = True
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "1003", "1")
        Assert.Equal({"100", "8", "108"}, {f.TextBox21.Text, f.TextBox22.Text, f.TextBox23.Text})
    End Sub

    ''' <summary>The e-mail lets go of the quotation's PDF, so the next one is written and sent.</summary>
    <Fact>
    Public Sub Cotizacion_EnviadaDosVeces()
        Using sink As New SmtpSink()
            Query("SAA", "UPDATE t_user SET Email = 'ventas@ferreteria.test', ServSMTP = '127.0.0.1', PuertoSMTP = @p0, PassSMTP = 'x', EnvioSMTP = '1', ConexionSSL = '0'", CStr(sink.Port))
            checadatosCORREO()
            CotizacionGuardada()
            Abre(Forms.cotizaciones.ListView1)
            ' The same opened quotation is sent twice, so its PDF is written again for the second
            ' send.
            For i As Integer = 1 To 2
                Clic(Forms.cotizacionesalta.Button8)
                Assert.True(Forms.COTEnvia.Visible)
                Clic(Forms.COTEnvia.Button1)
            Next
            ' Each send gives exactly one message of success, and the sink receives two mails.
            Assert.Equal({"Se ha enviado el Email con exito.", "Se ha enviado el Email con exito."}, Dialogs.Texts)
            Assert.Equal(2, sink.Messages.Count)
        End Using
    End Sub

    Public Overrides Sub Dispose()
        ' ToList copies the report windows first, because closing a form removes it from OpenForms
        ' while the loop is still going.
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(w) w.Name = "StiReportWindow").ToList()
            f.Close()
        Next
        ' Each form used by a test is dropped so that the next test gets new instances.
        Forms.rempago = Nothing
        Forms.remisionfact = Nothing
        Forms.remisionesalta = Nothing
        Forms.remisiones = Nothing
        Forms.factpago = Nothing
        Forms.facturasalta = Nothing
        Forms.facturas = Nothing
        Forms.COTEnvia = Nothing
        Forms.cotizacionesalta = Nothing
        Forms.cotizaciones = Nothing
        Forms.ncreditoalta = Nothing
        Forms.ncredito = Nothing
        Forms.pagoscliente = Nothing
        Forms.Listareg = Nothing
        Forms.ticketfact = Nothing
        Forms.ticketalta = Nothing
        Forms.tickets = Nothing
        Forms.INFOCompra = Nothing
        ' Some flows disable the main menu, so it is enabled again before the next test shows it.
        Forms.MainMenu.Enabled = True
        Forms.MainMenu.Hide()
        MyBase.Dispose()
    End Sub

    ''' <summary>An article taxed at 8 percent, a one-digit rate, is invoiced at its price plus 8 percent.</summary>
    <Fact>
    Public Sub Factura_ArticuloConIvaDeUnDigito()
        ' The 8 percent is added to the single article: 100 + 8 = 108 in the invoice total.
        Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, categoria, pre_venta, pre_ventaDOLLAR, impuesto, activo, suc1) VALUES ('1003', 'PINZAS', '2', '1', 100, 5, 8, '1', 10)")
        Nuevo(Forms.MainMenu.d337)
        Dim f As facturasalta = Forms.facturasalta
        f.ComboBox1.SelectedIndex = 0
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "1003", "1")
        Assert.Equal("108", f.TextBox23.Text)
    End Sub

    ''' <summary>A weighed article invoiced by the gram (250 is 0.25 kg) lowers its stock by that weight.</summary>
    <Fact>
    Public Sub Factura_ArticuloAGranel_BajaElPesoDelStock()
        ' Tipo '4' marks a weighed article, with no tax, at 40 and with 10 in stock.
        Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, categoria, pre_venta, pre_ventaDOLLAR, impuesto, activo, suc1) VALUES ('2001', 'CLAVO', '4', '1', 40, 2, 0, '1', 10)")
        Nuevo(Forms.MainMenu.d337)
        Dim f As facturasalta = Forms.facturasalta
        f.ComboBox1.SelectedIndex = 0
        ' 250 grams is 0.25 kg, and at 40 that is 10 with no tax, so paying 10 in cash is exact.
        Articulo(f.TextBox12, f.TextBox15, f.Button1, "2001", "250")
        Clic(f.Button3)
        Forms.factpago.TextBox1.Text = "10"
        Clic(Forms.factpago.Button2)
        Assert.Equal("EFECTIVO", Venta("IDFact = '1'")("FormaPago"))
        ' Stock drops by the weight: 10 − 0.25 = 9.75.
        Assert.Equal(9.75D, Existencia("2001"))
    End Sub
End Class
