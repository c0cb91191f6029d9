' Handles the main window's menu and explorer-bar clicks, opening each business screen as a
' maximised MDI child of this form and setting up the shared toolbar. Most handlers follow one
' order: salirclick() runs, TextBox1 receives a screen key, and Button1 to Button4 (wired to
' nuevoclick, editarclick, borrarclick and salirclick) are enabled to suit that screen. The form's
' default instance is then hidden, parented, placed at 0,0, shown and maximised, and its list
' loader runs last. Closing goes through the salir flag and the ClosingSYS form, and the trial
' flag chooses both the license label and whether cutx() or CHEKOVENTAS() handles readings.
Imports XPExplorerBar

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    Private WithEvents TaskItem35 As XPExplorerBar.TaskItem
    Public WithEvents menu9 As XPExplorerBar.Expando

#Region "Botones Menu Principal"
    ''' <summary>
    ''' Does not close the window directly; it shows ClosingSYS and disables this form, so the menus
    ''' cannot be used while that form is open.
    ''' </summary>
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ClosingSYS.Show()
        Me.Enabled = False
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' A trial value of "1" shows the released-license label in green; any other value shows
        ' the trial label in red.
        If trial = "1" Then
            about.Label2.Text = "LICENCIA LIBERADA"
            about.Label2.ForeColor = System.Drawing.Color.DarkGreen
        Else
            about.Label2.Text = "LICENCIA DE PRUEBA"
            about.Label2.ForeColor = System.Drawing.Color.DarkRed
        End If
        about.Show()
    End Sub
    Private Sub MainMenu_FormClosed(ByVal sender As System.Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Hides the tray icon once the window has closed, so it is not left visible after exit.
        trayicon.Visible = False
    End Sub
    Private Sub MainMenu_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While salir is "0" every close attempt is cancelled and routed to ClosingSYS, with this
        ' form disabled; the close only goes through once salir holds another value.
        If salir = "0" Then
            e.Cancel = True
            ClosingSYS.Show()
            Me.Enabled = False
        Else
        End If
    End Sub
    Private Sub MainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Which of these four toolbar buttons can be pressed is decided by each screen handler below,
    ''' not here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        nuevoclick()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        editarclick()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        borrarclick()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        salirclick()
    End Sub
    Private Sub d2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d2.Click
        ' salirclick() runs before the new key is written to TextBox1. Users is the only screen
        ' here with all four buttons enabled, and userlist() fills it only after the form is shown
        ' and maximised.
        salirclick()
        TextBox1.Text = "usuarios"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        usuarios.Hide()
        usuarios.MdiParent = Me
        usuarios.StartPosition = "0,0"
        usuarios.Left = 0
        usuarios.Top = 0
        usuarios.Show()
        usuarios.WindowState = FormWindowState.Maximized
        userlist()
    End Sub
    Private Sub d1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d1.Click
        salirclick()
        TextBox1.Text = "empresa"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True
        empresa.Hide()
        ' empload() fills the company form before it is attached and shown. Unlike the list
        ' screens it is not maximised, and only Button4 stays usable.
        empload()
        empresa.MdiParent = Me
        #Disable Warning BC42016 ' Conversión a 'Integer' a partir de tipo 'String'.
        empresa.StartPosition = "0,0"
        empresa.Left = 0
        #Enable Warning BC42016 ' Conversión a 'Integer' a partir de tipo 'String'.
        empresa.Top = 0
        empresa.Show()
    End Sub
    Private Sub d7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d7.Click
        ' RED opens as its own window, not as an MDI child, and its Button3 is hidden before
        ' getaccesspath() runs.
        RED.Button3.Visible = False
        getaccesspath()
        RED.Show()
    End Sub
    Private Sub LecturasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LecturasToolStripMenuItem.Click
        ' With trial equal to 1, readings go to cutx(); every other value sends them to
        ' CHEKOVENTAS().
        If trial = 1 Then
            cutx()
        Else
            CHEKOVENTAS()
        End If
    End Sub
    Private Sub d3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d3.Click
        ' Uses the same dispatch as the readings menu item, so both entry points behave alike.
        If trial = 1 Then
            cutx()
        Else
            CHEKOVENTAS()
        End If
    End Sub
#End Region
#Region "Menu usuarios-emp"

#End Region
#Region "MENU 1"
    Private Sub d333_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d333.Click
        salirclick()
        TextBox1.Text = "clientes"
        Button1.Enabled = True
        Button2.Enabled = True
        ' Clients can be created and edited, but Button3 stays disabled, so there is no delete
        ' from this screen.
        Button3.Enabled = False
        Button4.Enabled = True

        clientes.Hide()
        clientes.MdiParent = Me
        clientes.StartPosition = "0,0"
        clientes.Left = 0
        clientes.Top = 0
        clientes.Show()
        clientes.WindowState = FormWindowState.Maximized
        clientelist()
    End Sub
    Private Sub d335_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d335.Click
        ' Only users with PVVerListaVentas equal to 1 reach the sales list. The main window is
        ' hidden while Listareg is open, and ComboBox1 is preset to SERIAL before loadventas()
        ' runs.
        If PVVerListaVentas = 1 Then
            Me.Hide()
            Listareg.Show()
            Listareg.ComboBox1.Text = SERIAL

            loadventas()
        Else
            ' Style 48 is the exclamation-icon message box.
            MsgBox("No tienes Permiso para acceder a esta seccion, consulta al administrador del sistema.", 48)
        End If

    End Sub
    Private Sub d334_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d334.Click
        salirclick()
        TextBox1.Text = "monedero"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True
        monedero.Hide()
        monedero.MdiParent = Me
        monedero.StartPosition = "0,0"
        monedero.Left = 0
        monedero.Top = 0
        monedero.Show()
        monedero.WindowState = FormWindowState.Maximized
        monelist()
    End Sub
    Private Sub d331_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d331.Click
        salirclick()
        TextBox1.Text = "pagoscli"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True
        pagoscliente.Hide()
        ' combopagos() runs while the form is hidden and before it is shown. Like the company
        ' screen, this one stays unmaximised and allows only Button4.
        combopagos()
        pagoscliente.MdiParent = Me
        pagoscliente.StartPosition = "0,0"
        pagoscliente.Left = 0
        pagoscliente.Top = 0
        pagoscliente.Show()
    End Sub

#End Region
#Region "MENU 2"
    Private Sub m6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m6.Click
        salirclick()
        TextBox1.Text = "proveedores"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True
        proveedores.Hide()
        proveedores.MdiParent = Me
        proveedores.StartPosition = "0,0"
        proveedores.Left = 0
        proveedores.Top = 0
        proveedores.Show()
        proveedores.WindowState = FormWindowState.Maximized
        provlist()
    End Sub
    Private Sub d336_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d336.Click
        salirclick()
        TextBox1.Text = "remisiones"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True
        ' remid is reset to 0 and remdelettemp() runs before the screen appears, so each opening
        ' starts from that cleared state.
        remid = 0
        remdelettemp()
        remisiones.Hide()
        ' FechaINImes and FechaFINmes are read into the two date pickers only after fechaactual()
        ' has run; monestatus() runs before the form is shown.
        fechaactual()
        remisiones.DateTimePicker1.Value = FechaINImes
        remisiones.DateTimePicker2.Text = FechaFINmes
        monestatus()
        remisiones.MdiParent = Me
        remisiones.StartPosition = "0,0"
        remisiones.Left = 0
        remisiones.Top = 0
        remisiones.Show()
        remisiones.WindowState = FormWindowState.Maximized
        remisionlist()
    End Sub

    Private Sub TaskItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem7.Click
        CargarRem()
    End Sub

    Private Sub TaskItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem8.Click
        CargarFact()
    End Sub

    Private Sub d338_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d338.Click
        salirclick()
        TextBox1.Text = "tickets"
        ' Tickets allow only edit and exit; Button1 and Button3 are disabled.
        Button1.Enabled = False
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True
        fechaactual()
        tickets.DateTimePicker1.Value = FechaINImes
        tickets.DateTimePicker2.Text = FechaFINmes
        tickets.Hide()
        monestatus()
        tickets.MdiParent = Me
        tickets.StartPosition = "0,0"
        tickets.Left = 0
        tickets.Top = 0
        tickets.Show()
        tickets.WindowState = FormWindowState.Maximized
        ticketlist()
    End Sub
    Private Sub d337_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d337.Click
        salirclick()
        TextBox1.Text = "facturas"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True
        fechaactual()
        facturas.DateTimePicker1.Value = FechaINImes
        facturas.DateTimePicker2.Text = FechaFINmes
        ' Follows the remisiones pattern: factid goes back to 0 and factdelettemp() runs before
        ' the list is loaded.
        factid = 0
        factdelettemp()
        facturas.Hide()
        monestatus()
        facturas.MdiParent = Me
        facturas.StartPosition = "0,0"
        facturas.Left = 0
        facturas.Top = 0
        facturas.Show()
        facturas.WindowState = FormWindowState.Maximized
        facturaslist()
    End Sub

    Private Sub TaskItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem9.Click
        modifietiquetas.Show()
    End Sub

    Private Sub TaskItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem2.Click
        salirclick()
        TextBox1.Text = "etiquetas"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True
        Etiquetas.Hide()
        Etiquetas.MdiParent = Me
        Etiquetas.StartPosition = "0,0"
        Etiquetas.Left = 0
        Etiquetas.Top = 0
        Etiquetas.Show()
        Etiquetas.WindowState = FormWindowState.Maximized
        ' impeti is copied into the labels form before vlistaestrucetiqu() and articulosetiq()
        ' load their data.
        Etiquetas.TextBox1.Text = impeti
        vlistaestrucetiqu()
        articulosetiq()
    End Sub
    Private Sub TaskItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem10.Click
        Cargarmone()
    End Sub
    Private Sub d339_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d339.Click
        salirclick()
        TextBox1.Text = "ncredito"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True
        ' ncredid is reset to 0 before the date range is computed and the list is loaded.
        ncredid = 0
        ncredito.Hide()

        Dim year As Integer, s As String
        Dim Dtf As New DateTime
        ' The range runs from the first to the last day of the current month. For April 2024,
        ' picker 1 gets 2024/4/01, and the end is 2024/5/01 minus one day, which gives 2024/04/30.
        Dim m As Integer = Now.Month
        year = Now.Year
        Dim m1 As Integer = Now.AddMonths(1).Month
        ncredito.DateTimePicker1.Value = Convert.ToDateTime(year.ToString + "/" + m.ToString + "/01")
        ' In December m1 wraps to 1, so the string built is January 1 of the same year. Minus one
        ' day that gives December 31 of the previous year, and AddYears(1) brings it to the 31st
        ' of the current December. The January branch yields February 1 minus one day, which is
        ' January 31.
        If m = 1 Then
            Dtf = Convert.ToDateTime(year.ToString + "/" + m1.ToString + "/01")
            Dtf = Dtf.AddDays(-1)
        ElseIf m = 12 Then
            Dtf = Convert.ToDateTime(year.ToString + "/" + m1.ToString + "/01").AddDays(-1)
            Dtf = Dtf.AddYears(1)
        Else
            Dtf = Convert.ToDateTime(year.ToString + "/" + m1.ToString + "/01").AddDays(-1)
        End If
        ' The end date reaches picker 2 as text in yyyy/MM/dd form, while picker 1 is set through
        ' Value.
        s = Dtf.ToString("yyyy/MM/dd")
        ncredito.DateTimePicker2.Text = s
        monestatus()
        ncredito.MdiParent = Me
        ncredito.StartPosition = "0,0"
        ncredito.Left = 0
        ncredito.Top = 0
        ncredito.Show()
        ncredito.WindowState = FormWindowState.Maximized
        ncreditolist()
    End Sub
#End Region
#Region "MENU 3"
    Private Sub m31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m31.Click
        salirclick()
        TextBox1.Text = "ordencompra"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True
        ' Repeats the month-range computation used for credit notes. For May 2024 the range is
        ' 2024/5/01 to 2024/05/31, and December takes the same wrap and AddYears(1) path.
        Dim year As Integer, s As String
        Dim Dtf As New DateTime
        Dim m As Integer = Now.Month
        year = Now.Year
        Dim m1 As Integer = Now.AddMonths(1).Month
        ordencompra.DateTimePicker1.Value = Convert.ToDateTime(year.ToString + "/" + m.ToString + "/01")
        If m = 1 Then
            Dtf = Convert.ToDateTime(year.ToString + "/" + m1.ToString + "/01")
            Dtf = Dtf.AddDays(-1)
        ElseIf m = 12 Then
            Dtf = Convert.ToDateTime(year.ToString + "/" + m1.ToString + "/01").AddDays(-1)
            Dtf = Dtf.AddYears(1)
        Else
            Dtf = Convert.ToDateTime(year.ToString + "/" + m1.ToString + "/01").AddDays(-1)
        End If
        s = Dtf.ToString("yyyy/MM/dd")
        ordencompra.DateTimePicker2.Text = s
        ' OCdid is reset to 0 after both pickers are set and before monestatus() and OClist() run.
        OCdid = 0
        monestatus()
        ordencompra.Hide()
        ordencompra.MdiParent = Me
        ordencompra.StartPosition = "0,0"
        ordencompra.Left = 0
        ordencompra.Top = 0
        ordencompra.Show()
        ordencompra.WindowState = FormWindowState.Maximized
        OClist()
    End Sub

    ''' <summary>
    ''' Like TaskItem7, 8 and 10, this item hands straight off to its loader without touching the
    ''' toolbar or TextBox1.
    ''' </summary>
    Private Sub TaskItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem11.Click
        CargarOC()
    End Sub
#End Region

End Class
