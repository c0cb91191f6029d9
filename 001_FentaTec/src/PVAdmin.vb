''' <summary>
''' Runs a secondary window over the PuntoVenta form that lets the user pick entries from ListView1
''' or ListView3, filter with a delayed search box, open panels and leave for other forms. Choosing
''' a ListView1 row writes its first column into PuntoVenta.TextBox2 and calls agregaprodtipo, while
''' choosing a ListView3 row writes it into TextBox22 and calls buscacli2. Both lists share the
''' ascendenteor flag, so column clicks on either list alternate between the ListViewColumnSort and
''' ListViewColumnSortDESC sorters. Escape and Button3/Button4 dispose this form and hand control
''' back to PuntoVenta with its TimerCOD restarted. Button74/Button75, or F3/F4, dispose both forms
''' and show cortexfin or cortez.
''' </summary>
Public Class PVAdmin

    ''' <summary>
    ''' Escape leaves the window from the combo box the same way as from every other control: this
    ''' form is disposed first, then PuntoVenta is re-enabled, shown, focused and its TimerCOD
    ''' turned back on.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            PuntoVenta.Enabled = True
            PuntoVenta.Show()
            PuntoVenta.Focus()
            PuntoVenta.TimerCOD.Enabled = True
        Else

        End If
    End Sub

    ''' <summary>
    ''' A new combo selection empties the search box before catselePV runs, so the list reflects the
    ''' combo choice rather than stale typed text; Clear does not restart Timer1 because only
    ''' TextBox1_KeyDown does that.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox1.Clear()
        catselePV()
    End Sub

    ''' <summary>
    ''' Clicks alternate between two sorter classes through the ascendenteor flag rather than per
    ''' column: with the flag at "0" a ListViewColumnSort is installed and the flag becomes "1", and
    ''' the next click on any column installs a ListViewColumnSortDESC and resets it to "0".
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        ' ascendenteor is also toggled by ListView3_ColumnClick, so clicking a ListView1 column
        ' after a ListView3 column continues the same alternation instead of starting fresh.
        If ascendenteor = "0" Then
            Dim sorter1 As New ListViewColumnSort(e.Column)
            If Me.ListView1.Sorting = SortOrder.Ascending Then
                Me.ListView1.Sorting = SortOrder.Descending
            Else
                Me.ListView1.Sorting = SortOrder.Ascending
            End If
            ' Whatever the If block just chose, the Sorting value that ListView1 keeps is the one
            ' read from sorter1.
            Me.ListView1.Sorting = sorter1.Sorting
            ' Only column 2 is compared as a number; every other listed column is compared as
            ' text, and an index not listed here leaves CompararPor at whatever the sorter starts
            ' with.
            Select Case e.Column
                Case 0
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 1
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 2
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Numero
                Case 3
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 4
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 5
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 6
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 7
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 8
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 9
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 10
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 11
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 12
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 100
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Fecha
            End Select
            ' Assigning ListViewItemSorter is what applies the comparer to the rows, so
            ' CompararPor has to be set before this line.
            Me.ListView1.ListViewItemSorter = sorter1
            ascendenteor = "1"
        Else
            ' Second branch of the alternation: same column mapping as above, but built on
            ' ListViewColumnSortDESC and its own TipoCompare values.
            Dim sorter1 As New ListViewColumnSortDESC(e.Column)
            If Me.ListView1.Sorting = SortOrder.Ascending Then
                Me.ListView1.Sorting = SortOrder.Descending
            Else
                Me.ListView1.Sorting = SortOrder.Ascending
            End If
            Me.ListView1.Sorting = sorter1.Sorting
            Select Case e.Column
                Case 0
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 1
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 2
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Numero
                Case 3
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 4
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 5
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 6
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 7
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 8
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 9
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 10
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 11
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 12
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 100
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Fecha
            End Select
            ' Flag goes back to "0", so the next column click on ListView1 or ListView3 takes the
            ' ListViewColumnSort branch again.
            Me.ListView1.ListViewItemSorter = sorter1
            ascendenteor = "0"
        End If
    End Sub

    Private Sub ListView1_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging

    End Sub

    Private Sub ListView1_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles ListView1.ControlAdded

    End Sub

    ''' <summary>
    ''' The first sub-item of the focused row is copied into PuntoVenta.TextBox2 before
    ''' agregaprodtipo is called, so that call sees the new value.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Try
            ' When no row has focus, FocusedItem is Nothing and reading .Index throws.
            PuntoVenta.TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
            agregaprodtipo()
        Catch ex As Exception
            ' The message box appears only if a row was focused, so a double-click that throws
            ' because nothing is focused is swallowed silently, while any error raised from
            ' agregaprodtipo is still shown.
            If ListView1.FocusedItem IsNot Nothing Then MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ListView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.GotFocus

    End Sub

    ''' <summary>
    ''' Escape returns to PuntoVenta; Enter does the same pick as a double-click, so a row can be
    ''' chosen from the keyboard after arrowing down from TextBox1.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            PuntoVenta.Enabled = True
            PuntoVenta.Show()
            PuntoVenta.Focus()
            PuntoVenta.TimerCOD.Enabled = True
        ElseIf e.KeyCode = Keys.Enter Then
            Try
                PuntoVenta.TextBox2.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
                agregaprodtipo()
            Catch ex As Exception
                If ListView1.FocusedItem IsNot Nothing Then MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Focus is sent back to the search box whenever the list loses it, so typing always lands in
    ''' TextBox1.
    ''' </summary>
    Private Sub ListView1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.LostFocus
        TextBox1.Focus()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' catlistPV runs before Panel1 is made visible, so the panel appears with what that call has
    ''' loaded.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        catlistPV()

        Panel1.Visible = True

    End Sub

    ''' <summary>
    ''' Button3 and Button4 both close this window and return to PuntoVenta using the same sequence
    ''' as Escape.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.Show()
        PuntoVenta.Focus()
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Dispose()
        PuntoVenta.Enabled = True
        PuntoVenta.Show()
        PuntoVenta.Focus()
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    ''' <summary>
    ''' Same alternating sorter logic as ListView1_ColumnClick and the same shared ascendenteor
    ''' flag, but here column 0 is compared as a number and all other listed columns as text.
    ''' </summary>
    Private Sub ListView3_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView3.ColumnClick

        ' Example: a click on ListView1 sets the flag to "1", so the following click on ListView3
        ' installs the ListViewColumnSortDESC sorter directly.
        If ascendenteor = "0" Then
            Dim sorter1 As New ListViewColumnSort(e.Column)
            If Me.ListView3.Sorting = SortOrder.Ascending Then
                Me.ListView3.Sorting = SortOrder.Descending
            Else
                Me.ListView3.Sorting = SortOrder.Ascending
            End If
            Me.ListView3.Sorting = sorter1.Sorting
            Select Case e.Column
                Case 0
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Numero
                Case 1
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 2
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 3
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 4
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 5
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 6
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 7
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 8
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 9
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 10
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 11
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 12
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Cadena
                Case 100
                    sorter1.CompararPor = ListViewColumnSort.TipoCompare.Fecha

            End Select
            ' The sorter takes effect on ListView3 once it is assigned here; its CompararPor was
            ' set by the Select Case above.
            Me.ListView3.ListViewItemSorter = sorter1
            ascendenteor = "1"
        Else
            Dim sorter1 As New ListViewColumnSortDESC(e.Column)
            If Me.ListView3.Sorting = SortOrder.Ascending Then
                Me.ListView3.Sorting = SortOrder.Descending
            Else
                Me.ListView3.Sorting = SortOrder.Ascending
            End If
            Me.ListView3.Sorting = sorter1.Sorting
            Select Case e.Column
                Case 0
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Numero
                Case 1
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 2
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 3
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 4
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 5
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 6
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 7
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 8
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 9
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 10
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 11
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 12
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Cadena
                Case 100
                    sorter1.CompararPor = ListViewColumnSortDESC.TipoCompare.Fecha

            End Select
            Me.ListView3.ListViewItemSorter = sorter1
            ascendenteor = "0"
        End If
    End Sub

    ''' <summary>
    ''' Copies the first column of the double-clicked row into TextBox22 and then calls buscacli2;
    ''' if no row is focused the exception from .Index is caught and no message is shown.
    ''' </summary>
    Private Sub ListView3_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView3.MouseDoubleClick
        Try
            TextBox22.Text = ListView3.Items(ListView3.FocusedItem.Index).SubItems(0).Text
            buscacli2()
        Catch ex As Exception
            If ListView3.FocusedItem IsNot Nothing Then MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ListView3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Both this form and PuntoVenta are disposed before cortexfin is shown, so no return path to
    ''' PuntoVenta remains from this button.
    ''' </summary>
    Private Sub Button74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button74.Click
        Me.Dispose()
        PuntoVenta.Dispose()
        cortexfin.Show()
    End Sub

    ''' <summary>
    ''' The customer list is opened only when PuntoVenta.Label31 is empty or "0"; any other value
    ''' shows the "already selected" message and stops here.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If PuntoVenta.Label31.Text = "" Or PuntoVenta.Label31.Text = "0" Then
        Else
            MsgBox("Ya se selecciono un cliente para la venta..", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' ListView3 is enabled explicitly here, before clilistPV fills the list and Panel2 is
        ' shown and enabled.
        ListView3.Enabled = True
        clilistPV()
        Panel2.Enabled = True
        Panel2.Visible = True
    End Sub

    ''' <summary>
    ''' Panel2 is only hidden, not disabled, so reopening it through Button2 or F2 sets both
    ''' properties again.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Panel2.Visible = False
    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click

    End Sub

    Private Sub PVAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Like Button74 but ends on cortez: this form and PuntoVenta are disposed first, then cortez
    ''' is shown.
    ''' </summary>
    Private Sub Button75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button75.Click
        Me.Dispose()
        PuntoVenta.Dispose()
        cortez.Show()
    End Sub

    ''' <summary>
    ''' Escape returns to PuntoVenta, Up or Down moves focus into ListView1, and any other key
    ''' restarts Timer1.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            PuntoVenta.Enabled = True
            PuntoVenta.Show()
            PuntoVenta.Focus()
            PuntoVenta.TimerCOD.Enabled = True
        ElseIf e.KeyCode = Keys.Down Then
            ListView1.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            ListView1.Focus()
        Else
            ' Turning the timer off and on again restarts its interval, so Timer1_Tick runs only
            ' once typing pauses for a full interval; each keystroke pushes the filter back.
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Escape returns to PuntoVenta and Up/Down jump into ListView1; the Enter branch is empty, so
    ''' Enter here does nothing beyond the control's own behaviour.
    ''' </summary>
    Private Sub Button3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            PuntoVenta.Enabled = True
            PuntoVenta.Show()
            PuntoVenta.Focus()
            PuntoVenta.TimerCOD.Enabled = True
        ElseIf e.KeyCode = Keys.Down Then
            ListView1.Focus()
        ElseIf e.KeyCode = Keys.Up Then
            ListView1.Focus()
        ElseIf e.KeyCode = Keys.Enter Then

        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts shared by the buttons: F1 opens Panel1, F2 opens Panel2 under the same
    ''' Label31 check as Button2, F3 goes to cortexfin and F4 to cortez; each If is checked
    ''' separately but only one can match a single key.
    ''' </summary>
    Private Sub Button1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            PuntoVenta.Enabled = True
            PuntoVenta.Show()
            PuntoVenta.Focus()
            PuntoVenta.TimerCOD.Enabled = True
        End If

        If e.KeyCode = Keys.F1 Then
            catlistPV()
            Panel1.Visible = True
        End If
        ' Unlike Button2_Click, this F2 path does not set ListView3.Enabled before showing Panel2.
        If e.KeyCode = Keys.F2 Then
            If PuntoVenta.Label31.Text = "" Or PuntoVenta.Label31.Text = "0" Then
            Else
                MsgBox("Ya se selecciono un cliente para la venta..", MsgBoxStyle.Information)
                ' Exit Sub here also skips the F3 and F4 checks, which could not match anyway once
                ' the key is F2.
                Exit Sub
            End If
            clilistPV()
            Panel2.Enabled = True
            Panel2.Visible = True
        End If
        If e.KeyCode = Keys.F3 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortexfin.Show()
        End If
        If e.KeyCode = Keys.F4 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortez.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same shortcut set as Button1_KeyDown, so the keys work whichever of these buttons has focus.
    ''' </summary>
    Private Sub Button2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button2.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            PuntoVenta.Enabled = True
            PuntoVenta.Show()
            PuntoVenta.Focus()
            PuntoVenta.TimerCOD.Enabled = True
        End If
        If e.KeyCode = Keys.F1 Then
            catlistPV()
            Panel1.Visible = True
        End If
        If e.KeyCode = Keys.F2 Then
            If PuntoVenta.Label31.Text = "" Or PuntoVenta.Label31.Text = "0" Then
            Else
                MsgBox("Ya se selecciono un cliente para la venta..", MsgBoxStyle.Information)
                Exit Sub
            End If
            clilistPV()
            Panel2.Enabled = True
            Panel2.Visible = True
        End If
        If e.KeyCode = Keys.F3 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortexfin.Show()
        End If
        If e.KeyCode = Keys.F4 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortez.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same Escape and F1–F4 handling as Button1_KeyDown, repeated for Button74.
    ''' </summary>
    Private Sub Button74_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button74.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            PuntoVenta.Enabled = True
            PuntoVenta.Show()
            PuntoVenta.Focus()
            PuntoVenta.TimerCOD.Enabled = True
        End If
        If e.KeyCode = Keys.F1 Then
            catlistPV()
            Panel1.Visible = True
        End If
        If e.KeyCode = Keys.F2 Then
            If PuntoVenta.Label31.Text = "" Or PuntoVenta.Label31.Text = "0" Then
            Else
                MsgBox("Ya se selecciono un cliente para la venta..", MsgBoxStyle.Information)
                Exit Sub
            End If
            clilistPV()
            Panel2.Enabled = True
            Panel2.Visible = True
        End If
        If e.KeyCode = Keys.F3 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortexfin.Show()
        End If
        If e.KeyCode = Keys.F4 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortez.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same Escape and F1–F4 handling as Button1_KeyDown, repeated for Button75.
    ''' </summary>
    Private Sub Button75_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button75.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            PuntoVenta.Enabled = True
            PuntoVenta.Show()
            PuntoVenta.Focus()
            PuntoVenta.TimerCOD.Enabled = True
        End If
        If e.KeyCode = Keys.F1 Then
            catlistPV()
            Panel1.Visible = True
        End If
        If e.KeyCode = Keys.F2 Then
            If PuntoVenta.Label31.Text = "" Or PuntoVenta.Label31.Text = "0" Then
            Else
                MsgBox("Ya se selecciono un cliente para la venta..", MsgBoxStyle.Information)
                Exit Sub
            End If
            clilistPV()
            Panel2.Enabled = True
            Panel2.Visible = True
        End If
        If e.KeyCode = Keys.F3 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortexfin.Show()
        End If
        If e.KeyCode = Keys.F4 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortez.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same Escape and F1–F4 handling as Button1_KeyDown, repeated for Button4.
    ''' </summary>
    Private Sub Button4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button4.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
            PuntoVenta.Enabled = True
            PuntoVenta.Show()
            PuntoVenta.Focus()
            PuntoVenta.TimerCOD.Enabled = True
        End If
        If e.KeyCode = Keys.F1 Then
            catlistPV()
            Panel1.Visible = True
        End If
        If e.KeyCode = Keys.F2 Then
            If PuntoVenta.Label31.Text = "" Or PuntoVenta.Label31.Text = "0" Then
            Else
                MsgBox("Ya se selecciono un cliente para la venta..", MsgBoxStyle.Information)
                Exit Sub
            End If
            clilistPV()
            Panel2.Enabled = True
            Panel2.Visible = True
        End If
        If e.KeyCode = Keys.F3 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortexfin.Show()
        End If
        If e.KeyCode = Keys.F4 Then
            Me.Dispose()
            PuntoVenta.Dispose()
            cortez.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs once per pause in typing: disabling the timer first stops repeat ticks until the next
    ''' keystroke restarts it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        ' ComboBox1 and TextBox21 are emptied before catseleFILTRO runs, so the typed search
        ' replaces any earlier combo-based selection in the list.
        ComboBox1.Text = ""
        TextBox21.Clear()
        catseleFILTRO()
    End Sub
End Class
