''' <summary>
''' Routes the main menu's toolbar actions (new, edit, delete, exit) to whichever screen is active,
''' using the text in MainMenu.TextBox1 as the key. Each Sub is a chain of separate If blocks, not
''' ElseIf, that compare that key to exact, case-sensitive literals, so "category" and "categorias"
''' are different screens. New usually hides or disposes the list form, docks the entry form as an
''' MDI child at the client area's top-left, and disables MainMenu Button1 to Button4. Edit and
''' delete hand off to fill or cancel routines. Exit disposes the screen's forms, clears shared IDs
''' and always disables the four buttons.
''' </summary>
Module MODBotonera
    ''' <summary>
    ''' Opens the entry form for the active screen. Most branches disable the four toolbar buttons
    ''' so no further toolbar clicks reach these dispatchers until other code enables them again. A
    ''' key with no matching block does nothing.
    ''' </summary>
    Sub nuevoclick()


        ' combocatmasterLOAD runs before Categoriasalta is shown, so its combo is filled when the
        ' form first appears. The list form is only hidden, not disposed.
        If MainMenu.TextBox1.Text = "category" Then
            combocatmasterLOAD()
            Categoriasalta.Show()
            Categoriaslist.Hide()
            Categoriasalta.Button2.Visible = True
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False

        End If
        If MainMenu.TextBox1.Text = "Licencias" Then
            AltaLicencias.Show()
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False

        End If



        ' usuario nuevo alta ABM
        If MainMenu.TextBox1.Text = "usuarios" Then
            ' The literal "NEW" goes into TextBox1, and every text box and checkbox is cleared.
            ' The default form instance can still hold values from an earlier record, so this
            ' reset is needed.
            usuariosalta.TextBox1.Text = "NEW"
            usuariosalta.TextBox2.Text = ""
            usuariosalta.TextBox3.Text = ""
            usuariosalta.TextBox4.Text = ""
            usuariosalta.TextBox5.Text = ""
            usuariosalta.TextBox6.Text = ""
            usuariosalta.CheckBox1.Checked = False
            usuariosalta.CheckBox2.Checked = False
            usuariosalta.CheckBox3.Checked = False
            usuariosalta.CheckBox4.Checked = False
            usuariosalta.CheckBox5.Checked = False
            usuariosalta.CheckBox6.Checked = False
            usuariosalta.CheckBox7.Checked = False
            ' Button1 on the user form is hidden when adding, so the form starts in its new-record
            ' state.
            usuariosalta.Button1.Visible = False
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            ' The list form is disposed rather than hidden. A VB default form instance is rebuilt
            ' on its next reference, so the list comes back fresh later.
            usuarios.Dispose()
            usuariosalta.MdiParent = MainMenu
            usuariosalta.StartPosition = "0,0"
            ' Left and Top of 0 pin the child form to the top-left corner of the MainMenu MDI
            ' client area.
            usuariosalta.Left = 0
            usuariosalta.Top = 0
            usuariosalta.Show()

        End If
        If MainMenu.TextBox1.Text = "clientes" Then
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            clientes.Hide()
            clientesalta.MdiParent = MainMenu
            clientesalta.StartPosition = "0,0"
            clientesalta.Left = 0
            clientesalta.Top = 0
            clientesalta.Show()
            ' The three cliregion routines run only after clientesalta is shown and attached to
            ' MainMenu.
            cliregion1()
            cliregion2()
            cliregion3()
        End If
        If MainMenu.TextBox1.Text = "monedero" Then
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            monedero.Hide()
            monederoalta.MdiParent = MainMenu
            monederoalta.StartPosition = "0,0"
            monederoalta.Left = 0
            monederoalta.Top = 0
            monederoalta.Show()
            ' Button2 on monederoalta is hidden after Show, so it is absent in new mode.
            monederoalta.Button2.Visible = False
        End If

        If MainMenu.TextBox1.Text = "proveedores" Then
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            proveedores.Hide()
            proveedoresalta.MdiParent = MainMenu
            proveedoresalta.StartPosition = "0,0"
            proveedoresalta.Left = 0
            proveedoresalta.Top = 0
            proveedoresalta.Show()
            provregion1()
            provregion2()
            provregion3()

        End If

        'boton remisiones panel de ventas aqui

        If MainMenu.TextBox1.Text = "remisiones" Then
            ' The sales form opens directly only when the shared value trial equals 1. Any other
            ' value skips the toolbar changes entirely and calls CHEKOVENTASREM instead.
            If trial = 1 Then

                MainMenu.Button1.Enabled = False
                MainMenu.Button2.Enabled = False
                MainMenu.Button3.Enabled = False
                MainMenu.Button4.Enabled = False

                remisiones.Hide()

                ' The three setup calls run before remid is copied into TextBox19. Whatever value
                ' they leave in remid is the one displayed.
                comboclirem()
                newremload()
                remestruclista()
                remisionesalta.TextBox19.Text = remid
                remisionesalta.MdiParent = MainMenu
                remisionesalta.StartPosition = "0,0"
                remisionesalta.Left = 0
                remisionesalta.Top = 0
                remisionesalta.Show()
            Else
                CHEKOVENTASREM()
            End If
        End If


        If MainMenu.TextBox1.Text = "facturas" Then


            ' Same gate as remisiones. The invoice form opens directly only when trial is 1;
            ' otherwise CHEKOVENTASFACT runs.
            If trial = 1 Then

                MainMenu.Button1.Enabled = False
                MainMenu.Button2.Enabled = False
                MainMenu.Button3.Enabled = False
                MainMenu.Button4.Enabled = False

                facturas.Hide()

                ' As with remisiones, factid is read only after comboclifact, newfactload and
                ' factestruclista have run.
                comboclifact()
                newfactload()
                factestruclista()
                facturasalta.TextBox19.Text = factid
                facturasalta.MdiParent = MainMenu
                facturasalta.StartPosition = "0,0"
                facturasalta.Left = 0
                facturasalta.Top = 0
                facturasalta.Show()
            Else
                CHEKOVENTASFACT()
            End If
        End If

        If MainMenu.TextBox1.Text = "ncredito" Then
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            ncredito.Hide()
            ncreditoalta.MdiParent = MainMenu
            ncreditoalta.StartPosition = "0,0"
            ncreditoalta.Left = 0
            ncreditoalta.Top = 0
            ncreditoalta.Show()
            ' ncreditoidgen runs after the form is shown and attached to MainMenu.
            ncreditoidgen()
        End If


        ' Unlike the other keys, this one opens no separate form and leaves the toolbar buttons
        ' enabled. It reveals GroupBox2 on ordencompra and locks GroupBox1 and the ListView.
        If MainMenu.TextBox1.Text = "ordencompra" Then
            ordencompra.GroupBox2.Visible = True
            ordencompra.GroupBox1.Enabled = False
            ordencompra.ListView1.Enabled = False

        End If


        If MainMenu.TextBox1.Text = "articulos" Then
            ' The list form is disposed before the entry form is set up. The four combo loaders
            ' below run before the form is shown.
            articulos.Dispose()
            articulosalta.MdiParent = MainMenu
            articulosalta.StartPosition = "0,0"
            articulosalta.Left = 0
            articulosalta.Top = 0
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            combocatmaster()
            combart2()
            combart3()
            combart4()

            ' TIPCON is compared as the string "1". When it matches, CheckBox2, CheckBox3 and
            ' TextBox9 to TextBox17 are disabled. editarclick disables the same set of controls,
            ' so the two lists must change together.
            If TIPCON = "1" Then
                articulosalta.CheckBox2.Enabled = False
                articulosalta.CheckBox3.Enabled = False
                articulosalta.TextBox9.Enabled = False
                articulosalta.TextBox10.Enabled = False
                articulosalta.TextBox11.Enabled = False
                articulosalta.TextBox12.Enabled = False
                articulosalta.TextBox13.Enabled = False
                articulosalta.TextBox14.Enabled = False
                articulosalta.TextBox15.Enabled = False
                articulosalta.TextBox16.Enabled = False
                articulosalta.TextBox17.Enabled = False
            Else

            End If


            ' Show comes last, so the form first appears with the TIPCON restrictions already
            ' applied.
            articulosalta.Show()
        End If

        If MainMenu.TextBox1.Text = "comisionistas" Then
            comicionistas.Dispose()
            comialta.MdiParent = MainMenu
            comialta.StartPosition = "0,0"
            comialta.Left = 0
            comialta.Top = 0
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            comialta.Show()
        End If

        If MainMenu.TextBox1.Text = "bancos" Then
            bancos.Dispose()
            bancosalta.MdiParent = MainMenu
            bancosalta.StartPosition = "0,0"
            bancosalta.Left = 0
            bancosalta.Top = 0
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            bancosalta.Show()
        End If

        ' Only invcarg runs here. The toolbar buttons are not touched on this path.
        If MainMenu.TextBox1.Text = "inventarios" Then
            invcarg()

        End If

        If MainMenu.TextBox1.Text = "cotizaciones" Then
            ' cotizaciones follows the same trial gate as the other sales screens. Any value other
            ' than 1 routes to CHEKOVENTASCOT.
            If trial = 1 Then

                MainMenu.Button1.Enabled = False
                MainMenu.Button2.Enabled = False
                MainMenu.Button3.Enabled = False
                MainMenu.Button4.Enabled = False

                cotizaciones.Hide()

                newCOTload()
                COTestruclista()
                cotizacionesalta.TextBox19.Text = COTID
                cotizacionesalta.MdiParent = MainMenu
                cotizacionesalta.StartPosition = "0,0"
                cotizacionesalta.Left = 0
                cotizacionesalta.Top = 0
                cotizacionesalta.Show()
                ' Button5 is hidden only after the form is shown, so the new quotation starts
                ' without it.
                cotizacionesalta.Button5.Visible = False
            Else
                CHEKOVENTASCOT()
            End If
        End If
        If MainMenu.TextBox1.Text = "Camionetas" Then
            CamionetasLista.Dispose()
            CamionetasAlta.MdiParent = MainMenu
            CamionetasAlta.StartPosition = "0,0"
            CamionetasAlta.Left = 0
            CamionetasAlta.Top = 0
            ' Button1 on CamionetasAlta is hidden for a new record, in the same way as Button1 on
            ' the user form.
            CamionetasAlta.Button1.Visible = False
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            CamionetasAlta.Show()
        End If
        If MainMenu.TextBox1.Text = "CamionetasEmbarques" Then

            ' clearDATATEMPEMB runs before embarquenew, so the new shipment starts from whatever
            ' state that clearing call leaves.
            clearDATATEMPEMB()
            embarquenew()
        End If
        If MainMenu.TextBox1.Text = "CamionetasRecepcion" Then
            busprovrec()
        End If

    End Sub

    ''' <summary>
    ''' Loads the selected record of the active screen into its editing form by calling that
    ''' screen's fill routine. Only ordencompra and articulos add logic of their own. Unlike
    ''' nuevoclick, no block here touches the toolbar buttons directly.
    ''' </summary>
    Sub editarclick()

        If MainMenu.TextBox1.Text = "StockSucursales" Then
            sucursalesFILLSTOCK()

        End If

        If MainMenu.TextBox1.Text = "CortesXList" Then
            conteosxREIMP()

        End If


        If MainMenu.TextBox1.Text = "category" Then
            ' The category combo is loaded before CATFILLSELE, the same order as in nuevoclick.
            combocatmasterLOAD()
            CATFILLSELE()
        End If
        If MainMenu.TextBox1.Text = "Licencias" Then
            Licenciafill()
        End If

        ' lista bancos edita
        If MainMenu.TextBox1.Text = "bancos" Then
            bancosfill()

        End If

        If MainMenu.TextBox1.Text = "usuarios" Then
            userfill()

        End If

        If MainMenu.TextBox1.Text = "clientes" Then
            clientefill()

        End If

        If MainMenu.TextBox1.Text = "monedero" Then
            monefill()

        End If

        If MainMenu.TextBox1.Text = "proveedores" Then

            provfill()

        End If

        If MainMenu.TextBox1.Text = "remisiones" Then

            remfill()

        End If

        ' "tickets" has an edit path and an exit path but no block in nuevoclick.
        If MainMenu.TextBox1.Text = "tickets" Then

            ticketfill()

        End If


        If MainMenu.TextBox1.Text = "facturas" Then

            facturafill()

        End If

        If MainMenu.TextBox1.Text = "ncredito" Then

            ncreditofill()

        End If

        If MainMenu.TextBox1.Text = "ordencompra" Then
            ' The literal "N/A" in ordencompra.TextBox2 selects GAfill; any other text, including
            ' empty, selects OCfill.
            If ordencompra.TextBox2.Text = "N/A" Then
                GAfill()
            Else

                OCfill()
            End If

        End If
        If MainMenu.TextBox1.Text = "articulos" Then
            artfill()
            ' Disables the same controls as the TIPCON check in nuevoclick. It runs after artfill,
            ' so the restriction is in force once filling ends.
            If TIPCON = "1" Then
                articulosalta.CheckBox2.Enabled = False
                articulosalta.CheckBox3.Enabled = False
                articulosalta.TextBox9.Enabled = False
                articulosalta.TextBox10.Enabled = False
                articulosalta.TextBox11.Enabled = False
                articulosalta.TextBox12.Enabled = False
                articulosalta.TextBox13.Enabled = False
                articulosalta.TextBox14.Enabled = False
                articulosalta.TextBox15.Enabled = False
                articulosalta.TextBox16.Enabled = False
                articulosalta.TextBox17.Enabled = False
            Else

            End If
        End If

        If MainMenu.TextBox1.Text = "comisionistas" Then

            comifill()

        End If

        If MainMenu.TextBox1.Text = "sucursales" Then

            sucfill()

        End If


        If MainMenu.TextBox1.Text = "cotizaciones" Then

            ' For cotizaciones, the edit action calls cambiomaquinaCOT instead of a fill routine.
            cambiomaquinaCOT()

        End If

        If MainMenu.TextBox1.Text = "Camionetas" Then

            Camionetasfill()

        End If
    End Sub

    ''' <summary>
    ''' Only five keys have a delete or cancel action. On any other screen this Sub does nothing and
    ''' leaves the buttons as they are.
    ''' </summary>
    Sub borrarclick()


        ' apartados cancela
        If MainMenu.TextBox1.Text = "Apartados" Then
            Cancela_Apartado()
        End If


        If MainMenu.TextBox1.Text = "usuarios" Then
            deluser()
        End If

        If MainMenu.TextBox1.Text = "inventarios" Then
            cancelainv()

        End If
        If MainMenu.TextBox1.Text = "category" Then
            deletecatPRIV()
        End If

        If MainMenu.TextBox1.Text = "cotizaciones" Then
            DELETECOTBOTONERA()
        End If
    End Sub

    ''' <summary>
    ''' Closes the active screen by disposing each form tied to its key. It also resets the shared
    ''' IDs that some entry forms use, then disables the toolbar buttons no matter which key
    ''' matched.
    ''' </summary>
    Sub salirclick()

        If MainMenu.TextBox1.Text = "Fact_Electronica" Then
            ' Electronic invoicing owns five forms, and all of them are disposed together.
            Cancelacion_CFID.Dispose()
            ConfiguracionesCFID.Dispose()
            FACT_TIMB_Y_CAN.Dispose()
            Facturacion_CFID.Dispose()
            Panel_Fac_Electronica.Dispose()
        End If

        If MainMenu.TextBox1.Text = "Apartados" Then
            Apartados_Lista.Dispose()

        End If

        If MainMenu.TextBox1.Text = "StockSucursales" Then
            StockSucursales.Dispose()
            SUCArtiMOD.Dispose()
        End If

        If MainMenu.TextBox1.Text = "CortesXList" Then
            CorteXlist.Dispose()
            CorteXDetalleshow.Dispose()
        End If
        If MainMenu.TextBox1.Text = "recargas" Then
            recargas.Dispose()
        End If
        If MainMenu.TextBox1.Text = "category" Then
            Categoriaslist.Dispose()
            Categoriasalta.Dispose()
        End If

        If MainMenu.TextBox1.Text = "Licencias" Then
            AltaLicencias.Dispose()
            Licencias.Dispose()
        End If
        If MainMenu.TextBox1.Text = "REPCompras" Then
            REPcompras.Dispose()
        End If
        If MainMenu.TextBox1.Text = "empresa" Then
            empresa.Dispose()
        End If
        If MainMenu.TextBox1.Text = "usuarios" Then
            usuariosalta.Dispose()
            usuarios.Dispose()
        End If

        If MainMenu.TextBox1.Text = "clientes" Then
            clientesalta.Dispose()
            clientes.Dispose()
        End If
        If MainMenu.TextBox1.Text = "monedero" Then
            monederoalta.Dispose()
            monedero.Dispose()

        End If
        If MainMenu.TextBox1.Text = "pagoscli" Then

            pagoscliente.Dispose()

        End If
        If MainMenu.TextBox1.Text = "proveedores" Then
            proveedoresalta.Dispose()

            proveedores.Dispose()
        End If
        If MainMenu.TextBox1.Text = "remisiones" Then
            ' Artilist is disposed here, and identiid is set to "" and remid to 0. The facturas
            ' and ordencompra blocks clear the same shared items, so a later document of any of
            ' these types starts without leftover state.
            remisionesalta.Dispose()
            remisiones.Dispose()
            Artilist.Dispose()
            identiid = ""
            remid = 0

        End If

        If MainMenu.TextBox1.Text = "tickets" Then
            ticketalta.Dispose()
            tickets.Dispose()
            ' tickets resets only tickid and leaves Artilist and identiid alone.
            tickid = 0
        End If

        If MainMenu.TextBox1.Text = "facturas" Then
            facturasalta.Dispose()
            facturas.Dispose()
            ' factid is reset to 0 before Artilist is disposed. The order makes no difference
            ' because neither step reads the other's value.
            factid = 0
            Artilist.Dispose()
            identiid = ""
        End If
        If MainMenu.TextBox1.Text = "etiquetas" Then

            Etiquetas.Dispose()

        End If

        If MainMenu.TextBox1.Text = "ncredito" Then

            ncredito.Dispose()
            ncreditoalta.Dispose()

        End If


        If MainMenu.TextBox1.Text = "ordencompra" Then
            ordencompra.Dispose()
            ordencompraalta.Dispose()
            gastosalta.Dispose()
            ' Both ordencompraalta and gastosalta are disposed, matching the GAfill/OCfill split
            ' in editarclick. OCdid is reset to 0.
            OCdid = 0
            Artilist.Dispose()
            identiid = ""
        End If
        If MainMenu.TextBox1.Text = "pagosprov" Then
            pagoprov.Dispose()
        End If

        If MainMenu.TextBox1.Text = "cheques" Then
            Fcheques.Dispose()
        End If

        If MainMenu.TextBox1.Text = "articulos" Then
            articulos.Dispose()
            articulosalta.Dispose()
        End If

        If MainMenu.TextBox1.Text = "bancos" Then

            bancos.Dispose()
            bancosalta.Dispose()
        End If

        If MainMenu.TextBox1.Text = "sucursales" Then

            sucursales.Dispose()
            sucursalesalta.Dispose()
        End If


        If MainMenu.TextBox1.Text = "inventarios" Then

            invlist.Dispose()
        End If

        If MainMenu.TextBox1.Text = "actinv" Then
            veriinv.Dispose()
        End If

        If MainMenu.TextBox1.Text = "cotizaciones" Then

            cotizaciones.Dispose()
            cotizacionesalta.Dispose()


        End If

        ' "categorias" is a separate key from "category" above, and it disposes CatyReg rather
        ' than the category list and entry forms.
        If MainMenu.TextBox1.Text = "categorias" Then

            CatyReg.Dispose()


        End If
        If MainMenu.TextBox1.Text = "REParticulos" Then

            REPArticulos.Dispose()


        End If

        If MainMenu.TextBox1.Text = "REPcliprov" Then

            REPcliprov.Dispose()


        End If

        If MainMenu.TextBox1.Text = "REPVentas" Then

            REPVentas.Dispose()


        End If
        If MainMenu.TextBox1.Text = "comisionistas" Then
            comicionistas.Dispose()
            comialta.Dispose()
        End If

        If MainMenu.TextBox1.Text = "RDYEmpresa" Then
            RDYEmpresa.Dispose()
        End If
        If MainMenu.TextBox1.Text = "RDYVentas" Then
            RDYVentas.Dispose()
        End If
        If MainMenu.TextBox1.Text = "RDYProveedores" Then
            RDYProveedores.Dispose()
        End If
        If MainMenu.TextBox1.Text = "RDYArticulos" Then
            RDYArticulos.Dispose()
        End If
        If MainMenu.TextBox1.Text = "RDYReportes" Then
            RDYReportes.Dispose()
        End If
        If MainMenu.TextBox1.Text = "RDYConfiguracion" Then
            RDYConfiguracion.Dispose()
        End If
        If MainMenu.TextBox1.Text = "RDYAyuda" Then
            RDYAyuda.Dispose()
        End If
        If MainMenu.TextBox1.Text = "RDYWeb" Then
            RDYWeb.Dispose()
        End If
        If MainMenu.TextBox1.Text = "Camionetas" Then
            CamionetasLista.Dispose()
            CamionetasAlta.Dispose()
        End If
        If MainMenu.TextBox1.Text = "CamionetasEmbarques" Then
            CamionetasEmbarques.Dispose()
        End If
        If MainMenu.TextBox1.Text = "CamionetasRecepcion" Then
            CamionetasRecepcion.Dispose()
        End If
        If MainMenu.TextBox1.Text = "CamionetasRegistros" Then
            CamionetasRegistros.Dispose()
        End If
        ' These four lines sit outside every If, so exit leaves the toolbar disabled even when the
        ' key matched no block.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False

    End Sub

End Module
