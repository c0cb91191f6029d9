Partial Module MODventas




    ''' <summary>
    ''' Recalculates the totals from the five payment fields. The sum is not capped here, so any mix
    ''' may exceed the sale; only the e-wallet balance is checked.
    ''' </summary>
    Public Sub efectivoDO()
        Dim spagar, cambio, tefectivo, monedero, ttarjeta, chequess, creditos As Decimal
        'CONVIERTE LA CANTIDAD ESCRITA EN EL TEXTBOX PARA MANEJARLA A DECIMAL
        'Saber si es numerico
        Try
            ' FormatCurrency throws on non-numeric text and rounds to the locale's currency
            ' decimals before CDec reads the value back.
            tefectivo = CDec(FormatCurrency(PagosMIXPV.TextBox1.Text))
        Catch ex As Exception
            ' The field is reset to "0" and the sub exits before any total, label or module
            ' variable changes.
            MsgBox("El campo de Efectivo solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox1.Text = "0"
            Exit Sub
        End Try
        Try
            chequess = CDec(FormatCurrency(PagosMIXPV.TextBox2.Text))
        Catch ex As Exception
            MsgBox("El campo de Cheque solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox2.Text = "0"
            Exit Sub
        End Try
        Try
            ttarjeta = CDec(FormatCurrency(PagosMIXPV.TextBox5.Text))
        Catch ex As Exception
            MsgBox("El campo de Tarjeta solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox5.Text = "0"
            Exit Sub
        End Try
        Try
            monedero = CDec(FormatCurrency(PagosMIXPV.TextBox8.Text))
        Catch ex As Exception
            MsgBox("El campo de Monedero solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox8.Text = "0"
            Exit Sub
        End Try
        Try
            creditos = CDec(FormatCurrency(PagosMIXPV.TextBox12.Text))
        Catch ex As Exception
            MsgBox("El campo de Credito Cliente solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox12.Text = "0"
            Exit Sub
        End Try
        Dim pagos As String
        ' If exactly one method is positive and the rest are zero, that method is named. All zero
        ' shows the dashes. Anything else is shown as mixed, including a negative amount.
        If (chequess = 0) And (creditos = 0) And (ttarjeta = 0) And (monedero = 0) And (tefectivo > 0) Then
            pagos = "EFECTIVO"
        ElseIf (chequess = 0) And (creditos = 0) And (ttarjeta = 0) And (tefectivo = 0) And (monedero > 0) Then
            pagos = "MONEDERO"
        ElseIf (chequess = 0) And (creditos = 0) And (monedero = 0) And (tefectivo = 0) And (ttarjeta > 0) Then
            pagos = "T.CREDITO"
        ElseIf (chequess = 0) And (ttarjeta = 0) And (monedero = 0) And (tefectivo = 0) And (creditos > 0) Then
            pagos = "CREDITO"
        ElseIf (creditos = 0) And (ttarjeta = 0) And (monedero = 0) And (tefectivo = 0) And (chequess > 0) Then
            pagos = "CHEQUE"
        ElseIf (creditos = 0) And (ttarjeta = 0) And (monedero = 0) And (tefectivo = 0) And (chequess = 0) Then
            pagos = "------------------"
        Else
            pagos = "PAGO MIXTO"
        End If
        'asigno el total a pagar
        spagar = FormatCurrency(PagosMIXPV.Label1.Text)
        'a total dado se le suma lo que se va 
        'escribiendo; la suma de estos es el Total Dado
        Dim totaldado As Decimal

        totaldado = creditos + monedero + ttarjeta + chequess + tefectivo
        'la diferencia del total dado, se resta al Pagar (que es el que no se modifica) 
        'para saber cuanto es lo que hace falta o cambio es lo que sobra
        Dim totalpendiente As Decimal
        ' Because of the clamp, this holds the overpayment, shown in Label16. For example, a sale
        ' of 100 with 120 tendered gives 20.
        totalpendiente = totaldado - spagar
        'nunca sea negativo
        If totalpendiente < 0 Then
            totalpendiente = 0.0
        End If
        'Nunca permito que se introduzca una cantidad mayor de la que tienen en 
        'el monedero electronico
        If monedero > 0 Then
            ' This runs after the totals are computed but before they are shown. If the amount
            ' exceeds the balance in TextBox10, the e-wallet field resets and the screen keeps the
            ' previous totals.
            Try
                If monedero > FormatCurrency(PagosMIXPV.TextBox10.Text) Then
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

        'cuanto hay que cobrar, es cuanto te falta para cubrir la totalidad del 
        'pago, con la estructura de la operacion de abajo, siempre sera positivo
        cambio = spagar - totaldado
        If cambio < 0 Then
            cambio = 0.0
        End If


        'En la pantalla se mostraran la cantidades con $ correspondientes
        PagosMIXPV.Label28.Text = FormatCurrency(cambio)
        PagosMIXPV.Label15.Text = FormatCurrency(totaldado)
        PagosMIXPV.Label16.Text = FormatCurrency(totalpendiente)
        PagosMIXPV.Label15.Text = FormatCurrency(totaldado)
        PagosMIXPV.Label45.Text = pagos

        ' These are published only after every check has passed.
        efectivo = tefectivo
        tcredito = ttarjeta
        credito = creditos
        cheque = chequess
        monederov = monedero

    End Sub
    ''' <summary>
    ''' Same recalculation, with two differences: card, cheque, credit and e-wallet together may not
    ''' exceed the sale, and the cheque amount is written in words into Label23.
    ''' </summary>
    Public Sub chequeDO()
        Dim spagar, cambio, tefectivo, monedero, ttarjeta, chequess, creditos As Decimal
        Dim letrasD As String
        'CONVIERTE LA CANTIDAD ESCRITA EN EL TEXTBOX PARA MANEJARLA A DECIMAL
        'Saber si es numerico
        Try
            tefectivo = CDec(FormatCurrency(PagosMIXPV.TextBox1.Text))
        Catch ex As Exception
            MsgBox("El campo de Efectivo solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox1.Text = "0"
            Exit Sub
        End Try
        Try
            chequess = CDec(FormatCurrency(PagosMIXPV.TextBox2.Text))
        Catch ex As Exception
            MsgBox("El campo de Cheque solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox2.Text = "0"
            Exit Sub
        End Try
        Try
            ttarjeta = CDec(FormatCurrency(PagosMIXPV.TextBox5.Text))
        Catch ex As Exception
            MsgBox("El campo de Tarjeta solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox5.Text = "0"
            Exit Sub
        End Try
        Try
            monedero = CDec(FormatCurrency(PagosMIXPV.TextBox8.Text))
        Catch ex As Exception
            MsgBox("El campo de Monedero solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox8.Text = "0"
            Exit Sub
        End Try
        Try
            creditos = CDec(FormatCurrency(PagosMIXPV.TextBox12.Text))
        Catch ex As Exception
            MsgBox("El campo de Credito Cliente solo puede ser Numerico", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox12.Text = "0"
            Exit Sub
        End Try
        Dim pagos As String
        If (chequess = 0) And (creditos = 0) And (ttarjeta = 0) And (monedero = 0) And (tefectivo > 0) Then
            pagos = "EFECTIVO"
        ElseIf (chequess = 0) And (creditos = 0) And (ttarjeta = 0) And (tefectivo = 0) And (monedero > 0) Then
            pagos = "MONEDERO"
            letrasD = Letras(0)
            PagosMIXPV.Label23.Text = letrasD

        ElseIf (chequess = 0) And (creditos = 0) And (monedero = 0) And (tefectivo = 0) And (ttarjeta > 0) Then
            pagos = "T.CREDITO"
        ElseIf (chequess = 0) And (ttarjeta = 0) And (monedero = 0) And (tefectivo = 0) And (creditos > 0) Then
            pagos = "CREDITO"
        ElseIf (creditos = 0) And (ttarjeta = 0) And (monedero = 0) And (tefectivo = 0) And (chequess > 0) Then
            pagos = "CHEQUE"
        ElseIf (creditos = 0) And (ttarjeta = 0) And (monedero = 0) And (tefectivo = 0) And (chequess = 0) Then
            pagos = "------------------"
        Else
            pagos = "PAGO MIXTO"
        End If
        'asigno el total a pagar
        spagar = FormatCurrency(PagosMIXPV.Label1.Text)
        'a total dado se le suma lo que se va 
        'escribiendo; la suma de estos es el Total Dado
        Dim totaldado As Decimal

        ' Cash is left out here so that only cash can exceed the sale and produce an overpayment.
        ' It is added after the checks.
        totaldado = creditos + monedero + ttarjeta + chequess
        ' Whichever field caused the excess, it is the cheque field that is reset and its words
        ' cleared. For example, a sale of 500 with card 300 and cheque 250 totals 550, so the
        ' cheque goes back to 0.
        If totaldado > spagar Or creditos < 0 Or monedero < 0 Or ttarjeta < 0 Or chequess < 0 Then
            MsgBox("No se puede revasar el monto de la venta mixta.", MsgBoxStyle.Exclamation)
            PagosMIXPV.TextBox2.Text = "0"
            letrasD = Letras(0)
            PagosMIXPV.Label23.Text = letrasD
            Exit Sub
        End If
        'Nunca permito que se introduzca una cantidad mayor de la que tienen en 
        'el monedero electronico
        If monedero > 0 Then
            Try
                If monedero > FormatCurrency(PagosMIXPV.TextBox10.Text) Then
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

        totaldado = totaldado + tefectivo
        'la diferencia del total dado, se resta al Pagar (que es el que no se modifica) 
        'para saber cuanto es lo que hace falta o cambio es lo que sobra
        Dim totalpendiente As Decimal
        totalpendiente = totaldado - spagar
        'nunca sea negativo
        If totalpendiente < 0 Then
            totalpendiente = 0.0
        End If
        'cuanto hay que cobrar, es cuanto te falta para cubrir la totalidad del 
        'pago, con la estructura de la operacion de abajo, siempre sera positivo
        cambio = spagar - totaldado
        If cambio < 0 Then
            cambio = 0.0
        End If


        'En la pantalla se mostraran la cantidades con $ correspondientes
        PagosMIXPV.Label28.Text = FormatCurrency(cambio)
        PagosMIXPV.Label15.Text = FormatCurrency(totaldado)
        PagosMIXPV.Label16.Text = FormatCurrency(totalpendiente)
        PagosMIXPV.Label15.Text = FormatCurrency(totaldado)
        PagosMIXPV.Label45.Text = pagos
        ' Written on every successful pass, so Label23 follows the current cheque amount.
        letrasD = Letras(chequess)
        PagosMIXPV.Label23.Text = letrasD


        efectivo = tefectivo
        tcredito = ttarjeta
        credito = creditos
        cheque = chequess
        monederov = monedero

    End Sub

End Module
