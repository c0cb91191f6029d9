''' <summary>
''' The report screens of MainMenu's Reportes group (REPVentas, REPcompras, REPcliprov, ComiREP,
''' graficayear): each procedure computes its rows from the data and hands them to the report
''' (stubs/Stimulsoft), whose window lists them. Three tickets on two days of May 2024 (one without
''' VAT, two of them by agent 1) and an invoice are written straight into SAA.mdb.
''' </summary>
Public Class ReportesVentasTests
    Inherits TestBase

    ''' <summary>
    ''' Each test starts from the same May 2024 data in SAA.mdb: customer 1, provider 1, agent 1 at
    ''' a 5% commission, and three articles, of which only GALLETAS carries no VAT.
    ''' </summary>
    Public Sub New()
        Query("SAA", "INSERT INTO t_clientes (ID, Nombre, activo) VALUES ('1', 'PUBLICO EN GENERAL', '1')")
        Query("SAA", "INSERT INTO t_proveedores (ID, Nombre, Activo) VALUES ('1', 'PAPELERIA DEL CENTRO', '1')")
        Query("SAA", "INSERT INTO t_comisionistas (IDCOM, Nombre, Comision) VALUES (1, 'CARLOS VENDEDOR', 0.05)")
        Query("SAA", "INSERT INTO t_productos (codigo, Descripcion, Tipo, Medida, costo, pre_venta, impuesto, activo, suc1) VALUES ('750100', 'REFRESCO COLA', '2', 'PZA', '8', 15, 16, '1', 50), ('750200', 'GALLETAS', '2', 'PZA', '10', 18, 0, '1', 30), ('750300', 'AGUA 1L', '2', 'PZA', '5', 10, 16, '1', 40)")
        ' Each array holds ID, IDFact, date, Neto and IDComi. Rows with an empty IDFact are
        ' tickets (Ticket '1', Facturada '0'); the last row is invoice 1 (Ticket '0', Facturada
        ' '1'). Agent 1 sold tickets 1 and 3, for 34.8 + 34.8 = 69.6.
        For Each v In {({"1", "", "2024/05/10", "34.8", "1"}), ({"2", "", "2024/05/10", "18", "0"}), ({"3", "", "2024/05/12", "34.8", "1"}), ({"", "1", "2024/05/12", "11.6", "0"})}
            Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, IDRem, IDFact, Cajero, IDComi, IDCliente, IDSucursal, Fechaventa, FechaFact, Neto, Efectivo, Cambio, Tcredito, Creditocli, Transferencia, Cheque, Monedero, MonedaPago, Cancelada, Ticket, Remision, Facturada, FacturadaCFID) VALUES (@p0, @p1, '', @p2, 'admin', @p5, '1', '1', @p3, @p3, @p4, @p4, 0, 0, 0, 0, 0, 0, '0', '0', @p6, '0', @p7, '0')",
                  Terminal, v(0), v(1), v(2), CDec(v(3)), v(4), If(v(1) = "", "1", "0"), If(v(1) = "", "0", "1"))
        Next
        ' The sale lines match the headers: 2 × 15 = 30 plus 16% is 34.8, and 3 × 10 plus 16% is
        ' also 34.8. The invoice line is 1 × 10 plus 16%, which is 11.6. The 18 line has no VAT.
        Query("SAA", "INSERT INTO t_ventasREG (Caja, ID, IDFact, IDRem, codigoart, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, Cancelada) VALUES (@p0, '1', '', '', '750100', 2, 15, 30, 0, 30, '16', 34.8, '0'), (@p0, '2', '', '', '750200', 1, 18, 18, 0, 18, '0', 18, '0'), (@p0, '3', '', '', '750300', 3, 10, 30, 0, 30, '16', 34.8, '0'), (@p0, '', '1', '', '750300', 1, 10, 10, 0, 10, '16', 11.6, '0')", Terminal)
        Forms.MainMenu.Show()
    End Sub

    ''' <summary>
    ''' The range covers all of May 2024, so both sale days, the 10th and the 12th, fall inside it.
    ''' </summary>
    Private Shared Sub Mayo(desde As DateTimePicker, hasta As DateTimePicker)
        desde.Value = New Date(2024, 5, 1)
        hasta.Value = New Date(2024, 5, 31)
    End Sub

    ''' <summary>A report of REPVentas's list (the first two have their own tests in ReportesTests and DataReportsTests, the one with VAT below).</summary>
    <Theory>
    <InlineData(2, "REPVentasDetalleFACT.mrt", "Tabla REPVentasDetalle (1 filas)")>
    <InlineData(3, "REPVentasDetalle.mrt", "Tabla REPVentasDetalle (3 filas)")>
    <InlineData(4, "REPTOPproductos.mrt", "Tabla TOParticulo (3 filas)")>
    <InlineData(5, "REP3.mrt", "Tabla t_Rep2_0 (3 filas)")>
    <InlineData(7, "REP2.mrt", "Tabla t_Rep1_0 (1 filas)")>
    <InlineData(8, "REP4.mrt", "Tabla t_GANANCIAS (3 filas)")>
    Public Sub ReporteDeVentas_DelMes(fila As Integer, plantilla As String, contiene As String)
        Clic(Forms.MainMenu.TaskItem26)
        Dim rep As REPVentas = Forms.REPVentas
        Mayo(rep.DateTimePicker1, rep.DateTimePicker2)
        rep.ComboBox1.Text = "admin"
        rep.ComboBox3.Text = Terminal
        ' The row number picks which report Button1 generates. Row 2 finds only the single
        ' invoice, and row 3 finds the three tickets.
        Selecciona(rep.ListView1, fila)
        rep.Button1.PerformClick()
        Dim texto As String = Reporte()
        Assert.Contains(plantilla, texto)
        Assert.Contains(contiene, texto)
        ' Generating a report also records the register chosen in ComboBox3.
        Assert.Equal(Terminal, CajaReportesSelected)
        salirclick()
    End Sub

    <Fact>
    Public Sub ReporteDeVentas_SinReporteElegido_OSinVentas()
        Clic(Forms.MainMenu.TaskItem26)
        Dim rep As REPVentas = Forms.REPVentas
        ' With no report chosen, the first click adds no dialog text, because the assertion below
        ' expects exactly one message.
        rep.Button1.PerformClick()
        Selecciona(rep.ListView1, 0)
        ' Row 0 uses the pickers' default dates, and no seeded sale falls on them, so only the
        ' no-records message appears.
        rep.Button1.PerformClick()
        Assert.Equal({"No existen Registros en la seleccion de fechas que se realizo."}, Dialogs.Texts)
        salirclick()
    End Sub

    ''' <summary>The report of sales with VAT totals the month anew each time it is generated.</summary>
    <Fact>
    Public Sub VentasConIVA_DosVeces_ElTotalNoSeAcumula()
        Clic(Forms.MainMenu.TaskItem26)
        Dim rep As REPVentas = Forms.REPVentas
        Mayo(rep.DateTimePicker1, rep.DateTimePicker2)
        Selecciona(rep.ListView1, 6)
        ' The report is generated twice, and the second run must show the same total. If the total
        ' carried over between runs, the second pass would show 162.4 instead.
        For vez As Integer = 1 To 2
            rep.Button1.PerformClick()
            Dim texto As String = Reporte()
            Assert.Contains("REP1.mrt", texto)
            Assert.Contains("Tabla t_Rep1_0 (2 filas)", texto)
            ' 81.2 is 34.8 + 34.8 + 11.6, the VAT-bearing lines of both tickets and the invoice.
            ' The 18 ticket without VAT is left out.
            Assert.Contains(FormatCurrency(81.2D), texto)
        Next
        salirclick()
    End Sub

    <Fact>
    Public Sub ReporteDeCompras_DelMes_YPorProveedor()
        NuevoGasto(New Date(2024, 5, 3), "500")
        NuevaOrden(New Date(2024, 5, 4), {"750100", "10", "20"})
        Clic(Forms.MainMenu.TaskItem27)
        Dim rep As REPcompras = Forms.REPcompras
        Mayo(rep.DateTimePicker1, rep.DateTimePicker2)
        ' The per-provider button, pressed before any provider is chosen, only shows the
        ' no-records dialog.
        rep.Button2.PerformClick()
        Assert.Equal({"No existen Registros en la seleccion de fechas que se realizo."}, Dialogs.Texts)
        rep.Button1.PerformClick()
        Dim texto As String = Reporte()
        Assert.Contains("REPComprasDetalle.mrt", texto)
        Assert.Contains("Tabla REPOCDetalle (1 filas)", texto)
        Assert.Contains("Tabla REPOCDetalleGASTO (1 filas)", texto)
        ' Choosing the first provider puts its ID into Label6. The per-provider report then uses
        ' that provider.
        rep.ComboBox1.SelectedIndex = 0
        Assert.Equal("1", rep.Label6.Text)
        rep.Button2.PerformClick()
        texto = Reporte()
        Assert.Contains("REPComprasDetallePROV.mrt", texto)
        Assert.Contains("Proveedor = PAPELERIA DEL CENTRO", texto)
        salirclick()
    End Sub

    <Fact>
    Public Sub Catalogos_DeClientesYProveedores()
        Clic(Forms.MainMenu.TaskItem24)
        ' Button1 reports the customer catalog and Button2 the provider catalog, each read through
        ' Reporte.
        Forms.REPcliprov.Button1.PerformClick()
        Assert.Contains("PUBLICO EN GENERAL", Reporte())
        Forms.REPcliprov.Button2.PerformClick()
        Assert.Contains("PAPELERIA DEL CENTRO", Reporte())
        salirclick()
    End Sub

    <Fact>
    Public Sub Comisionistas_ComisionYVentasDelMes()
        Clic(Forms.MainMenu.TaskItem28)
        Dim rep As ComiREP = Forms.ComiREP
        Mayo(rep.DateTimePicker1, rep.DateTimePicker2)
        rep.Button1.PerformClick()
        Dim agente As ListViewItem = rep.ListView1.Items.Cast(Of ListViewItem).Single()
        ' The commission is 5% of agent 1's 69.6, which gives 3.48. Only one agent has sales, so
        ' the list holds a single item.
        Assert.Equal({"1", "CARLOS VENDEDOR", FormatCurrency(3.48), FormatCurrency(69.6)}, agente.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        rep.Button2.PerformClick()
        Dim texto As String = Reporte()
        Assert.Contains("REPComisiones.mrt", texto)
        Assert.Contains("CARLOS VENDEDOR", texto)
        rep.Button4.PerformClick()
    End Sub

    ''' <summary>The article reports of REPArticulos (the one of articles sold with their cost is in DatosJetTests).</summary>
    <Fact>
    Public Sub Articulos_CatalogoYStockConLasSucursales_YElPrecioEnDolares()
        ' A dollar price is set on one article only, so 1.25 must come from that field in both
        ' reports below.
        Query("SAA", "UPDATE t_productos SET pre_ventaDOLLAR = 1.25 WHERE codigo = '750300'")
        Clic(Forms.MainMenu.TaskItem23)
        Dim rep As REPArticulos = Forms.REPArticulos
        rep.Button1.PerformClick()
        Dim texto As String = Reporte()
        Assert.Contains("REParticulos.mrt", texto)
        Assert.Contains("Tabla REPArticulos (3 filas)", texto)
        Assert.Contains(FormatCurrency(1.25), texto)
        rep.Button2.PerformClick()
        texto = Reporte()
        Assert.Contains("REParticulosSTOCK.mrt", texto)
        Assert.Contains("Tabla REPArticulos (3 filas)", texto)
        ' The stock report labels the suc1 column with the branch name MATRIZ.
        Assert.Contains("suc1 = MATRIZ", texto)
        Assert.Contains(FormatCurrency(1.25), texto)
        salirclick()
    End Sub

    <Fact>
    Public Sub Grafica_VentasYComprasPorMes()
        NuevaOrden(New Date(2024, 5, 3), {"750100", "10", "50"})
        Clic(Forms.MainMenu.TaskItem21)
        Dim grafica As graficayear = Forms.graficayear
        ' The chart covers the year that starts at this date. Row ID 5 of t_graficas1 holds May.
        grafica.DateTimePicker1.Value = New Date(2024, 1, 1)
        grafica.Button1.PerformClick()
        Dim mayo As DataRow = Query("SAA", "SELECT * FROM t_graficas1 WHERE ID = 5").Rows(0)
        ' Sales are 34.8 + 18 + 34.8 + 11.6 = 99.2. Purchases come from the order of 10 units at
        ' 50, which is 500, plus the 16% VAT of 750100, giving 580.
        Assert.Equal({99.2D, 580D}, {CDec(mayo("VENTAS")), CDec(mayo("COMPRAS"))})
        ' The test waits for the report window to open before reading it.
        Espera(Function() Application.OpenForms("StiReportWindow") IsNot Nothing)
        Assert.Contains("GRAFICA.mrt", Reporte())
        grafica.Button2.PerformClick()
    End Sub

    Public Overrides Sub Dispose()
        ' Report windows are closed so that the next test's Reporte does not read a window left
        ' open by this one.
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(w) w.Name = "StiReportWindow").ToList()
            f.Close()
        Next
        ' The report forms are cleared so that each test gets its forms with fresh controls and
        ' selections.
        Forms.REPVentas = Nothing
        Forms.REPcompras = Nothing
        Forms.REPcliprov = Nothing
        Forms.ComiREP = Nothing
        Forms.graficayear = Nothing
        Forms.LoadGanancias = Nothing
        Forms.REPArticulos = Nothing
        Forms.MainMenu.Hide()
        MyBase.Dispose()
    End Sub

    ''' <summary>The profit report counts a weighed article with all its decimals, and lists only this register's rows of t_RepDif.</summary>
    <Fact>
    Public Sub Ganancias_CantidadesDeTresDecimales_SoloDeEstaCaja()
        ' The update hits both the ticket 3 line and the invoice line, so 750300 sums to 0.125 +
        ' 0.125 = 0.25. At cost 5, that is 1.25.
        Query("SAA", "UPDATE t_ventasREG SET cantidad = 0.125 WHERE codigoart = '750300'")
        ' This row belongs to another register. The report still lists only its three articles,
        ' because it keeps to this register's rows.
        Query("SAA", "INSERT INTO t_RepDif (Maquina, Codigo, Cantidad, CostoProvTOT, CostoVentaTOT, DiferenciaTOT) VALUES ('CAJA2', '750200', 5, 50, 90, 40)")
        Clic(Forms.MainMenu.TaskItem26)
        Dim rep As REPVentas = Forms.REPVentas
        Mayo(rep.DateTimePicker1, rep.DateTimePicker2)
        Selecciona(rep.ListView1, 8)
        rep.Button1.PerformClick()
        Assert.Contains("Tabla t_GANANCIAS (3 filas)", Reporte())
        Dim fila As DataRow = Query("SAA", "SELECT * FROM t_RepDif WHERE Maquina = @p0 AND Codigo = '750300'", Terminal).Rows(0)
        ' If the quantities were rounded, 0.125 would not add up to 0.25, and the cost would not
        ' come to 1.25.
        Assert.Equal({0.25D, 1.25D}, {CDec(fila("Cantidad")), CDec(fila("CostoProvTOT"))})
        salirclick()
    End Sub
End Class
