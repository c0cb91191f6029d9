''' <summary>
''' A delivery note. New (toolbar New, after comboclirem/newremload/remestruclista): choose the
''' customer, add articles by code, then Pagar opens rempago. Existing (remfill): Facturar while it
''' is paid and not invoiced, Cancelar while it is neither cancelled nor invoiced. GroupBox4 is
''' enabled only once a customer has been chosen (fillclirem). Label34 holds the code of the
''' selected line for Quitar.
''' </summary>
Public Class remisionesalta

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        fillclirem()
    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        ' Enter looks the code up and moves to the quantity.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            artfillrem()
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
        addprodrem()
        TextBox12.Focus()
        TextBox12.SelectAll()
    End Sub

    ''' <summary>
    ''' The article picker hands the chosen code back to this form (by the main menu's screen key).
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Artilist.Show()
        Artilist.BringToFront()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        If ListView1.SelectedItems.Count > 0 Then
            Label34.Text = ListView1.SelectedItems(0).SubItems(0).Text
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        remaltadelete()
    End Sub

    ''' <summary>
    ''' The line amounts include VAT only while CheckBox1 is ticked, so a change recalculates them.
    ''' Changes made by code before the form is shown (remfill) are left alone.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If Me.Visible Then
            calcularventarem()
            calcularnetorem()
            ventalistarem()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The finalizers enable the main menu again when they close rempago.
        rempago.Label14.Text = TextBox23.Text
        rempago.CheckBox1.Checked = CheckBox1.Checked
        rempago.Show()
        MainMenu.Enabled = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        remfact1()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' CheckBox3 decides whether the articles go back to stock.
        canventarem()
    End Sub

    ''' <summary>
    ''' Back to the delivery note list, as the menu opens it: the temporary lines of unsaved notes
    ''' are cleared and the list shows the current month.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' salirclick disposes this form; nothing below may touch its controls.
        salirclick()
        MainMenu.TextBox1.Text = "remisiones"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        remid = 0
        remdelettemp()
        fechaactual()
        remisiones.DateTimePicker1.Value = FechaINImes
        remisiones.DateTimePicker2.Text = FechaFINmes
        monestatus()
        remisiones.MdiParent = MainMenu
        remisiones.Left = 0
        remisiones.Top = 0
        remisiones.Show()
        remisiones.WindowState = FormWindowState.Maximized
        remisionlist()
    End Sub
End Class
