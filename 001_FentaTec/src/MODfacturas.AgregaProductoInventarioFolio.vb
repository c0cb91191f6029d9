' Keeps the temporary sale lines of an invoice being entered, takes the invoiced goods out of
' branch stock, stores the invoice id and works out the payment summary. Each database method uses
' OleDb over DBACC with positional ? parameters when TIPCON is 1, and otherwise runs the same SQL
' through SqlClient over BDEXP with named @ parameters. addprodfact reads its inputs from the
' facturasalta form, and actualizainvfact later reads the rows that addprodfact wrote. Both filter
' t_ventasTEMP on the shared SERIAL and factid values, and actualizainvfact also uses idsucursal,
' so these must be set before the calls. pagefcredfact works only with the factpago form and the
' shared efectivo and tcredito values.
Imports System.Data.OleDb

Partial Module MODfacturas
    ''' <summary>
    ''' Adds the code typed in facturasalta.TextBox13 to the lines of the current register (SERIAL)
    ''' and invoice (factid). A code already on the invoice gets its quantity increased, a new code
    ''' gets a fresh row, and a code missing from t_productos is ignored with no message. After any
    ''' write it calls calcularventafact, calcularnetofact and ventalistafact, in that order.
    ''' </summary>
    Public Sub addprodfact()
        Dim tablap As New DataTable
        Dim tipofact As String = ""
        If TIPCON = 1 Then
            Dim command As OleDbCommand = New OleDbCommand
            Dim dad As New OleDbDataAdapter
            command.Connection = DBACC
            ' The adapter wraps this one command, so each later change of CommandText and
            ' parameters is used by the next Fill.
            dad = New OleDbDataAdapter(command)
            Dim cantactual As Decimal
            Dim caja As String
            'antes de agregar se tiene que determinar si se trata de la misma punto de venta
            command.CommandText = "SELECT * from t_ventasTEMP where caja = '" & SERIAL & "' and codigoart = ? and IDFact = '" & factid & "'"
            ' OleDb binds ? placeholders by position, so this name is only a label for the single
            ' code value.
            command.Parameters.AddWithValue("@codigoart", facturasalta.TextBox13.Text)
            dad.Fill(tablap)
            If tablap.Rows.Count = 0 Then
                ' Clearing the parameters before reusing the command keeps the earlier code value
                ' from binding to the new placeholder.
                command.Parameters.Clear()
                command.CommandText = "SELECT * from t_productos where codigo = ?"
                command.Parameters.AddWithValue("@codigo", facturasalta.TextBox13.Text)
                ' Fill adds rows to tablap, which is still empty here, so the product found
                ' becomes row 0.
                dad.Fill(tablap)


                If tablap.Rows.Count = 0 Then
                    ' No line is written and the totals are not recalculated.
                    Exit Sub


                Else

                    ' Tipo is kept as text; it is compared with 4 below and written into the new
                    ' line as it is.
                    tipofact = tablap.Rows(0)("Tipo").ToString


                    'CANTIDAD 

                    Dim tipo As String
                    Dim cant As Decimal
                    ' For Tipo 4, an entry made only of digits is read as thousandths, so 1500
                    ' becomes 1.5 and 250 becomes 0.25. If any character is not a digit, as with
                    ' the point in 1.5, Val reads the entry as written. An empty entry skips the
                    ' loop and gives 0.
                    If tipofact = 4 Then
                        tipo = ""

                        Dim strNUMERO As String = facturasalta.TextBox15.Text

                        For I As Integer = 0 To strNUMERO.Length - 1

                            Dim a As String = strNUMERO.Chars(I)
                            If Char.IsDigit(a) Then
                            Else
                                tipo = "normal"
                            End If
                        Next
                        If tipo = "normal" Then
                            cant = CDec(Val(facturasalta.TextBox15.Text))
                        Else
                            cant = CDec(Val(facturasalta.TextBox15.Text) / 1000)
                        End If
                    Else
                        ' Other types take whole units. CInt rounds halves to even, so 2.5 becomes
                        ' 2 and 3.5 becomes 4, and text that Val cannot read gives 0.
                        cant = CInt(Val(facturasalta.TextBox15.Text))
                    End If

                    Dim precio As Decimal = CDec(Val(facturasalta.TextBox16.Text))
                    ' Math.Round on a Decimal rounds halves to the even digit, so 10.125 is stored
                    ' as 10.12 and 10.135 as 10.14.
                    precio = Math.Round(precio, 2)


                    command.Parameters.Clear()
                    ' Register, invoice id, Tipo, quantity and price are joined into the SQL text.
                    ' Code, discount, IVA and client discount fill the four ? placeholders in
                    ' column order, and desglobal starts at 0.
                    command.CommandText = " INSERT INTO t_ventasTEMP ([caja],[IDFact], [codigoart], [Tipo], [cantidad], [precio], [descuento], [iva], [desglobal], [descliente]) Values ('" & SERIAL & "','" & factid & "',?,'" & tipofact & "','" & cant & "','" & precio & "',?,?,'0',?)"
                    ' The stored code comes from the product row rather than straight from the
                    ' text box.
                    command.Parameters.AddWithValue("@codigoart", tablap.Rows(0)("codigo").ToString)
                    command.Parameters.AddWithValue("@descuento", facturasalta.ComboBox4.Text)
                    command.Parameters.AddWithValue("@iva", facturasalta.TextBox18.Text)
                    command.Parameters.AddWithValue("@descliente", facturasalta.TextBox20.Text)
                    command.ExecuteNonQuery()
                    calcularventafact()
                    calcularnetofact()
                    ventalistafact()
                End If
            Else

                ' For a line already present, Tipo and the current quantity are read from that
                ' line, so the unit rule follows how the line was first stored.
                tipofact = tablap.Rows(0)("Tipo").ToString
                cantactual = CDec(tablap.Rows(0)("cantidad").ToString)

                Dim tipo As String
                Dim cant As Decimal
                If tipofact = 4 Then
                    tipo = ""

                    Dim strNUMERO As String = facturasalta.TextBox15.Text

                    For I As Integer = 0 To strNUMERO.Length - 1

                        Dim a As String = strNUMERO.Chars(I)
                        If Char.IsDigit(a) Then
                        Else
                            tipo = "normal"
                        End If
                    Next
                    If tipo = "normal" Then
                        cant = CDec(Val(facturasalta.TextBox15.Text))
                    Else
                        cant = CDec(Val(facturasalta.TextBox15.Text) / 1000)
                    End If
                Else
                    cant = CInt(Val(facturasalta.TextBox15.Text))
                End If

                ' The typed amount is added to the existing one: a line of 2 plus an entry of 3
                ' becomes 5, and a Tipo 4 line of 1.5 plus an entry of 250 becomes 1.75.
                cant += cantactual

                command.Parameters.Clear()
                ' The same register, code and invoice filter as the first SELECT picks out the
                ' row, so only this line changes.
                command.CommandText = "UPDATE t_ventasTEMP SET cantidad = '" & cant & "' where caja = '" & SERIAL & "' and codigoart = ? and IDFact = '" & factid & "'"
                command.Parameters.AddWithValue("@codigoart", facturasalta.TextBox13.Text)
                command.ExecuteNonQuery()
                calcularventafact()
                calcularnetofact()
                ventalistafact()

            End If
        Else

            ' The same steps as the OleDb branch, run against BDEXP with @ parameters that are
            ' matched by name.
            Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Dim dad As New SqlClient.SqlDataAdapter
            command.Connection = BDEXP
            dad = New SqlClient.SqlDataAdapter(command)
            Dim cantactual As Decimal
            Dim caja As String
            'antes de agregar se tiene que determinar si se trata de la misma punto de venta
            command.CommandText = "SELECT * from t_ventasTEMP where caja = '" & SERIAL & "' and codigoart = @codigoart and IDFact = '" & factid & "'"
            command.Parameters.AddWithValue("@codigoart", facturasalta.TextBox13.Text)
            dad.Fill(tablap)
            If tablap.Rows.Count = 0 Then
                command.Parameters.Clear()
                command.CommandText = "SELECT * from t_productos where codigo = @codigo"
                command.Parameters.AddWithValue("@codigo", facturasalta.TextBox13.Text)
                dad.Fill(tablap)


                If tablap.Rows.Count = 0 Then
                    Exit Sub


                Else

                    tipofact = tablap.Rows(0)("Tipo").ToString


                    'CANTIDAD 


                    Dim tipo As String
                    Dim cant As Decimal
                    If tipofact = 4 Then
                        tipo = ""

                        Dim strNUMERO As String = facturasalta.TextBox15.Text

                        For I As Integer = 0 To strNUMERO.Length - 1

                            Dim a As String = strNUMERO.Chars(I)
                            If Char.IsDigit(a) Then
                            Else
                                tipo = "normal"
                            End If
                        Next
                        If tipo = "normal" Then
                            cant = CDec(Val(facturasalta.TextBox15.Text))
                        Else
                            cant = CDec(Val(facturasalta.TextBox15.Text) / 1000)
                        End If
                    Else
                        cant = CInt(Val(facturasalta.TextBox15.Text))
                    End If

                    Dim precio As Decimal = CDec(Val(facturasalta.TextBox16.Text))
                    precio = Math.Round(precio, 2)
                    command.Parameters.Clear()
                    command.CommandText = " INSERT INTO t_ventasTEMP ([caja],[IDFact], [codigoart], [Tipo], [cantidad], [precio], [descuento], [iva], [desglobal], [descliente]) Values ('" & SERIAL & "','" & factid & "',@codigoart,'" & tipofact & "','" & cant & "','" & precio & "',@descuento,@iva,'0',@descliente)"
                    command.Parameters.AddWithValue("@codigoart", tablap.Rows(0)("codigo").ToString)
                    command.Parameters.AddWithValue("@descuento", facturasalta.ComboBox4.Text)
                    command.Parameters.AddWithValue("@iva", facturasalta.TextBox18.Text)
                    command.Parameters.AddWithValue("@descliente", facturasalta.TextBox20.Text)
                    command.ExecuteNonQuery()
                    calcularventafact()
                    calcularnetofact()
                    ventalistafact()
                End If
            Else

                tipofact = tablap.Rows(0)("Tipo").ToString
                cantactual = CDec(tablap.Rows(0)("cantidad").ToString)

                Dim tipo As String
                Dim cant As Decimal
                If tipofact = 4 Then
                    tipo = ""

                    Dim strNUMERO As String = facturasalta.TextBox15.Text

                    For I As Integer = 0 To strNUMERO.Length - 1

                        Dim a As String = strNUMERO.Chars(I)
                        If Char.IsDigit(a) Then
                        Else
                            tipo = "normal"
                        End If
                    Next
                    If tipo = "normal" Then
                        cant = CDec(Val(facturasalta.TextBox15.Text))
                    Else
                        cant = CDec(Val(facturasalta.TextBox15.Text) / 1000)
                    End If
                Else
                    cant = CInt(Val(facturasalta.TextBox15.Text))
                End If

                cant += cantactual
                command.Parameters.Clear()
                command.CommandText = "UPDATE t_ventasTEMP SET cantidad = '" & cant & "' where caja = '" & SERIAL & "' and codigoart = @codigoart and IDFact = '" & factid & "'"
                command.Parameters.AddWithValue("@codigoart", facturasalta.TextBox13.Text)
                command.ExecuteNonQuery()
                calcularventafact()
                calcularnetofact()
                ventalistafact()

            End If

        End If
    End Sub
    ''' <summary>
    ''' For each Tipo 2 or Tipo 4 line of the current register and invoice, subtracts the line
    ''' quantity from that product's stock at the current branch. Lines of other types leave stock
    ''' untouched.
    ''' </summary>
    Public Sub actualizainvfact()
        Dim ventas As New DataTable
        Dim ventaspv As New DataTable
        If TIPCON = 1 Then
            Dim command As New OleDbCommand
            Dim dad As New OleDbDataAdapter
            command.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and IDfact = '" & factid & "' and (tipo = '2' or tipo = '4')"
            command.Connection = DBACC
            dad = New OleDbDataAdapter(command)
            dad.Fill(ventas)
        Else
            Dim command As New SqlClient.SqlCommand
            Dim dad As New SqlClient.SqlDataAdapter
            command.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and IDfact = '" & factid & "' and (tipo = '2' or tipo = '4')"
            command.Connection = BDEXP
            dad = New SqlClient.SqlDataAdapter(command)
            dad.Fill(ventas)
        End If

        For Each rowp As DataRow In ventas.Rows
            Dim suc As Decimal = 0
            Dim suc1 As Integer = 0
            Dim sucfin As Decimal = 0
            Dim codigopv As String = rowp("codigoart").ToString
            ' Quantity keeps its fraction here, so a weighed line of 0.25 kg subtracts 0.25
            ' and one of 1.5 kg subtracts 1.5.
            Dim cantpv As Decimal = CDec(Val(rowp("cantidad").ToString))

            ' One table is reused for every line, so it is cleared first; otherwise row 0 would
            ' still hold the previous product.
            ventaspv.Clear()

            If TIPCON = 1 Then
                Dim command1 As New OleDbCommand
                Dim dad1 As New OleDbDataAdapter
                command1.CommandText = "SELECT * from t_productos where Codigo = ?"
                command1.Parameters.AddWithValue("@Codigo", codigopv)
                command1.Connection = DBACC
                dad1 = New OleDbDataAdapter(command1)
                dad1.Fill(ventaspv)

            Else
                Dim command1 As New SqlClient.SqlCommand
                Dim dad1 As New SqlClient.SqlDataAdapter
                command1.CommandText = "SELECT * from t_productos where Codigo = @Codigo"
                command1.Parameters.AddWithValue("@Codigo", codigopv)
                command1.Connection = BDEXP
                dad1 = New SqlClient.SqlDataAdapter(command1)
                dad1.Fill(ventaspv)

            End If

            ' The stock column is chosen by branch number, so with idsucursal 3 it is suc3. Row 0
            ' is read without a count check, so each line's code is expected to exist in
            ' t_productos. Val turns empty or non-numeric stock into 0.
            suc = CDec(Val(ventaspv.Rows(0)("suc" & idsucursal & "").ToString))

            ' Stock 10 minus a line of 2.5 leaves 7.5. Nothing stops the result from going below
            ' zero, so stock 1 minus 3 is stored as -2.
            sucfin = suc - cantpv

            If TIPCON = 1 Then
                Dim command2 As New OleDbCommand
                command2.Connection = DBACC
                ' addprodfact keeps one row per code, so for lines it wrote each product is
                ' subtracted once, with its summed quantity.
                command2.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = '" & sucfin & "' where Codigo = ?"
                command2.Parameters.AddWithValue("@Codigo", codigopv)
                command2.ExecuteNonQuery()
            Else

                Dim command2 As New SqlClient.SqlCommand
                command2.Connection = BDEXP
                command2.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = '" & sucfin & "' where Codigo = @Codigo"
                command2.Parameters.AddWithValue("@Codigo", codigopv)
                command2.ExecuteNonQuery()

            End If

        Next


    End Sub
    ''' <summary>
    ''' Writes the current factid into Num of the t_ids row whose ID is 3.
    ''' </summary>
    Public Sub actualizafactid()
        If TIPCON = 1 Then
            Dim command As New OleDbCommand


            command.Connection = DBACC
            Try

                command.CommandText = "UPDATE t_ids SET Num='" & factid & "' where ID = '3'"
                command.ExecuteNonQuery()



            Catch ex As Exception
                ' On failure it fills ERR2, ERR3 and ERRCAP, where ERRCAP joins ERR3 with the
                ' exception message. It then calls capturapantalla and shows EnvioError.
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub

            End Try
        Else
            Dim command As New SqlClient.SqlCommand


            command.Connection = BDEXP
            Try

                command.CommandText = "UPDATE t_ids SET Num='" & factid & "' where ID = '3'"
                command.ExecuteNonQuery()



            Catch ex As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub


            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the payment summary on factpago from the total in Label14, the cash in TextBox1 and
    ''' the card amount in TextBox4. The two amounts are left in the shared efectivo and tcredito.
    ''' </summary>
    Public Sub pagefcredfact()
        Dim total As Decimal = CDec(Val(factpago.Label14.Text))
        Dim resta As Decimal
        Dim suma As Decimal
        ' An empty box counts as 0. Non-numeric text shows a message, clears the box and leaves
        ' before the labels are touched. A bad card entry stops the method after efectivo has
        ' already been updated.
        If factpago.TextBox1.Text = "" Then
            efectivo = 0
        Else
            If IsNumeric(factpago.TextBox1.Text) Then

            Else
                MsgBox("Solo valores Numericos")
                factpago.TextBox1.Clear()
                Exit Sub

            End If
            efectivo = CDec(Val(factpago.TextBox1.Text))
            ' Negative amounts are clamped to 0, so -50 counts as no cash.
            If efectivo < 0 Then
                efectivo = 0
            End If
        End If
        If factpago.TextBox4.Text = "" Then
            tcredito = 0
        Else
            If IsNumeric(factpago.TextBox4.Text) Then

            Else
                MsgBox("Solo valores Numericos")
                factpago.TextBox4.Clear()

                Exit Sub

            End If
            tcredito = CDec(Val(factpago.TextBox4.Text))
            If tcredito < 0 Then
                tcredito = 0
            End If
        End If

        suma = efectivo + tcredito
        resta = suma - total

        factpago.Label15.Text = suma

        ' Both amounts were clamped to 0 or more, so the last branch is reached only when both are
        ' 0, and it shows "-".
        If efectivo > 0 And tcredito > 0 Then
            factpago.Label45.Text = "EFECTIVO Y T.CREDITO"
        ElseIf efectivo > 0 And tcredito <= 0 Then
            factpago.Label45.Text = "EFECTIVO"
        ElseIf efectivo <= 0 And tcredito > 0 Then
            factpago.Label45.Text = "T.CREDITO"
        ElseIf efectivo <= 0 And tcredito <= 0 Then
            factpago.Label45.Text = "-"
        End If


        ' With a total of 150, cash of 100 and card of 80, the amount paid is 180 and the change
        ' is 30. With cash of 100 alone, resta is -50, and the label shows 0 rather than a
        ' negative amount.
        If resta < 0 Then
            factpago.Label16.Text = "0"
        Else
            factpago.Label16.Text = resta
        End If


    End Sub

End Module
