''' <summary>
''' The sales reports (MainMenu, Reportes, Ventas): the report procedure reads the register's sales
''' for the chosen dates and registers them with the report (stubs/Stimulsoft), whose window lists
''' them with the dates.
''' </summary>
Public Class ReportesTests
    Inherits TestBase

    <Fact>
    Public Sub VentasSinFacturar_ListsTheDaysTwoSales_WithTheDates()
        Dim today As String = Date.Today.ToString("yyyy/MM/dd")
        ' Sales without a customer, as the point of sale writes them (IDCliente '0').
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, IDCliente, Fechaventa, Neto, Efectivo, Cambio, Cancelada, Ticket, Remision, Facturada) VALUES (@p0, '1', '0', @p1, 116, 116, 0, '0', '1', '0', '0')", Terminal, today)
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, IDCliente, Fechaventa, Neto, Efectivo, Cambio, Cancelada, Ticket, Remision, Facturada) VALUES (@p0, '2', '0', @p1, 58, 100, 42, '0', '1', '0', '0')", Terminal, today)
        ' Yesterday's sale is outside the chosen day.
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, IDCliente, Fechaventa, Neto, Efectivo, Cambio, Cancelada, Ticket, Remision, Facturada) VALUES (@p0, '3', '0', @p1, 999, 999, 0, '0', '1', '0', '0')", Terminal, Date.Today.AddDays(-1).ToString("yyyy/MM/dd"))

        Dim menu As MainMenu = Forms.MainMenu
        menu.Show()
        menu.TaskItem26.PerformClick()
        Dim rep As REPVentas = Forms.REPVentas
        rep.DateTimePicker1.Value = Date.Today
        rep.DateTimePicker2.Value = Date.Today
        rep.ComboBox3.Text = Terminal
        rep.ListView1.Items(0).Focused = True
        rep.Button1.PerformClick()

        Dim window As Form = Application.OpenForms("StiReportWindow")
        Assert.NotNull(window)
        Assert.Empty(Dialogs.Texts)
        Dim text As String = window.Controls(0).Text
        window.Close()
        Assert.Contains("REPVentasDetalle.mrt", window.Text)
        Assert.Contains("Fechaini = " & today, text)
        Assert.Contains("Fechafin = " & today, text)
        Assert.Contains("Caja = " & Terminal, text)
        Assert.Contains("Tabla REPVentasDetalle (2 filas)", text)
        Assert.Contains(FormatCurrency(116), text)
        Assert.Contains(FormatCurrency(58), text)
        Assert.DoesNotContain(FormatCurrency(999), text)

        salirclick()
        menu.Hide()
    End Sub
End Class
