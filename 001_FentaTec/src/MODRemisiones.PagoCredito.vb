' Completes a credit sale for the current remision. It checks the client's remaining credit,
' totals the held sale rows, and writes the sale header and its items. It then calls the
' inventory, balance, credit-record, print and counter routines before returning to the remision
' list. Each query here exists twice: an OleDb path on DBACC when TIPCON is 1, and a SqlClient
' path on BDEXP otherwise. State moves through module-level values (SERIAL, remid, idrem, Usuario,
' idsucursal, the ERR fields) and through controls on remisionesalta, rempago and mainmenu.
' Failures up to the item copy abort the sale; later failures are reported and the run continues.
Partial Module MODRemisiones
    Public Sub pagoremfinal2()

        ' Because tip is fixed at CREDITO, the payment-form chain below settles on "Efectivo" and
        ' the Else exit is not taken. The same tip text is stored in the FormaPago column.
        Dim tip As String = "CREDITO"


        'YA ACTUALIZAR LA BD DE LA CAJA PEQUEÑA
        '****AQUI SE GUARDA LA VENTA EN LA BD

        Dim cantart2 As Integer = 0
        Dim subtotal2 As Decimal = 0
        Dim descu2 As Decimal = 0
        Dim netototal As Decimal = 0
        Dim sdesctot As Decimal = 0
        Dim letratotal As String = ""
        Dim idcliente As String
        Dim limitecred As Decimal = 0
        Dim netopago As Decimal = 0
        Dim saldo As Decimal = 0
        Dim factorcredito As Decimal = 0

        Dim donde As String
        ' In a custom format string "/" is the current culture's date separator, so the stored
        ' text follows the machine's regional settings rather than always using slashes.
        Dim fechenta As String = DateTime.Today.ToString("yyyy/MM/dd")
        'ESTO ES PARA BUSCAR EL LIMITE DE CREDITO ACTUAL EN LA CAJA GRANDE DEL CLIENTE SELECCIONADO

        idcliente = remisionesalta.Label30.Text

        ' Val reads a leading number and returns 0 for text without one. This amount is used only
        ' for the credit check below; netopago is reset and recomputed from the held rows
        ' afterwards.
        netopago = Val(remisionesalta.TextBox23.Text)

        Dim formpagocfdix As String = ""


        'ESTO ES PARA ASIGNAR LA FORMA DE PAGO DEL SAT METODO DE PAGO
        If tip = "T.CREDITO" Then

            If rempago.Button25.Enabled = False Then
                formpagocfdix = "Tarjeta de crédito"
            Else
                formpagocfdix = "Tarjeta de débito"
            End If


        ElseIf tip = "EFECTIVO" Then
            formpagocfdix = "Efectivo"

        ElseIf tip = "CHEQUE" Then
            formpagocfdix = "Cheque"
        ElseIf tip = "MONEDERO" Then
            formpagocfdix = "Efectivo"
        ElseIf tip = "CREDITO" Then
            formpagocfdix = "Efectivo"
        Else
            MsgBox("Error con la forma de pago, Contactese con soporte.", 48)
            Exit Sub
        End If


        'TRAER EL SALDO Y EL LIMITE DE CREDITO ACTUAL 

        Dim dtc As DataTable = New DataTable

        ' Both branches run the same client lookup and credit check, differing only in provider,
        ' connection and parameter style.
        If TIPCON = 1 Then


            Dim cmdc As New OleDb.OleDbCommand
            Dim dac As New OleDb.OleDbDataAdapter


            cmdc.Connection = DBACC
            dac = New OleDb.OleDbDataAdapter(cmdc)

            cmdc.CommandText = "SELECT * from t_clientes where ID = ?"
            ' OleDb binds "?" markers by position, not by name. Appending "" turns a Nothing value
            ' into an empty string before binding.
            cmdc.Parameters.AddWithValue("?", idcliente & "")
            dac.Fill(dtc)

            ' A missing client ends the sale before anything is written, and the forms are left
            ' open because nothing is disposed on this path.
            If dtc.Rows.Count() = 0 Then
                MsgBox("No se encontro el cliente", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            saldo = Val(dtc.Rows(0)("Balance").ToString)
            limitecred = Val(dtc.Rows(0)("LimiteCredito").ToString)


            ' Available credit is the limit minus the current balance. Example: a limit of 5000
            ' and a balance of 3200 leave 1800, so a payment of 2000 is rejected while exactly
            ' 1800 passes. A negative result rejects any positive payment.
            factorcredito = limitecred - saldo

            If netopago > factorcredito Then
                MsgBox("Alerta el Credito del cliente a cambiado, se ha utilizado en otra maquina", MsgBoxStyle.Critical, "SIN CREDITO")
                Exit Sub
            End If

        Else
            Dim cmdc As New SqlClient.SqlCommand
            Dim dac As New SqlClient.SqlDataAdapter

            cmdc.Connection = BDEXP
            dac = New SqlClient.SqlDataAdapter(cmdc)

            cmdc.CommandText = "SELECT * from t_clientes where ID = @id"
            cmdc.Parameters.AddWithValue("@id", idcliente & "")
            dac.Fill(dtc)

            If dtc.Rows.Count() = 0 Then
                MsgBox("No se encontro el cliente", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            saldo = Val(dtc.Rows(0)("Balance").ToString)
            limitecred = Val(dtc.Rows(0)("LimiteCredito").ToString)


            factorcredito = limitecred - saldo

            If netopago > factorcredito Then
                MsgBox("Alerta el Credito del cliente a cambiado, se ha utilizado en otra maquina", MsgBoxStyle.Critical, "SIN CREDITO")
                Exit Sub
            End If

        End If

        'ESTO ES CON EL PROPOSITO DE SI EL CLIENTE SE AGREGO DE UNA TERMINAL PORTATIL, ESTA DEBA SER DESLIGADA PARA PODER HACER CAMBIOS AL CREDITO
        If dtc.Rows(0)("IDTERMINAL").ToString <> "" Then
            ' Rows(0) always exists here because both lookups exit on zero rows. Any non-empty
            ' IDTERMINAL stops the sale before any write.
            MsgBox("Este cliente esta ligado a una terminal portatil, se requiere que sea desligado de ella para poder hacer cambios al credito", 64)
            Exit Sub
        End If

        ' From here netopago holds the sum of the held rows' neto, and that sum is what the header
        ' stores.
        netopago = 0
        ' Clear drops the client row but keeps its columns. The Fill below then appends only the
        ' held sale rows; without it, the client row would be totalled as if it were an item.
        dtc.Clear()

        'pagfinalrem 2 parte final

        '****************AQUI SE GUARDA LA VENTA EN LA BD
        Dim gramos As Decimal = 0
        Dim vendlet As Decimal = 0

        ' Any failure while loading or totalling the held rows exits before the header is written.
        ' It also closes rempago and re-enables mainmenu so the user can continue.
        Try
            If TIPCON = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                Dim da As New OleDb.OleDbDataAdapter

                ' The two "?" markers are filled in the order the parameters are added: Caja
                ' first, then IDRem.
                cmd.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and IDRem = ?"
                cmd.Parameters.AddWithValue("?", SERIAL & "")
                cmd.Parameters.AddWithValue("?", remid & "")
                cmd.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(cmd)
                da.Fill(dtc)

            Else
                Dim cmd As New SqlClient.SqlCommand
                Dim da As New SqlClient.SqlDataAdapter

                cmd.Connection = BDEXP

                cmd.CommandText = "SELECT * from t_ventasTEMP where Caja = @caja and IDRem = @idrem"
                cmd.Parameters.AddWithValue("@caja", SERIAL & "")
                cmd.Parameters.AddWithValue("@idrem", remid & "")
                da = New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dtc)

            End If

            ' Each held row adds to five running totals. Rows of Tipo "4" count toward gramos
            ' instead of the article count.
            For Each fila As DataRow In dtc.Rows
                If fila("Tipo").ToString = "4" Then
                    gramos = gramos + Val(fila("cantidad").ToString)
                Else
                    ' cantart2 is an Integer, so each Double sum from Val is converted back with
                    ' banker's rounding. For example, 1.5 becomes 2 and 2.5 becomes 2, so
                    ' fractional quantities lose their decimals step by step.
                    cantart2 = cantart2 + Val(fila("cantidad").ToString)
                End If

                descu2 = descu2 + Val(fila("subdescuento").ToString)

                netopago = netopago + Val(fila("neto").ToString)

                sdesctot = 0
                vendlet = 0

                ' Example row with neto 100, subdescuento 10 and subtotal 90: netototal gains 90,
                ' subtotal2 gains 80, netopago gains 100 and descu2 gains 10.
                vendlet = (Val(fila("neto").ToString) - Val(fila("subdescuento").ToString))

                netototal = netototal + vendlet

                sdesctot = Val(fila("subtotal").ToString) - Val(fila("subdescuento").ToString)

                subtotal2 = subtotal2 + sdesctot

            Next
        Catch ex As Exception
            ' ERR2 and ERR3 feed the shared error report; ERRCAP joins ERR3 with the exception
            ' text before the capture and the report form run.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinalrem2 - Seccion calculo de variables"
            ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
            capturapantalla()
            EnvioError.Show()
            rempago.Dispose()
            mainmenu.Enabled = True
            Exit Sub
        End Try




        ' donde is a String, so 0 and 1 are stored as "0" and "1". The amount passed to Letras or
        ' Letras2 comes from rempago.Label14, not from the totals computed above.
        If remisionesalta.RadioButton1.Checked = True Then
            donde = 0
            letratotal = Letras(Val(rempago.Label14.Text))
            letratotal = "[ " & letratotal & " ]"
        Else
            donde = 1
            letratotal = Letras2(Val(rempago.Label14.Text))
            letratotal = "[ " & letratotal & " ]"
        End If

        ' Both branches run the same ordered sequence: header insert, item copy, inventory,
        ' balance, credit record, print, held-row delete and counter.
        If TIPCON = 1 Then

            Dim cmd As New OleDb.OleDbCommand

            cmd.Connection = DBACC
            Dim reimp As String
            ' reimp is "1" when rempago.CheckBox1 is ticked and "0" otherwise.
            If rempago.CheckBox1.Checked = True Then
                reimp = "1"
            Else
                reimp = "0"
            End If
            Try
                ' The 33 values bind in order to the 33 markers. The first 15 fill Caja through
                ' Creditocli, so netopago appears twice, for Neto and Creditocli. The remaining 18
                ' fill RemIVA through ReferenciaCli, starting with reimp.
                Dim valores() As String = {SERIAL, Usuario, CStr(remid), remisionesalta.Label30.Text, idsucursal, fechenta, CStr(cantart2), CStr(gramos), CStr(subtotal2), CStr(descu2), CStr(netototal), CStr(netopago), tip, donde, CStr(netopago), _
                    reimp, remisionesalta.DateTimePicker1.Text, remisionesalta.ComboBox1.Text, remisionesalta.TextBox1.Text, remisionesalta.TextBox2.Text, remisionesalta.TextBox3.Text, remisionesalta.TextBox4.Text, remisionesalta.TextBox5.Text, remisionesalta.TextBox6.Text, remisionesalta.TextBox7.Text, _
                    remisionesalta.TextBox11.Text, remisionesalta.TextBox17.Text, letratotal, formpagocfdix, TipoCambioDollar, remisionesalta.TextBox26.Text, remisionesalta.TextBox25.Text, remisionesalta.TextBox27.Text}
                ' The 39 columns are the 33 bound values plus six literals: Pagada, Cancelada,
                ' Ticket and Facturada get '0', Remision gets '1', and FacturadaCFID gets '0'.
                cmd.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDRem], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Creditocli], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaRem], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (" & _
                    "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0','0','0','1','0'," & _
                    "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0')"
                ' Order matters here because OleDb matches "?" by position; reordering valores or
                ' the column list shifts every later value into the wrong column.
                For Each valor As String In valores
                    cmd.Parameters.AddWithValue("?", valor & "")
                Next
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                ' A failed header insert exits before the items are copied, so the held rows stay
                ' in t_ventasTEMP.
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La remision " & remid & ", no se registro en la base de datos"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
                rempago.Dispose()
                mainmenu.Enabled = True
                Exit Sub


            End Try


            'AGREGAR A REGISTRO

            Try
                ' INSERT...SELECT copies every held row of this caja and remision into t_ventasREG
                ' in one statement. If it fails the sale exits with a header but no linked items,
                ' as the message says.
                cmd.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and IDRem = ?"
                ' The command still holds the 33 header parameters; without clearing them, the two
                ' "?" markers would bind to stale values.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", SERIAL & "")
                cmd.Parameters.AddWithValue("?", remid & "")
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
                rempago.Dispose()
                mainmenu.Enabled = True
                Exit Sub
            End Try

            'ESTO ES PARA ACTUALIZAR EL INVENTARIO DE LA BD DE EXPLORER
            Try
                ' From this step on, each failure is only reported, and the sequence continues to
                ' the next step.
                actualizainvrem()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


            'ESTO SIRVE PARA ACTUALIZAR EL BALANCE DEL CLIENTE CON LA VENTA ACTUAL, SI SE ACTUALIZA ASI IND UEBE A TENER ERRORES
            Try
                ' Runs after the header and items are stored.
                actsaldocredrem()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya sumado esta venta al balance del cliente."
                ERR3 = "Ocurrio un error al tratar de actualizar el balance del cliente con la venta reciente"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


            'ESTO ES PARA ESCRIBIR LA VENTA A CREDITO EN EL APARTADO DE PAGOS DE CREDITO
            Try
                ' Failure here leaves the stored sale in place and only reports the error.
                regventcredrem()

            Catch ex As Exception
                ERR2 = "la venta no se registro en los pagos de credito, posiblemente esta no este visible"
                ERR3 = "Ocurrio un error al tratar de escribir la venta a credito en el sistema"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


            ' The sale number is copied into idrem before the print and counter steps run.
            idrem = remid
            ' A print error is reported, and the held rows are still deleted and the counter advances.
            Try
                SETPRINTREM()
            Catch ex As Exception
                ERR2 = "La venta se registro correctamente pero no se pudo imprimir la remision, favor de contactar a soporte"
                ERR3 = "Ocurrio un error al imprimir la remision " & remid
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


            'Aqui se ingresa toda la venta a registro y se borra de la temp


            'AQUI SE BORRA LA TEMPORAL



            Try
                ' The held rows are deleted only after the copy into t_ventasREG succeeded, since
                ' a failed copy exits earlier. If this delete fails, the rows remain and the
                ' counter step still runs.
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDRem = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", SERIAL & "")
                cmd.Parameters.AddWithValue("?", remid & "")
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()

            End Try


            Try
                ' actualizaremid runs even when the print or delete steps failed.
                actualizaremid()

            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

        Else

            ' SqlClient mirror of the OleDb sequence above, using named parameters on BDEXP.
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = BDEXP

            Dim reimp As String
            If rempago.CheckBox1.Checked = True Then
                reimp = "1"
            Else
                reimp = "0"
            End If
            Try
                ' Same 33 values in the same order as the OleDb array, so both providers write
                ' identical headers.
                Dim valores() As String = {SERIAL, Usuario, CStr(remid), remisionesalta.Label30.Text, idsucursal, fechenta, CStr(cantart2), CStr(gramos), CStr(subtotal2), CStr(descu2), CStr(netototal), CStr(netopago), tip, donde, CStr(netopago), _
                    reimp, remisionesalta.DateTimePicker1.Text, remisionesalta.ComboBox1.Text, remisionesalta.TextBox1.Text, remisionesalta.TextBox2.Text, remisionesalta.TextBox3.Text, remisionesalta.TextBox4.Text, remisionesalta.TextBox5.Text, remisionesalta.TextBox6.Text, remisionesalta.TextBox7.Text, _
                    remisionesalta.TextBox11.Text, remisionesalta.TextBox17.Text, letratotal, formpagocfdix, TipoCambioDollar, remisionesalta.TextBox26.Text, remisionesalta.TextBox25.Text, remisionesalta.TextBox27.Text}
                cmd.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDRem], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Creditocli], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaRem], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (" & _
                    "@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,'0','0','0','1','0'," & _
                    "@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,'0')"
                ' Parameter names are built from the index, so valores(x) binds to @px; for
                ' example, index 13 (donde) fills @p13, the MonedaPago column.
                For x As Integer = 0 To valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & x, valores(x) & "")
                Next
                cmd.ExecuteNonQuery()

            Catch ex As Exception

                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La remision " & remid & ", no se registro en la base de datos"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
                rempago.Dispose()
                mainmenu.Enabled = True
                Exit Sub


            End Try

            'AGREGAR A REGISTRO
            Try
                ' Same copy of every held row into t_ventasREG, with named parameters.
                cmd.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @caja and IDRem = @idrem"
                ' Removes the @p0..@p32 header parameters before binding @caja and @idrem.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@caja", SERIAL & "")
                cmd.Parameters.AddWithValue("@idrem", remid & "")
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
                rempago.Dispose()
                mainmenu.Enabled = True
                Exit Sub
            End Try

            'ESTO ES PARA ACTUALIZAR EL INVENTARIO DE LA BD DE EXPLORER
            Try
                actualizainvrem()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


            'ESTO SIRVE PARA ACTUALIZAR EL BALANCE DEL CLIENTE CON LA VENTA ACTUAL, SI SE ACTUALIZA ASI IND UEBE A TENER ERRORES
            Try
                actsaldocredrem()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya sumado esta venta al balance del cliente."
                ERR3 = "Ocurrio un error al tratar de actualizar el balance del cliente con la venta reciente"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


            'ESTO ES PARA ESCRIBIR LA VENTA A CREDITO EN EL APARTADO DE PAGOS DE CREDITO
            Try
                regventcredrem()
            Catch ex As Exception
                ERR2 = "la venta no se registro en los pagos de credito, posiblemente esta no este visible"
                ERR3 = "Ocurrio un error al tratar de escribir la venta a credito en el sistema"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' The sale number is copied into idrem before printing, as in the OleDb branch.
            idrem = remid
            ' A print error is reported, and the held rows are still deleted and the counter advances.
            Try
                SETPRINTREM()
            Catch ex As Exception
                ERR2 = "La venta se registro correctamente pero no se pudo imprimir la remision, favor de contactar a soporte"
                ERR3 = "Ocurrio un error al imprimir la remision " & remid
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


            'Aqui se ingresa toda la venta a registro y se borra de la temp


            'AQUI SE BORRA LA TEMPORAL



            Try
                ' Deletes this remision's held rows only after their copy succeeded.
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and IDRem = @idrem"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@caja", SERIAL & "")
                cmd.Parameters.AddWithValue("@idrem", remid & "")
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()

            End Try

            Try
                ' The counter update runs regardless of the print or delete results.
                actualizaremid()

            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 + ControlChars.NewLine + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


        End If

        ' Reached after either branch, including runs where the inventory, balance, credit, print,
        ' delete or counter steps reported errors.
        acomvariablesventa()

        mainmenu.TextBox1.Text = "remisiones"
        mainmenu.Button1.Enabled = True
        mainmenu.Button2.Enabled = True
        mainmenu.Button3.Enabled = False
        mainmenu.Button4.Enabled = True

        mainmenu.Enabled = True
        ' The entry and payment forms are disposed only on this completed path; the early exits
        ' above leave remisionesalta open.
        remisionesalta.Dispose()
        rempago.Dispose()

        ' Refreshes the list before showing the remisiones form as an MDI child at the top-left of
        ' mainmenu.
        remisionlist()
        remisiones.MdiParent = mainmenu
        remisiones.StartPosition = "0,0"
        remisiones.Left = 0
        remisiones.Top = 0
        remisiones.Show()

    End Sub
End Module
