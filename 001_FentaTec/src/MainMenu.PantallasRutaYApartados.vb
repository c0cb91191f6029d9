' Handles the main window's menu items and task items that switch to a given screen, mostly by
' hosting a shared form as a child of this MDI window. Most screen handlers follow one sequence:
' salirclick runs first, TextBox1 gets a key naming the screen, Button1 to Button4 are enabled or
' disabled for that screen, and the child form is hidden, reparented to Me, placed at 0,0 and
' shown. After that the handler fills the screen's data through a loader routine. Where a screen
' has a date range, fechaactual runs before the month bounds FechaINImes and FechaFINmes are
' copied into its pickers. The other handlers only open a dialog or delegate to a single routine.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the recargas screen with its pickers set to the current month; recargaslist is called
    ''' last, once the form is shown and maximized.
    ''' </summary>
    Private Sub TaskItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem33.Click
        salirclick()

        TextBox1.Text = "recargas"

        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True

        fechaactual()
        recargas.DateTimePicker1.Value = FechaINImes
        recargas.DateTimePicker2.Text = FechaFINmes
        recargas.Hide()

        recargas.MdiParent = Me
        recargas.StartPosition = "0,0"
        recargas.Left = 0
        recargas.Top = 0
        recargas.Show()
        recargas.WindowState = FormWindowState.Maximized

        recargaslist()


    End Sub

    ''' <summary>
    ''' Hides this window and drops the forms tied to the current session before handing control
    ''' back to the login form inicio. Because these are Visual Basic default form instances, the
    ''' next reference to any disposed one creates a new instance, so no state carries over to the
    ''' next user.
    ''' </summary>
    Private Sub CambioDeUsuarioToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CambioDeUsuarioToolStripMenuItem.Click
        Me.Hide()

        salirclick()
        PuntoVenta.Dispose()
        Categoriasalta.Dispose()
        about.Dispose()
        ayuda.Dispose()
        inicio.Show()
        ' Sets the login form's Label3 to "1" and clears its TextBox1 so it opens empty.
        inicio.Label3.Text = "1"
        inicio.TextBox1.Text = ""
    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        ' Shows the form first and fills it afterwards with fillAltacorreo.
        UserAltaCorreo.Show()
        fillAltacorreo()

    End Sub


    ''' <summary>
    ''' Opens the CorteXlist screen with its pickers set to the current month.
    ''' </summary>
    Private Sub TaskItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem34.Click

        salirclick()

        TextBox1.Text = "CortesXList"

        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True

        fechaactual()
        CorteXlist.DateTimePicker1.Value = FechaINImes
        CorteXlist.DateTimePicker2.Text = FechaFINmes
        ' Clears IDCorteXReimp before the list is shown, so any code that reads it does not see
        ' the value left by an earlier visit.
        IDCorteXReimp = ""
        CorteXlist.Hide()
        monestatus()

        CorteXlist.MdiParent = Me
        CorteXlist.StartPosition = "0,0"
        CorteXlist.Left = 0
        CorteXlist.Top = 0
        CorteXlist.Show()
        CorteXlist.WindowState = FormWindowState.Maximized
        ' Both text boxes are cleared after Show and before CorteXlist1 loads rows, so the list
        ' starts without leftover input.
        CorteXlist.TextBox1.Clear()
        CorteXlist.TextBox2.Clear()

        CorteXlist1()
    End Sub

    Private Sub SobreSistemaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SobreSistemaToolStripMenuItem.Click
        about.Show()
    End Sub

    ''' <summary>
    ''' Brings the window back from the tray: it re-enables and shows the form, then hides the tray
    ''' icon so the two are not visible at once.
    ''' </summary>
    Private Sub MaximizarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaximizarToolStripMenuItem.Click
        Me.Enabled = True
        Me.Show()
        trayicon.Visible = False

    End Sub

    Private Sub ControlRemotoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlRemotoToolStripMenuItem.Click
        ControlRemoto.Show()
    End Sub

    ''' <summary>
    ''' Opens the same ControlRemoto form as the Control Remoto menu entry.
    ''' </summary>
    Private Sub TaskItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem35.Click
        ControlRemoto.Show()
    End Sub

    Private Sub TaskItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem25.Click
        ' buscaSTOCKSUC stays 0 while sucFIND runs and both combo boxes fill. It is raised to 1
        ' only right before StockSucursaleslist, so any code that checks the flag sees 0 during
        ' setup and 1 during the list load.
        buscaSTOCKSUC = 0
        sucFIND()
        salirclick()

        TextBox1.Text = "StockSucursales"

        Button1.Enabled = False
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True

        StockSucursales.Hide()

        StockSucursales.MdiParent = Me
        StockSucursales.StartPosition = "0,0"
        StockSucursales.Left = 0
        StockSucursales.Top = 0
        StockSucursales.Show()
        StockSucursales.WindowState = FormWindowState.Maximized
        succombosSTOCK()
        succombosCATSTOCK()

        buscaSTOCKSUC = 1
        StockSucursaleslist()


    End Sub

    Private Sub TaskItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem36.Click
        salirclick()

        TextBox1.Text = "Camionetas"

        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True

        CamionetasLista.Hide()

        CamionetasLista.MdiParent = Me
        CamionetasLista.StartPosition = "0,0"
        CamionetasLista.Left = 0
        CamionetasLista.Top = 0
        CamionetasLista.Show()
        CamionetasLista.WindowState = FormWindowState.Maximized
        Camionetaslist()


    End Sub

    ''' <summary>
    ''' Unlike most screens, this one is not maximized. embarquelast runs while the form is still
    ''' hidden, and Left and Top are set after Show.
    ''' </summary>
    Private Sub TaskItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem37.Click
        salirclick()

        TextBox1.Text = "CamionetasEmbarques"

        Button1.Enabled = True
        Button2.Enabled = False
        Button3.Enabled = True
        Button4.Enabled = True


        CamionetasEmbarques.Hide()


        embarquelast()

        CamionetasEmbarques.MdiParent = Me
        CamionetasEmbarques.StartPosition = "0,0"

        CamionetasEmbarques.Show()

        CamionetasEmbarques.Left = 0
        CamionetasEmbarques.Top = 0

    End Sub

    ''' <summary>
    ''' Calls busprovrec and makes GroupBox1 visible before the form is reparented and shown; the
    ''' form is not maximized.
    ''' </summary>
    Private Sub TaskItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem38.Click
        salirclick()

        TextBox1.Text = "CamionetasRecepcion"

        Button1.Enabled = True
        Button2.Enabled = False
        Button3.Enabled = True
        Button4.Enabled = True
        CamionetasRecepcion.Hide()
        busprovrec()
        CamionetasRecepcion.GroupBox1.Visible = True
        CamionetasRecepcion.MdiParent = Me


        CamionetasRecepcion.StartPosition = "0,0"
        CamionetasRecepcion.Show()

        CamionetasRecepcion.Left = 0
        CamionetasRecepcion.Top = 0

    End Sub

    ''' <summary>
    ''' Sets the month range on the pickers and shows GroupBox1. busRegistros runs after Show, and
    ''' the form keeps its normal window size.
    ''' </summary>
    Private Sub TaskItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem39.Click
        salirclick()
        fechaactual()
        CamionetasRegistros.DateTimePicker1.Value = FechaINImes
        CamionetasRegistros.DateTimePicker2.Text = FechaFINmes
        TextBox1.Text = "CamionetasRegistros"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = True
        Button4.Enabled = True

        CamionetasRegistros.Hide()
        CamionetasRegistros.GroupBox1.Visible = True
        CamionetasRegistros.MdiParent = Me
        CamionetasRegistros.StartPosition = "0,0"
        CamionetasRegistros.Left = 0
        CamionetasRegistros.Top = 0
        CamionetasRegistros.Show()
        busRegistros()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Sets the Apartados list pickers to the current month and shows the form maximized before
    ''' loading.
    ''' </summary>
    Private Sub TaskItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem40.Click

        salirclick()


        TextBox1.Text = "Apartados"


        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = True
        Button4.Enabled = True

        fechaactual()
        Apartados_Lista.dt_Inicio.Value = FechaINImes
        Apartados_Lista.dt_final.Text = FechaFINmes
        Apartados_Lista.Hide()


        Apartados_Lista.MdiParent = Me
        Apartados_Lista.StartPosition = "0,0"
        Apartados_Lista.Left = 0
        Apartados_Lista.Top = 0
        Apartados_Lista.Show()
        Apartados_Lista.WindowState = FormWindowState.Maximized
        ' The load receives Now for both ends of its range plus the state of chk_Fechas, not the
        ' values just placed in dt_Inicio and dt_final.
        Abonos_List_Menu(Now, Now, Apartados_Lista.chk_Fechas.Checked)
    End Sub
    ''' <summary>
    ''' Hands the whole action to SETPOSAPARTADOS; no screen setup happens here.
    ''' </summary>
    Private Sub TaskItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem41.Click
        SETPOSAPARTADOS()
    End Sub
    Private Sub TaskItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem42.Click
        SETPOSCORTEXEDIT()
    End Sub


    ''' <summary>
    ''' Shows the electronic invoicing panel maximized, with only Button4 enabled, and loads no
    ''' data.
    ''' </summary>
    Private Sub TaskItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem43.Click
        salirclick()
        TextBox1.Text = "Fact_Electronica"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True
        Panel_Fac_Electronica.Hide()

        Panel_Fac_Electronica.MdiParent = Me
        Panel_Fac_Electronica.StartPosition = "0,0"
        Panel_Fac_Electronica.Left = 0
        Panel_Fac_Electronica.Top = 0
        Panel_Fac_Electronica.Show()
        Panel_Fac_Electronica.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Delegates to CargarFactELECTRONICA, separate from opening the invoicing panel.
    ''' </summary>
    Private Sub TaskItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem44.Click
        CargarFactELECTRONICA()
    End Sub

    ''' <summary>
    ''' Opens the comicionistas screen with Button3 disabled; comilist fills it after the form is
    ''' maximized.
    ''' </summary>
    Private Sub TaskItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem46.Click
        salirclick()


        TextBox1.Text = "comisionistas"


        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True

        comicionistas.Hide()


        comicionistas.MdiParent = Me
        comicionistas.StartPosition = "0,0"
        comicionistas.Left = 0
        comicionistas.Top = 0
        comicionistas.Show()
        comicionistas.WindowState = FormWindowState.Maximized
        comilist()

    End Sub

End Class
