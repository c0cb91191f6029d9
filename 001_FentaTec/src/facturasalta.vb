''' <summary>
''' An invoice. New (toolbar New, after comboclifact/newfactload/factestruclista, or facturarCOT):
''' choose the customer, add articles by code, then Pagar opens factpago. Existing (facturafill):
''' read only, with Cancelar while it is not cancelled. GroupBox4 is enabled only once a customer
''' has been chosen (fillclifact). Label34 holds the code of the selected line for Quitar.
''' </summary>
Public Class facturasalta

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        fillclifact()
    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        ' Enter looks the code up and moves to the quantity.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            artfillfact()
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
        addprodfact()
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
        factaltadelete()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The finalizers enable the main menu again when they close factpago.
        factpago.Label14.Text = TextBox23.Text
        factpago.Show()
        MainMenu.Enabled = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' CheckBox3 decides whether the articles go back to stock.
        canventafac()
    End Sub

    ''' <summary>
    ''' Back to the invoice list, as the menu opens it: the temporary lines of unsaved invoices are
    ''' cleared and the list shows the current month.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' salirclick disposes this form; nothing below may touch its controls.
        salirclick()
        MainMenu.TextBox1.Text = "facturas"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        fechaactual()
        facturas.DateTimePicker1.Value = FechaINImes
        facturas.DateTimePicker2.Text = FechaFINmes
        factid = 0
        factdelettemp()
        monestatus()
        facturas.MdiParent = MainMenu
        facturas.Left = 0
        facturas.Top = 0
        facturas.Show()
        facturas.WindowState = FormWindowState.Maximized
        facturaslist()
    End Sub
End Class
