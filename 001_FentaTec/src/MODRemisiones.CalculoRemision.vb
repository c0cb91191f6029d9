' Recalculates the line amounts and totals of a remission kept in t_ventasTEMP, where rows are
' selected by the register SERIAL and remid, and drives the payment screen for it.
' calcularventarem reads each line and applies the item, customer and global percentage discounts
' one after another. It adds IVA only when remisionesalta.CheckBox1 is checked, then writes
' subtotal, subdescuento and neto back to the row. calcularnetorem then sums those stored columns
' into the form's total boxes, so it must run after the line recalculation. Every routine that
' queries branches on TIPCON: 1 uses OleDb over DBACC with positional ? parameters, and any other
' value uses SqlClient over BDEXP with named parameters. acomvariablesventa clears the shared sale
' variables, and pagefcredrem compares cash plus card payments with the amount due.
Partial Module MODRemisiones
    Public Sub calcularventarem()
        Dim DTITEM As New DataTable
        Dim CANTIDAD, PRECIO, PORDESCUENTO, PORDESGLOBAL, PORDESCLIENTE, SUBTOTAL, SUBDESCUENTO, MONDESCUENTO, MONDESGLOBAL, MONDESCLIENTE, MONIVA, NETO As Decimal
        Dim DESCUENTO, DESGLOBAL, DESCLIENTE, IVA As String
        Dim DESCORDENADO As Decimal
        ' Both branches run the same arithmetic and differ only in provider and parameter syntax,
        ' so any change to the calculation has to be made in both loops.
        If TIPCON = 1 Then
            Dim CMD As OleDb.OleDbCommand
            Dim DTA As OleDb.OleDbDataAdapter
            CMD = New OleDb.OleDbCommand
            DTA = New OleDb.OleDbDataAdapter
            ' OleDb binds ? parameters by position, so the AddWithValue calls must stay in the
            ' same order as the placeholders.
            CMD.CommandText = "SELECT * from t_ventasTEMP where caja = ? and IDREM = ?"
            CMD.Parameters.AddWithValue("@caja", SERIAL)
            CMD.Parameters.AddWithValue("@idrem", CStr(remid))
            CMD.Connection = DBACC
            DTA = New OleDb.OleDbDataAdapter(CMD)
            DTA.Fill(DTITEM)
            ' Each row is computed on its own and written back by caja, IDRem and codigoart, so
            ' rows that share a codigoart in one remission all receive the values of whichever of
            ' them is processed last.
            For Each producto As DataRow In DTITEM.Rows
                ' Val yields 0 for empty or non-numeric text, and a DBNull column gives empty
                ' text, so a missing quantity or price produces a zero subtotal instead of an
                ' error.
                CANTIDAD = Val(producto("cantidad").ToString)
                PRECIO = Val(producto("precio").ToString)
                DESCUENTO = producto("descuento").ToString
                DESCLIENTE = producto("descliente").ToString
                DESGLOBAL = producto("desglobal").ToString
                IVA = producto("iva").ToString
                ' The subtotal is rounded to cents before any discount; for example 3 × 12.345 =
                ' 37.035, which Math.Round's default to-even rounding turns into 37.04.
                SUBTOTAL = CANTIDAD * PRECIO
                SUBTOTAL = Math.Round(SUBTOTAL, 2)
                ' Discounts are stored as whole-number percent text and turned into a fraction
                ' string: "100" becomes "1", single digits 1–9 get ".0N", and anything else gets a
                ' leading ".", so "15" gives ".15" → 0.15, while an empty value gives "." → 0.
                If DESCUENTO = "100" Then
                    DESCUENTO = 1
                ElseIf DESCUENTO = "1" Then
                    DESCUENTO = ".01"
                ElseIf DESCUENTO = "2" Then
                    DESCUENTO = ".02"
                ElseIf DESCUENTO = "3" Then
                    DESCUENTO = ".03"
                ElseIf DESCUENTO = "4" Then
                    DESCUENTO = ".04"
                ElseIf DESCUENTO = "5" Then
                    DESCUENTO = ".05"
                ElseIf DESCUENTO = "6" Then
                    DESCUENTO = ".06"
                ElseIf DESCUENTO = "7" Then
                    DESCUENTO = ".07"
                ElseIf DESCUENTO = "8" Then
                    DESCUENTO = ".08"
                ElseIf DESCUENTO = "9" Then
                    DESCUENTO = ".09"
                Else
                    DESCUENTO = "." + DESCUENTO
                End If
                PORDESCUENTO = Val(DESCUENTO)
                '
                MONDESCUENTO = SUBTOTAL * PORDESCUENTO
                SUBDESCUENTO = SUBTOTAL - MONDESCUENTO
                '
                If DESCLIENTE = "100" Then
                    DESCLIENTE = 1
                ElseIf DESCLIENTE = "1" Then
                    DESCLIENTE = ".01"
                ElseIf DESCLIENTE = "2" Then
                    DESCLIENTE = ".02"
                ElseIf DESCLIENTE = "3" Then
                    DESCLIENTE = ".03"
                ElseIf DESCLIENTE = "4" Then
                    DESCLIENTE = ".04"
                ElseIf DESCLIENTE = "5" Then
                    DESCLIENTE = ".05"
                ElseIf DESCLIENTE = "6" Then
                    DESCLIENTE = ".06"
                ElseIf DESCLIENTE = "7" Then
                    DESCLIENTE = ".07"
                ElseIf DESCLIENTE = "8" Then
                    DESCLIENTE = ".08"
                ElseIf DESCLIENTE = "9" Then
                    DESCLIENTE = ".09"
                Else
                    DESCLIENTE = "." + DESCLIENTE
                End If
                PORDESCLIENTE = Val(DESCLIENTE)
                MONDESCLIENTE = SUBDESCUENTO * PORDESCLIENTE
                SUBDESCUENTO = SUBDESCUENTO - MONDESCLIENTE
                '
                If DESGLOBAL = "100" Then
                    DESGLOBAL = 1
                ElseIf DESGLOBAL = "1" Then
                    DESGLOBAL = ".01"
                ElseIf DESGLOBAL = "2" Then
                    DESGLOBAL = ".02"
                ElseIf DESGLOBAL = "3" Then
                    DESGLOBAL = ".03"
                ElseIf DESGLOBAL = "4" Then
                    DESGLOBAL = ".04"
                ElseIf DESGLOBAL = "5" Then
                    DESGLOBAL = ".05"
                ElseIf DESGLOBAL = "6" Then
                    DESGLOBAL = ".06"
                ElseIf DESGLOBAL = "7" Then
                    DESGLOBAL = ".07"
                ElseIf DESGLOBAL = "8" Then
                    DESGLOBAL = ".08"
                ElseIf DESGLOBAL = "9" Then
                    DESGLOBAL = ".09"
                Else
                    DESGLOBAL = "." + DESGLOBAL
                End If
                PORDESGLOBAL = Val(DESGLOBAL)
                MONDESGLOBAL = SUBDESCUENTO * PORDESGLOBAL
                SUBDESCUENTO = SUBDESCUENTO - MONDESGLOBAL
                ' Intermediate discount amounts keep full precision; rounding to cents happens
                ' only once, after all three discounts.
                SUBDESCUENTO = Math.Round(SUBDESCUENTO, 2)
                '
                '----IVA-----
                If IVA.Length = 1 Then IVA = "0" + IVA
                ' IVA gets a leading zero when it has a single digit and then a leading ".", so
                ' "16" → ".16" and "8" → ".08"; CDec, unlike Val, raises an error on text it
                ' cannot parse, such as a bare "." from an empty iva.
                IVA = "." + IVA
                DESCORDENADO = CDec(IVA)
                MONIVA = SUBDESCUENTO * DESCORDENADO
                ' The tax amount is always computed, but it enters neto only when CheckBox1 is
                ' checked; otherwise neto equals subdescuento.
                If remisionesalta.CheckBox1.Checked = True Then
                    NETO = SUBDESCUENTO + MONIVA
                Else
                    NETO = SUBDESCUENTO
                End If
                NETO = Math.Round(NETO, 2)
                ' The SELECT command object is reused, so its parameters are cleared first; the
                ' new ones must follow the placeholder order subtotal, subdescuento, neto, caja,
                ' IDRem, codigoart.
                CMD.CommandText = "UPDATE t_ventasTEMP SET subtotal = ?,subdescuento = ?,neto = ? where caja = ? and IDRem = ? and codigoart = ?"
                CMD.Parameters.Clear()
                ' Amounts are sent as strings formatted by CStr with the current culture.
                CMD.Parameters.AddWithValue("@subtotal", CStr(SUBTOTAL))
                CMD.Parameters.AddWithValue("@subdescuento", CStr(SUBDESCUENTO))
                CMD.Parameters.AddWithValue("@neto", CStr(NETO))
                CMD.Parameters.AddWithValue("@caja", SERIAL)
                CMD.Parameters.AddWithValue("@idrem", CStr(remid))
                CMD.Parameters.AddWithValue("@codigoart", producto("codigoart").ToString)
                ' Each row is updated in its own round trip, with no enclosing transaction.
                CMD.ExecuteNonQuery()
            Next
        Else
            Dim CMD As SqlClient.SqlCommand
            Dim DTA As SqlClient.SqlDataAdapter
            CMD = New SqlClient.SqlCommand
            DTA = New SqlClient.SqlDataAdapter
            ' SqlClient binds parameters by name, unlike the OleDb branch.
            CMD.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and IDRem = @idrem"
            CMD.Parameters.AddWithValue("@caja", SERIAL)
            CMD.Parameters.AddWithValue("@idrem", CStr(remid))
            CMD.Connection = BDEXP
            DTA = New SqlClient.SqlDataAdapter(CMD)
            DTA.Fill(DTITEM)
            For Each producto As DataRow In DTITEM.Rows
                CANTIDAD = Val(producto("cantidad").ToString)
                PRECIO = Val(producto("precio").ToString)
                DESCUENTO = producto("descuento").ToString
                DESCLIENTE = producto("descliente").ToString
                DESGLOBAL = producto("desglobal").ToString
                IVA = producto("iva").ToString
                SUBTOTAL = CANTIDAD * PRECIO
                SUBTOTAL = Math.Round(SUBTOTAL, 2)
                If DESCUENTO = "100" Then
                    DESCUENTO = 1
                ElseIf DESCUENTO = "1" Then
                    DESCUENTO = ".01"
                ElseIf DESCUENTO = "2" Then
                    DESCUENTO = ".02"
                ElseIf DESCUENTO = "3" Then
                    DESCUENTO = ".03"
                ElseIf DESCUENTO = "4" Then
                    DESCUENTO = ".04"
                ElseIf DESCUENTO = "5" Then
                    DESCUENTO = ".05"
                ElseIf DESCUENTO = "6" Then
                    DESCUENTO = ".06"
                ElseIf DESCUENTO = "7" Then
                    DESCUENTO = ".07"
                ElseIf DESCUENTO = "8" Then
                    DESCUENTO = ".08"
                ElseIf DESCUENTO = "9" Then
                    DESCUENTO = ".09"
                Else
                    DESCUENTO = "." + DESCUENTO
                End If
                PORDESCUENTO = Val(DESCUENTO)
                '
                MONDESCUENTO = SUBTOTAL * PORDESCUENTO
                SUBDESCUENTO = SUBTOTAL - MONDESCUENTO
                '
                If DESCLIENTE = "100" Then
                    DESCLIENTE = 1
                ElseIf DESCLIENTE = "1" Then
                    DESCLIENTE = ".01"
                ElseIf DESCLIENTE = "2" Then
                    DESCLIENTE = ".02"
                ElseIf DESCLIENTE = "3" Then
                    DESCLIENTE = ".03"
                ElseIf DESCLIENTE = "4" Then
                    DESCLIENTE = ".04"
                ElseIf DESCLIENTE = "5" Then
                    DESCLIENTE = ".05"
                ElseIf DESCLIENTE = "6" Then
                    DESCLIENTE = ".06"
                ElseIf DESCLIENTE = "7" Then
                    DESCLIENTE = ".07"
                ElseIf DESCLIENTE = "8" Then
                    DESCLIENTE = ".08"
                ElseIf DESCLIENTE = "9" Then
                    DESCLIENTE = ".09"
                Else
                    DESCLIENTE = "." + DESCLIENTE
                End If
                PORDESCLIENTE = Val(DESCLIENTE)
                MONDESCLIENTE = SUBDESCUENTO * PORDESCLIENTE
                SUBDESCUENTO = SUBDESCUENTO - MONDESCLIENTE
                '
                If DESGLOBAL = "100" Then
                    DESGLOBAL = 1
                ElseIf DESGLOBAL = "1" Then
                    DESGLOBAL = ".01"
                ElseIf DESGLOBAL = "2" Then
                    DESGLOBAL = ".02"
                ElseIf DESGLOBAL = "3" Then
                    DESGLOBAL = ".03"
                ElseIf DESGLOBAL = "4" Then
                    DESGLOBAL = ".04"
                ElseIf DESGLOBAL = "5" Then
                    DESGLOBAL = ".05"
                ElseIf DESGLOBAL = "6" Then
                    DESGLOBAL = ".06"
                ElseIf DESGLOBAL = "7" Then
                    DESGLOBAL = ".07"
                ElseIf DESGLOBAL = "8" Then
                    DESGLOBAL = ".08"
                ElseIf DESGLOBAL = "9" Then
                    DESGLOBAL = ".09"
                Else
                    DESGLOBAL = "." + DESGLOBAL
                End If
                PORDESGLOBAL = Val(DESGLOBAL)
                MONDESGLOBAL = SUBDESCUENTO * PORDESGLOBAL
                SUBDESCUENTO = SUBDESCUENTO - MONDESGLOBAL
                SUBDESCUENTO = Math.Round(SUBDESCUENTO, 2)
                '
                '----IVA-----
                If IVA.Length = 1 Then IVA = "0" + IVA
                IVA = "." + IVA
                DESCORDENADO = CDec(IVA)
                MONIVA = SUBDESCUENTO * DESCORDENADO
                If remisionesalta.CheckBox1.Checked = True Then
                    NETO = SUBDESCUENTO + MONIVA
                Else
                    NETO = SUBDESCUENTO
                End If
                NETO = Math.Round(NETO, 2)
                CMD.CommandText = "UPDATE t_ventasTEMP SET subtotal = @subtotal,subdescuento = @subdescuento,neto = @neto where caja = @caja and IDRem = @idrem and codigoart = @codigoart"
                ' Clearing is still required here, because the @caja and @idrem added for the
                ' SELECT would otherwise be added a second time.
                CMD.Parameters.Clear()
                CMD.Parameters.AddWithValue("@subtotal", CStr(SUBTOTAL))
                CMD.Parameters.AddWithValue("@subdescuento", CStr(SUBDESCUENTO))
                CMD.Parameters.AddWithValue("@neto", CStr(NETO))
                CMD.Parameters.AddWithValue("@caja", SERIAL)
                CMD.Parameters.AddWithValue("@idrem", CStr(remid))
                CMD.Parameters.AddWithValue("@codigoart", producto("codigoart").ToString)
                CMD.ExecuteNonQuery()
            Next
        End If

    End Sub
    ''' <summary>
    ''' Writes the raw TextBox20 text as descliente on every line of the remission; the percent
    ''' conversion in calcularventarem later reads it as a whole-number percent, such as "5" or
    ''' "12".
    ''' </summary>
    Sub actdesclienterem()
        If TIPCON = 1 Then
            Dim CMD As New OleDb.OleDbCommand
            Dim DTA As New OleDb.OleDbDataAdapter
            CMD.Connection = DBACC
            DTA = New OleDb.OleDbDataAdapter(CMD)
            CMD.CommandText = "UPDATE t_ventasTEMP SET descliente = ? where caja = ? and IDRem = ?"
            CMD.Parameters.AddWithValue("@descliente", remisionesalta.TextBox20.Text)
            CMD.Parameters.AddWithValue("@caja", SERIAL)
            CMD.Parameters.AddWithValue("@idrem", CStr(remid))
            CMD.ExecuteNonQuery()
            ' The order matters: calcularnetorem sums the neto and subdescuento values stored in
            ' the table, so the per-line recalculation must have written them first.
            calcularventarem()
            calcularnetorem()
            ventalistarem()
        Else
            Dim CMD As New SqlClient.SqlCommand
            Dim DTA As New SqlClient.SqlDataAdapter
            CMD.Connection = BDEXP
            DTA = New SqlClient.SqlDataAdapter(CMD)
            CMD.CommandText = "UPDATE t_ventasTEMP SET descliente = @descliente where caja = @caja and IDRem = @idrem"
            CMD.Parameters.AddWithValue("@descliente", remisionesalta.TextBox20.Text)
            CMD.Parameters.AddWithValue("@caja", SERIAL)
            CMD.Parameters.AddWithValue("@idrem", CStr(remid))
            CMD.ExecuteNonQuery()
            calcularventarem()
            calcularnetorem()
            ventalistarem()
        End If
    End Sub
    Sub calcularnetorem()
        Dim DTITEM As New DataTable
        Dim NETOFIN, SUBTOTAL, SUBDETOTAL As Decimal
        If TIPCON = 1 Then
            Dim CMD As New OleDb.OleDbCommand
            Dim DTA As New OleDb.OleDbDataAdapter
            ' The adapter is built before CommandText and parameters are set; this works because
            ' Fill runs whatever state the command has at the time of the call.
            DTA = New OleDb.OleDbDataAdapter(CMD)
            CMD.Connection = DBACC
            CMD.CommandText = "SELECT * from t_ventasTEMP where caja = ? and IDREM = ?"
            CMD.Parameters.AddWithValue("@caja", SERIAL)
            CMD.Parameters.AddWithValue("@idrem", CStr(remid))
            DTA.Fill(DTITEM)
            For Each producto As DataRow In DTITEM.Rows
                NETOFIN = NETOFIN + Val(producto("neto").ToString)
                SUBDETOTAL = SUBDETOTAL + Val(producto("subdescuento").ToString)
                SUBTOTAL = SUBTOTAL + Val(producto("neto").ToString) - Val(producto("subdescuento").ToString)
            Next
            ' Sums are rounded only after accumulation, so per-line rounding done earlier is not
            ' repeated here.
            SUBTOTAL = Math.Round(SUBTOTAL, 2)
            SUBDETOTAL = Math.Round(SUBDETOTAL, 2)
            NETOFIN = Math.Round(NETOFIN, 2)
            remisionesalta.TextBox21.Text = SUBDETOTAL
            ' Without IVA, each neto equals its subdescuento and the difference would be zero, so
            ' "N/A" is shown instead.
            If remisionesalta.CheckBox1.Checked = True Then
                remisionesalta.TextBox22.Text = SUBTOTAL
            Else
                remisionesalta.TextBox22.Text = "N/A"
            End If
            remisionesalta.TextBox23.Text = NETOFIN
        Else
            Dim CMD As New SqlClient.SqlCommand
            Dim DTA As New SqlClient.SqlDataAdapter
            CMD.Connection = BDEXP
            DTA = New SqlClient.SqlDataAdapter(CMD)
            CMD.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and IDREM = @idrem"
            CMD.Parameters.AddWithValue("@caja", SERIAL)
            CMD.Parameters.AddWithValue("@idrem", CStr(remid))
            DTA.Fill(DTITEM)
            For Each producto As DataRow In DTITEM.Rows
                NETOFIN = NETOFIN + Val(producto("neto").ToString)
                SUBDETOTAL = SUBDETOTAL + Val(producto("subdescuento").ToString)
                SUBTOTAL = SUBTOTAL + Val(producto("neto").ToString) - Val(producto("subdescuento").ToString)
            Next
            SUBTOTAL = Math.Round(SUBTOTAL, 2)
            SUBDETOTAL = Math.Round(SUBDETOTAL, 2)
            NETOFIN = Math.Round(NETOFIN, 2)
            remisionesalta.TextBox21.Text = SUBDETOTAL
            If remisionesalta.CheckBox1.Checked = True Then
                remisionesalta.TextBox22.Text = SUBTOTAL
            Else
                remisionesalta.TextBox22.Text = "N/A"
            End If
            remisionesalta.TextBox23.Text = NETOFIN
        End If
    End Sub
    ''' <summary>
    ''' Resets the module-level sale state, including remid, factid and COTID, to zero or empty;
    ''' routines filtered by remid then match remid 0 until it is set again.
    ''' </summary>
    Sub acomvariablesventa()
        desglob = 0
        descli = 0
        efectivo = 0
        tcredito = 0
        credito = 0
        cheque = 0
        monederov = 0
        moneid = ""
        nomcli = ""
        puntosotorg = 0
        remid = 0
        factid = 0
        COTID = 0
    End Sub

    ''' <summary>
    ''' Reads the amount due from rempago.Label14 and the cash and card entries, then fills Label15
    ''' with the total paid, Label45 with the payment method and Label16 with the change.
    ''' </summary>
    Sub pagefcredrem()
        Dim PORAPAGAR, PAGO, DIFERENCIA As Decimal
        PORAPAGAR = Val(rempago.Label14.Text)
        'EFECTIVO PAGO
        If rempago.TextBox1.Text = "" Then
            efectivo = 0
        Else
            ' Non-numeric input shows a message, clears the field and leaves early, so the labels
            ' keep their previous values; a card error still leaves efectivo set from the cash
            ' field.
            If IsNumeric(rempago.TextBox1.Text) = True Then

            Else
                MsgBox("Solo valores Numericos")
                rempago.TextBox1.Clear()
                rempago.TextBox21.Clear()
                Exit Sub
            End If
            efectivo = Val(rempago.TextBox1.Text)
            ' Negative entries are clamped to zero, so the method checks below only ever see zero
            ' or positive values.
            If efectivo < 0 Then
                efectivo = 0
            End If
        End If

        'T.CREDITO
        If rempago.TextBox4.Text = "" Then
            tcredito = 0
        Else
            If IsNumeric(rempago.TextBox4.Text) = True Then

            Else
                MsgBox("Solo valores Numericos")
                rempago.TextBox4.Clear()
                Exit Sub
            End If
            tcredito = Val(rempago.TextBox4.Text)
            If tcredito < 0 Then
                tcredito = 0
            End If
        End If

        ' Example: due 250, cash 200 and card 100 give a payment of 300 and a difference of 50;
        ' with cash 200 alone the difference is −50.
        PAGO = efectivo + tcredito
        DIFERENCIA = PAGO - PORAPAGAR

        rempago.Label15.Text = PAGO
        ' Because both values are at least zero after clamping, these four branches cover every
        ' combination.
        If efectivo > 0 And tcredito > 0 Then
            rempago.Label45.Text = "EFECTIVO Y T.CREDITO"
        ElseIf efectivo > 0 And tcredito <= 0 Then
            rempago.Label45.Text = "EFECTIVO"
        ElseIf efectivo <= 0 And tcredito > 0 Then
            rempago.Label45.Text = "T.CREDITO"
        ElseIf efectivo <= 0 And tcredito <= 0 Then
            rempago.Label45.Text = "-"
        End If

        ' A shortfall is shown as change "0", so Label16 never displays a negative amount.
        If DIFERENCIA < 0 Then
            rempago.Label16.Text = "0"
        Else
            rempago.Label16.Text = DIFERENCIA
        End If
    End Sub
End Module
