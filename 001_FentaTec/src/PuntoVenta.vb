' Runs a point-of-sale screen driven mainly from the keyboard in TextBox2, whose KeyDown handler
' turns Enter, the arrow keys, Ctrl shortcuts and function keys into calls that add products, move
' through the sale list, delete a line, change a quantity, cancel the sale, or open the admin,
' payment and client windows. The index of the chosen sale row is kept in the shared cursorsit
' value, and TextBox3 and TextBox4 hold columns 0 and 2 of that row, so an empty TextBox3 means no
' row is chosen. TextBox6 acts as a mode flag holding "NADA", "TELEFONO" or "CANTMOD", which the
' on-screen keypad buttons read to decide whether a digit goes to TextBox1, to TextBox5 or
' nowhere. Most handlers end by switching TimerCOD on, and those that open a payment window first
' set Me.Enabled to False.
Partial Public Class PuntoVenta
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the lines of the current sale; it is declared Public, unlike the Friend controls
    ''' around it, so it can also be reached from outside the assembly.
    ''' </summary>
    Public WithEvents ListView4 As System.Windows.Forms.ListView
    ''' <summary>
    ''' Turned on again at the end of most actions in this form, including deletes, quantity
    ''' changes, list clicks and restores.
    ''' </summary>
    Friend WithEvents TimerCOD As System.Windows.Forms.Timer
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button

    ''' <summary>
    ''' Each key is tested by its own If block rather than an ElseIf chain, so a new shortcut can be
    ''' added as another block. None of the blocks sets e.Handled or e.SuppressKeyPress, so TextBox2
    ''' still receives every key after this handler runs.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        'TECLAS COMPUESTAS
        If e.KeyCode = Keys.Enter Then
            ' An empty entry is ignored, and any other text is passed on through agregaprodtipo.
            If TextBox2.Text = "" Then
            Else
                agregaprodtipo()
            End If

        End If

        'PARA SCROLLEAR POR LA LISTA DE VENTAS
        If e.KeyCode = Keys.Up Then
            ' With no rows there is nothing to move through, so the cursor is reset to 0 instead
            ' of calling atraslista; the Down key below follows the same rule with adelantelista.
            If ListView4.Items.Count = 0 Then
                cursorsit = 0
            Else
                atraslista()
            End If

        End If
        If e.KeyCode = Keys.Down Then
            If ListView4.Items.Count = 0 Then
                cursorsit = 0
            Else

                adelantelista()
            End If


        End If

        'eliminado de la lista
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.X Then
            If TextBox3.Text = "" Then
                MsgBox("Selecciona un articulo primero", MsgBoxStyle.Information)
            Else
                proddelete()
                TimerCOD.Enabled = True
            End If
        End If
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.Z Then
            If TextBox3.Text = "" Then
                MsgBox("Selecciona un articulo primero", MsgBoxStyle.Information)
            Else
                ' Ctrl+Z opens quantity entry: the client search button and TextBox1 are locked,
                ' GroupBox5 appears and TextBox6 switches to CANTMOD so keypad digits land in
                ' TextBox5. Button20_Click reverses each of these steps.
                Button22.Enabled = False
                TextBox1.Enabled = False
                GroupBox5.Visible = True
                TextBox6.Text = "CANTMOD"
                Panel9.Enabled = True
                TextBox5.Focus()

            End If
        End If


        'teclas de funcion F3 a la F12 
        If e.KeyCode = Keys.Escape Then
            ' Ok disposes this form and then shows MainMenu again; Cancel leaves the sale and the
            ' form as they are.
            Dim resultado = MsgBox("Estas seguro de cerrar el punto de venta?.", MsgBoxStyle.OkCancel)
            If resultado = MsgBoxResult.Ok Then
                Dispose()

                MainMenu.Visible = True

            End If
        End If
        If e.Modifiers = Keys.Control And e.KeyCode = Keys.Q Then
            Dim resultado As Integer = 0
            ' resultado is an Integer here, so the MsgBoxResult is stored as its numeric value and
            ' compared against MsgBoxResult.Ok.
            resultado = MsgBox("Estas Seguro de Cancelar la venta?", MsgBoxStyle.OkCancel)
            If resultado = MsgBoxResult.Ok Then
                ' After cancelaventa the form is set enabled and TimerCOD restarted, so input
                ' works again even if a payment window had disabled the form.
                cancelaventa()
                Me.Enabled = True
                TimerCOD.Enabled = True
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            ' F3 shows PVAdmin, fills it with catlistPV, then makes its Panel1 visible and moves
            ' focus to its TextBox1.
            PVAdmin.Show()
            catlistPV()

            PVAdmin.Panel1.Visible = True
            PVAdmin.TextBox1.Focus()

        End If
        If e.KeyCode = Keys.F4 Then
            ' F4 toggles Panel2. Both branches run acomodalista, calcularventa, calcularneto,
            ' ventaestruclista and ventalista in the same order before reselecting row cursorsit;
            ' they differ only in the label text and in the reset done when the panel is shown.
            If Panel2.Visible = True Then
                Panel2.Visible = False
                acomodalista()
                calcularventa()
                calcularneto()
                ventaestruclista()
                ventalista()
                Label17.Text = "F-4 Touch ON"

                ' Reselects and highlights row cursorsit and reloads TextBox3 and TextBox4 from
                ' it. The empty Catch absorbs the out-of-range error when the list is empty or
                ' cursorsit points past the last row, leaving both text boxes as they were.
                Try
                    ListView4.Items(cursorsit).Selected = True
                    ListView4.FocusedItem = ListView4.Items(cursorsit)
                    ListView4.Focus()
                    ListView4.Items(cursorsit).BackColor = Color.DarkOrange
                    TextBox3.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems.Item(0).Text
                    TextBox4.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems.Item(2).Text
                Catch ex As Exception
                End Try

            Else
                Panel2.Visible = True
                acomodalista()
                calcularventa()
                calcularneto()
                ventaestruclista()
                ventalista()
                Label17.Text = "F-4 Touch OFF"

                Try
                    ListView4.Items(cursorsit).Selected = True
                    ListView4.FocusedItem = ListView4.Items(cursorsit)
                    ListView4.Focus()
                    ListView4.Items(cursorsit).BackColor = Color.DarkOrange
                    TextBox3.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems.Item(0).Text
                    TextBox4.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems.Item(2).Text
                Catch ex As Exception
                End Try
                ' Showing Panel2 resets Label5, LASTnumCAT and newnumcat to 0 before getcategory
                ' runs, so each time the panel opens it starts from those zero values.
                Label5.Text = 0
                LASTnumCAT = 0
                newnumcat = 0
                getcategory()

            End If
            TimerCOD.Enabled = True
        End If
        If e.KeyCode = Keys.F5 Then
            ' F5 opens Pagos with Panel2 shown and disables this form. A PVDP or PVDG value of 0
            ' disables Pagos Button3 or Button4; a nonzero value leaves the button in whatever
            ' state it already had.
            Pagos.Show()
            Pagos.Panel1.Visible = False
            Pagos.Panel2.Visible = True
            Me.Enabled = False
            If PVDP = 0 Then
                Pagos.Button3.Enabled = False
            End If
            If PVDG = 0 Then
                Pagos.Button4.Enabled = False
            End If
            Pagos.Button7.Focus()

        End If
        If e.KeyCode = Keys.F6 Then
            ' F6 opens PVAdmin and disables this form. PVMAC, PVMAM, PVMAP and PVCC each disable
            ' one group box when 0: GroupBox6, GroupBox8, GroupBox7 and GroupBox9 respectively. A
            ' nonzero flag does not re-enable a box.
            Me.Enabled = False
            PVAdmin.Show()
            If PVMAC = 0 Then
                PVAdmin.GroupBox6.Enabled = False
            End If
            If PVMAM = 0 Then
                PVAdmin.GroupBox8.Enabled = False
            End If
            If PVMAP = 0 Then
                PVAdmin.GroupBox7.Enabled = False
            End If
            If PVCC = 0 Then
                PVAdmin.GroupBox9.Enabled = False
            End If
        End If
        If e.KeyCode = Keys.F7 Then

        End If
        If e.KeyCode = Keys.F8 Then

        End If
        If e.KeyCode = Keys.F9 Then


        End If
        If e.KeyCode = Keys.F10 Then
        End If

        ' F11 repeats the body of Button6_Click line for line, so a change to one payment path
        ' needs the same change in the other.
        If e.KeyCode = Keys.F11 Then

            If ListView4.Items.Count = 0 Then
                MsgBox("No se puede realizar una venta si no se han seleccionado articulos.", MsgBoxStyle.Critical)
                TextBox2.Focus()
            Else
                'metodo de pago
                'importante estos manda llamar a la siguiente instancia y 
                'es para mandar llamar datos en codigo a la siguenti pantalla
                If moneactivo = 1 Then
                    Me.Enabled = False
                    tipopagomon = "EFECTIVO"
                    monederoleer.Show()
                    monederoleer.TextBox1.Focus()
                    moneid = ""
                    nomcli = ""
                Else
                    Me.Enabled = False
                    ' Several assignments in this branch are repeated and the later one wins:
                    ' TextBox13 ends as "0", TextBox8 ends as "0" and disabled, TextBox2 ends as
                    ' "0", and pagcredito runs twice.
                    PagosMIXPV.TextBox14.Text = Label46.Text
                    PagosMIXPV.TextBox13.Text = Label47.Text
                    pagcredito()
                    PagosMIXPV.TextBox2.Text = "0"
                    PagosMIXPV.TextBox8.Text = "0"
                    PagosMIXPV.TextBox1.Focus()
                    PagosMIXPV.Show()
                    PagosMIXPV.TextBox1.Focus()
                    ' calcularventa, calcularneto and ventalista run before Label14 is read, so
                    ' Label1 and Label28 are formatted from Label14 as it stands after these
                    ' calls. FormatCurrency follows the current culture, for example "150" becomes
                    ' "$150.00" under a culture that uses that symbol.
                    calcularventa()
                    calcularneto()
                    ventalista()
                    PagosMIXPV.Label1.Text = FormatCurrency(Label14.Text)
                    PagosMIXPV.Label28.Text = FormatCurrency(Label14.Text)
                    PagosMIXPV.TextBox1.Focus()
                    PagosMIXPV.TextBox8.Text = "0"
                    PagosMIXPV.TextBox9.Text = "-"
                    PagosMIXPV.TextBox10.Text = "-"
                    PagosMIXPV.TextBox11.Text = "-"
                    PagosMIXPV.Button4.Enabled = False
                    PagosMIXPV.TextBox8.Enabled = False
                    PagosMIXPV.TextBox14.Text = Label46.Text
                    PagosMIXPV.TextBox13.Text = Label47.Text
                    PagosMIXPV.TextBox13.Text = "0"
                    PagosMIXPV.TextBox12.Text = "0"
                    pagcredito()
                    PagosMIXPV.TextBox2.Text = "0"


                End If

            End If

        End If
        If e.KeyCode = Keys.F12 Then
            ' F12 opens Pagos with Panel1 shown instead of Panel2, the same steps as
            ' Button5_Click.
            Pagos.Show()

            Pagos.Panel1.Visible = True
            Pagos.Panel2.Visible = False
            Me.Enabled = False
        End If
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Mouse counterpart of F12: shows Pagos with Panel1 and disables this form.
        Pagos.Show()
        Pagos.Panel1.Visible = True
        Pagos.Panel2.Visible = False
        Me.Enabled = False
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        desglobal()
        TimerCOD.Enabled = True
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Re-enables Panel9 together with Button22 and TextBox1, the two controls that Ctrl+Z
        ' locks.
        Panel9.Enabled = True
        Button22.Enabled = True
        TextBox1.Enabled = True

        TimerCOD.Enabled = True
    End Sub
    Private Sub ListView4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView4.GotFocus
        ' Any time the sale list gains focus, TimerCOD is switched on.
        TimerCOD.Enabled = True

    End Sub
    Private Sub ListView4_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView4.MouseClick
        ' If FocusedItem is Nothing or the index is out of range, the Try skips every remaining
        ' step, including restarting TimerCOD.
        Try
            ' cursorsit is taken from the clicked row first, so later arrow keys and F4 continue
            ' from that row.
            cursorsit = ListView4.FocusedItem.Index

            TextBox3.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems.Item(0).Text
            TextBox4.Text = ListView4.Items(ListView4.FocusedItem.Index).SubItems.Item(2).Text
            showventalista()
            ' The orange highlight is applied after showventalista has run.
            ListView4.Items(cursorsit).BackColor = Color.DarkOrange
            TimerCOD.Enabled = True
        Catch ex As Exception

        End Try

    End Sub
    Private Sub ListView4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView4.SelectedIndexChanged
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clearing TextBox3 and TextBox4 drops the current selection, so Ctrl+X and Ctrl+Z show
        ' the selection message until another row is picked.
        TextBox3.Clear()
        TextBox4.Clear()
        Panel9.Enabled = True
        Button22.Enabled = True
        TextBox1.Enabled = True

        TimerCOD.Enabled = True
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        desprod()

        TimerCOD.Enabled = True

    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        prodcantlist()
    End Sub
    ''' <summary>
    ''' Closes quantity entry opened by Ctrl+Z: re-enables Button22 and TextBox1, empties TextBox5,
    ''' hides GroupBox5 and returns the keypad mode to TELEFONO.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button22.Enabled = True
        TextBox1.Enabled = True
        TextBox5.Clear()
        GroupBox5.Visible = False
        TextBox6.Text = "TELEFONO"
        ' Panel9 follows Panel11: enabled only while Panel11 is enabled, disabled otherwise.
        If Panel11.Enabled = True Then
            Panel9.Enabled = True
        Else
            Panel9.Enabled = False
        End If

        TimerCOD.Enabled = True
    End Sub
    ''' <summary>
    ''' Digit keys b1 to b9 share one pattern: NADA only returns focus to TextBox2, TELEFONO appends
    ''' the digit to TextBox1, CANTMOD appends it to TextBox5, and focus goes back to TextBox2. Any
    ''' other TextBox6 value types nothing and leaves focus where it is.
    ''' </summary>
    Private Sub b1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b1.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                TextBox1.Text = TextBox1.Text & "1"
                TextBox2.Focus()

            End If
            If TextBox6.Text = "CANTMOD" Then
                TextBox5.Text = TextBox5.Text & "1"
                TextBox2.Focus()

            End If
        End If
    End Sub
    Private Sub b2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b2.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                TextBox1.Text = TextBox1.Text & "2"
                TextBox2.Focus()
            End If
            If TextBox6.Text = "CANTMOD" Then
                TextBox5.Text = TextBox5.Text & "2"
                TextBox2.Focus()
            End If

        End If
    End Sub
    Private Sub b3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b3.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                TextBox1.Text = TextBox1.Text & "3"
                TextBox2.Focus()
            End If

            If TextBox6.Text = "CANTMOD" Then
                TextBox5.Text = TextBox5.Text & "3"
                TextBox2.Focus()
            End If
        End If
    End Sub
    Private Sub b4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b4.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                TextBox1.Text = TextBox1.Text & "4"
                TextBox2.Focus()
            End If
            If TextBox6.Text = "CANTMOD" Then
                TextBox5.Text = TextBox5.Text & "4"
                TextBox2.Focus()
            End If
        End If
    End Sub
    Private Sub b5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b5.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                TextBox1.Text = TextBox1.Text & "5"
                TextBox2.Focus()
            End If
            If TextBox6.Text = "CANTMOD" Then
                TextBox5.Text = TextBox5.Text & "5"
                TextBox2.Focus()
            End If
        End If
    End Sub
    Private Sub b6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b6.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                TextBox1.Text = TextBox1.Text & "6"
                TextBox2.Focus()
            End If
            If TextBox6.Text = "CANTMOD" Then
                TextBox5.Text = TextBox5.Text & "6"
                TextBox2.Focus()
            End If
        End If
    End Sub
    Private Sub b7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b7.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                TextBox1.Text = TextBox1.Text & "7"
                TextBox2.Focus()
            End If
            If TextBox6.Text = "CANTMOD" Then
                TextBox5.Text = TextBox5.Text & "7"
                TextBox2.Focus()
            End If
        End If
    End Sub
    Private Sub b8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b8.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                TextBox1.Text = TextBox1.Text & "8"
                TextBox2.Focus()
            End If
            If TextBox6.Text = "CANTMOD" Then
                TextBox5.Text = TextBox5.Text & "8"
                TextBox2.Focus()
            End If
        End If
    End Sub
    Private Sub b9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b9.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                TextBox1.Text = TextBox1.Text & "9"
                TextBox2.Focus()
            End If
            If TextBox6.Text = "CANTMOD" Then
                TextBox5.Text = TextBox5.Text & "9"
                TextBox2.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero is refused while the target box is empty, so neither TextBox1 nor TextBox5 can start
    ''' with 0; pressing 0 on an empty quantity leaves it empty, while 5 then 0 gives "50".
    ''' </summary>
    Private Sub b0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b0.Click
        If TextBox6.Text = "NADA" Then
            TextBox2.Focus()
        Else
            If TextBox6.Text = "TELEFONO" Then
                If TextBox1.Text = "" Then
                    TextBox2.Focus()
                    Return
                Else
                    TextBox1.Text = TextBox1.Text & "0"
                    TextBox2.Focus()
                End If
            End If
            If TextBox6.Text = "CANTMOD" Then
                If TextBox5.Text = "" Then
                    TextBox2.Focus()
                    Return
                Else
                    TextBox5.Text = TextBox5.Text & "0"
                    TextBox2.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub bp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp.Click

    End Sub
    ''' <summary>
    ''' Keypad backspace for whichever box the TextBox6 mode selects; in NADA or any other mode it
    ''' does nothing.
    ''' </summary>
    Private Sub bc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bc.Click
        Dim cadena As String = ""
        Dim i As Integer = 0
        If TextBox6.Text = "TELEFONO" Then
            cadena = TextBox1.Text
            ' An empty box has nothing to remove, so only focus is returned.
            If cadena = "" Then TextBox2.Focus() : Return
            ' i is the length after dropping the last character. For "123", i = 2 and Mid(cadena,
            ' 1, 2) gives "12"; a single character gives i = 0 and the box is simply cleared.
            i = Len(cadena) - 1
            If i = 0 Then
                TextBox1.Clear()
                TextBox2.Focus()
                Return
            End If
            cadena = Mid(cadena, 1, i)
            TextBox1.Text = cadena
            TextBox2.Focus()
        End If
        If TextBox6.Text = "CANTMOD" Then
            cadena = TextBox5.Text
            If cadena = "" Then TextBox2.Focus() : Return
            i = Len(cadena) - 1
            If i = 0 Then
                TextBox5.Clear()
                TextBox2.Focus()
                Return
            End If
            cadena = Mid(cadena, 1, i)
            TextBox5.Text = cadena
            TextBox2.Focus()

        End If

    End Sub
    ''' <summary>
    ''' With TextBox1 empty it opens the client list in PVAdmin, unless Label31 already holds a
    ''' value other than empty or "0"; with text in TextBox1 it calls buscacli instead.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If TextBox1.Text = "" Then
            If Label31.Text = "" Or Label31.Text = "0" Then

            Else
                MsgBox("Ya se selecciono un cliente para la venta..", MsgBoxStyle.Information)
                Return
            End If
            ' Disposing the default PVAdmin instance makes the next reference create a fresh form,
            ' so clilistPV and Show act on a new window rather than on the state left by an
            ' earlier one.
            PVAdmin.Dispose()
            clilistPV()
            PVAdmin.Show()

            PVAdmin.Panel2.Enabled = True
            PVAdmin.Panel2.Visible = True
        Else
            buscacli()
        End If
    End Sub
    ''' <summary>
    ''' Mouse counterpart of F11: refuses an empty sale, otherwise routes payment to monederoleer or
    ''' PagosMIXPV depending on moneactivo.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If ListView4.Items.Count = 0 Then
            MsgBox("No se puede realizar una venta si no se han seleccionado articulos.", MsgBoxStyle.Critical)
            TextBox2.Focus()
        Else
            'metodo de pago
            'importante estos manda llamar a la siguiente instancia y 
            'es para mandar llamar datos en codigo a la siguenti pantalla
            If moneactivo = 1 Then
                Me.Enabled = False
                tipopagomon = "EFECTIVO"
                monederoleer.Show()
                monederoleer.TextBox1.Focus()
                moneid = ""
                nomcli = ""
            Else
                Me.Enabled = False
                PagosMIXPV.TextBox14.Text = Label46.Text
                PagosMIXPV.TextBox13.Text = Label47.Text
                pagcredito()
                PagosMIXPV.TextBox2.Text = "0"
                PagosMIXPV.TextBox8.Text = "0"
                PagosMIXPV.TextBox1.Focus()
                PagosMIXPV.Show()
                PagosMIXPV.TextBox1.Focus()
                calcularventa()
                calcularneto()
                ventalista()
                PagosMIXPV.Label1.Text = FormatCurrency(Label14.Text)
                PagosMIXPV.Label28.Text = FormatCurrency(Label14.Text)
                PagosMIXPV.TextBox1.Focus()
                PagosMIXPV.TextBox8.Text = "0"
                PagosMIXPV.TextBox9.Text = "-"
                PagosMIXPV.TextBox10.Text = "-"
                PagosMIXPV.TextBox11.Text = "-"
                PagosMIXPV.Button4.Enabled = False
                PagosMIXPV.TextBox8.Enabled = False
                PagosMIXPV.TextBox14.Text = Label46.Text
                PagosMIXPV.TextBox13.Text = Label47.Text
                PagosMIXPV.TextBox13.Text = "0"
                PagosMIXPV.TextBox12.Text = "0"
                pagcredito()
                PagosMIXPV.TextBox2.Text = "0"


            End If
        End If

    End Sub
    ''' <summary>
    ''' Clears thirteen PagosMIXPV text boxes, then unlocks TextBox1, Button22 and the sale list on
    ''' this form and restarts TimerCOD.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Panel9.Enabled = True

        PagosMIXPV.TextBox1.Clear()
        PagosMIXPV.TextBox6.Clear()
        PagosMIXPV.TextBox7.Clear()
        PagosMIXPV.TextBox5.Clear()
        PagosMIXPV.TextBox14.Clear()
        PagosMIXPV.TextBox13.Clear()
        PagosMIXPV.TextBox12.Clear()
        PagosMIXPV.TextBox3.Clear()
        PagosMIXPV.TextBox4.Clear()
        PagosMIXPV.TextBox9.Clear()
        PagosMIXPV.TextBox11.Clear()
        PagosMIXPV.TextBox10.Clear()
        PagosMIXPV.TextBox8.Clear()
        TextBox1.Enabled = True
        Button22.Enabled = True
        ListView4.Enabled = True
        TimerCOD.Enabled = True

    End Sub


End Class
