Public Class RDYProveedores

    ''' <summary>
    ''' Each handler here follows one pattern: call Salirclick, store a key in MainMenu.TextBox1,
    ''' set MainMenu's four buttons, hide the target form, make it an MDI child of MainMenu at the
    ''' top-left corner, show it, then fill it. This one enables Button1, Button2 and Button4 and
    ''' disables Button3.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Salirclick()
        MainMenu.TextBox1.Text = "proveedores"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        proveedores.Hide()
        proveedores.MdiParent = MainMenu
        proveedores.StartPosition = "0,0"
        proveedores.Left = 0
        proveedores.Top = 0
        proveedores.Show()
        proveedores.WindowState = FormWindowState.Maximized
        ' The provider list is filled only after the form is shown and maximized.
        provlist()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim year As Integer
        Dim a As String
        Salirclick()
        MainMenu.TextBox1.Text = "ordencompra"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        ' For month 12, siguiente becomes 13, which would be no valid month, so the December case
        ' is handled on its own below.
        Dim mes As Integer = Date.Now.Month
        year = Date.Now.Year
        Dim siguiente As Integer = Date.Now.Month + 1
        ' Sets the start picker to the first day of the current month by parsing a "year/month/01"
        ' string.
        ordencompra.DateTimePicker1.Value = Convert.ToDateTime(year.ToString + "/" + mes.ToString + "/01")
        Dim dateTime1 As DateTime
        If mes = 12 Then
            ' December: January 1 of this year plus one year, minus one day, gives December 31.
            dateTime1 = Convert.ToDateTime(year.ToString + "/01/01").AddYears(1)
            dateTime1 = dateTime1.AddDays(-1)
        Else
            ' Other months: the first of the next month minus one day is the last day of this
            ' month. For month 4, "/5/01" less a day gives April 30.
            dateTime1 = Convert.ToDateTime(year.ToString + "/" + siguiente.ToString + "/01").AddDays(-1)

        End If
        a = dateTime1.ToString("yyyy/MM/dd")
        ordencompra.DateTimePicker2.Text = a

        ' OCdid is reset to 0 before monestatus and OClist run.
        OCdid = 0
        monestatus()
        ordencompra.Hide()
        ordencompra.MdiParent = MainMenu
        ordencompra.StartPosition = "0,0"
        ordencompra.Left = 0
        ordencompra.Top = 0
        ordencompra.Show()
        ordencompra.WindowState = FormWindowState.Maximized
        OClist()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Salirclick()
        MainMenu.TextBox1.Text = "pagosprov"
        ' Payments disable Button1, Button2 and Button3, and the form is not maximized.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        pagoprov.Hide()
        ' Both fill calls run while the form is hidden, before Show.
        provcombopago()
        lispagoestruct()
        pagoprov.MdiParent = MainMenu
        pagoprov.StartPosition = "0,0"
        pagoprov.Left = 0
        pagoprov.Top = 0
        pagoprov.Show()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Dim year As Integer
        Dim a As String
        Dim mes As Integer = Date.Now.Month
        year = Date.Now.Year
        Dim siguiente As Integer = Date.Now.Month + 1
        ' Same current-month range as PictureBox2, but set before Salirclick runs.
        Fcheques.DateTimePicker1.Value = Convert.ToDateTime(year.ToString + "/" + mes.ToString + "/01")
        Dim dateTime1 As DateTime
        If mes = 12 Then
            dateTime1 = Convert.ToDateTime(year.ToString + "/01/01").AddYears(1)
            dateTime1 = dateTime1.AddDays(-1)
        Else
            dateTime1 = Convert.ToDateTime(year.ToString + "/" + siguiente.ToString + "/01").AddDays(-1)

        End If
        a = dateTime1.ToString("yyyy/MM/dd")
        Fcheques.DateTimePicker2.Text = a

        Salirclick()
        MainMenu.TextBox1.Text = "cheques"
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        Fcheques.Hide()
        CHdid = 0
        monestatus()
        Fcheques.MdiParent = MainMenu
        Fcheques.StartPosition = "0,0"
        Fcheques.Left = 0
        Fcheques.Top = 0
        Fcheques.Show()
        Fcheques.WindowState = FormWindowState.Maximized
        ' The three fill calls run after the form is shown, in this order.
        chlistestru()
        CHlist()
        prov2CHlist()
    End Sub

End Class
