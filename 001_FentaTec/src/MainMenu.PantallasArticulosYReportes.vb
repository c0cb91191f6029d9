' Opens the work screens and report windows of the main menu. Most handlers follow one pattern:
' call salirclick, put a tag naming the screen in TextBox1, set which of Button1–Button4 are
' enabled, re-parent the target form into this MDI window at position 0,0, show it (usually
' maximized), and then call that screen's list or combo loaders. The menu1–menu8 handlers fold
' every other panel before deciding whether to open their RDY form, so the open panel picks the
' screen. A few handlers open a separate window and set Me.Enabled to False, and the tray-icon
' double-click sets Me.Enabled back to True. TIPCON decides whether the backup tool and the
' terminal tool are available.
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the supplier-payments screen. Unlike most screens here, its supplier combo and list
    ''' structure are loaded by provcombopago and lispagoestruct while the form is still hidden,
    ''' before it is re-parented and shown.
    ''' </summary>
    Private Sub m32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m32.Click
        salirclick()
        ' The TextBox1 tag and the four Button enabled states change together in every handler, so
        ' a new screen needs both set to match its role.
        TextBox1.Text = "pagosprov"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True

        ' Hiding first means the re-parenting and moving happen while the form is not visible; the
        ' Show at the end brings it back inside this window.
        pagoprov.Hide()
        provcombopago()
        lispagoestruct()
        pagoprov.MdiParent = Me

        pagoprov.StartPosition = "0,0"
        ' Left and Top of 0 put the child at the top-left corner of the MDI client area.
        pagoprov.Left = 0
        pagoprov.Top = 0
        pagoprov.Show()


    End Sub

    ''' <summary>
    ''' Opens the cheques screen filtered to the current month, then fills its grid.
    ''' </summary>
    Private Sub TaskItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem12.Click

        ' fechaactual runs first because the next two lines read FechaINImes and FechaFINmes;
        ' without it the pickers would get whatever those held before.
        fechaactual()
        Fcheques.DateTimePicker1.Value = FechaINImes
        Fcheques.DateTimePicker2.Text = FechaFINmes
        salirclick()
        TextBox1.Text = "cheques"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True


        Fcheques.Hide()
        ' CHdid is reset to 0 before the screen appears, and monestatus is called before the form
        ' is shown.
        CHdid = 0
        monestatus()
        Fcheques.MdiParent = Me

        Fcheques.StartPosition = "0,0"
        Fcheques.Left = 0
        Fcheques.Top = 0

        Fcheques.Show()
        Fcheques.WindowState = FormWindowState.Maximized
        ' The list structure is built by chlistestru before CHlist and prov2CHlist fill it, and
        ' all three run after the form is shown and maximized.
        chlistestru()
        CHlist()
        prov2CHlist()
    End Sub

    ''' <summary>
    ''' Opens the articles screen and leaves the cursor in its TextBox3.
    ''' </summary>
    Private Sub d8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d8.Click

        ' LOADARTICULOSID stays 0 while the form opens and combocatmasterLOAD2 fills it. Any
        ' handler that reads it during that span sees 0, and only sees 1 once loading is done.
        LOADARTICULOSID = 0
        salirclick()
        TextBox1.Text = "articulos"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True


        articulos.Hide()

        articulos.MdiParent = Me
        articulos.StartPosition = "0,0"
        articulos.Left = 0
        articulos.Top = 0
        articulos.Show()
        articulos.WindowState = FormWindowState.Maximized
        combocatmasterLOAD2()
        LOADARTICULOSID = 1

        ' Focus is set last because a control can only take focus once its form is visible.
        articulos.TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Backs up the database after a confirmation, but only when TIPCON is 1; any other value shows
    ''' a message saying the tool is disabled for SQL versions.
    ''' </summary>
    Private Sub TaskItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem13.Click
        Dim x As String
        Dim datez As Date

        If TIPCON = 1 Then
            x = MsgBox("Esto generara un respaldo de la base de datos. Desea continuar?", MsgBoxStyle.OkCancel)

            ' With OkCancel, OK returns MsgBoxResult.OK, whose value is 1, so only OK goes on.
            ' Cancel (2) or closing the dialog skips the backup.
            If x = 1 Then


                ' In a custom format, "/" is the culture's date separator, so the Replace turns it
                ' into "-" only where that separator is a slash. The result has a year-month-day
                ' shape that sorts by date and holds no slash.
                datez = Date.Today
                nombreresp = datez.ToString("yyyy/MM/dd")

                nombreresp = nombreresp.Replace("/", "-")
                ' nombrerespnum starts at 0 on every backup request, before makebackup runs.
                nombrerespnum = 0
                makebackup()

            End If
        Else
            MsgBox("Herramienta deshabilitada para versiones SQL.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Opens the banks screen maximized and fills it with bancolist after it is shown.
    ''' </summary>
    Private Sub TaskItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem1.Click
        salirclick()
        TextBox1.Text = "bancos"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True

        bancos.Hide()
        bancos.MdiParent = Me
        bancos.StartPosition = "0,0"
        bancos.Left = 0
        bancos.Top = 0
        bancos.Show()
        bancos.WindowState = FormWindowState.Maximized
        bancolist()


    End Sub

    Private Sub TaskItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem6.Click
        CargarPoliza()

    End Sub

    Private Sub TaskItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem14.Click
        CargarPolizaGasto()
    End Sub

    ''' <summary>
    ''' Opens the printer-setup window and fills its four text boxes from imppos, impfact, impeti
    ''' and impmone.
    ''' </summary>
    Private Sub TaskItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem5.Click
        impresorasalta.Show()

        ' These values are written after Show. Show runs the form's Load first, so these values
        ' replace anything Load put in the boxes.
        impresorasalta.TextBox2.Text = imppos
        impresorasalta.TextBox3.Text = impfact
        impresorasalta.TextBox4.Text = impeti
        impresorasalta.TextBox5.Text = impmone

    End Sub

    ''' <summary>
    ''' Opens the branches screen, with only Button2 and Button4 enabled, and lists branches with
    ''' suclist.
    ''' </summary>
    Private Sub TaskItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem15.Click
        salirclick()
        TextBox1.Text = "sucursales"
        Button1.Enabled = False
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = True

        sucursales.Hide()
        sucursales.MdiParent = Me
        sucursales.StartPosition = "0,0"
        sucursales.Left = 0
        sucursales.Top = 0
        sucursales.Show()
        sucursales.WindowState = FormWindowState.Maximized

        suclist()

    End Sub

    ''' <summary>
    ''' Opens the inventory screen with Button1, Button3 and Button4 enabled and fills it with
    ''' invilist.
    ''' </summary>
    Private Sub TaskItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem3.Click
        salirclick()
        TextBox1.Text = "inventarios"
        Button1.Enabled = True
        Button2.Enabled = False
        Button3.Enabled = True
        Button4.Enabled = True

        invlist.Hide()
        invlist.MdiParent = Me
        invlist.StartPosition = "0,0"
        invlist.Left = 0
        invlist.Top = 0
        invlist.Show()
        invlist.WindowState = FormWindowState.Maximized
        invilist()

    End Sub

    ''' <summary>
    ''' Opens the import window as a separate form, not as an MDI child.
    ''' </summary>
    Private Sub TaskItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem4.Click


        Importarinfo.Show()

        ' Disabling the menu blocks further menu use while the import window is open; this handler
        ' does not turn it back on.
        Me.Enabled = False

    End Sub

    ''' <summary>
    ''' Acts as an accordion: every other panel is folded first, so at most this one stays open.
    ''' </summary>
    Private Sub menu1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu1.Click


        menu2.Collapsed = True
        menu3.Collapsed = True
        menu4.Collapsed = True
        menu5.Collapsed = True
        menu6.Collapsed = True
        menu7.Collapsed = True
        menu8.Collapsed = True

        ' The branch reads this panel's Collapsed state as it stands when the handler runs. When
        ' it is True, the matching RDY form opens maximized; otherwise the handler only calls
        ' salirclick.
        If menu1.Collapsed = True Then
            salirclick()
            TextBox1.Text = "RDYEmpresa"
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = True


            RDYEmpresa.MdiParent = Me
            RDYEmpresa.StartPosition = "0,0"
            RDYEmpresa.Left = 0
            RDYEmpresa.Top = 0

            RDYEmpresa.WindowState = FormWindowState.Maximized
            RDYEmpresa.Show()
        Else
            salirclick()
        End If
    End Sub

    ''' <summary>
    ''' Same accordion pattern as menu1, opening RDYVentas.
    ''' </summary>
    Private Sub menu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu2.Click


        menu1.Collapsed = True
        menu3.Collapsed = True
        menu4.Collapsed = True
        menu5.Collapsed = True
        menu6.Collapsed = True
        menu7.Collapsed = True
        menu8.Collapsed = True

        If menu2.Collapsed = True Then
            salirclick()
            TextBox1.Text = "RDYVentas"
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = True

            RDYVentas.MdiParent = Me
            RDYVentas.StartPosition = "0,0"
            RDYVentas.Left = 0
            RDYVentas.Top = 0
            RDYVentas.WindowState = FormWindowState.Maximized
            RDYVentas.Show()
        Else
            salirclick()
        End If
    End Sub
    ''' <summary>
    ''' Same accordion pattern, opening RDYProveedores.
    ''' </summary>
    Private Sub menu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu3.Click


        menu1.Collapsed = True
        menu2.Collapsed = True
        menu4.Collapsed = True
        menu5.Collapsed = True
        menu6.Collapsed = True
        menu7.Collapsed = True
        menu8.Collapsed = True

        If menu3.Collapsed = True Then
            salirclick()
            TextBox1.Text = "RDYProveedores"
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = True

            RDYProveedores.MdiParent = Me
            RDYProveedores.StartPosition = "0,0"
            RDYProveedores.Left = 0
            RDYProveedores.Top = 0
            RDYProveedores.WindowState = FormWindowState.Maximized
            RDYProveedores.Show()
        Else
            salirclick()

        End If
    End Sub

    ''' <summary>
    ''' Same accordion pattern, opening RDYArticulos.
    ''' </summary>
    Private Sub menu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu5.Click


        menu1.Collapsed = True
        menu2.Collapsed = True
        menu4.Collapsed = True
        menu3.Collapsed = True
        menu6.Collapsed = True
        menu7.Collapsed = True
        menu8.Collapsed = True
        If menu5.Collapsed = True Then
            salirclick()
            TextBox1.Text = "RDYArticulos"
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = True

            RDYArticulos.MdiParent = Me
            RDYArticulos.StartPosition = "0,0"
            RDYArticulos.Left = 0
            RDYArticulos.Top = 0
            RDYArticulos.WindowState = FormWindowState.Maximized
            RDYArticulos.Show()
        Else
            salirclick()
        End If
    End Sub
    ''' <summary>
    ''' Same accordion pattern, opening RDYConfiguracion.
    ''' </summary>
    Private Sub menu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu4.Click


        menu1.Collapsed = True
        menu2.Collapsed = True
        menu5.Collapsed = True
        menu3.Collapsed = True
        menu6.Collapsed = True
        menu7.Collapsed = True
        menu8.Collapsed = True

        If menu4.Collapsed = True Then
            salirclick()
            TextBox1.Text = "RDYConfiguracion"
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = True

            RDYConfiguracion.MdiParent = Me
            RDYConfiguracion.StartPosition = "0,0"
            RDYConfiguracion.Left = 0
            RDYConfiguracion.Top = 0
            RDYConfiguracion.WindowState = FormWindowState.Maximized
            RDYConfiguracion.Show()
        Else
            salirclick()

        End If
    End Sub
    ''' <summary>
    ''' Same accordion pattern, opening RDYAyuda.
    ''' </summary>
    Private Sub menu6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu6.Click


        menu1.Collapsed = True
        menu2.Collapsed = True
        menu5.Collapsed = True
        menu3.Collapsed = True
        menu4.Collapsed = True
        menu7.Collapsed = True
        menu8.Collapsed = True

        If menu6.Collapsed = True Then
            salirclick()
            TextBox1.Text = "RDYAyuda"
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = True

            RDYAyuda.MdiParent = Me
            RDYAyuda.StartPosition = "0,0"
            RDYAyuda.Left = 0
            RDYAyuda.Top = 0
            RDYAyuda.WindowState = FormWindowState.Maximized
            RDYAyuda.Show()
        Else
            salirclick()

        End If
    End Sub

    ''' <summary>
    ''' Opens the inventory-check screen; unlike most screens it is not hidden before being
    ''' re-parented.
    ''' </summary>
    Private Sub TaskItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem16.Click
        salirclick()
        TextBox1.Text = "actinv"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True

        veriinv.MdiParent = Me
        veriinv.StartPosition = "0,0"
        veriinv.Left = 0
        veriinv.Top = 0
        veriinv.Show()
        veriinv.WindowState = FormWindowState.Maximized
        ' The list structure is set up by listesctrucinvVERI before invilistcombo fills the combo.
        listesctrucinvVERI()
        invilistcombo()
    End Sub

    Private Sub TaskItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem17.Click
        CargarActINV()

    End Sub

    ''' <summary>
    ''' Opens the quotations screen for the current month with all four buttons enabled.
    ''' </summary>
    Private Sub TaskItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem18.Click
        salirclick()
        TextBox1.Text = "cotizaciones"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True

        ' As with cheques, fechaactual must run before the month bounds are copied into the two
        ' pickers.
        fechaactual()
        cotizaciones.DateTimePicker1.Value = FechaINImes
        cotizaciones.DateTimePicker2.Text = FechaFINmes

        ' COTID is reset to 0 and COTdelettemp runs before the form is shown, and COTlist fills
        ' the grid only after it is maximized.
        COTID = 0
        COTdelettemp()
        cotizaciones.Hide()
        cotizaciones.MdiParent = Me
        cotizaciones.StartPosition = "0,0"
        cotizaciones.Left = 0
        cotizaciones.Top = 0
        cotizaciones.Show()
        cotizaciones.WindowState = FormWindowState.Maximized

        COTlist()
    End Sub

    Private Sub TaskItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem19.Click
        CargarCOT()

    End Sub

    Private Sub TaskItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem20.Click
        CargarGRAF()

    End Sub

    ''' <summary>
    ''' Opens the yearly chart window on its own, outside the MDI layout and without calling
    ''' salirclick.
    ''' </summary>
    Private Sub TaskItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem21.Click

        graficayear.Show()

    End Sub

    ''' <summary>
    ''' Opens the closing window and disables this menu, in the same way as the import tool.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ClosingSYS.Show()

        Me.Enabled = False

    End Sub

    ''' <summary>
    ''' Opens a web page in the system's default handler and then calls minimizamenu.
    ''' </summary>
    Private Sub d12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles d12.Click

        Try


            Dim proceso As New System.Diagnostics.Process()
            With proceso
                ' Starting a process whose file name is a web address hands it to the shell rather
                ' than running a program.
                .StartInfo.FileName = "http://www.vendor.example/Software-Punto-de-Venta/index.htm"
                .Start()
            End With
            ' This runs only if Start does not throw. A failure jumps to the Catch, which does
            ' nothing, so the menu stays as it was.
            minimizamenu()

        Catch ex As Exception

        End Try
    End Sub

#Region "NOTIFICACIONES"
    Private Sub MinimizarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinimizarToolStripMenuItem.Click
        minimizamenu()
    End Sub

    ''' <summary>
    ''' Restores the main window from the tray. It re-enables the window, since other handlers set
    ''' Enabled to False, shows it, and hides the tray icon.
    ''' </summary>
    Private Sub trayicon_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trayicon.MouseDoubleClick
        Me.Enabled = True
        Me.Show()
        trayicon.Visible = False

    End Sub

#End Region

    ''' <summary>
    ''' Opens the categories-and-registers screen, which is not maximized, and fills it with
    ''' medilist, IMPUlist and REGIlist after it is shown.
    ''' </summary>
    Private Sub TaskItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem22.Click
        salirclick()
        TextBox1.Text = "categorias"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True

        CatyReg.Hide()
        CatyReg.MdiParent = Me

        CatyReg.StartPosition = "0,0"
        CatyReg.Left = 0
        CatyReg.Top = 0

        CatyReg.Show()
        medilist()
        IMPUlist()
        REGIlist()
    End Sub
    ''' <summary>
    ''' Same accordion pattern as the other panels, opening RDYReportes, but wired to MouseClick
    ''' instead of Click.
    ''' </summary>
    Private Sub menu7_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles menu7.MouseClick


        menu1.Collapsed = True
        menu2.Collapsed = True
        menu4.Collapsed = True
        menu3.Collapsed = True
        menu5.Collapsed = True
        menu6.Collapsed = True
        menu8.Collapsed = True

        If menu7.Collapsed = True Then
            salirclick()
            TextBox1.Text = "RDYReportes"
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = True

            RDYReportes.MdiParent = Me
            RDYReportes.StartPosition = "0,0"
            RDYReportes.Left = 0
            RDYReportes.Top = 0
            RDYReportes.WindowState = FormWindowState.Maximized
            RDYReportes.Show()
        Else
            salirclick()
        End If
    End Sub

    ''' <summary>
    ''' Opens the article-reports screen; no loader is called after Show.
    ''' </summary>
    Private Sub TaskItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem23.Click
        salirclick()
        TextBox1.Text = "REParticulos"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True

        REPArticulos.Hide()
        REPArticulos.MdiParent = Me

        REPArticulos.StartPosition = "0,0"
        REPArticulos.Left = 0
        REPArticulos.Top = 0

        REPArticulos.Show()

    End Sub

    ''' <summary>
    ''' Opens the customer/supplier reports screen; like the article reports, it calls no loader.
    ''' </summary>
    Private Sub TaskItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem24.Click
        salirclick()
        TextBox1.Text = "REPcliprov"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True

        REPcliprov.Hide()
        REPcliprov.MdiParent = Me

        REPcliprov.StartPosition = "0,0"
        REPcliprov.Left = 0
        REPcliprov.Top = 0

        REPcliprov.Show()

    End Sub

    ''' <summary>
    ''' Opens the sales-reports screen and then fills its report list, user list and machine combos,
    ''' in that order.
    ''' </summary>
    Private Sub TaskItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem26.Click
        salirclick()
        TextBox1.Text = "REPVentas"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True

        REPVentas.Hide()
        REPVentas.MdiParent = Me

        REPVentas.StartPosition = "0,0"
        REPVentas.Left = 0
        REPVentas.Top = 0

        REPVentas.Show()
        cargalistareportes()
        usersrepload()
        maquinacombosREPVENTAS()

    End Sub

    ''' <summary>
    ''' Opens the purchase-reports screen and loads its supplier list with provsrepload.
    ''' </summary>
    Private Sub TaskItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem27.Click
        salirclick()
        TextBox1.Text = "REPCompras"
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = True

        REPcompras.Hide()
        REPcompras.MdiParent = Me

        REPcompras.StartPosition = "0,0"
        REPcompras.Left = 0
        REPcompras.Top = 0

        REPcompras.Show()
        provsrepload()

    End Sub

    ''' <summary>
    ''' Disposing the default form instance first makes the next reference build a fresh form, so
    ''' each opening starts from a new state.
    ''' </summary>
    Private Sub TaskItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem28.Click
        ComiREP.Dispose()
        ComiREP.Show()
    End Sub

    Private Sub TaskItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem30.Click
        SETPOS2()

    End Sub

    ''' <summary>
    ''' Opens the category list with all four buttons enabled.
    ''' </summary>
    Private Sub TaskItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskItem29.Click
        salirclick()
        TextBox1.Text = "category"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True

        Categoriaslist.Hide()
        Categoriaslist.MdiParent = Me

        Categoriaslist.StartPosition = "0,0"
        Categoriaslist.Left = 0
        Categoriaslist.Top = 0

        Categoriaslist.Show()
        Categoriaslist.WindowState = FormWindowState.Maximized


        ' The master-category combo is filled by combocatmasterCAT before Categorylist loads the
        ' list.
        combocatmasterCAT()

        Categorylist()
    End Sub

    ''' <summary>
    ''' Same accordion pattern, opening RDYWeb, also wired to MouseClick.
    ''' </summary>
    Private Sub menu8_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles menu8.MouseClick


        menu1.Collapsed = True
        menu2.Collapsed = True
        menu4.Collapsed = True
        menu3.Collapsed = True
        menu5.Collapsed = True
        menu6.Collapsed = True
        menu7.Collapsed = True

        If menu8.Collapsed = True Then
            salirclick()
            TextBox1.Text = "RDYWeb"
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = True

            RDYWeb.MdiParent = Me
            RDYWeb.StartPosition = "0,0"
            RDYWeb.Left = 0
            RDYWeb.Top = 0
            RDYWeb.WindowState = FormWindowState.Maximized
            RDYWeb.Show()
        Else
            salirclick()
        End If
    End Sub

    Private Sub PictureBox1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Opens the portable-terminal setup with its terminal and branch combos filled, unless TIPCON
    ''' is 1.
    ''' </summary>
    Private Sub TerminalesPortatilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminalesPortatilesToolStripMenuItem.Click
        ' The check is the reverse of the backup tool's: TIPCON 1 blocks this tool as a local
        ' version, while the backup tool runs only when TIPCON is 1.
        If TIPCON = "1" Then
            MsgBox("Herramienta deshabilitada para versiones locales.", MsgBoxStyle.Information)
        Else
            TerminalCONFI.Show()

            comboterminal()
            combosucfillTER()
        End If

    End Sub
End Class
