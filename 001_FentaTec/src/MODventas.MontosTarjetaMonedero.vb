' Checks the amounts typed into the PagosMIXPV mixed-payment form and shows the running totals for
' a sale. The two routines here do the same work. Each one reads five payment fields, picks a
' payment-type label, and rejects non-cash amounts that exceed the sale total or are negative. It
' also caps the monedero amount at the balance in TextBox10. It then shows the remaining balance,
' the amount paid and the change, and copies the accepted amounts into the module-level fields
' efectivo, tcredito, credito, cheque and monederov. The only difference is which field is reset
' when the total is exceeded: TextBox5 (card) in tcreditoDO and TextBox8 (monedero) in monederoDO.
Partial Module MODventas
    '******************************************************************************
    '************************** VENTA TCREDITO ***********************************
    '******************************************************************************
    Public Sub tcreditoDO()
        ' Works the form from the card field's side. Any rejected input shows a message, resets
        ' the offending field to "0" and leaves before the labels or module fields are touched, so
        ' they keep their previous values.
        Dim totalapagar As Decimal
        Dim efectivo2 As Decimal
        Dim tcredito2 As Decimal
        Dim credito2 As Decimal
        Dim cheque2 As Decimal
        Dim monederov2 As Decimal
        Dim sumapagos As Decimal
        Dim cambio As Decimal
        Dim faltante As Decimal
        Dim tipodepago As String
        Try
            ' Each field goes through FormatCurrency and then CDec. Non-numeric text makes the
            ' conversion throw, and the catch handles it. The parses run in a fixed order, so only
            ' the first bad field is reported and reset on each call.
            efectivo2 = CDec(FormatCurrency(PagosMIXPV.TextBox1.Text))
        Catch ex As Exception
            MsgBox("El campo de Efectivo solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox1.Text = "0"
            Exit Sub
        End Try
        Try
            cheque2 = CDec(FormatCurrency(PagosMIXPV.TextBox2.Text))
        Catch ex As Exception
            MsgBox("El campo de Cheque solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox2.Text = "0"
            Exit Sub
        End Try
        Try
            tcredito2 = CDec(FormatCurrency(PagosMIXPV.TextBox5.Text))
        Catch ex As Exception
            MsgBox("El campo de Tarjeta solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox5.Text = "0"
            Exit Sub
        End Try
        Try
            monederov2 = CDec(FormatCurrency(PagosMIXPV.TextBox8.Text))
        Catch ex As Exception
            MsgBox("El campo de Monedero solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox8.Text = "0"
            Exit Sub
        End Try
        Try
            credito2 = CDec(FormatCurrency(PagosMIXPV.TextBox12.Text))
        Catch ex As Exception
            MsgBox("El campo de Credito Cliente solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox12.Text = "0"
            Exit Sub
        End Try
        ' Each test needs one method to be positive and the other four to be exactly zero. The
        ' first match jumps to siga. A negative amount matches none of the single-method cases, so
        ' it falls through to "PAGO MIXTO".
        If cheque2 = 0 And credito2 = 0 And tcredito2 = 0 And monederov2 = 0 And efectivo2 > 0 Then
            tipodepago = "EFECTIVO"
            GoTo siga
        End If
        If cheque2 = 0 And credito2 = 0 And tcredito2 = 0 And efectivo2 = 0 And monederov2 > 0 Then
            tipodepago = "MONEDERO"
            GoTo siga
        End If
        If cheque2 = 0 And credito2 = 0 And monederov2 = 0 And efectivo2 = 0 And tcredito2 > 0 Then
            tipodepago = "T.CREDITO"
            GoTo siga
        End If
        If cheque2 = 0 And tcredito2 = 0 And monederov2 = 0 And efectivo2 = 0 And credito2 > 0 Then
            tipodepago = "CREDITO"
            GoTo siga
        End If
        If credito2 = 0 And tcredito2 = 0 And monederov2 = 0 And efectivo2 = 0 And cheque2 > 0 Then
            tipodepago = "CHEQUE"
            GoTo siga
        End If
        ' With every amount at zero, the type label shows a dash line instead of a method name.
        If credito2 = 0 And tcredito2 = 0 And monederov2 = 0 And efectivo2 = 0 And cheque2 = 0 Then
            tipodepago = "------------------"
            GoTo siga
        End If
        ' Reached only when two or more amounts are nonzero, or when one is negative with the rest
        ' zero.
        tipodepago = "PAGO MIXTO"
siga:
        ' The sale total is read from Label1 with the same FormatCurrency/CDec round trip. It sits
        ' outside any Try block, so an unparseable label throws to the caller.
        totalapagar = CDec(FormatCurrency(PagosMIXPV.Label1.Text))
        ' Cash is left out of this sum on purpose. Only cash may exceed the total, because the
        ' surplus becomes change. Card, cheque, customer credit and monedero together must not
        ' pass the total, and none of them may be negative.
        sumapagos = credito2 + monederov2 + tcredito2 + cheque2
        If sumapagos > totalapagar Or credito2 < 0 Or monederov2 < 0 Or tcredito2 < 0 Or cheque2 < 0 Then
            MsgBox("No se puede revasar el monto de la venta mixta.", MsgBoxStyle.Exclamation)
            ' In this routine the card field is cleared on overflow, whichever amount caused it.
            PagosMIXPV.TextBox5.Text = "0"
            Exit Sub
        Else
            If monederov2 > 0 Then
                Try
                    ' The Decimal is compared with the formatted balance string, which is
                    ' converted implicitly. If TextBox10 is not numeric, that conversion throws,
                    ' and the catch treats it as exceeding the balance.
                    If monederov2 > FormatCurrency(PagosMIXPV.TextBox10.Text) Then
                        MsgBox("EL valor no puede rebasar el limite de saldo que tiene el monedero", MsgBoxStyle.Exclamation)
                        PagosMIXPV.TextBox8.Text = "0"
                        Exit Sub
                    End If
                Catch ex As Exception
                    ' A failed conversion of the balance is reported with the same over-limit
                    ' message and clears the monedero field.
                    MsgBox("EL valor no puede rebasar el limite de saldo que tiene el monedero", MsgBoxStyle.Exclamation)
                    PagosMIXPV.TextBox8.Text = "0"
                    Exit Sub
                End Try
            End If

            ' Cash is added only after the checks, so sumapagos now holds everything tendered.
            sumapagos += efectivo2
            ' Change is whatever is tendered beyond the total, floored at zero. For example, with
            ' a total of 100, card 60 and cash 50, the sum is 110, so change is 10 and the
            ' remaining balance is 0.
            cambio = sumapagos - totalapagar
            If cambio < 0 Then
                cambio = 0
            End If
            ' The remaining balance mirrors the change calculation. With a total of 100 and card
            ' 60 only, it is 40 and the change is 0.
            faltante = totalapagar - sumapagos
            If faltante < 0 Then
                faltante = 0
            End If
            PagosMIXPV.Label28.Text = FormatCurrency(faltante)
            PagosMIXPV.Label15.Text = FormatCurrency(sumapagos)
            PagosMIXPV.Label16.Text = FormatCurrency(cambio)
            PagosMIXPV.Label15.Text = FormatCurrency(sumapagos)
            PagosMIXPV.Label45.Text = tipodepago
            ' The module-level amounts are updated only on this success path. Any code that reads
            ' them therefore sees the last amounts that passed validation.
            efectivo = efectivo2
            tcredito = tcredito2
            credito = credito2
            cheque = cheque2
            monederov = monederov2
        End If
    End Sub
    '******************************************************************************
    '************************** VENTA Monedero ***********************************
    '******************************************************************************
    Public Sub monederoDO()
        ' Same checks and calculations as tcreditoDO, run from the monedero field's side.
        Dim totalapagar As Decimal
        Dim efectivo2 As Decimal
        Dim tcredito2 As Decimal
        Dim credito2 As Decimal
        Dim cheque2 As Decimal
        Dim monederov2 As Decimal
        Dim sumapagos As Decimal
        Dim cambio As Decimal
        Dim faltante As Decimal
        Dim tipodepago As String
        Try
            efectivo2 = CDec(FormatCurrency(PagosMIXPV.TextBox1.Text))
        Catch ex As Exception
            MsgBox("El campo de Efectivo solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox1.Text = "0"
            Exit Sub
        End Try
        Try
            cheque2 = CDec(FormatCurrency(PagosMIXPV.TextBox2.Text))
        Catch ex As Exception
            MsgBox("El campo de Cheque solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox2.Text = "0"
            Exit Sub
        End Try
        Try
            tcredito2 = CDec(FormatCurrency(PagosMIXPV.TextBox5.Text))
        Catch ex As Exception
            MsgBox("El campo de Tarjeta solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox5.Text = "0"
            Exit Sub
        End Try
        Try
            monederov2 = CDec(FormatCurrency(PagosMIXPV.TextBox8.Text))
        Catch ex As Exception
            MsgBox("El campo de Monedero solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox8.Text = "0"
            Exit Sub
        End Try
        Try
            credito2 = CDec(FormatCurrency(PagosMIXPV.TextBox12.Text))
        Catch ex As Exception
            MsgBox("El campo de Credito Cliente solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox12.Text = "0"
            Exit Sub
        End Try
        If cheque2 = 0 And credito2 = 0 And tcredito2 = 0 And monederov2 = 0 And efectivo2 > 0 Then
            tipodepago = "EFECTIVO"
            GoTo siga
        End If
        If cheque2 = 0 And credito2 = 0 And tcredito2 = 0 And efectivo2 = 0 And monederov2 > 0 Then
            tipodepago = "MONEDERO"
            GoTo siga
        End If
        If cheque2 = 0 And credito2 = 0 And monederov2 = 0 And efectivo2 = 0 And tcredito2 > 0 Then
            tipodepago = "T.CREDITO"
            GoTo siga
        End If
        If cheque2 = 0 And tcredito2 = 0 And monederov2 = 0 And efectivo2 = 0 And credito2 > 0 Then
            tipodepago = "CREDITO"
            GoTo siga
        End If
        If credito2 = 0 And tcredito2 = 0 And monederov2 = 0 And efectivo2 = 0 And cheque2 > 0 Then
            tipodepago = "CHEQUE"
            GoTo siga
        End If
        If credito2 = 0 And tcredito2 = 0 And monederov2 = 0 And efectivo2 = 0 And cheque2 = 0 Then
            tipodepago = "------------------"
            GoTo siga
        End If
        tipodepago = "PAGO MIXTO"
siga:
        totalapagar = CDec(FormatCurrency(PagosMIXPV.Label1.Text))
        sumapagos = credito2 + monederov2 + tcredito2 + cheque2
        If sumapagos > totalapagar Or credito2 < 0 Or monederov2 < 0 Or tcredito2 < 0 Or cheque2 < 0 Then
            MsgBox("No se puede revasar el monto de la venta mixta.", MsgBoxStyle.Exclamation)
            ' Here the monedero field is cleared on overflow instead of the card field, matching
            ' the field this routine serves.
            PagosMIXPV.TextBox8.Text = "0"
            Exit Sub
        Else
            If monederov2 > 0 Then
                Try
                    ' The monedero amount is capped at the balance in TextBox10 here too. A
                    ' non-numeric balance is treated as exceeding it.
                    If monederov2 > FormatCurrency(PagosMIXPV.TextBox10.Text) Then
                        MsgBox("EL valor no puede rebasar el limite de saldo que tiene el monedero", MsgBoxStyle.Exclamation)
                        PagosMIXPV.TextBox8.Text = "0"
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("EL valor no puede rebasar el limite de saldo que tiene el monedero", MsgBoxStyle.Exclamation)
                    PagosMIXPV.TextBox8.Text = "0"
                    Exit Sub
                End Try
            End If

            ' From here on, the change, remaining balance and labels are computed exactly as in
            ' tcreditoDO.
            sumapagos += efectivo2
            cambio = sumapagos - totalapagar
            If cambio < 0 Then
                cambio = 0
            End If
            faltante = totalapagar - sumapagos
            If faltante < 0 Then
                faltante = 0
            End If
            PagosMIXPV.Label28.Text = FormatCurrency(faltante)
            PagosMIXPV.Label15.Text = FormatCurrency(sumapagos)
            PagosMIXPV.Label16.Text = FormatCurrency(cambio)
            PagosMIXPV.Label15.Text = FormatCurrency(sumapagos)
            PagosMIXPV.Label45.Text = tipodepago
            ' The accepted amounts are copied into the same module-level fields that tcreditoDO
            ' writes, so whichever routine ran last sets them.
            efectivo = efectivo2
            tcredito = tcredito2
            credito = credito2
            cheque = cheque2
            monederov = monederov2
        End If
    End Sub

End Module
