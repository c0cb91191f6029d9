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
    ''' the banks offered for the cheque. The amounts start at the order's total.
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
        Label35.Text = ""
        TextBox1.Text = Label8.Text
        TextBox2.Text = Label8.Text
        TextBox3.Text = Label8.Text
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

    ''' <summary>
    ''' The payment procedures read the amount through FormatCurrency, which throws on text that is
    ''' not a number, and they update whatever order Label9 names.
    ''' </summary>
    Private Function ordenvalida(ByVal monto As String) As Boolean
        If Val(Label9.Text) = 0 Then
            MsgBox("Selecciona una orden de la lista", MsgBoxStyle.Information)
            Return False
        End If
        If IsNumeric(monto) = False Then
            MsgBox("Favor de escribir solo valores Numericos en el monto")
            Return False
        End If
        Return True
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ordenvalida(TextBox1.Text) Then pagprovefectivo()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ordenvalida(TextBox2.Text) Then pagprovtcredito()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ordenvalida(TextBox3.Text) = False Then Exit Sub
        If ComboBox3.Text = "" Then
            MsgBox("Selecciona el banco del cheque", MsgBoxStyle.Information)
            Exit Sub
        End If
        pagprovtcheque()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ordenvalida(Label8.Text) = False Then Exit Sub
        If ComboBox2.Text = "" Then
            MsgBox("Selecciona una nota de credito", MsgBoxStyle.Information)
            Exit Sub
        End If
        pagprovtnotacred()
    End Sub
End Class
