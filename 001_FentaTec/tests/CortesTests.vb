''' <summary>
''' The cash cuts from the sale screen's admin panel (F6): cut X at the end of a shift (cortexfin), cut Z
''' at the end of the day (cortez), and the list of past X cuts with its reprint (CorteXlist).
''' </summary>
Public Class CortesTests
    Inherits PuntoVentaBase

    ''' <summary>A shift with one sale of 46.40 paid with 100 in cash.</summary>
    Private Sub TurnoConUnaVenta()
        AbreCaja()
        Vende("1001", "1001", "1002")
        Dim pago = Cobrar()
        Importe(pago.TextBox1, "100")
        pago.Button1.PerformClick()
    End Sub

    Private Sub CorteX(conteo As String)
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F6)
        Forms.PVAdmin.Button74.PerformClick()
        Forms.cortexfin.TextBox3.Text = conteo
        Forms.cortexfin.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub CorteX_CierraElTurno_YAbreElSiguiente()
        TurnoConUnaVenta()
        CorteX("540")
        Dim corte As DataRow = Query("SAA", "SELECT * FROM t_cortex WHERE NumCorteX = '1'").Rows(0)
        Assert.Equal(46.4D, CDec(corte("ConteoEfectivo")))
        Assert.Equal(540D, CDec(corte("ConteoCajero")))
        ' The float of 500 plus the cash of the sale, less what was counted.
        Assert.Equal(6.4D, CDec(corte("Diferencia")))
        Assert.Equal(Today.ToString("yyyy/MM/dd"), corte("FinalFecha2"))
        Assert.Equal("2", Query("SAA", "SELECT CorteX FROM t_maquinas").Rows(0)(0))
        ' The next shift asks its float.
        Assert.True(Forms.cortex.Visible)
    End Sub

    <Fact>
    Public Sub CorteZ_ResumenDelDia()
        TurnoConUnaVenta()
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F6)
        Forms.PVAdmin.Button75.PerformClick()
        Assert.Equal(Today.ToString("yyyy/MM/dd"), Forms.cortez.TextBox2.Text)
        Forms.cortez.Button1.PerformClick()
        Dim detalle = Query("SAA", "SELECT Codigo, Cantidad FROM t_corteZDetalle ORDER BY Codigo").Rows.Cast(Of DataRow)
        Assert.Equal({"1001:2", "1002:1"}, detalle.Select(Function(r) r(0).ToString & ":" & r(1).ToString))
        Dim datos = Renglones(Ticket())
        Assert.Equal(FormatCurrency(46.4), datos("TOTAL DE VENTAS: "))
        Assert.Equal(FormatCurrency(46.4), datos("Ventas en Efectivo: "))
        Assert.True(Forms.MainMenu.Visible)
        Forms.EnvioError = Nothing
    End Sub

    <Fact>
    Public Sub CortesX_ListaYReimpresion()
        TurnoConUnaVenta()
        CorteX("546.40")
        Clic(Forms.MainMenu.TaskItem34)
        Dim lista = Forms.CorteXlist
        Assert.Equal("1", lista.ListView1.Items(0).SubItems(0).Text)
        lista.ListView1.FocusedItem = lista.ListView1.Items(0)
        lista.ListView1.Items(0).Selected = True
        lista.Button2.PerformClick()
        Dim ds As DataSet = Ticket()
        Dim datos = Renglones(ds)
        Assert.Equal(FormatCurrency(46.4), datos("TOTAL DE VENTAS: "))
        Assert.Equal(FormatCurrency(46.4), datos("Ventas en Efectivo: "))
        Forms.CorteXlist = Nothing
        Forms.EnvioError = Nothing
    End Sub

    <Fact>
    Public Sub CorteZ_EfectivoEsperado_SumaLosFondosDeLosTurnosDelDia()
        TurnoConUnaVenta()
        CorteX("546.40")
        Forms.cortex.TextBox1.Text = "200"
        Forms.cortex.Button1.PerformClick()
        Espera(Function() Forms.PuntoVenta.Visible)
        Vende("1001", "1001", "1002")
        Dim pago = Cobrar()
        Importe(pago.TextBox1, "100")
        pago.Button1.PerformClick()
        Tecla(Forms.PuntoVenta.TextBox2, Keys.F6)
        Forms.PVAdmin.Button75.PerformClick()
        Forms.cortez.Button1.PerformClick()
        ' Cash of both sales plus the fondos of both shifts, 500 and 200.
        Assert.Equal(FormatCurrency(792.8), Renglones(Ticket())("Efectivo + Apartados: : "))
        Forms.EnvioError = Nothing
    End Sub

    <Fact>
    Public Sub CorteX_ReciboYReimpresionConMuchosArticulos_SiguenEnOtraPagina()
        AbreCaja()
        For codigo = 1 To 80
            Query("SAA", "INSERT INTO t_corteXDetalle (Maquina, ID, Cantidad, Codigo) VALUES (@p0, '1', 1, @p1)", Terminal, CStr(codigo))
        Next
        Dim vista As New Drawing.Printing.PreviewPrintController
        Forms.cortexfin.CheckBox1.Checked = True
        Forms.cortexfin.PrintDocument1.PrintController = vista
        Dim reimpresion As New Drawing.Printing.PreviewPrintController
        Forms.CorteXlist.TextBox3.Text = "500"
        Forms.CorteXlist.CheckBox1.Checked = True
        Forms.CorteXlist.PrintDocument1.PrintController = reimpresion
        IDCorteXReimp = "1"
        imppos = "POS58"
        imprimircortex()
        imprimircortexREIMP()
        imppos = ""
        Forms.CorteXlist = Nothing
        ' The header and 80 rows of 15 points do not fit on one page.
        Assert.True(vista.GetPreviewPageInfo().Length > 1)
        Assert.True(reimpresion.GetPreviewPageInfo().Length > 1)
    End Sub
End Class
