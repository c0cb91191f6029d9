''' <summary>
''' Each picture box on this form switches the MDI workspace to one section, and the sales handlers
''' share one sequence. salirclick runs first, then MainMenu.TextBox1 receives a section key and
''' MainMenu.Button1–Button4 are enabled or disabled for that section. The target child form is then
''' hidden, given MainMenu as its MDI parent, placed at the top-left corner, shown, maximized and
''' filled by its list routine. The dated sections (tickets, remisiones, facturas, cotizaciones,
''' ncredito) also preset two date pickers to the first and last day of the current month before
''' monestatus and the form is shown.
''' </summary>
Public Class RDYVentas

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' When trial equals 1, cutx runs and CHEKOVENTAS is not reached; any other value goes to
        ' CHEKOVENTAS.
        If trial = 1 Then
            Call cutx()
        Else
            CHEKOVENTAS()
        End If

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        salirclick()
        ' MainMenu.TextBox1 carries the key of the active section, and each handler writes a
        ' different literal here.
        MainMenu.TextBox1.Text = "clientes"

        ' Button3 is left disabled for every section except cotizaciones, which enables all four
        ' buttons.
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True


        ' Hiding, then re-parenting and showing again, leaves an already open instance of the form
        ' docked in MainMenu at the corner and maximized.
        clientes.Hide()

        clientes.MdiParent = MainMenu
        clientes.StartPosition = "0,0"
        clientes.Left = 0
        clientes.Top = 0
        clientes.Show()
        clientes.WindowState = FormWindowState.Maximized

        ' Runs after the form is maximized, so the list fills the form in its final layout.
        clientelist()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        salirclick()
        MainMenu.TextBox1.Text = "monedero"

        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True


        monedero.Hide()

        monedero.MdiParent = MainMenu
        monedero.StartPosition = "0,0"
        monedero.Left = 0
        monedero.Top = 0
        monedero.Show()
        monedero.WindowState = FormWindowState.Maximized

        monelist()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        salirclick()
        MainMenu.TextBox1.Text = "tickets"

        ' Tickets differ from the other dated sections: Button1 is disabled here.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        Dim ano As Integer
        Dim mes As Integer
        Dim mes1 As Integer
        mes = Date.Now.Month
        ano = Date.Now.Year
        ' mes1 is the following month, used to find the last day of the current one; in December
        ' it would be 13, which is why the December branch below does not use it.
        mes1 = Date.Now.Month + 1
        ' Start of the range is day 01 of the current month, built as a year/month/day string and
        ' converted to a Date.
        tickets.DateTimePicker1.Value = Convert.ToDateTime(ano.ToString + "/" + mes.ToString + "/" + "01")
        Dim fecha As Date
        ' December case: January 1 of the current year plus one year gives January 1 of the next
        ' year, and one day less gives December 31.
        If mes = 12 Then
            fecha = Convert.ToDateTime(ano.ToString + "/" + "1" + "/" + "01").AddYears(1)
            fecha = fecha.AddDays(-1)
        Else
            ' Other months: the first day of the next month minus one day is the last day of this
            ' month, for example month 4 gives day 1 of month 5 and then day 30 of month 4, and
            ' month 2 gives 28 or 29 by the calendar.
            fecha = Convert.ToDateTime(ano.ToString + "/" + mes1.ToString + "/" + "01").AddDays(-1)
        End If

        ' The end date is set through Text as a yyyy/MM/dd string, while the start date above is
        ' assigned through Value.
        tickets.DateTimePicker2.Text = fecha.ToString("yyyy/MM/dd")
        tickets.Hide()

        ' monestatus is called after the date range is set and before the form is shown, in the
        ' same position in every dated section.
        monestatus()

        tickets.MdiParent = MainMenu
        tickets.StartPosition = "0,0"
        tickets.Left = 0
        tickets.Top = 0
        tickets.Show()
        tickets.WindowState = FormWindowState.Maximized

        ticketlist()

    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        salirclick()
        MainMenu.TextBox1.Text = "remisiones"

        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True

        ' Resetting remid to 0 together with remdelettemp puts the remisiones section back to a
        ' state with no current record each time it is opened.
        remid = 0
        remdelettemp()

        remisiones.Hide()
        Dim ano As Integer
        Dim mes As Integer
        Dim mes1 As Integer
        mes = Date.Now.Month
        ano = Date.Now.Year
        mes1 = Date.Now.Month + 1
        remisiones.DateTimePicker1.Value = Convert.ToDateTime(ano.ToString + "/" + mes.ToString + "/" + "01")
        Dim fecha As Date
        If mes = 12 Then
            fecha = Convert.ToDateTime(ano.ToString + "/" + "1" + "/" + "01").AddYears(1)
            fecha = fecha.AddDays(-1)
        Else
            fecha = Convert.ToDateTime(ano.ToString + "/" + mes1.ToString + "/" + "01").AddDays(-1)
        End If

        remisiones.DateTimePicker2.Text = fecha.ToString("yyyy/MM/dd")
        monestatus()

        remisiones.MdiParent = MainMenu
        remisiones.StartPosition = "0,0"
        remisiones.Left = 0
        remisiones.Top = 0
        remisiones.Show()
        remisiones.WindowState = FormWindowState.Maximized

        remisionlist()
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        salirclick()
        MainMenu.TextBox1.Text = "facturas"

        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        Dim ano As Integer
        Dim mes As Integer
        Dim mes1 As Integer
        mes = Date.Now.Month
        ano = Date.Now.Year
        mes1 = Date.Now.Month + 1
        facturas.DateTimePicker1.Value = Convert.ToDateTime(ano.ToString + "/" + mes.ToString + "/" + "01")
        Dim fecha As Date
        If mes = 12 Then
            fecha = Convert.ToDateTime(ano.ToString + "/" + "1" + "/" + "01").AddYears(1)
            fecha = fecha.AddDays(-1)
        Else
            fecha = Convert.ToDateTime(ano.ToString + "/" + mes1.ToString + "/" + "01").AddDays(-1)
        End If

        facturas.DateTimePicker2.Text = fecha.ToString("yyyy/MM/dd")
        ' factid and factdelettemp are reset here in the same way remid is reset for remisiones,
        ' before the form is shown and facturaslist runs.
        factid = 0
        factdelettemp()

        facturas.Hide()
        monestatus()

        facturas.MdiParent = MainMenu
        facturas.StartPosition = "0,0"
        facturas.Left = 0
        facturas.Top = 0
        facturas.Show()
        facturas.WindowState = FormWindowState.Maximized

        facturaslist()

    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        salirclick()
        MainMenu.TextBox1.Text = "cotizaciones"

        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = True
        MainMenu.Button4.Enabled = True
        Dim ano As Integer
        Dim mes As Integer
        Dim mes1 As Integer
        mes = Date.Now.Month
        ano = Date.Now.Year
        mes1 = Date.Now.Month + 1
        cotizaciones.DateTimePicker1.Value = Convert.ToDateTime(ano.ToString + "/" + mes.ToString + "/" + "01")
        Dim fecha As Date
        If mes = 12 Then
            fecha = Convert.ToDateTime(ano.ToString + "/" + "1" + "/" + "01").AddYears(1)
            fecha = fecha.AddDays(-1)
        Else
            fecha = Convert.ToDateTime(ano.ToString + "/" + mes1.ToString + "/" + "01").AddDays(-1)
        End If

        cotizaciones.DateTimePicker2.Text = fecha.ToString("yyyy/MM/dd")


        ' COTID is zeroed and COTdelettemp runs after the date pickers are set but before the form
        ' is hidden and re-shown.
        COTID = 0
        COTdelettemp()
        cotizaciones.Hide()
        monestatus()

        cotizaciones.MdiParent = MainMenu
        cotizaciones.StartPosition = "0,0"
        cotizaciones.Left = 0
        cotizaciones.Top = 0
        cotizaciones.Show()
        cotizaciones.WindowState = FormWindowState.Maximized

        COTlist()
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        salirclick()
        MainMenu.TextBox1.Text = "ncredito"

        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        ' ncredid is reset, but no temp-delete routine is called for this section.
        ncredid = 0
        ncredito.Hide()
        Dim ano As Integer
        Dim mes As Integer
        Dim mes1 As Integer
        mes = Date.Now.Month
        ano = Date.Now.Year
        mes1 = Date.Now.Month + 1
        ncredito.DateTimePicker1.Value = Convert.ToDateTime(ano.ToString + "/" + mes.ToString + "/" + "01")
        Dim fecha As Date
        If mes = 12 Then
            fecha = Convert.ToDateTime(ano.ToString + "/" + "1" + "/" + "01").AddYears(1)
            fecha = fecha.AddDays(-1)
        Else
            fecha = Convert.ToDateTime(ano.ToString + "/" + mes1.ToString + "/" + "01").AddDays(-1)
        End If

        ncredito.DateTimePicker2.Text = fecha.ToString("yyyy/MM/dd")
        monestatus()

        ncredito.MdiParent = MainMenu
        ncredito.StartPosition = "0,0"
        ncredito.Left = 0
        ncredito.Top = 0
        ncredito.Show()
        ncredito.WindowState = FormWindowState.Maximized

        ncreditolist()
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        salirclick()
        MainMenu.TextBox1.Text = "pagoscli"

        ' Only Button4 stays enabled for the payments section.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True

        pagoscliente.Hide()
        ' combopagos runs while the form is hidden, before it is re-parented and shown.
        combopagos()
        pagoscliente.MdiParent = MainMenu
        pagoscliente.StartPosition = "0,0"
        pagoscliente.Left = 0
        pagoscliente.Top = 0
        ' Unlike the other sections, this form is not maximized and no list routine runs after
        ' Show.
        pagoscliente.Show()
    End Sub

    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click

        ' Listareg is shown on its own, with no MDI parent or position set here.
        Listareg.Show()
        ' ComboBox1 is filled from SERIAL after the form is shown, and loadventas runs once that
        ' value is in place.
        Listareg.ComboBox1.Text = SERIAL

        loadventas()

    End Sub
End Class
