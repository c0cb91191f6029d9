' Records a sale paid from the customer wallet. It totals the pending lines in t_ventasTEMP for
' the current register serial and sale id, and stops if t_ventasDetalle already holds that pair.
' It then redeems points and writes the sale header. Once the header is written it copies the
' pending lines into t_ventasREG, updates inventory, fills the ticket globals, prints when imppos
' is set, deletes the pending lines and advances the sale counter. TIPCON chooses the route: 1
' uses OleDb over DBACC, any other value uses SqlClient over BDEXP, and both routes run the same
' steps in the same order. Data moves through module globals (SERIAL, ventaid, Usuario, saldoACU,
' saldoABO and the t* ticket fields), through controls on PuntoVenta and PagosMIXPV that must be
' filled before the call, and back to the caller through the two ByRef arguments.
Partial Module MODventas

    Public Sub pagofinal4(ByRef RetIDCaja As String, ByRef RetVentaIID As Integer)
        ' formpago is fixed to "MONEDERO". It is written to FormaPago and tfpago, and through the
        ' chain further down it sets FormaPagoCFID to "Efectivo".
        Dim formpago As String = "MONEDERO"
        ' pzas counts units on lines whose Tipo is not "4". It is an Integer, so each running sum,
        ' which Val makes a Double, is converted back to Integer when it is assigned.
        Dim pzas As Integer = 0
        ' pzasgra sums cantidad on Tipo "4" lines only, and is the value sent to the Gramos
        ' column.
        Dim pzasgra As Decimal = 0
        Dim subtotal As Decimal = 0
        Dim iva As Decimal = 0
        Dim neto As Decimal = 0
        Dim subd As Decimal = 0
        ' n sums the raw neto of every line. s sums neto minus subdescuento. subtotal sums
        ' subtotal minus subdescuento, and subd sums subdescuento.
        Dim n As Decimal = 0
        Dim s As Decimal = 0
        Dim dt As New DataTable
        ' In a custom format "/" is replaced by the current culture's date separator, so this text
        ' follows the machine's regional settings. It holds only the date, while tfecha below
        ' takes Date.Now.
        Dim fecha As String = Date.Today.ToString("yyyy/MM/dd")

        Try
            'SACAR DESCUENT, TOTAL
            If (TIPCON = 1) Then
                ' OleDb ignores parameter names and binds values in the order of the ? marks, so
                ' @caja must be added before @id.
                Dim DATECON = New OleDb.OleDbCommand
                Dim obdT_VENTAStemp = New OleDb.OleDbDataAdapter
                DATECON.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and id = ?"
                DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                DATECON.Parameters.AddWithValue("@id", ventaid & "")
                ' Fill opens and closes the connection itself when it is closed, so this read
                ' works even if DBACC is closed. The later ExecuteNonQuery calls need it already
                ' open.
                DATECON.Connection = DBACC
                obdT_VENTAStemp = New OleDb.OleDbDataAdapter(DATECON)
                obdT_VENTAStemp.Fill(dt)
            Else
                Dim DATECON = New SqlClient.SqlCommand
                Dim obdT_VENTAStemp = New SqlClient.SqlDataAdapter
                ' SqlClient binds @caja and @id by name, so the order of the AddWithValue calls
                ' does not matter in this branch.
                DATECON.CommandText = "SELECT * from t_ventasTEMP where Caja = @caja and id = @id"
                DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                DATECON.Parameters.AddWithValue("@id", ventaid & "")
                DATECON.Connection = BDEXP
                obdT_VENTAStemp = New SqlClient.SqlDataAdapter(DATECON)
                obdT_VENTAStemp.Fill(dt)
            End If


            'FORMA DE PAGO CONDICIONANTE
            For Each rowT_VENTAS As DataRow In dt.Rows
                ' Tipo is compared as text. Only "4" counts as grams, and any other value,
                ' including an empty one, counts as pieces.
                Select Case rowT_VENTAS("Tipo").ToString
                    Case "4"
                        ' Val reads a leading number and returns 0 for an empty string, and a
                        ' DBNull field gives "" through ToString, so a missing cantidad adds
                        ' nothing.
                        pzasgra = pzasgra + Val(rowT_VENTAS("cantidad").ToString)
                    Case Else
                        pzas = pzas + Val(rowT_VENTAS("cantidad").ToString)
                End Select


                ' Example: a line with neto 100, subdescuento 10 and subtotal 86.21 adds 10 to
                ' subd, 100 to n, 90 to s and 76.21 to subtotal.
                subd = subd + Val(rowT_VENTAS("subdescuento").ToString)
                n = n + Val(rowT_VENTAS("neto").ToString)

                ''calcular sbtotal neto iva gramos etc
                iva = 0
                ' iva and neto are scratch values recomputed on every row. iva here holds subtotal
                ' minus subdescuento and feeds the subtotal accumulator, not a tax figure.
                neto = 0

                'neto
                neto = Val(rowT_VENTAS("neto").ToString) - Val(rowT_VENTAS("subdescuento").ToString)
                'acumula netos
                s = s + neto

                'iva
                iva = Val(rowT_VENTAS("subtotal").ToString) - Val(rowT_VENTAS("subdescuento").ToString)
                'acumula iva
                subtotal = subtotal + iva

            Next
        Catch ex As Exception
            ' A failure while reading or totalling disposes PuntoVenta and leaves before any row
            ' is written or any point is redeemed, so RetIDCaja and RetVentaIID keep the caller's
            ' values.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinal2 - Seccion calculo de ventas"
            ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
            PuntoVenta.Dispose()
            Exit Sub
        End Try

        ' dtdetalletemp receives any header rows already stored for this Caja and id. A non-empty
        ' result means the sale id was used before.
        Dim dtdetalletemp As New DataTable

        'BUSCANDO QUE EL ID NO ESTE EN dbACC
        'NO ESTA REPETIDO EL ID ACTUAL
        Try
            If (TIPCON = 1) Then
                Dim DATECON = New OleDb.OleDbCommand
                Dim obdT_VENTASdetalle = New OleDb.OleDbDataAdapter
                DATECON.CommandText = "SELECT * from t_ventasDetalle where Caja = ? and id = ?"
                DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                DATECON.Parameters.AddWithValue("@id", ventaid & "")
                DATECON.Connection = DBACC
                obdT_VENTASdetalle = New OleDb.OleDbDataAdapter(DATECON)
                obdT_VENTASdetalle.Fill(dtdetalletemp)
            Else
                Dim DATECON = New SqlClient.SqlCommand
                Dim obdT_VENTASdetalle = New SqlClient.SqlDataAdapter
                DATECON.CommandText = "SELECT * from t_ventasDetalle where Caja = @caja and id = @id"
                DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                DATECON.Parameters.AddWithValue("@id", ventaid & "")
                DATECON.Connection = BDEXP
                obdT_VENTASdetalle = New SqlClient.SqlDataAdapter(DATECON)
                obdT_VENTASdetalle.Fill(dtdetalletemp)
            End If

        Catch ex As Exception
            ' This exit matches the one above: nothing has been written yet, and PuntoVenta is
            ' disposed.
            ERRCAP = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte.-------- SUB pagofinalMIXTO" & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
            PuntoVenta.Dispose()
            Exit Sub
        End Try

        'si el id esta repetido
        If dtdetalletemp.Rows.Count <> 0 Then
            ' On a duplicate id only this message appears. No row is written, no points are
            ' redeemed, acompuntoventa is not called and the ByRef outputs stay untouched.
            MsgBox("Se encontro que el id de la venta ya existe, reinicie el punto de venta para su reparacion", MsgBoxStyle.Critical)
            'el id no se repite
        Else
            ' The pending rows are no longer needed here because every total now lives in the
            ' local accumulators.
            dt.Clear()
            If (TIPCON = 1) Then
                Dim DATECON = New OleDb.OleDbCommand
                ' One command object is reused for the header insert, the line copy and the
                ' delete. Each statement clears Parameters first, otherwise leftover values would
                ' bind by position to the new ? marks.
                DATECON.Connection = DBACC


                Try
                    ' Points are redeemed before any row is written. If disminuyepunt throws, the
                    ' sub leaves without disposing PuntoVenta and without calling regresapuntos.
                    disminuyepunt()
                Catch ex As Exception
                    'reaccion si falla la disminucion de puntos
                    ERR2 = "Hubo un error al bajar los puntos del usuario, la venta no se realizo."
                    ERR3 = "Ocurrio un erroral redimir puntos disminuyepunt, venta con puntos"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    Exit Sub
                End Try

                'UTILIZACION DE PUNTOS DEL CLIENTE
                If monedvalidate = 1 Then
                    ' monedvalidate is read after disminuyepunt has run. A value of 1 stops the
                    ' sale before the header insert, and this path makes no regresapuntos call.
                    MsgBox("El saldo del monedero se a reducido por otro punto de venta, no se realizara el pago.", MsgBoxStyle.Information)
                    Exit Sub
                End If


                'PAGO MIXTO
                Dim ppaa As String = ""
                ' Trace: formpago is "MONEDERO", so ppaa becomes "Efectivo". Any value not listed
                ' shows a message and stops before the insert.
                If formpago = "T.CREDITO" Then
                    If PagosMIXPV.RadioButton1.Checked = True Then
                        ppaa = "Tarjeta de crédito"
                    Else : ppaa = "Tarjeta de débito"
                    End If
                ElseIf formpago = "EFECTIVO" Then
                    ppaa = "Efectivo"
                ElseIf formpago = "CHEQUE" Then
                    ppaa = "Cheque"
                ElseIf formpago = "MONEDERO" Then
                    ppaa = "Efectivo"
                ElseIf formpago = "CREDITO" Then
                    ppaa = "Efectivo"
                Else
                    MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                Try
                    ' The fixed literals are IDComi, Monedapago and FacturadaCFID '0', Pagada '1',
                    ' Cancelada '0', Ticket '1', Remision '0' and Facturada '0'. The 20 ? marks
                    ' take the remaining columns in the order written.
                    DATECON.CommandText = " INSERT INTO t_ventasDetalle " _
                                            & "([Caja]," _
                                            & "[Cajero]," _
                                            & "[IDComi]," _
                                            & "[ID]," _
                                            & "[CorteX]," _
                                            & " [IDCliente], " _
                                            & "[IDSucursal], " _
                                            & "[IDMonedero], " _
                                            & "[Fechaventa], " _
                                            & "[CantArticulos], " _
                                            & "[Gramos], " _
                                            & "[Descuentos], " _
                                            & "[Subtotal], " _
                                            & "[Impuesto], " _
                                            & "[Neto], " _
                                            & "[FormaPago], " _
                                            & "[Monedapago], " _
                                            & "[Monedero], " _
                                            & "[Cambio], " _
                                            & "[MonederoAcu], " _
                                            & "[MonederoAbo], " _
                                            & "[Pagada], " _
                                            & "[Cancelada], " _
                                            & "[Ticket], " _
                                            & "[Remision], " _
                                            & "[Facturada], " _
                                            & "[FormaPagoCFID], " _
                                            & "[FacturadaCFID])" _
                                            & " Values " _
                                            & "(?" _
                                            & ",?" _
                                            & ",'0'" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",'0'" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",?" _
                                            & ",'1'" _
                                            & ",'0'" _
                                            & ",'1'" _
                                            & ",'0'" _
                                            & ",'0'" _
                                            & ",?" _
                                            & ",'0')"
                    DATECON.Parameters.Clear()
                    ' Exactly 20 values are added, in the same order as the ? marks. Adding or
                    ' moving a column means putting its AddWithValue at the matching position,
                    ' because OleDb matches by position only.
                    DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                    DATECON.Parameters.AddWithValue("@cajero", Usuario & "")
                    DATECON.Parameters.AddWithValue("@id", ventaid & "")
                    DATECON.Parameters.AddWithValue("@cortex", CorteXid & "")
                    ' IDCliente comes straight from the text of a PuntoVenta label, so that label
                    ' must already show the customer when this runs.
                    DATECON.Parameters.AddWithValue("@idcliente", PuntoVenta.Label31.Text)
                    DATECON.Parameters.AddWithValue("@idsucursal", idsucursal & "")
                    DATECON.Parameters.AddWithValue("@idmonedero", moneid & "")
                    DATECON.Parameters.AddWithValue("@fecha", fecha)
                    DATECON.Parameters.AddWithValue("@cantarticulos", pzas & "")
                    DATECON.Parameters.AddWithValue("@gramos", pzasgra & "")
                    ' The accumulators map as follows: Descuentos gets subtotal, Subtotal gets
                    ' subd, Impuesto gets s, and Neto and Monedero both get n. With the single
                    ' line above that gives 76.21, 10, 90, 100 and 100.
                    DATECON.Parameters.AddWithValue("@descuentos", subtotal & "")
                    DATECON.Parameters.AddWithValue("@subtotal", subd & "")
                    DATECON.Parameters.AddWithValue("@impuesto", s & "")
                    DATECON.Parameters.AddWithValue("@neto", n & "")
                    DATECON.Parameters.AddWithValue("@formapago", formpago)
                    DATECON.Parameters.AddWithValue("@monedero", n & "")
                    ' Cambio is passed as the label's raw text, not converted through Val.
                    DATECON.Parameters.AddWithValue("@cambio", PagosMIXPV.Label16.Text)
                    DATECON.Parameters.AddWithValue("@monederoacu", saldoACU & "")
                    DATECON.Parameters.AddWithValue("@monederoabo", saldoABO & "")
                    DATECON.Parameters.AddWithValue("@formapagocfid", ppaa)
                    ' ExecuteNonQuery throws if the connection is not open, and that exception
                    ' lands in the catch below like any insert failure.
                    DATECON.ExecuteNonQuery()
                Catch ex As Exception
                    ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                    ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    ' If the header insert fails, the points taken go back to the wallet, the form
                    ' is disposed and the sale ends without copying lines, touching stock or
                    ' advancing the counter.
                    regresapuntos()
                    PuntoVenta.Dispose()
                    Exit Sub
                End Try

                'retornar variables a pagofinalFACTURA
                RetIDCaja = SERIAL
                ' The outputs are set only once the header row exists, so every earlier exit
                ' leaves the caller's values as they were.
                RetVentaIID = ventaid

                'exitorand id de caja y corte

                'pasando datos de temporal a original
                Dim copiado As Boolean = True
                Try
                    ' This copy must run before the DELETE on t_ventasTEMP, because that delete
                    ' removes the rows being copied here. A failure here is logged but does not
                    ' stop the sale: the header stays and the later delete is skipped.
                    DATECON.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and id = ?"
                    DATECON.Parameters.Clear()
                    DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                    DATECON.Parameters.AddWithValue("@id", ventaid & "")
                    DATECON.ExecuteNonQuery()
                Catch ex As Exception
                    copiado = False
                    ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                    ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

                Try
                    ' Inventory is updated even when the line copy failed. An error here is only
                    ' reported, and the sale goes on.
                    actualizainv()
                Catch ex As Exception
                    ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                    ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

                'CAMPOS TICKET, hay que hacer referencia a Pasdge Provisional Es un Ticket
                tdesccliente = descli
                ' The ticket globals are filled from form controls after the database work. None
                ' of this block is inside a Try.
                tdescglobal = PuntoVenta.Label27.Text

                ' FormatCurrency throws when the text is not numeric. Here that exception leaves
                ' the sub after the header and lines are already stored, and it skips the delete
                ' and the counter update.
                tsubtotal = FormatCurrency(PagosMIXPV.Label12.Text)
                tiva = FormatCurrency(PagosMIXPV.Label13.Text)
                ttotal = FormatCurrency(PuntoVenta.Label14.Text)

                tpagocon = FormatCurrency(PagosMIXPV.TextBox8.Text)
                tcambio = FormatCurrency(PagosMIXPV.Label16.Text)
                tnsaldoold = FormatCurrency(PagosMIXPV.TextBox10.Text)
                tpcliente = PagosMIXPV.TextBox11.Text
                ' The new wallet balance is the old balance minus the amount paid, for example 500
                ' − 120 = 380.
                tnsaldo = tnsaldoold - tpagocon

                tidrecibo = ventaid
                tserial = SERIAL

                tfpago = formpago
                ' tfecha carries the current time as well, while Fechaventa got only the date
                ' string.
                tfecha = Date.Now
                tusuario = Usuario

                'FORMATOS AHORA DIPONIBLES
                If Not imppos = "" Then
                    ' Printing happens only when imppos is non-empty, and it runs after every
                    ' ticket global has been assigned.
                    SETPOS1()
                End If

                'Borrando articulos temporales
                Try
                    ' Exit Try jumps past the delete without raising an error, so the pending rows
                    ' for this Caja and id stay in t_ventasTEMP.
                    If Not copiado Then Exit Try
                    DATECON.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and id = ?"
                    DATECON.Parameters.Clear()
                    DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                    DATECON.Parameters.AddWithValue("@id", ventaid & "")
                    DATECON.ExecuteNonQuery()
                Catch ex As Exception
                    ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                    ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

                'SET NUMBER ID 
                Try
                    ' The sale counter advances even if the copy, inventory or delete step failed,
                    ' since those only report. Only the earlier Exit Sub paths skip it.
                    actualizaventaid()
                Catch ex As Exception
                    ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE HAGAN CAMBIO EN EL SISTEMA PARA NO DAÑARLO MAS"
                    ERR3 = "Ocurrio un error en el consecutivo de ventas"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try
                'SEGUNDO TIPO DE CONEXION
            Else
                ' The SqlClient branch repeats the OleDb steps over BDEXP. Its statements use
                ' named @ parameters, which are bound by name instead of by position.
                Dim DATECON = New SqlClient.SqlCommand
                DATECON.Connection = BDEXP


                Try
                    ' A failure in disminuyepunt ends the sale here in the same way as in the
                    ' OleDb branch, before any insert.
                    disminuyepunt()
                Catch ex As Exception
                    'reaccion si falla la disminucion de puntos
                    ERR2 = "Hubo un error al bajar los puntos del usuario, la venta no se realizo."
                    ERR3 = "Ocurrio un erroral redimir puntos disminuyepunt, venta con puntos"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    Exit Sub
                End Try

                'UTILIZACION DE PUNTOS DEL CLIENTE
                If monedvalidate = 1 Then
                    MsgBox("El saldo del monedero se a reducido por otro punto de venta, no se realizara el pago.", MsgBoxStyle.Information)
                    Exit Sub
                End If

                'PAGO MIXTO
                Dim ppaa As String = ""
                ' Same mapping as above: with formpago "MONEDERO", ppaa is "Efectivo".
                If formpago = "T.CREDITO" Then
                    If PagosMIXPV.RadioButton1.Checked = True Then
                        ppaa = "Tarjeta de crédito"
                    Else : ppaa = "Tarjeta de débito"
                    End If
                ElseIf formpago = "EFECTIVO" Then
                    ppaa = "Efectivo"
                ElseIf formpago = "CHEQUE" Then
                    ppaa = "Cheque"
                ElseIf formpago = "MONEDERO" Then
                    ppaa = "Efectivo"
                ElseIf formpago = "CREDITO" Then
                    ppaa = "Efectivo"
                Else
                    MsgBox("Error con la forma de pago, COntactese con soporte.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                Try
                    ' Every @name in this VALUES list needs a parameter with the same name. The
                    ' AddWithValue order below matches the OleDb list, but SqlClient does not
                    ' depend on it.
                    DATECON.CommandText = " INSERT INTO t_ventasDetalle " _
                                            & "([Caja]," _
                                            & "[Cajero]," _
                                            & "[IDComi]," _
                                            & "[ID]," _
                                            & "[CorteX]," _
                                            & " [IDCliente], " _
                                            & "[IDSucursal], " _
                                            & "[IDMonedero], " _
                                            & "[Fechaventa], " _
                                            & "[CantArticulos], " _
                                            & "[Gramos], " _
                                            & "[Descuentos], " _
                                            & "[Subtotal], " _
                                            & "[Impuesto], " _
                                            & "[Neto], " _
                                            & "[FormaPago], " _
                                            & "[Monedapago], " _
                                            & "[Monedero], " _
                                            & "[Cambio], " _
                                            & "[MonederoAcu], " _
                                            & "[MonederoAbo], " _
                                            & "[Pagada], " _
                                            & "[Cancelada], " _
                                            & "[Ticket], " _
                                            & "[Remision], " _
                                            & "[Facturada], " _
                                            & "[FormaPagoCFID], " _
                                            & "[FacturadaCFID])" _
                                            & " Values " _
                                            & "(@caja" _
                                            & ",@cajero" _
                                            & ",'0'" _
                                            & ",@id" _
                                            & ",@cortex" _
                                            & ",@idcliente" _
                                            & ",@idsucursal" _
                                            & ",@idmonedero" _
                                            & ",@fecha" _
                                            & ",@cantarticulos" _
                                            & ",@gramos" _
                                            & ",@descuentos" _
                                            & ",@subtotal" _
                                            & ",@impuesto" _
                                            & ",@neto" _
                                            & ",@formapago" _
                                            & ",'0'" _
                                            & ",@monedero" _
                                            & ",@cambio" _
                                            & ",@monederoacu" _
                                            & ",@monederoabo" _
                                            & ",'1'" _
                                            & ",'0'" _
                                            & ",'1'" _
                                            & ",'0'" _
                                            & ",'0'" _
                                            & ",@formapagocfid" _
                                            & ",'0')"
                    DATECON.Parameters.Clear()
                    DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                    DATECON.Parameters.AddWithValue("@cajero", Usuario & "")
                    DATECON.Parameters.AddWithValue("@id", ventaid & "")
                    DATECON.Parameters.AddWithValue("@cortex", CorteXid & "")
                    DATECON.Parameters.AddWithValue("@idcliente", PuntoVenta.Label31.Text)
                    DATECON.Parameters.AddWithValue("@idsucursal", idsucursal & "")
                    DATECON.Parameters.AddWithValue("@idmonedero", moneid & "")
                    DATECON.Parameters.AddWithValue("@fecha", fecha)
                    DATECON.Parameters.AddWithValue("@cantarticulos", pzas & "")
                    DATECON.Parameters.AddWithValue("@gramos", pzasgra & "")
                    DATECON.Parameters.AddWithValue("@descuentos", subtotal & "")
                    DATECON.Parameters.AddWithValue("@subtotal", subd & "")
                    DATECON.Parameters.AddWithValue("@impuesto", s & "")
                    DATECON.Parameters.AddWithValue("@neto", n & "")
                    DATECON.Parameters.AddWithValue("@formapago", formpago)
                    ' Monedero receives the same n total as Neto.
                    DATECON.Parameters.AddWithValue("@monedero", n & "")
                    DATECON.Parameters.AddWithValue("@cambio", PagosMIXPV.Label16.Text)
                    DATECON.Parameters.AddWithValue("@monederoacu", saldoACU & "")
                    DATECON.Parameters.AddWithValue("@monederoabo", saldoABO & "")
                    DATECON.Parameters.AddWithValue("@formapagocfid", ppaa)
                    DATECON.ExecuteNonQuery()
                Catch ex As Exception
                    ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                    ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    ' If the header insert fails, the redeemed points are returned before the form
                    ' is disposed, as in the OleDb branch.
                    regresapuntos()
                    PuntoVenta.Dispose()
                    Exit Sub
                End Try

                RetIDCaja = SERIAL
                ' The caller receives the register serial and sale id only after the header insert
                ' has succeeded.
                RetVentaIID = ventaid


                'exitorand id de caja y corte
                Dim copiado As Boolean = True
                Try
                    ' The copy selects by Caja and id, so it must run before the DELETE on
                    ' t_ventasTEMP further down.
                    DATECON.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @caja and id = @id"
                    DATECON.Parameters.Clear()
                    DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                    DATECON.Parameters.AddWithValue("@id", ventaid & "")
                    DATECON.ExecuteNonQuery()
                Catch ex As Exception
                    copiado = False
                    ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                    ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

                Try
                    ' A failure in actualizainv is reported without stopping the sale or undoing
                    ' the header.
                    actualizainv()
                Catch ex As Exception
                    ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                    ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try


                'CAMPOS TICKET, hay que hacer referencia a Pasdge Provisional Es un Ticket
                tdesccliente = descli
                tdescglobal = PuntoVenta.Label27.Text

                tsubtotal = FormatCurrency(PagosMIXPV.Label12.Text)
                tiva = FormatCurrency(PagosMIXPV.Label13.Text)
                ttotal = FormatCurrency(PuntoVenta.Label14.Text)

                tpagocon = FormatCurrency(PagosMIXPV.TextBox8.Text)
                tcambio = FormatCurrency(PagosMIXPV.Label16.Text)
                tnsaldoold = FormatCurrency(PagosMIXPV.TextBox10.Text)
                tpcliente = PagosMIXPV.TextBox11.Text
                ' The balance is computed the same way as in the other branch: old balance minus
                ' the amount paid.
                tnsaldo = tnsaldoold - tpagocon

                tidrecibo = ventaid
                tserial = SERIAL

                tfpago = formpago
                tfecha = Date.Now
                tusuario = Usuario

                'FORMATOS AHORA DIPONIBLES
                If Not imppos = "" Then
                    SETPOS1()
                End If

                'Borrando articulos temporales
                Try
                    ' When the copy failed, the pending rows are kept in t_ventasTEMP and no error
                    ' is raised.
                    If Not copiado Then Exit Try
                    DATECON.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and id = @id"
                    DATECON.Parameters.Clear()
                    DATECON.Parameters.AddWithValue("@caja", SERIAL & "")
                    DATECON.Parameters.AddWithValue("@id", ventaid & "")
                    DATECON.ExecuteNonQuery()
                Catch ex As Exception
                    ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                    ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

                'SET NUMBER ID 

                Try
                    ' The counter update runs whatever happened in the copy, inventory and delete
                    ' steps.
                    actualizaventaid()
                Catch ex As Exception
                    ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE HAGAN CAMBIO EN EL SISTEMA PARA NO DAÑARLO MAS"
                    ERR3 = "Ocurrio un error en el consecutivo de ventas"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try


            End If
            ' acompuntoventa runs only when either branch reaches its end. Every Exit Sub above
            ' skips it.
            acompuntoventa()
        End If
    End Sub

End Module
