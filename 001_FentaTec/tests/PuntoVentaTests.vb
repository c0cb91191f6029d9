''' <summary>
''' The point of sale as the cashier works it: the shift opened with its cash float (cutx, cortex), the
''' sale screen PuntoVenta and its keys, and the payment, discount, parking, layaway and wallet forms.
''' The catalogue rows (articles, a customer, a wallet card) are written straight into SAA.mdb.
''' </summary>
Public MustInherit Class PuntoVentaBase
    Inherits TestBase

    ''' <summary>
    ''' xUnit runs this constructor before each point-of-sale test, so every test starts with the
    ''' same catalogue and module state.
    ''' </summary>
    Protected Sub New()
        ' What a new start of the program holds (the module fields outlive a test).
        desglob = "0"
        ' desglob and descli are set back to "0", moneid and nomcli to empty, and cursorsit to 0.
        ' Without this a value left by one test would carry into the next.
        descli = "0"
        moneid = ""
        nomcli = ""
        cursorsit = 0
        ' Category 3 (BEBIDAS) is the one the F3 list and the F4 tiles choose.
        Query("SAA", "INSERT INTO t_categorias (ID, nombre, TipoCat) VALUES (3, 'BEBIDAS', 2)")
        ' With 16% tax, 1001 sells at 15 × 1.16 = 17.40 and 1002 at 10 × 1.16 = 11.60. 2001 is of
        ' Tipo '4', priced 120 with no tax, and is the article that asks for its weight. The sale
        ' tests assert totals built from these numbers.
        Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, categoria, pre_venta, impuesto, activo, suc1) VALUES " &
              "('1001', 'REFRESCO COLA', '2', '3', 15, 16, '1', 100), ('1002', 'AGUA 1L', '2', '3', 10, 16, '1', 50), ('2001', 'QUESO FRESCO', '4', '3', 120, 0, '1', 20)")
        ' Customer 1 is found by the phone 5551234. It starts at balance 0 with a credit limit of
        ' 1000.
        Query("SAA", "INSERT INTO t_clientes (ID, Nombre, Telefono, NDescuento, Balance, LimiteCredito, activo) VALUES ('1', 'JUAN PEREZ', '5551234', '0', 0, 1000, '1')")
        ' Wallet card M001 starts with 50 in Saldo and SaldoAcu. The wallet tests assert against
        ' this 50.
        Query("SAA", "INSERT INTO t_monedero (Codigo, Nombre, Saldo, SaldoAcu, SaldoAbo, Activa) VALUES ('M001', 'JUAN PEREZ', 50, 50, 0, '1')")
    End Sub

    ''' <summary>Codes typed in the code box, each followed by Enter.</summary>
    Protected Sub Vende(ParamArray codigos() As String)
        ' Each code goes through the sale screen's code box and Enter, the same path a scanner
        ' takes.
        For Each codigo In codigos
            Forms.PuntoVenta.TextBox2.Text = codigo
            Tecla(Forms.PuntoVenta.TextBox2, Keys.Enter)
        Next
    End Sub

    ''' <summary>F11 on the sale screen (the wallet off): the payment form opens with the total.</summary>
    Protected Function Cobrar() As PagosMIXPV
        ' F11 goes straight to the payment form only while the wallet is off. With it on,
        ' monederoleer asks for the card first, and those tests drive that step themselves.
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F11)
        Espera(Function() Forms.PagosMIXPV.Visible)
        Return Forms.PagosMIXPV
    End Function

    ''' <summary>An amount typed in a payment box (its KeyUp runs that box's check).</summary>
    Protected Shared Sub Importe(caja As TextBox, monto As String)
        ' The text is set first. The D0 key is then sent through OnKeyUp only so that the box's
        ' KeyUp check runs on that text.
        caja.Text = monto
        Tecla(caja, Keys.D0, "OnKeyUp")
    End Sub

    Protected Shared Function Venta(id As String) As DataRow
        ' Reads the saved sale's header for this terminal. Rows(0) throws when no sale was saved,
        ' so tests expecting a refusal count rows instead.
        Return Query("SAA", "SELECT * FROM t_ventasDetalle WHERE Caja = @p0 AND ID = @p1", Terminal, id).Rows(0)
    End Function

    ''' <summary>
    ''' Every form the sale tests can open is released, PuntoVenta near the end after the forms it
    ''' opens.
    ''' </summary>
    Public Overrides Sub Dispose()
        Forms.PagosMIXPV = Nothing
        Forms.Pagos = Nothing
        Forms.PVOpciones = Nothing
        Forms.PVAdmin = Nothing
        Forms.PVPendientes = Nothing
        Forms.PVPendientesmenu = Nothing
        Forms.monederoleer = Nothing
        Forms.Granel = Nothing
        Forms.ApartadosMenu = Nothing
        Forms.Apartados = Nothing
        Forms.Apartado_Abonos = Nothing
        Forms.agregasaldomone = Nothing
        Forms.cortexfin = Nothing
        Forms.cortez = Nothing
        Forms.PuntoVenta = Nothing
        Forms.PVCargando = Nothing
        Forms.cortex = Nothing
        MyBase.Dispose()
    End Sub
End Class

Public Class PuntoVentaTests
    Inherits PuntoVentaBase

    <Fact>
    Public Sub AbrirCaja_GuardaElFondo_YCargaLaVenta()
        ' AbreCaja opens the shift. The asserts below show the float of 500 stored for this
        ' terminal's Caja.
        AbreCaja()
        Dim corte As DataRow = Query("SAA", "SELECT * FROM t_cortex").Rows.Cast(Of DataRow).Single()
        Assert.Equal(Terminal, corte("Caja"))
        Assert.Equal(500D, CDec(corte("Fondo")))
        ' Label11 shows the number of the next sale. It reads "2" once a sale has been saved.
        Assert.Equal("1", Forms.PuntoVenta.Label11.Text)
        Assert.Equal("F-4 Touch ON", Forms.PuntoVenta.Label17.Text)
        Assert.Equal(9, Forms.PuntoVenta.ListView4.Columns.Count)
    End Sub

    <Fact>
    Public Sub Registrar_PorCodigoBusquedaTouchYGranel()
        AbreCaja()
        Vende("1001", "1001")
        ' F3 lists a category's articles; Enter on one adds it, Escape goes back to the sale.
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F3)
        Dim busqueda As PVAdmin = Forms.PVAdmin
        busqueda.ComboBox1.SelectedItem = "BEBIDAS"
        ' Enter adds the focused item, so focus is set on 1001 itself.
        busqueda.ListView1.FocusedItem = busqueda.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "1001")
        Tecla(busqueda.ListView1, Keys.Enter)
        Tecla(busqueda.ListView1, Keys.Escape)
        ' F4 opens the tiles: the category tile, then its first article (AGUA 1L, by description).
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F4)
        Assert.True(Forms.PuntoVenta.Panel2.Visible)
        ' The first click on T1 opens the BEBIDAS tile. The second adds the first article of that
        ' page.
        Forms.PuntoVenta.T1.PerformClick()
        Forms.PuntoVenta.T1.PerformClick()
        ' A bulk article asks its weight.
        Vende("2001")
        Assert.True(Forms.Granel.Visible)
        Forms.Granel.TextBox1.Text = "0.5"
        Forms.Granel.Button1.PerformClick()
        ' Repeated codes are merged into one line: 1001 has 3, from two scans and the F3 list.
        Dim lineas = Query("SAA", "SELECT codigoart, cantidad FROM t_ventasTEMP ORDER BY codigoart").Rows
        Assert.Equal({"1001:3", "1002:1", "2001:0.5"}, lineas.Cast(Of DataRow).Select(Function(r) r(0).ToString & ":" & r(1).ToString))
        Assert.Equal(3, Forms.PuntoVenta.ListView4.Items.Count)
        ' 3 × 17.40 + 11.60 + 0.5 × 120 = 52.20 + 11.60 + 60 = 123.80, shown as "123.8".
        Assert.Equal("123.8", Forms.PuntoVenta.Label14.Text)
    End Sub

    <Fact>
    Public Sub Lineas_CambiarCantidadBorrarYCancelar()
        AbreCaja()
        Vende("1001", "1002")
        ' Up from the last line lands on 1001; Ctrl+Z and the keypad set its quantity to 3.
        cursorsit = 1
        Tecla(Forms.PuntoVenta.TextBox2, Keys.Up)
        Assert.Equal("1001", Forms.PuntoVenta.TextBox3.Text)
        Tecla(Forms.PuntoVenta.TextBox2, Keys.Control Or Keys.Z)
        Forms.PuntoVenta.b3.PerformClick()
        Forms.PuntoVenta.Button21.PerformClick()
        ' The new quantity is written into t_ventasTEMP itself, not only into the list on screen.
        Assert.Equal("3", Query("SAA", "SELECT cantidad FROM t_ventasTEMP WHERE codigoart = '1001'").Rows(0)(0))
        ' Ctrl+X deletes the highlighted line after the question.
        Tecla(Forms.PuntoVenta.TextBox2, Keys.Control Or Keys.X)
        ' The question is answered with the default button, so the line of 1001 is removed and
        ' 1002 is left.
        Assert.Equal("1002", Query("SAA", "SELECT codigoart FROM t_ventasTEMP").Rows.Cast(Of DataRow).Single()(0))
        ' Ctrl+Q cancels the whole sale.
        Tecla(Forms.PuntoVenta.TextBox2, Keys.Control Or Keys.Q)
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasTEMP").Rows.Count)
        Assert.Empty(Forms.PuntoVenta.ListView4.Items)
    End Sub

    <Fact>
    Public Sub Cliente_PorTelefono()
        AbreCaja()
        ' Button22 looks the customer up by the phone typed in TextBox1.
        Forms.PuntoVenta.TextBox1.Text = "5551234"
        Forms.PuntoVenta.Button22.PerformClick()
        Assert.Equal("JUAN PEREZ", Forms.PuntoVenta.Label20.Text)
        ' Label31 shows the customer's ID and Label47 the credit limit of 1000.
        Assert.Equal("1", Forms.PuntoVenta.Label31.Text)
        Assert.Equal("1000", Forms.PuntoVenta.Label47.Text)
    End Sub

    <Fact>
    Public Sub Descuentos_GlobalYDelArticulo()
        AbreCaja()
        Vende("1001", "1002")
        ' F5, global discount 10%.
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F5)
        ' Pagos.Button4 and then PVOpciones.Button67 set the global 10%, which Label27 shows.
        Forms.Pagos.Button4.PerformClick()
        Forms.PVOpciones.Button67.PerformClick()
        Assert.Equal("10", Forms.PuntoVenta.Label27.Text)
        ' F5 again, 10% more on the highlighted line (1002).
        cursorsit = 0
        adelantelista()
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F5)
        ' Pagos.Button3 is the per-line path. PVOpciones shows the highlighted code before
        ' Button60 applies it.
        Forms.Pagos.Button3.PerformClick()
        Assert.Equal("1002", Forms.PVOpciones.TextBox3.Text)
        Forms.PVOpciones.Button60.PerformClick()
        ' Line discount 10 on 1002 comes on top of the global one: 15 × 0.9 = 13.5, plus 10 × 0.81
        ' = 8.1, gives 21.6; times 1.16 that is 25.056, rounded to 25.06.
        Assert.Equal("10", Query("SAA", "SELECT descuento FROM t_ventasTEMP WHERE codigoart = '1002'").Rows(0)(0))
        ' (15 x 0.9 + 10 x 0.9 x 0.9) x 1.16
        Assert.Equal(25.06D, Math.Round(CDec(Forms.PuntoVenta.Label14.Text), 2))
        Assert.True(Forms.PuntoVenta.Enabled)
    End Sub

    <Fact>
    Public Sub PagoEfectivo_CortoSeRechaza_YConCambioGuardaLaVenta_EImprimeSuTicket()
        ' This terminal's ticket printer, as impresorasalta saves it: the payment prints the ticket (SETPOS1).
        Query("SAA", "UPDATE t_maquinas SET ImpresoraPOS = 'POS58'")
        ' cargimpresoraeti loads the printer just saved, so the payment below prints to POS58.
        cargimpresoraeti()
        AbreCaja()
        Vende("1001", "1001", "1002")
        Dim pago = Cobrar()
        ' The sale is 2 × 17.40 + 11.60 = 46.40, so 20 is short. No message is shown and no header
        ' is written.
        Importe(pago.TextBox1, "20")
        pago.Button1.PerformClick()
        Assert.Empty(Dialogs.Texts)
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasDetalle").Rows.Count)

        Importe(pago.TextBox1, "100")
        pago.Button1.PerformClick()
        ' The second attempt with 100 saves sale 1 as cash.
        Dim v As DataRow = Venta("1")
        Assert.Equal("EFECTIVO", v("FormaPago"))
        Assert.Equal(46.4D, CDec(v("Neto")))
        Assert.Equal(100D, CDec(v("Efectivo")))
        ' Cambio, written as the payment form's text ($53.60), is stored as the amount it spells.
        Assert.Equal(53.6D, CDec(v("Cambio")))
        ' t_ventasREG gets one row for each article line (1001 with 2, 1002 with 1), not one for
        ' each scan.
        Assert.Equal(2, Query("SAA", "SELECT * FROM t_ventasREG WHERE ID = '1'").Rows.Count)
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasTEMP").Rows.Count)
        ' Stock is taken at payment: 100 − 2 = 98 and 50 − 1 = 49.
        Assert.Equal(98D, Existencia("1001"))
        Assert.Equal(49D, Existencia("1002"))
        Assert.Equal("2", Forms.PuntoVenta.Label11.Text)
        ' The sale screen is enabled again only after the payment finishes, so the test waits
        ' before reading the ticket.
        Espera(Function() Forms.PuntoVenta.Enabled)
        ' The ticket holds the sale's lines and the payment it was given.
        Dim ds As DataSet = Ticket()
        Assert.Equal("1", ds.Tables("TICKETPOSEMPRESA").Rows(0)("TicketID"))
        ' The ticket's article table carries the merged quantities 2 and 1.
        Assert.Equal({"2", "1"}, ds.Tables("TICKETPOSARTI").Rows.Cast(Of DataRow).Select(Function(r) r("Cantidad").ToString))
        Dim datos = Renglones(ds)
        Assert.Equal(FormatCurrency(46.4), datos("Total:"))
        Assert.Equal("EFECTIVO", datos("Forma de Pago:"))
        Assert.Equal(FormatCurrency(53.6), datos("Cambio:"))
    End Sub

    <Fact>
    Public Sub PagoTarjeta()
        AbreCaja()
        Vende("1001")
        Dim pago = Cobrar()
        ' A card payment of exactly 17.40 is the whole total, so the way of payment is T.CREDITO.
        Importe(pago.TextBox5, "17.40")
        pago.TextBox6.Text = "4111"
        pago.TextBox7.Text = "998877"
        pago.Button1.PerformClick()
        Dim v As DataRow = Venta("1")
        Assert.Equal("T.CREDITO", v("FormaPago"))
        Assert.Equal(17.4D, CDec(v("Tcredito")))
        ' The text of TextBox6 is stored as NumtarjCredito.
        Assert.Equal("4111", v("NumtarjCredito"))
        Assert.Equal(99D, Existencia("1001"))
    End Sub

    <Fact>
    Public Sub PagoCreditoDelCliente()
        AbreCaja()
        ' The customer must be chosen before the sale, or the credit box has no account to charge.
        Forms.PuntoVenta.TextBox1.Text = "5551234"
        Forms.PuntoVenta.Button22.PerformClick()
        Vende("1001")
        Dim pago = Cobrar()
        Importe(pago.TextBox12, "17.40")
        Assert.Equal("CREDITO", pago.Label45.Text)
        pago.Button1.PerformClick()
        Assert.Equal("CREDITO", Venta("1")("FormaPago"))
        ' The balance goes from 0 to 17.40, and one detail row is written for the charge.
        Assert.Equal(17.4D, CDec(Query("SAA", "SELECT Balance FROM t_clientes WHERE ID = '1'").Rows(0)(0)))
        Assert.Equal(1, Query("SAA", "SELECT * FROM t_creditoDETALLE WHERE IDcliente = '1'").Rows.Count)
    End Sub

    <Fact>
    Public Sub PagoCheque()
        AbreCaja()
        Vende("1002")
        Dim pago = Cobrar()
        ' 10 × 1.16 = 11.60, the whole total, paid by cheque with its number and bank.
        Importe(pago.TextBox2, "11.60")
        pago.TextBox3.Text = "000123"
        pago.TextBox4.Text = "BANCO DEL NORTE"
        Assert.Equal("CHEQUE", pago.Label45.Text)
        pago.Button1.PerformClick()
        Dim v As DataRow = Venta("1")
        Assert.Equal("CHEQUE", v("FormaPago"))
        Assert.Equal(11.6D, CDec(v("Cheque")))
        Assert.Equal(49D, Existencia("1002"))
    End Sub

    <Fact>
    Public Sub PagoMonedero_DescuentaElSaldo()
        ' terminal = 1 turns the wallet on and moneporc '2' sets its percentage. monestatus reads
        ' both before the shift opens.
        Query("SAA", "UPDATE t_empresa SET terminal = 1, moneporc = '2'")
        monestatus()
        AbreCaja()
        Vende("1001")
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F11)
        Forms.monederoleer.TextBox1.Text = "M001"
        Forms.monederoleer.Button1.PerformClick()
        Dim pago = Forms.PagosMIXPV
        ' Once the card is read, the payment form shows its balance of 50.
        Assert.Equal("50", pago.TextBox10.Text)
        Importe(pago.TextBox8, "17.40")
        Assert.Equal("MONEDERO", pago.Label45.Text)
        pago.Button1.PerformClick()
        Assert.Equal("MONEDERO", Venta("1")("FormaPago"))
        ' The balance is 50 − 17.40 = 32.60. A sale paid from the card adds no points, or the
        ' balance would be above 32.60.
        Assert.Equal(32.6D, CDec(Query("SAA", "SELECT Saldo FROM t_monedero WHERE Codigo = 'M001'").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' The database refuses the sale's header after the wallet part was taken from the card, paid whole
    ''' or with cash beside it: no sale is saved, so the card keeps its balance.
    ''' </summary>
    <Theory>
    <InlineData("0", "MONEDERO")>
    <InlineData("10", "PAGO MIXTO")>
    Public Sub PagoConMonedero_SiLaVentaNoSeGuarda_ElSaldoRegresa(efectivo As String, forma As String)
        ' moneporc '0', so no points can move the balance and only the wallet debit is checked.
        Query("SAA", "UPDATE t_empresa SET terminal = 1, moneporc = '0'")
        monestatus()
        AbreCaja()
        Vende("1001")
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F11)
        Forms.monederoleer.TextBox1.Text = "M001"
        Forms.monederoleer.Button1.PerformClick()
        Importe(Forms.PagosMIXPV.TextBox1, efectivo)
        ' Either 0 cash and 17.40 from the wallet (MONEDERO), or 10 cash and 7.4 from the wallet
        ' (PAGO MIXTO).
        Importe(Forms.PagosMIXPV.TextBox8, CStr(17.4D - CDec(efectivo)))
        Assert.Equal(forma, Forms.PagosMIXPV.Label45.Text)
        ' This SQLite trigger aborts every insert into t_ventasDetalle, so the header fails after
        ' the wallet part has been taken.
        Query("SAA", "CREATE TRIGGER falla BEFORE INSERT ON t_ventasDetalle BEGIN SELECT RAISE(ABORT, 'disco lleno'); END")
        Forms.PagosMIXPV.Button1.PerformClick()
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasDetalle").Rows.Count)
        ' The card is back at its starting 50, for both ways of payment.
        Assert.Equal(50D, CDec(Query("SAA", "SELECT Saldo FROM t_monedero WHERE Codigo = 'M001'").Rows(0)(0)))
        ' The EnvioError form is released so it does not carry into later tests.
        Forms.EnvioError = Nothing
    End Sub

    <Fact>
    Public Sub PagoMixto_EfectivoYTarjeta()
        AbreCaja()
        Vende("1001", "1002")
        Dim pago = Cobrar()
        ' 17.40 + 11.60 = 29, paid as 10 cash and 19 by card, which Label45 names PAGO MIXTO.
        Importe(pago.TextBox1, "10")
        Importe(pago.TextBox5, "19")
        Assert.Equal("PAGO MIXTO", pago.Label45.Text)
        pago.Button1.PerformClick()
        Dim v As DataRow = Venta("1")
        Assert.Equal("PAGO MIXTO", v("FormaPago"))
        Assert.Equal(10D, CDec(v("Efectivo")))
        Assert.Equal(19D, CDec(v("Tcredito")))
        ' After a saved sale t_ventasTEMP is empty, so the next sale starts with no lines.
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasTEMP").Rows.Count)
    End Sub

    <Fact>
    Public Sub VentaEnEspera_SeGuardaYSeRecupera()
        AbreCaja()
        Vende("1001", "1002")
        ' F12, then Pagos.Button1, then PVPendientesmenu.Button1 parks the sale.
        ' PVPendientes.Button1 confirms it.
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F12)
        Forms.Pagos.Button1.PerformClick()
        Forms.PVPendientesmenu.Button1.PerformClick()
        Forms.PVPendientes.Button1.PerformClick()
        Assert.Empty(Forms.PuntoVenta.ListView4.Items)
        ' The parked sale is kept in t_ventasTEMPSAVE under ID 1 and the sale screen is emptied.
        Assert.Equal("1", Query("SAA", "SELECT ID FROM t_ventasTEMPSAVE").Rows.Cast(Of DataRow).Single()(0))

        Tecla(Forms.PuntoVenta.TextBox2, Keys.F12)
        Forms.Pagos.Button1.PerformClick()
        Forms.PVPendientesmenu.Button2.PerformClick()
        ' In the recover path Button1 is enabled and Button2 disabled.
        Assert.True(Forms.PVPendientes.Button1.Enabled)
        Assert.False(Forms.PVPendientes.Button2.Enabled)
        Forms.PVPendientes.Button1.PerformClick()
        Assert.Equal(2, Forms.PuntoVenta.ListView4.Items.Count)
        ' Recovering brings both lines back to the screen and empties t_ventasTEMPSAVE.
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasTEMPSAVE").Rows.Count)
    End Sub

    <Fact>
    Public Sub Apartado_YAbono()
        AbreCaja()
        Vende("1001", "1002")
        Forms.PuntoVenta.Button7.PerformClick()
        Forms.ApartadosMenu.Button1.PerformClick()
        ' The layaway needs a name, a phone, the first payment (10) and a number of days (30).
        Forms.Apartados.TextBox1.Text = "MARIA LOPEZ"
        Forms.Apartados.TextBox2.Text = "5559999"
        Forms.Apartados.TextBox3.Text = "10"
        Forms.Apartados.ComboBox1.Text = "30"
        Forms.Apartados.Button1.PerformClick()
        Assert.Equal("Articulos apartados correctamente", Dialogs.Texts.Last())
        Dim apartado As DataRow = Query("SAA", "SELECT * FROM t_apartadosDetalle").Rows.Cast(Of DataRow).Single()
        ' The layaway total is the sale's 29, with the first payment of 10 recorded as Abonado.
        Assert.Equal(29D, CDec(apartado("Total")))
        Assert.Equal(10D, CDec(apartado("Abonado")))
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasTEMP").Rows.Count)

        ' In the evaluation the trial notice (DemoPant) holds the sale screen for a moment.
        Espera(Function() Forms.PuntoVenta.Enabled)
        Forms.PuntoVenta.Button7.PerformClick()
        Forms.ApartadosMenu.Button2.PerformClick()
        Dim abonos = Forms.Apartado_Abonos
        ' Selecting the layaway fills its customer into TextBox3.
        abonos.ListView1.Items(0).Selected = True
        Assert.Equal("MARIA LOPEZ", abonos.TextBox3.Text)
        abonos.TextBox7.Text = "5"
        abonos.Button1.PerformClick()
        Assert.Equal("Abonado correctamente", Dialogs.Texts.Last())
        ' Abonado is 10 + 5 = 15. t_apartadosAbonos holds both payments, the first one and this
        ' one.
        Assert.Equal(15D, CDec(Query("SAA", "SELECT Abonado FROM t_apartadosDetalle").Rows(0)(0)))
        Assert.Equal(2, Query("SAA", "SELECT * FROM t_apartadosAbonos").Rows.Count)
    End Sub

    <Fact>
    Public Sub Monedero_Recarga()
        Query("SAA", "UPDATE t_empresa SET terminal = 1")
        monestatus()
        AbreCaja()
        ' Button1 shows only while the wallet is on (terminal = 1).
        Assert.True(Forms.PuntoVenta.Button1.Visible)
        Forms.PuntoVenta.Button1.PerformClick()
        Dim recarga = Forms.agregasaldomone
        recarga.TextBox1.Text = "M001"
        ' Button2 finds card M001 and shows its holder in Label4.
        recarga.Button2.PerformClick()
        Assert.Equal("JUAN PEREZ", recarga.Label4.Text)
        recarga.b2.PerformClick()
        recarga.b5.PerformClick()
        recarga.Button1.PerformClick()
        Dim tarjeta As DataRow = Query("SAA", "SELECT * FROM t_monedero WHERE Codigo = 'M001'").Rows(0)
        ' The top-up of 25 lands in Saldo (50 + 25 = 75) and in SaldoAbo, and one row is written
        ' to t_monederoFIJO.
        Assert.Equal(75D, CDec(tarjeta("Saldo")))
        Assert.Equal(25D, CDec(tarjeta("SaldoAbo")))
        Assert.Equal("25", Query("SAA", "SELECT Monto FROM t_monederoFIJO").Rows.Cast(Of DataRow).Single()(0).ToString)
        Assert.True(Forms.PuntoVenta.Enabled)
    End Sub

    ''' <summary>An article taxed at 8 percent, a one-digit rate, is sold at its price plus 8 percent.</summary>
    <Fact>
    Public Sub Venta_ArticuloConIvaDeUnDigito()
        ' Price 10 with impuesto 8.
        Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, categoria, pre_venta, impuesto, activo, suc1) VALUES ('1003', 'JUGO 1L', '2', '3', 10, 8, '1', 10)")
        AbreCaja()
        Vende("1003")
        ' 10 × 1.08 = 10.80, shown as "10.8".
        Assert.Equal("10.8", Forms.PuntoVenta.Label14.Text)
    End Sub

    <Fact>
    Public Sub PagoMixto_UnMontoNegativoNoCompensaElTope()
        AbreCaja()
        Vende("1001")
        Dim pago = Cobrar()
        ' A negative cheque would let a card amount above the 17.40 total pass the non-cash cap.
        Importe(pago.TextBox2, "-10")
        ' Without the negative cheque the card's 27.40 would be above the 17.40 total.
        Importe(pago.TextBox5, "27.40")
        pago.Button1.PerformClick()
        ' The payment is refused, so no header is written.
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasDetalle").Rows.Count)
    End Sub

    <Fact>
    Public Sub Touch_LaPaginaSiguienteLlegaAlUltimoArticulo()
        ' 25 articles in BEBIDAS; by description the last is REFRESCO COLA.
        For n As Integer = 1 To 22
            ' Codes 3001 to 3022, described JUGO 01 to JUGO 22. By description they sort after
            ' AGUA 1L and before QUESO FRESCO and REFRESCO COLA, giving 25 articles in BEBIDAS.
            Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, categoria, pre_venta, impuesto, activo, suc1) VALUES (@p0, @p1, '2', '3', 10, 16, '1', 10)", CStr(3000 + n), "JUGO " & n.ToString("00"))
        Next
        AbreCaja()
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F4)
        ' T1 opens BEBIDAS, and TRIGHT moves to the next page of tiles.
        Forms.PuntoVenta.T1.PerformClick()
        Forms.PuntoVenta.TRIGHT.PerformClick()
        Assert.Equal("REFRESCO COLA", Forms.PuntoVenta.T24.Text)
        ' INFO24 holds the code of the article on T24, which here is 1001.
        Assert.Equal("1001", INFO24)
    End Sub

    <Fact>
    Public Sub Apartado_SaldadoNoSeCancela()
        AbreCaja()
        Vende("1001", "1002")
        Forms.PuntoVenta.Button7.PerformClick()
        Forms.ApartadosMenu.Button1.PerformClick()
        Forms.Apartados.TextBox1.Text = "MARIA LOPEZ"
        Forms.Apartados.TextBox2.Text = "5559999"
        Forms.Apartados.TextBox3.Text = "10"
        Forms.Apartados.ComboBox1.Text = "30"
        Forms.Apartados.Button1.PerformClick()
        Espera(Function() Forms.PuntoVenta.Enabled)
        Forms.PuntoVenta.Button7.PerformClick()
        Forms.ApartadosMenu.Button2.PerformClick()
        Forms.Apartado_Abonos.ListView1.Items(0).Selected = True
        ' 19 is what is left of the 29 after the first 10, so the layaway is marked Saldada '1'.
        Forms.Apartado_Abonos.TextBox7.Text = "19"
        Forms.Apartado_Abonos.Button1.PerformClick()
        Assert.Equal("1", Query("SAA", "SELECT Saldada FROM t_apartadosDetalle").Rows(0)(0).ToString)
        ' Sold: the main menu's Apartados list by date shows it, and Delete leaves it and the stock.
        Forms.MainMenu.Show()
        Clic(Forms.MainMenu.TaskItem40)
        ' chk_Fechas filters the list by date. Button1 runs the search and the first row is
        ' selected for MainMenu.Button3.
        Forms.Apartados_Lista.chk_Fechas.Checked = True
        Clic(Forms.Apartados_Lista.Button1)
        Forms.Apartados_Lista.ListView1.Items(0).Selected = True
        Clic(Forms.MainMenu.Button3)
        Assert.Equal("0", Query("SAA", "SELECT Cancelada FROM t_apartadosDetalle").Rows(0)(0).ToString)
        ' Stock stays where the layaway left it: 100 − 1 and 50 − 1.
        Assert.Equal({99D, 49D}, {Existencia("1001"), Existencia("1002")})
    End Sub

    ''' <summary>The ticket printer this terminal names is no CUPS queue, so printing the ticket throws: the sale is still closed.</summary>
    <Fact>
    Public Sub PagoEfectivo_SinImpresoraLaVentaSeCierra()
        ' cargimpresoraeti then loads this queue name as the ticket printer.
        Query("SAA", "UPDATE t_maquinas SET ImpresoraPOS = 'NOEXISTE'")
        cargimpresoraeti()
        AbreCaja()
        Vende("1001")
        Dim pago = Cobrar()
        Importe(pago.TextBox1, "20")
        pago.Button1.PerformClick()
        ' Even with printing failing, the sale is saved as cash and t_ventasTEMP is emptied.
        Assert.Equal("EFECTIVO", Venta("1")("FormaPago"))
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_ventasTEMP").Rows.Count)
        ' The next sale number moves on to 2 as after a normal sale.
        Assert.Equal("2", Forms.PuntoVenta.Label11.Text)
        Forms.EnvioError = Nothing
    End Sub

    ''' <summary>A cash sale with the wallet read adds its points to the card's balance.</summary>
    <Fact>
    Public Sub PagoEfectivo_AbonaLosPuntosAlMonedero()
        ' With moneporc '2' a cash sale earns 2% of its total on the card.
        Query("SAA", "UPDATE t_empresa SET terminal = 1, moneporc = '2'")
        monestatus()
        AbreCaja()
        Vende("1001")
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F11)
        Forms.monederoleer.TextBox1.Text = "M001"
        Forms.monederoleer.Button1.PerformClick()
        Importe(Forms.PagosMIXPV.TextBox1, "20")
        Forms.PagosMIXPV.Button1.PerformClick()
        Dim tarjeta As DataRow = Query("SAA", "SELECT * FROM t_monedero WHERE Codigo = 'M001'").Rows(0)
        ' 17.40 × 2% = 0.348, so Saldo and SaldoAcu both go from 50 to 50.348.
        Assert.Equal({50.348D, 50.348D}, {CDec(tarjeta("Saldo")), CDec(tarjeta("SaldoAcu"))})
    End Sub

    <Fact>
    Public Sub VentaEnEspera_ConservaSusImportes()
        ' A parked sale's lines stay in t_ventasTEMP under its ID; the next sale of the same article recalculates its own line only.
        AbreCaja()
        ' A single 1001 is parked with neto 17.40 before the next sale starts.
        Vende("1001")
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F12)
        Forms.Pagos.Button1.PerformClick()
        Forms.PVPendientesmenu.Button1.PerformClick()
        Forms.PVPendientes.Button1.PerformClick()
        Vende("1001", "1001")
        ' Ordered by id, the parked line keeps 17.4, and the new line holds its own 2 × 17.40 =
        ' 34.8.
        Assert.Equal({"17.4", "34.8"}, Query("SAA", "SELECT neto FROM t_ventasTEMP ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
    End Sub
End Class
