' Completes a paid invoice sale and reopens the invoice list. It checks the amounts and card data
' on factpago and totals the pending line items in t_ventasTEMP for this register (SERIAL) and
' invoice id (factid). It then writes a header row to t_ventasDetalle, copies the items into
' t_ventasREG, updates inventory, prints, deletes the temporary rows and advances the invoice
' counter, in that order. Every database step appears twice, through OleDb when TIPCON is 1 and
' through SqlClient otherwise, with the same statements and parameter order. Failures up to and
' during the two inserts close the payment form and stop; later failures are only reported and the
' sequence continues. The values come from shared variables and from controls on factpago and
' facturasalta, which are read before both forms are disposed near the end.
Partial Module MODfacturas


    'aqui daremos salida a los pagos y tickets y hoja de garantia.

    Public Sub pagofactfinal1()

        ' The confirm button is switched off first so it cannot be clicked again while the sale is
        ' being written; each validation exit below turns it back on, while the error exits that
        ' dispose factpago leave it off.
        factpago.Button2.Enabled = False
        Dim numtarjcre As String = ""
        Dim numauto As String = ""
        Dim formapago1 As String = ""
        Dim nart As Integer = 0
        Dim nartos As Decimal = 0
        Dim subtotgen As Decimal = 0
        Dim subtott As Decimal = 0
        Dim subdesctott As Decimal = 0
        Dim netogen As Decimal = 0
        Dim netot As Decimal = 0
        Dim nettot As Decimal = 0
        Dim txtletras As String = ""
        ' Today's date as text in year/month/day order, stored as the sale date with the time of
        ' day dropped.
        Dim tipfecve As String = DateTime.Today.ToString("yyyy/MM/dd")
        Dim metodolet As String = ""
        Dim efeyec As Decimal
        Dim pagoefe As Decimal
        ' The amount in Label14 must not exceed cash plus card together; for example, cash 50 and
        ' card 100 accept a total of 150 but reject 150.50.
        efeyec = efectivo + tcredito
        pagoefe = Val(factpago.Label14.Text)
        If pagoefe <= efeyec Then
        Else
            MsgBox("El pago recibido es menor al monto de la compra, favor de checar los valores", vbExclamation)
            factpago.Button2.Enabled = True
            Exit Sub
        End If

        ' The payment type depends on which of the two amounts is above zero, and any card portion
        ' requires both the card number and the authorization number. When neither amount is above
        ' zero, formapago1 stays empty and the next block stops with the payment-method error.
        If efectivo > 0 And tcredito > 0 Then
            formapago1 = "EFECTIVO Y T.CREDITO"
            numtarjcre = factpago.TextBox2.Text 'numer
            numauto = factpago.TextBox3.Text
            If numtarjcre = "" Then
                MsgBox("Especifica el numero de tarjeta en Pago con tarjeta de credito", vbExclamation)
                factpago.Button2.Enabled = True
                Exit Sub
            End If
            If numauto = "" Then
                MsgBox("Especifica el numero de autorizacion en Pago con tarjeta de credito", vbExclamation)
                factpago.Button2.Enabled = True
                Exit Sub
            End If
        ElseIf efectivo > 0 And tcredito <= 0 Then
            formapago1 = "EFECTIVO"
        ElseIf efectivo <= 0 And tcredito > 0 Then
            formapago1 = "T.CREDITO"
            numtarjcre = factpago.TextBox2.Text 'numer
            numauto = factpago.TextBox3.Text
            If numtarjcre = "" Then

                MsgBox("Especifica el numero de tarjeta en Pago con tarjeta de credito", vbExclamation)
                factpago.Button2.Enabled = True
                Exit Sub
            End If
            If numauto = "" Then
                MsgBox("Especifica el numero de autorizacion en Pago con tarjeta de credito", vbExclamation)
                factpago.Button2.Enabled = True
                Exit Sub
            End If
        End If

        ' parafact is the text stored in FormaPagoCFID and metodolet the text stored in
        ' TipoTarjeta; for a cash-only payment metodolet stays empty.
        Dim parafact As String = ""

        If formapago1 = "T.CREDITO" Then
            ' A disabled Button25 marks the card as credit and an enabled one as debit; a mixed
            ' cash and card payment uses the same test.
            If factpago.Button25.Enabled = False Then
                parafact = "Tarjeta de crédito"
                metodolet = "Tarjeta de crédito"
            Else
                parafact = "Tarjeta de débito"
                metodolet = "Tarjeta de débito"
            End If

        ElseIf formapago1 = "EFECTIVO Y T.CREDITO" Then
            If factpago.Button25.Enabled = False Then
                parafact = "Tarjeta de crédito"
                metodolet = "Tarjeta de crédito"
            Else
                parafact = "Tarjeta de débito"
                metodolet = "Tarjeta de débito"
            End If

        ElseIf formapago1 = "EFECTIVO" Then
            parafact = "Efectivo"
        ElseIf formapago1 = "CHEQUE" Then
            parafact = "Cheque"
        ElseIf formapago1 = "MONEDERO" Then
            parafact = "Efectivo"
        ElseIf formapago1 = "CREDITO" Then
            parafact = "Efectivo"
        Else
            ' Reached when formapago1 matches none of the names above, including the empty value
            ' left when no amount was positive; the button is re-enabled so the user can correct
            ' the amounts.
            MsgBox("Error con la forma de pago, Contactese con soporte.", vbExclamation)
            factpago.Button2.Enabled = True
            Exit Sub
        End If

        ' Reads every pending line item for this register and invoice from the temporary table, so
        ' the header totals are built from the same rows that are later copied. A SERIAL of
        ' Nothing is sent as an empty string.
        Dim TablaC As New DataTable 'tabla temporal
        Try
            'llenado de la tabla con la consulta
            If TIPCON = 1 Then
                ' OleDb binds the ? placeholders by position, so parameters must be added in the
                ' order they appear in the text; their names are only labels.
                Dim comando As New OleDb.OleDbCommand
                Dim adaptador As New OleDb.OleDbDataAdapter

                comando.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and IDfact = ?"
                comando.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                comando.Parameters.AddWithValue("@IDfact", CStr(factid))
                comando.Connection = DBACC
                adaptador = New OleDb.OleDbDataAdapter(comando)
                'TABLA TEMPORAL PARA GUARDAR LOS DATOS

                adaptador.Fill(TablaC)
            Else
                Dim comando As New SqlClient.SqlCommand
                Dim adaptador As New SqlClient.SqlDataAdapter

                ' SqlClient binds by name, so each @ name added must match one in the command
                ' text.
                comando.Connection = BDEXP
                comando.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and IDfact = @IDfact"
                comando.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                comando.Parameters.AddWithValue("@IDfact", CStr(factid))
                adaptador = New SqlClient.SqlDataAdapter(comando)
                'TABLA TEMPORAL PARA GUARDAR LOS DATOS
                adaptador.Fill(TablaC)
            End If

            ' The totals accumulate over all rows. With no rows every total stays at zero, and the
            ' sale is still written with zero amounts.
            For Each dr As DataRow In TablaC.Rows 'recorrido de las filas


                ' Rows of Tipo 4 add their quantity to nartos, which is stored as Gramos, and are
                ' left out of the article count nart. Val turns empty or non-numeric text into 0.
                If dr!Tipo.ToString = "4" Then
                    nartos = nartos + Val(dr!cantidad.ToString) 'para que no cuente los denvases
                Else
                    nart = nart + Val(dr!cantidad.ToString)
                End If
                subdesctott = subdesctott + Val(dr!subdescuento.ToString)
                nettot = nettot + Val(dr!neto.ToString) 'se saca el neto con impuesto

                subtott = 0
                netot = 0
                ' For each row, netot is neto less subdescuento and subtott is subtotal less
                ' subdescuento. For example, subtotal 100, neto 116 and subdescuento 10 give netot
                ' 106 and subtott 90, while nettot and subdesctott receive the raw 116 and 10.
                netot = Val(dr!neto.ToString) - Val(dr!subdescuento.ToString) 'se saca el neto
                netogen = netogen + netot
                subtott = Val(dr!subtotal.ToString) - Val(dr!subdescuento.ToString)
                subtotgen = subtotgen + subtott
            Next
        Catch ex As Exception
            ' At this point nothing has been written yet. Like every catch below, it fills ERR2,
            ' ERR3 and ERRCAP before capturapantalla and EnvioError.Show run; here it also
            ' disposes the payment form, re-enables the main menu and leaves.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinalfact1 - Seccion calculo de variables"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
            factpago.Dispose()
            MainMenu.Enabled = True
            Exit Sub
        End Try

        '---------SE VERIFICA PARA EL TICKET SEGUN EL TIPO DE CONFIGURACION DE IMPRESION SI ES OART, PUNTO DE VENTA O CARTA---------------------

        Dim tipodetic As String
        ' RadioButton1 on facturasalta chooses between Letras and Letras2 to spell out the Label14
        ' amount inside brackets. The choice is also kept in tipodetic as the text 0 or 1, and
        ' that value is what goes into MonedaPago.
        If facturasalta.RadioButton1.Checked = True Then
            tipodetic = 0
            txtletras = Letras(Val(factpago.Label14.Text))
            txtletras = "[ " & txtletras & " ]"
        Else
            tipodetic = 1
            txtletras = Letras2(Val(factpago.Label14.Text))
            txtletras = "[ " & txtletras & " ]"
        End If

        ' TIPCON selects the provider for the rest of the write. Both branches run the same steps
        ' in the same order, so any change must be made in both.
        If TIPCON = 1 Then
            Dim con As New OleDb.OleDbCommand
            con.Connection = DBACC
            ' facturadas is the value sent to RemIVA.
            Dim facturadas As String = "1"
            ' The header row takes 20 bound values, then the fixed flags '1','0','0','0','1' for
            ' Pagada, Cancelada, Ticket, Remision and Facturada, then 18 more bound values and a
            ' fixed '0' for FacturadaCFID. The AddWithValue calls below follow exactly that order.
            Try

                ''insercion a la tabla ventasREG DECLARACION
                con.CommandText = " INSERT INTO t_ventasDetalle (" _
                    & "[Caja],[Cajero],[IDFact], [IDCliente], [IDSucursal], " _
                & "[Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], " _
                & "[Impuesto], [Neto], [FormaPago], [MonedaPago], [Efectivo], [Tcredito], " _
                & "[Cambio], [NumtarjCredito], [NumAutoriza], " _
                & "[TipoTarjeta], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], " _
                    & "[RemIVA], [FechaFact], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], " _
                    & "[CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], " _
                    & "[TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) " _
                & "Values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '1','0','0','0','1', " _
                    & "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,'0')"
                con.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                con.Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                con.Parameters.AddWithValue("@IDFact", CStr(factid))
                con.Parameters.AddWithValue("@IDCliente", facturasalta.Label30.Text)
                con.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                con.Parameters.AddWithValue("@Fechaventa", tipfecve)
                con.Parameters.AddWithValue("@CantArticulos", CStr(nart))
                con.Parameters.AddWithValue("@Gramos", CStr(nartos))
                ' Descuentos receives subtotgen, Subtotal receives subdesctott, Impuesto receives
                ' netogen and Neto receives nettot, exactly as the loop above computed them.
                con.Parameters.AddWithValue("@Descuentos", CStr(subtotgen))
                con.Parameters.AddWithValue("@Subtotal", CStr(subdesctott))
                con.Parameters.AddWithValue("@Impuesto", CStr(netogen))
                con.Parameters.AddWithValue("@Neto", CStr(nettot))
                con.Parameters.AddWithValue("@FormaPago", formapago1)
                ' MonedaPago receives tipodetic, the 0 or 1 chosen by RadioButton1.
                con.Parameters.AddWithValue("@MonedaPago", tipodetic)
                con.Parameters.AddWithValue("@Efectivo", CStr(efectivo))
                con.Parameters.AddWithValue("@Tcredito", CStr(tcredito))
                ' Cambio is taken as displayed text straight from Label16, not recalculated here.
                con.Parameters.AddWithValue("@Cambio", factpago.Label16.Text)
                con.Parameters.AddWithValue("@NumtarjCredito", numtarjcre)
                con.Parameters.AddWithValue("@NumAutoriza", numauto)
                con.Parameters.AddWithValue("@TipoTarjeta", metodolet)
                con.Parameters.AddWithValue("@RemIVA", facturadas)
                ' FechaFact is the picker's displayed text, so its format follows the control's
                ' display format rather than tipfecve.
                con.Parameters.AddWithValue("@FechaFact", facturasalta.DateTimePicker1.Text)
                con.Parameters.AddWithValue("@NombreCli", facturasalta.ComboBox1.Text)
                con.Parameters.AddWithValue("@RfcCli", facturasalta.TextBox1.Text)
                con.Parameters.AddWithValue("@DireccionCli", facturasalta.TextBox2.Text)
                con.Parameters.AddWithValue("@ColoniaCli", facturasalta.TextBox3.Text)
                con.Parameters.AddWithValue("@CPCli", facturasalta.TextBox4.Text)
                con.Parameters.AddWithValue("@CiudadCli", facturasalta.TextBox5.Text)
                con.Parameters.AddWithValue("@EstadoCli", facturasalta.TextBox6.Text)
                con.Parameters.AddWithValue("@PaisCli", facturasalta.TextBox7.Text)
                con.Parameters.AddWithValue("@OCCli", facturasalta.TextBox11.Text)
                con.Parameters.AddWithValue("@Garantia", facturasalta.TextBox17.Text)
                con.Parameters.AddWithValue("@ventaletra", txtletras)
                con.Parameters.AddWithValue("@FormaPagoCFID", parafact)
                ' TipoCambioDollar is sent as an empty string when it is Nothing.
                con.Parameters.AddWithValue("@TipoCambio", If(TipoCambioDollar, ""))
                con.Parameters.AddWithValue("@NumExtCli", facturasalta.TextBox26.Text)
                con.Parameters.AddWithValue("@NumIntCli", facturasalta.TextBox25.Text)
                con.Parameters.AddWithValue("@ReferenciaCli", facturasalta.TextBox27.Text)


                con.ExecuteNonQuery()
            Catch ex As Exception
                ' If the header insert fails, this routine has written nothing, so it closes the
                ' payment form and stops before any items are copied.
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La factura " & factid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try

            Try
                ''insercion a la tabla ventasREG
                con.Parameters.Clear()
                ' The line items move in a single INSERT ... SELECT from the temporary table into
                ' t_ventasREG. The same command object is reused, which is why the header's
                ' parameters are cleared first and only the register and invoice id are bound.
                con.CommandText = "INSERT INTO t_ventasREG" _
        & "(Caja, IDfact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal)" _
        & " SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP " _
        & " where Caja = ? and IDFact = ?"
                con.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                con.Parameters.AddWithValue("@IDFact", CStr(factid))
                con.ExecuteNonQuery()
            Catch ex As Exception
                ' Here the header row already exists without items. The routine still stops, so
                ' inventory, printing, the temporary-row delete and the counter update are all
                ' skipped and the temporary rows stay in place.
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try

            Try
                'actualizainventario sub
                actualizainvfact()
            Catch ex As Exception
                ' Inventory failures are only reported. The routine carries on, so the sale is
                ' still printed, its temporary rows removed and the counter advanced.
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


            ' The shared idfact is set to this invoice id just before SETPRINTFACT is called.
            idfact = factid
            Try
                SETPRINTFACT()
            Catch ex As Exception
                ' A print failure is reported without stopping, because the header and items are
                ' already stored.
                ERR2 = "La venta se registro correctamente pero no se pudo imprimir la factura, favor de contactar a soporte"
                ERR3 = "Ocurrio un error al imprimir la factura " & factid
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try

                con.Parameters.Clear()
                ' The temporary rows are deleted only after the INSERT ... SELECT above; if the
                ' delete ran first, the copy would find no items for this invoice.
                con.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDFact = ?"
                con.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                con.Parameters.AddWithValue("@IDFact", CStr(factid))
                con.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' This is the last write, after the temporary rows are removed. A failure carries
                ' the strongest warning text but does not stop the cleanup below.
                actualizafactid() 'sub ya creada lleva el consecutivo
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


        Else
            ' Same sequence as the OleDb branch. SqlClient does not bind by position, but the
            ' AddWithValue calls are kept in the same order as the other branch so both are easy
            ' to compare.
            Dim con As New SqlClient.SqlCommand
            con.Connection = BDEXP
            Dim facturadas As String = "1"
            Try

                ''insercion a la tabla ventasREG DECLARACION
                con.CommandText = " INSERT INTO t_ventasDetalle (" _
                    & "[Caja],[Cajero],[IDFact], [IDCliente], [IDSucursal], " _
                & "[Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], " _
                & "[Impuesto], [Neto], [FormaPago], [MonedaPago], [Efectivo], [Tcredito], " _
                & "[Cambio], [NumtarjCredito], [NumAutoriza], " _
                & "[TipoTarjeta], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], " _
                    & "[RemIVA], [FechaFact], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], " _
                    & "[CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], " _
                    & "[TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) " _
                & "Values (@Caja, @Cajero, @IDFact, @IDCliente, @IDSucursal, " _
                    & "@Fechaventa, @CantArticulos, @Gramos, @Descuentos, @Subtotal, " _
                    & "@Impuesto, @Neto, @FormaPago, @MonedaPago, @Efectivo, @Tcredito, " _
                    & "@Cambio, @NumtarjCredito, @NumAutoriza, @TipoTarjeta, '1','0','0','0','1', " _
                    & "@RemIVA, @FechaFact, @NombreCli, @RfcCli, @DireccionCli, @ColoniaCli, " _
                    & "@CPCli, @CiudadCli, @EstadoCli, @PaisCli, @OCCli, @Garantia, @ventaletra, @FormaPagoCFID, " _
                    & "@TipoCambio, @NumExtCli, @NumIntCli, @ReferenciaCli,'0')"
                ' These parameters must stay the same values, one for one, as the OleDb header
                ' insert so both providers store identical rows.
                con.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                con.Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                con.Parameters.AddWithValue("@IDFact", CStr(factid))
                con.Parameters.AddWithValue("@IDCliente", facturasalta.Label30.Text)
                con.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                con.Parameters.AddWithValue("@Fechaventa", tipfecve)
                con.Parameters.AddWithValue("@CantArticulos", CStr(nart))
                con.Parameters.AddWithValue("@Gramos", CStr(nartos))
                con.Parameters.AddWithValue("@Descuentos", CStr(subtotgen))
                con.Parameters.AddWithValue("@Subtotal", CStr(subdesctott))
                con.Parameters.AddWithValue("@Impuesto", CStr(netogen))
                con.Parameters.AddWithValue("@Neto", CStr(nettot))
                con.Parameters.AddWithValue("@FormaPago", formapago1)
                con.Parameters.AddWithValue("@MonedaPago", tipodetic)
                con.Parameters.AddWithValue("@Efectivo", CStr(efectivo))
                con.Parameters.AddWithValue("@Tcredito", CStr(tcredito))
                con.Parameters.AddWithValue("@Cambio", factpago.Label16.Text)
                con.Parameters.AddWithValue("@NumtarjCredito", numtarjcre)
                con.Parameters.AddWithValue("@NumAutoriza", numauto)
                con.Parameters.AddWithValue("@TipoTarjeta", metodolet)
                con.Parameters.AddWithValue("@RemIVA", facturadas)
                con.Parameters.AddWithValue("@FechaFact", facturasalta.DateTimePicker1.Text)
                con.Parameters.AddWithValue("@NombreCli", facturasalta.ComboBox1.Text)
                con.Parameters.AddWithValue("@RfcCli", facturasalta.TextBox1.Text)
                con.Parameters.AddWithValue("@DireccionCli", facturasalta.TextBox2.Text)
                con.Parameters.AddWithValue("@ColoniaCli", facturasalta.TextBox3.Text)
                con.Parameters.AddWithValue("@CPCli", facturasalta.TextBox4.Text)
                con.Parameters.AddWithValue("@CiudadCli", facturasalta.TextBox5.Text)
                con.Parameters.AddWithValue("@EstadoCli", facturasalta.TextBox6.Text)
                con.Parameters.AddWithValue("@PaisCli", facturasalta.TextBox7.Text)
                con.Parameters.AddWithValue("@OCCli", facturasalta.TextBox11.Text)
                con.Parameters.AddWithValue("@Garantia", facturasalta.TextBox17.Text)
                con.Parameters.AddWithValue("@ventaletra", txtletras)
                con.Parameters.AddWithValue("@FormaPagoCFID", parafact)
                con.Parameters.AddWithValue("@TipoCambio", If(TipoCambioDollar, ""))
                con.Parameters.AddWithValue("@NumExtCli", facturasalta.TextBox26.Text)
                con.Parameters.AddWithValue("@NumIntCli", facturasalta.TextBox25.Text)
                con.Parameters.AddWithValue("@ReferenciaCli", facturasalta.TextBox27.Text)


                con.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La factura " & factid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                ' Same stopping rule as the OleDb header insert: nothing has been written by this
                ' routine yet.
                Exit Sub
            End Try

            Try
                ''insercion a la tabla ventasREG
                con.Parameters.Clear()
                con.CommandText = "INSERT INTO t_ventasREG" _
        & "(Caja, IDfact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal)" _
        & " SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP " _
        & " where Caja = @Caja and IDFact = @IDFact"
                con.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                con.Parameters.AddWithValue("@IDFact", CStr(factid))
                ' Copies the items with the same INSERT ... SELECT as the OleDb branch, bound by
                ' name this time.
                con.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                ' As in the OleDb branch, the header stays without items and the temporary rows
                ' are kept.
                Exit Sub
            End Try

            Try
                'actualizainventario sub
                actualizainvfact()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


            ' The shared idfact is set to this invoice id just before printing, as in the OleDb
            ' branch.
            idfact = factid
            Try
                SETPRINTFACT()
            Catch ex As Exception
                ERR2 = "La venta se registro correctamente pero no se pudo imprimir la factura, favor de contactar a soporte"
                ERR3 = "Ocurrio un error al imprimir la factura " & factid
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try

                con.Parameters.Clear()
                con.CommandText = "DELETE FROM t_ventasTEMP where caja = @Caja and IDFact = @IDFact"
                con.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                con.Parameters.AddWithValue("@IDFact", CStr(factid))
                ' As in the OleDb branch, this delete must run after the items have been copied
                ' into t_ventasREG.
                con.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' A counter failure is only reported, and the form cleanup below still runs.
                actualizafactid() 'sub ya creada lleva el consecutivo
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


        End If

        ''' LiMPIARA DE TODO LAS VARIABLES Y LOS FORMULARIOS INNECESARIOS 
        acomvariablesventa()
        ' Both forms are disposed only after acomvariablesventa has run and after the last reads
        ' of their controls above; nothing below reads factpago or facturasalta.
        facturasalta.Dispose()
        factpago.Dispose()
        salirclick()


        ' Returns the main menu to its invoices state, with Button3 the only button left disabled.
        MainMenu.TextBox1.Text = "facturas"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True


        Dim fa1, fa2 As Integer 'fa1=mes fa2=ano  fa3 =fecha armada
        Dim fa3, fa4 As Date
        Dim txtfech As String
        fa1 = Date.Now.Month ' mes del dia de hoy 
        fa2 = Date.Now.Year


        ' r2 is the number of next month, which wraps from 12 to 1.
        Dim r2 As Integer = Date.Now.AddMonths(1).Month
        ' DateTimePicker1 starts the range on the first day of the current month.
        facturas.DateTimePicker1.Value = Convert.ToDateTime(fa2.ToString & "/" & fa1.ToString & "/01")
        ' fa4 becomes the last day of the current month: the day before the first of month r2,
        ' built with the current year. For month 4 of year Y that is Y/5/01 minus one day, giving
        ' Y/4/30; January follows the same path as the general case.
        If fa1 = 1 Then
            fa3 = Convert.ToDateTime(fa2.ToString & "/" & r2.ToString & "/01")
            fa4 = fa3.AddDays(-1)
        ElseIf fa1 = 12 Then
            ' In December r2 is 1, so fa3 is the first of January of the current year and the day
            ' before falls in the previous year. AddYears(1) moves it to the thirty-first of
            ' December of the current year.
            fa3 = Convert.ToDateTime(fa2.ToString & "/" & r2.ToString & "/01")
            fa4 = fa3.AddDays(-1)
            fa4 = fa4.AddYears(1)
        Else
            fa3 = Convert.ToDateTime(fa2.ToString & "/" & r2.ToString & "/01")
            fa4 = fa3.AddDays(-1)
        End If

        txtfech = fa4.ToString("yyyy/MM/dd")


        ' DateTimePicker2 ends the range on that last day, set through its Text property in
        ' year/month/day form.
        facturas.DateTimePicker2.Text = txtfech

        ' factid is cleared only after every step above has used it, and factdelettemp runs once
        ' the sale is finished.
        factid = 0
        factdelettemp()
        ' facturas is hidden before being made a child of MainMenu, placed at the top-left and
        ' shown maximized, so the list reopens inside the main window.
        facturas.Hide()
        monestatus()

        MainMenu.Enabled = True
        facturas.MdiParent = MainMenu
        facturas.StartPosition = "0,0"
        facturas.Left = 0
        facturas.Top = 0
        facturas.Show()
        facturas.WindowState = FormWindowState.Maximized

        ' facturaslist is called last, after both pickers hold the current month's bounds and the
        ' form is shown.
        facturaslist()


    End Sub
End Module
