''' <summary>
''' A quotation. New (toolbar New, after newCOTload/COTestruclista): Guardar runs saveCOT. Saved
''' (COTfill): Actualizar runs UpdateCOT, and GroupBox4 turns it into an invoice or a delivery note
''' or e-mails it (Button8 shows only when the user sends mail). Both saves print it. Label34 holds
''' the code of the selected line for Quitar.
''' </summary>
Public Class cotizacionesalta

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        ' Enter looks the code up and moves to the quantity.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            artfillCOT()
            TextBox15.Focus()
        End If
    End Sub

    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Button1.PerformClick()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        addprodCOT()
        TextBox12.Focus()
        TextBox12.SelectAll()
    End Sub

    ''' <summary>
    ''' The article picker hands the chosen code back to this form (by the main menu's screen key).
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Artilist.Show()
        Artilist.BringToFront()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        If ListView1.SelectedItems.Count > 0 Then
            Label34.Text = ListView1.SelectedItems(0).SubItems(0).Text
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        cotaltadelete()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' saveCOT enables the form again whenever it stops without saving.
        Me.Enabled = False
        saveCOT()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Enabled = False
        UpdateCOT()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        facturarCOT()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        RemisionarCOT()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Exports Reportes\Cotizacion.pdf and opens COTEnvia with the customer's address.
        SETPRINTCOTSAVE()
    End Sub

    ''' <summary>
    ''' Back to the quotation list, as the menu opens it: the temporary lines are cleared and the
    ''' list shows the current month.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' salirclick disposes this form; nothing below may touch its controls.
        salirclick()
        MainMenu.TextBox1.Text = "cotizaciones"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = True
        MainMenu.Button4.Enabled = True
        fechaactual()
        cotizaciones.DateTimePicker1.Value = FechaINImes
        cotizaciones.DateTimePicker2.Text = FechaFINmes
        COTID = 0
        COTdelettemp()
        cotizaciones.MdiParent = MainMenu
        cotizaciones.Left = 0
        cotizaciones.Top = 0
        cotizaciones.Show()
        cotizaciones.WindowState = FormWindowState.Maximized
        COTlist()
    End Sub
End Class
