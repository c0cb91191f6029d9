' Validates the split payment entered on the PagosMIXPV form, computes the amount paid, change and
' remaining balance, and stores each amount in module-level variables. Each payment field is
' converted with FormatCurrency. Unreadable text triggers a warning, resets that field to "0" and
' ends the run. Customer credit is capped at the available credit, and the routine then runs again
' on the corrected value. Only after every check passes are the form labels and shared amounts
' updated.
Partial Module MODventas
#Region "credito cliente en mixto"
    Sub creditocliDO()
        Dim vnc, efectivoL, monL, tdcL, chequeL, crecliL, creditocliXX, pmonto, TotalP, pcambio As Decimal
        Dim pformapago As String
        Try
            ' FormatCurrency produces text that is implicitly converted to Decimal, so non-numeric
            ' input throws here. The same pattern repeats for check, card, wallet and customer
            ' credit.
            efectivoL = FormatCurrency(PagosMIXPV.TextBox1.Text, , , , )
        Catch ex As Exception
            MsgBox("El campo de Efectivo solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox1.Text = "0"
            Exit Sub
        End Try
        Try
            chequeL = FormatCurrency(PagosMIXPV.TextBox2.Text, , , , )
        Catch ex As Exception
            MsgBox("El campo de Cheque solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox2.Text = "0"
            Exit Sub
        End Try
        Try
            tdcL = FormatCurrency(PagosMIXPV.TextBox5.Text, , , , )
        Catch ex As Exception
            MsgBox("El campo de Tarjeta solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox5.Text = "0"
            Exit Sub
        End Try
        Try
            monL = FormatCurrency(PagosMIXPV.TextBox8.Text, , , , )
        Catch ex As Exception
            MsgBox("El campo de Monedero solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox8.Text = "0"
            Exit Sub
        End Try
        Try
            crecliL = FormatCurrency(PagosMIXPV.TextBox12.Text, , , , )
        Catch ex As Exception
            MsgBox("El campo de Credito Cliente solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox12.Text = "0"
            Exit Sub
        End Try

        ' Available credit comes from TextBox13, and unlike the fields above it has no Try guard.
        creditocliXX = FormatCurrency(PagosMIXPV.TextBox13.Text, , , , )
        If crecliL > creditocliXX Then
            MsgBox("El cliente solo tiene un credito disponible de: " + FormatCurrency(creditocliXX, , , , ), MsgBoxStyle.Information)
            ' The requested credit is set to the available amount and the whole routine reruns. On
            ' that pass crecliL equals creditocliXX, so this branch is skipped.
            PagosMIXPV.TextBox12.Text = creditocliXX
            creditocliDO()
            Exit Sub
        ElseIf tdcL = 0 And crecliL = 0 And monL = 0 And chequeL = 0 And efectivoL > 0 Then
            pformapago = "EFECTIVO"
        ElseIf tdcL = 0 And crecliL = 0 And chequeL = 0 And efectivoL = 0 And monL > 0 Then
            pformapago = "MONEDERO"
        ElseIf monL = 0 And crecliL = 0 And chequeL = 0 And efectivoL = 0 And tdcL > 0 Then
            pformapago = "T.CREDITO"
        ElseIf tdcL = 0 And chequeL = 0 And monL = 0 And efectivoL = 0 And crecliL > 0 Then
            pformapago = "CREDITO"
        ElseIf crecliL = 0 And tdcL = 0 And monL = 0 And efectivoL = 0 And chequeL > 0 Then
            pformapago = "CHEQUE"
        ElseIf crecliL = 0 And chequeL = 0 And monL = 0 And efectivoL = 0 And tdcL = 0 Then
            pformapago = "------------------"
        Else
            pformapago = "PAGO MIXTO"
        End If
        pmonto = FormatCurrency(PagosMIXPV.Label1.Text, , , , )
        ' Cash is left out of this total, so cash alone may exceed the sale and produce change.
        ' The other four methods combined may not exceed the sale amount.
        TotalP = crecliL + monL + tdcL + chequeL
        If TotalP > pmonto Or crecliL < 0 Or monL < 0 Or tdcL < 0 Or chequeL < 0 Then
            MsgBox("No se puede revasar el monto de la venta mixta.", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox12.Text = "0"
            Exit Sub
        ElseIf monL > 0 Then
            Try
                ' An unreadable wallet balance in TextBox10 is treated the same as exceeding the
                ' balance.
                If monL > FormatCurrency(PagosMIXPV.TextBox10.Text, , , , ) Then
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
        TotalP = TotalP + efectivoL
        ' For example, a sale of 100 paid with card 30, credit 20 and cash 70 gives TotalP 120,
        ' change 20 and vnc 0.
        pcambio = TotalP - pmonto
        If pcambio < 0 Then
            pcambio = 0
        End If
        vnc = pmonto - TotalP
        If vnc < 0 Then
            vnc = 0
        End If
        PagosMIXPV.Label28.Text = FormatCurrency(vnc, , , , )
        PagosMIXPV.Label15.Text = FormatCurrency(TotalP, , , , )
        PagosMIXPV.Label16.Text = FormatCurrency(pcambio, , , , )
        PagosMIXPV.Label15.Text = FormatCurrency(TotalP, , , , )
        PagosMIXPV.Label45.Text = pformapago
        ' These shared amounts are written only here, so any early exit keeps the values from the
        ' previous successful run.
        efectivo = efectivoL
        tcredito = tdcL
        credito = crecliL
        cheque = chequeL
        monederov = monL

    End Sub
#End Region
End Module
