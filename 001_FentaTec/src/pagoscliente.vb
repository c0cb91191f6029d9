''' <summary>
''' Customer payments against credit. Choosing a customer (clienteidsrch) lists the open credits in
''' ListView1 and the closed ones in ListView3; choosing a credit fills GroupBox2 (creditopaglist)
''' and its payments in ListView2 (abonolist). Abonar records a payment (makeabon).
''' </summary>
Public Class pagoscliente

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        clienteidsrch()
    End Sub

    ''' <summary>
    ''' The row's register, sale number and type (TICKET, REMISION or FACTURA) identify the credit.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView1.MouseClick
        If ListView1.SelectedItems.Count > 0 Then
            TextBox3.Text = ListView1.SelectedItems(0).SubItems(0).Text
            TextBox4.Text = ListView1.SelectedItems(0).SubItems(1).Text
            TextBox9.Text = ListView1.SelectedItems(0).SubItems(2).Text
            creditopaglist()
            abonolist()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        makeabon()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Marks every open credit of every customer as paid, then shows the chosen customer again.
        SITPAGADOSALL()
        clienteidsrch()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GroupBox3.Visible = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox3.Visible = False
    End Sub
End Class
