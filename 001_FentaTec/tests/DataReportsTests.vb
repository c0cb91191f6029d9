''' <summary>
''' The report tables of DATAREPORTS.xsd (beside the exe): a report procedure reads the schema into its
''' DataSet, fills the table it names and registers it with the report (stubs/Stimulsoft), whose window
''' lists the registered rows.
''' </summary>
Public Class DataReportsTests
    Inherits TestBase

    <Fact>
    Public Sub VentasPorDia_FillsREP_VentasxDia_OneRowADay()
        Dim yesterday As String = Date.Today.AddDays(-1).ToString("yyyy/MM/dd")
        Dim today As String = Date.Today.ToString("yyyy/MM/dd")
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, Fechaventa, Neto, Efectivo, Cambio, Cancelada) VALUES (@p0, '1', @p1, 116, 116, 0, '0')", Terminal, yesterday)
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, Fechaventa, Neto, Efectivo, Cambio, Cancelada) VALUES (@p0, '2', @p1, 58, 100, 42, '0')", Terminal, today)
        ' A cancelled sale is left out of its day.
        Query("SAA", "INSERT INTO t_ventasDetalle (Caja, ID, Fechaventa, Neto, Efectivo, Cambio, Cancelada) VALUES (@p0, '3', @p1, 999, 999, 0, '1')", Terminal, today)

        Dim menu As MainMenu = Forms.MainMenu
        menu.Show()
        menu.TaskItem26.PerformClick()
        Dim rep As REPVentas = Forms.REPVentas
        rep.DateTimePicker1.Value = Date.Today.AddDays(-1)
        rep.DateTimePicker2.Value = Date.Today
        rep.ComboBox3.Text = Terminal
        rep.ListView1.Items(1).Focused = True
        rep.Button1.PerformClick()

        Dim window As Form = Application.OpenForms("StiReportWindow")
        Assert.NotNull(window)
        Assert.Empty(Dialogs.Texts)
        Dim text As String = window.Controls(0).Text
        window.Close()
        Assert.Contains("REPVentasxDia.mrt", window.Text)
        Assert.Contains("Tabla REP_VentasxDia (2 filas)", text)
        ' Fecha | VentaTotal | Efectivo | ...: cash is counted net of change.
        Dim days = text.Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) l.Split("|"c).Select(Function(c) c.Trim()).ToArray()).Where(Function(c) c(0) = yesterday OrElse c(0) = today).ToArray()
        Assert.Equal({yesterday, FormatCurrency(116), FormatCurrency(116)}, days(0).Take(3))
        Assert.Equal({today, FormatCurrency(58), FormatCurrency(58)}, days(1).Take(3))
        Assert.Contains("Totales = " & FormatCurrency(174), text)

        ' One day alone is that day's row.
        rep.DateTimePicker1.Value = Date.Today
        rep.Button1.PerformClick()
        window = Application.OpenForms("StiReportWindow")
        text = window.Controls(0).Text
        window.Close()
        Assert.Contains("Tabla REP_VentasxDia (1 filas)", text)
        Assert.Contains("Totales = " & FormatCurrency(58), text)

        salirclick()
        menu.Hide()
    End Sub
End Class
