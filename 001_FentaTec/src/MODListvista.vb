''' <summary>
''' Paints alternating background colors on the rows of many ListView controls, with one public
''' routine per list, each reaching its form through the form's default instance. Every routine
''' resets the two module counters, walks the list's items in order and uses the counters to pick a
''' color by row position: rows with even index (0, 2, 4...) get SETCOLOR2 and rows with odd index
''' get SETCOLOR. All routines share the counters, but each resets them on entry, so one call's
''' result never depends on an earlier call. A routine colors only the rows present when it runs, so
''' callers invoke it after filling or refilling the list; the category routine also gives certain
''' rows fixed colors that override the stripe.
''' </summary>
Module MODListvista
    Dim i As Integer = 1
    ''' <summary>
    ''' Index of the row being painted. It advances by one for every item visited, so it stays equal
    ''' to the For Each position and Items(x) is always the same item as the loop variable.
    ''' </summary>
    Dim x As Integer = 0
    ''' <summary>
    ''' Stripe color for odd-indexed rows (the second, fourth and so on).
    ''' </summary>
    Dim SETCOLOR As Drawing.Color = Color.LightSteelBlue
    ''' <summary>
    ''' Stripe color for even-indexed rows, the first row included, so the striping always starts
    ''' with a white row.
    ''' </summary>
    Dim SETCOLOR2 As System.Drawing.Color = Color.White
    ''' <summary>
    ''' Trace for three rows: I=1 paints row 0 white and sets I=0, x=1; row 1 gets LightSteelBlue
    ''' and sets I=1, x=2; row 2 is white again. With an empty list the loop body never runs and
    ''' nothing changes.
    ''' </summary>
    Public Sub showimportalistaERR()
        ' Both counters must be reset here because they keep the values left by whichever routine
        ' ran last. Without the reset, the first row could start on the wrong color, or x could
        ' point past the end so that Items(x) throws.
        I = 1
        x = 0
        ' Rows are painted through Items(x), not through Lvi. Setting BackColor does not change
        ' the collection, so the enumeration is not disturbed; adding or removing items during the
        ' loop would be.
        For Each Lvi As ListViewItem In IMPORTARERR.ListView1.Items
            ' Each branch paints one row, flips the flag and advances the index, so the two colors
            ' strictly alternate whatever the row contains.
            If I = 1 Then
                IMPORTARERR.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                IMPORTARERR.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showartilistaOC()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In Artilist.ListView1.Items
            If I = 1 Then
                Artilist.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                Artilist.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Covers only ListView1 of PVAdmin; ListView3 on the same form has its own routine
    ''' (showclilistPV), so each list must be restriped separately after it is filled.
    ''' </summary>
    Public Sub showARTSELElista()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In PVAdmin.ListView1.Items
            If I = 1 Then
                PVAdmin.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                PVAdmin.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showimportalista()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In ImportarArt.ListView1.Items
            If I = 1 Then
                ImportarArt.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                ImportarArt.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showimportalista2()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In ImportadorArti.ListView1.Items
            If I = 1 Then
                ImportadorArti.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                ImportadorArti.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showventalista()
        I = 1
        x = 0
        ' Only ListView4 of PuntoVenta is touched here, and its striping restarts at white on
        ' every call.
        For Each Lvi As ListViewItem In PuntoVenta.ListView4.Items
            If I = 1 Then
                PuntoVenta.ListView4.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                PuntoVenta.ListView4.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub

    Public Sub showsucursales()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In sucursales.ListView1.Items
            If I = 1 Then
                sucursales.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                sucursales.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub

    Public Sub showREPVentasREP()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In REPVentas.ListView1.Items
            If I = 1 Then
                REPVentas.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                REPVentas.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showusuarios()
        I = 1
        x = 0

        For Each Lvi As ListViewItem In usuarios.ListView1.Items
            If I = 1 Then
                usuarios.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                usuarios.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showbancos()
        I = 1
        x = 0

        For Each Lvi As ListViewItem In bancos.ListView1.Items
            If I = 1 Then
                bancos.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                bancos.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub

    Public Sub showclientes()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In clientes.ListView1.Items
            If I = 1 Then
                clientes.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                clientes.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' For a list with n rows, the last row is white when n is odd and LightSteelBlue when n is
    ''' even, because color depends only on position.
    ''' </summary>
    Public Sub showartiLINK()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In articulosalta.ListView1.Items
            If I = 1 Then
                articulosalta.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                articulosalta.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showApartados_Abonos()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In Apartado_Abonos.ListView1.Items
            If I = 1 Then
                Apartado_Abonos.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                Apartado_Abonos.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showApartados_Lista2()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In Apartados_Lista.ListView1.Items
            If I = 1 Then
                Apartados_Lista.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                Apartados_Lista.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Running this again after the rows are sorted repaints each row by its new position, since
    ''' row content plays no part in the choice.
    ''' </summary>
    Public Sub showLicencias()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In Licencias.ListView1.Items
            If I = 1 Then
                Licencias.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                Licencias.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showmonedero()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In monedero.ListView1.Items
            If I = 1 Then
                monedero.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                monedero.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' MonederoDetalle holds two lists, and this routine covers ListView1 only; showmonederoDET2
    ''' handles ListView2 with the same counters, and each call resets them, so the two can run in
    ''' either order.
    ''' </summary>
    Public Sub showmonederoDET1()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In MonederoDetalle.ListView1.Items
            If I = 1 Then
                MonederoDetalle.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                MonederoDetalle.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showmonederoDET2()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In MonederoDetalle.ListView2.Items
            If I = 1 Then
                MonederoDetalle.ListView2.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                MonederoDetalle.ListView2.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showtickets()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In tickets.ListView1.Items
            If I = 1 Then
                tickets.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                tickets.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Stripes PVAdmin.ListView3 independently of PVAdmin.ListView1; calling one routine leaves the
    ''' other list's colors as they were.
    ''' </summary>
    Public Sub showclilistPV()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In PVAdmin.ListView3.Items
            If I = 1 Then
                PVAdmin.ListView3.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                PVAdmin.ListView3.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showremisiones()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In remisiones.ListView1.Items
            If I = 1 Then
                remisiones.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                remisiones.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rows appended after this call keep their default background until the routine runs again.
    ''' </summary>
    Public Sub showfacturas()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In facturas.ListView1.Items
            If I = 1 Then
                facturas.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                facturas.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showCorteXlist()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In CorteXlist.ListView1.Items
            If I = 1 Then
                CorteXlist.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                CorteXlist.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showcotizaciones()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In cotizaciones.ListView1.Items
            If I = 1 Then
                cotizaciones.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                cotizaciones.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showncredito()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In ncredito.ListView1.Items
            If I = 1 Then
                ncredito.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                ncredito.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showproveedores()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In proveedores.ListView1.Items
            If I = 1 Then
                proveedores.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                proveedores.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showarticulos()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In articulos.ListView1.Items
            If I = 1 Then
                articulos.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                articulos.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showarticulosSUC()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In StockSucursales.ListView1.Items
            If I = 1 Then
                StockSucursales.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                StockSucursales.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showCLITER()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In TerminalCONFI.ListView1.Items
            If I = 1 Then
                TerminalCONFI.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                TerminalCONFI.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Targets ListView3 of TERCLIENTES, unlike showCLITER, which targets ListView1 of
    ''' TerminalCONFI.
    ''' </summary>
    Public Sub showCLITER2()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In TERCLIENTES.ListView3.Items
            If I = 1 Then
                TERCLIENTES.ListView3.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                TERCLIENTES.ListView3.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same position-based striping, except that a row whose SubItems(3) text is "PRINCIPAL" turns
    ''' orange and a row whose SubItems(0) text (the item's own text) is empty turns white. The flag
    ''' still flips on those rows, so the rows after them keep their position-based color. Example:
    ''' rows principal, normal, normal become orange, LightSteelBlue, white.
    ''' </summary>
    Public Sub showcatelist()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In Categoriaslist.ListView1.Items
            If I = 1 Then
                ' The "PRINCIPAL" test runs first, so a principal row with blank first text is
                ' orange. Reading SubItems(3) needs each row to have at least four subitems; a
                ' shorter row makes the indexer throw ArgumentOutOfRangeException.
                If Lvi.SubItems(3).Text = "PRINCIPAL" Then
                    Categoriaslist.ListView1.Items(x).BackColor = Color.Orange
                    I = 0
                    x = x + 1
                ElseIf Lvi.SubItems(0).Text = "" Then
                    Categoriaslist.ListView1.Items(x).BackColor = Color.White
                    I = 0
                    x = x + 1
                Else
                    Categoriaslist.ListView1.Items(x).BackColor = SETCOLOR2
                    I = 0
                    x = x + 1
                End If
            Else
                ' The odd-row branch keeps the same order of tests as the even branch but sets the
                ' flag back to 1 in every case.
                If Lvi.SubItems(3).Text = "PRINCIPAL" Then
                    Categoriaslist.ListView1.Items(x).BackColor = Color.Orange
                    I = 1
                    x = x + 1
                ElseIf Lvi.SubItems(0).Text = "" Then
                    Categoriaslist.ListView1.Items(x).BackColor = Color.White
                    I = 1
                    x = x + 1
                Else
                    ' The stripe color applies only when neither special case matches, here and in
                    ' the matching Else of the even branch.
                    Categoriaslist.ListView1.Items(x).BackColor = SETCOLOR
                    I = 1
                    x = x + 1
                End If
            End If
        Next
    End Sub
    Public Sub showcomisionistas()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In comicionistas.ListView1.Items
            If I = 1 Then
                comicionistas.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                comicionistas.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showrecargas()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In recargas.ListView1.Items
            If I = 1 Then
                recargas.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                recargas.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showcomiREP()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In ComiREP.ListView1.Items
            If I = 1 Then
                ComiREP.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                ComiREP.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showetiquetas()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In Etiquetas.ListView1.Items
            If I = 1 Then
                Etiquetas.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                Etiquetas.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    Public Sub showinvlist()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In invlist.ListView1.Items
            If I = 1 Then
                invlist.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                invlist.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Like every routine here, it starts from white no matter where the previous call left the
    ''' shared counters.
    ''' </summary>
    Public Sub showveriinv()
        I = 1
        x = 0
        For Each Lvi As ListViewItem In veriinv.ListView1.Items
            If I = 1 Then
                veriinv.ListView1.Items(x).BackColor = SETCOLOR2
                I = 0
                x = x + 1
            Else
                veriinv.ListView1.Items(x).BackColor = SETCOLOR
                I = 1
                x = x + 1
            End If
        Next
    End Sub
End Module
