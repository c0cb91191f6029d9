''' <summary>
''' Supplier payments (MainMenu "Realizar Pagos"): pick a supplier with unpaid orders, pick one of
''' its orders, then pay it in cash, by card, by cheque (voucher printed) or with a credit note.
''' </summary>
Public Class pagoprov

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        extractidprov()
        selectprovOC()
        provcombonotas()
    End Sub

    ''' <summary>
    ''' Label9 takes the order ID; selectventaOC then loads its totals and currency, which decide
    ''' the banks offered for the cheque.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            Label9.Text = ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text
        Catch ex As Exception
            Exit Sub
        End Try
        selectventaOC()
        provcomboCHEQUE()
        selectpolizacheque()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        selectCHEQUEOC()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.Text <> "" Then divisaprovOC()
    End Sub

    ''' <summary>
    ''' Label25 holds the cheque amount in words, written to the voucher; pesos and dollars use
    ''' the same two functions as saveGAnew.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If IsNumeric(TextBox3.Text) = False Then
            Label25.Text = ""
        ElseIf Label26.Text = "DOLARES" Then
            Label25.Text = "[ " + Letras2(Val(CDec(TextBox3.Text).ToString(System.Globalization.CultureInfo.InvariantCulture))) + " ]"
        Else
            Label25.Text = "[ " + MODtickets.Letras(Val(CDec(TextBox3.Text).ToString(System.Globalization.CultureInfo.InvariantCulture))) + " ]"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        pagprovefectivo()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pagprovtcredito()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pagprovtcheque()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        pagprovtnotacred()
    End Sub
End Class
