' Completes a remision sale paid in cash, card, or both. It first checks the shared amounts
' efectivo and tcredito against the payment form rempago and derives the payment-method texts. It
' then totals the held lines in t_ventasTEMP for this register (SERIAL) and remision (remid).
' TIPCON chooses one of two matching paths, OleDb over DBACC or SqlClient over BDEXP, and each
' path runs the same fixed order: write the t_ventasDetalle header, copy the held lines into
' t_ventasREG, update inventory, print the note, delete the held lines, and advance the remision
' counter. At the end the sale forms are disposed and the remisiones window reopens on the
' held-sales list.
Partial Module MODRemisiones

#Region "FUNCIONES IMPORTANTES CONTROLES REMISIONES"

''' <summary>
''' Reads efectivo, tcredito, remid, SERIAL and TIPCON from shared state, and reads the controls of
''' the rempago and remisionesalta forms, so those forms must still be open and filled in when this
''' runs.
''' </summary>
Public Sub pagoremfinal1()

        ' totalart is an Integer, so each fractional cantidad added to it is rounded to a whole
        ' number at that step. For example, two rows of 1.5 give 0+1.5→2, then 2+1.5→3.5→4.
        Dim totalart As Integer = 0
        Dim subtotalventa As Decimal = 0
        Dim descuento As Decimal = 0
        Dim rentotal As Decimal = 0
        Dim DT As DataTable
        Dim dtrow As DataRow
        Dim formapago As String = ""
        Dim monedapago As String = ""
        Dim tipotarjeta As String = ""
        ' In a custom .NET format string, "/" is replaced by the current culture's date separator.
        ' The stored text therefore follows regional settings and not always a literal slash.
        Dim fechaventa As String = Date.Today.ToString("yyyy/MM/dd")
        Dim pagada As String = ""
        Dim gravado As Decimal = 0
        Dim impuesto As Decimal = 0
        Dim subtotalart As Decimal = 0
        Dim gramos As Decimal = 0
        Dim txtletra As String = ""
        Dim formapagocfid As String = ""


        ' The sum of both payment parts is the figure that the amount in rempago.Label14 is
        ' compared against.
        Dim totventa As Decimal = efectivo + tcredito
        ' Val reads digits only up to the first character it cannot parse, so "1,250.00" gives 1
        ' and an empty label gives 0.
        Dim pagocliente As Decimal = Val(rempago.Label14.Text)

        ' With efectivo 100 and tcredito 50, totventa is 150. A Label14 value of 150 or less
        ' continues, and 200 shows the message and stops before anything is read or written.
        If pagocliente <= totventa Then
        Else
            MsgBox("El pago recibido es menor al monto de la compra, favor de checar los valores", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Only a card share greater than zero requires card data. When both amounts are zero or
        ' less, formapago stays empty and the mapping below stops the sale.
        If efectivo > 0 And tcredito > 0 Then
            formapago = "EFECTIVO Y T.CREDITO"
            ' TextBox2 feeds pagada and TextBox3 feeds monedapago. Both texts are later bound at
            ' the parameter positions of NumtarjCredito and NumAutoriza.
            pagada = rempago.TextBox2.Text
            monedapago = rempago.TextBox3.Text

            ' Each empty card field shows its own message and exits, so nothing is written until
            ' both fields are filled.
            If pagada = "" Then
                MsgBox("Especifica el numero de tarjeta en Pago con tarjeta de credito", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If monedapago = "" Then
                MsgBox("Especifica el numero de autorizacion en Pago con tarjeta de credito", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

        ElseIf efectivo > 0 And tcredito <= 0 Then
            formapago = "EFECTIVO"
        ElseIf efectivo <= 0 And tcredito > 0 Then
            formapago = "T.CREDITO"

            ' Same card-data requirement as the mixed payment above, applied when the card carries
            ' the whole amount.
            pagada = rempago.TextBox2.Text
            monedapago = rempago.TextBox3.Text

            If pagada = "" Then
                MsgBox("Especifica el numero de tarjeta en Pago con tarjeta de credito", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If monedapago = "" Then
                MsgBox("Especifica el numero de autorizacion en Pago con tarjeta de credito", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

        End If

        ' Reset so that only the mapping below decides the text stored in FormaPagoCFID.
        formapagocfid = ""

        If formapago = "T.CREDITO" Then
            ' A disabled Button25 is read as credit and an enabled one as debit. The same text
            ' goes to both FormaPagoCFID and TipoTarjeta.
            If rempago.Button25.Enabled = False Then
                'CREDITO
                formapagocfid = "Tarjeta de crédito"
                tipotarjeta = "Tarjeta de crédito"
            Else
                'DEBITO
                formapagocfid = "Tarjeta de débito"
                tipotarjeta = "Tarjeta de débito"
            End If
        ElseIf formapago = "EFECTIVO Y T.CREDITO" Then
            ' Mixed payments record the card type exactly as a card-only payment does; the cash
            ' part is kept only through the Efectivo amount.
            If rempago.Button25.Enabled = False Then
                'CREDITO
                formapagocfid = "Tarjeta de crédito"
                tipotarjeta = "Tarjeta de crédito"
            Else
                'DEBITO
                formapagocfid = "Tarjeta de débito"
                tipotarjeta = "Tarjeta de débito"
            End If
        ElseIf formapago = "EFECTIVO" Then
            formapagocfid = "Efectivo"
            'EFECTIVO
        ElseIf formapago = "CHEQUE" Then
            formapagocfid = "Cheque"
            'EN CHEQUE
        ElseIf formapago = "MONEDERO" Then
            formapagocfid = "Efectivo"
            'MONEDERO ELECTRONICO AUN NO SE SABE
        ElseIf formapago = "CREDITO" Then
            formapagocfid = "Efectivo"
            'CREDITO DIRECTO AUN NO SE SABE
        Else
            ' Reached when formapago is still empty, which happens when neither amount is
            ' positive. No data has been read or written at this point.
            MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'MENSAJE FACTURACION ELECTRONICA
        '1 pue     -   2 ppd
        'EFECTIVO  -   TRANSFERENCIA
        'CHEQUE    -   DEPOSITO A BANCO
        'CRETIO    -   CREDITO
        'MONEDERO  -   SALDO A FAVOR

        DT = New DataTable
        Try

            ' TIPCON = 1 selects the OleDb connection DBACC with positional "?" markers, and any
            ' other value selects the SqlClient connection BDEXP with named markers. Both queries
            ' load the same rows into DT.
            If TIPCON = 1 Then
                Dim odbCon As New OleDb.OleDbCommand
                Dim odbCondt As New OleDb.OleDbDataAdapter()
                odbCon.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and IDRem = ?"
                odbCon.Parameters.AddWithValue("@Caja", SERIAL)
                ' remid is passed as text in every query in this method, so the IDRem comparison
                ' runs against a string value.
                odbCon.Parameters.AddWithValue("@IDRem", CStr(remid))
                odbCon.Connection = DBACC
                odbCondt = New OleDb.OleDbDataAdapter(odbCon)
                odbCondt.Fill(DT)
            Else
                Dim odbCon As New SqlClient.SqlCommand
                Dim odbCondt As New SqlClient.SqlDataAdapter()
                odbCon.Connection = BDEXP

                odbCon.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and IDRem = @IDRem"
                odbCon.Parameters.AddWithValue("@Caja", SERIAL)
                odbCon.Parameters.AddWithValue("@IDRem", CStr(remid))
                odbCondt = New SqlClient.SqlDataAdapter(odbCon)
                odbCondt.Fill(DT)
            End If

            ' A single pass over the held lines builds every total used by the header row. An
            ' empty DT leaves all totals at zero and the sale is still written.
            For Each dtrow In DT.Rows
                ' Rows with Tipo "4" are counted by weight into gramos; all other rows add their
                ' cantidad to the piece count totalart.
                If dtrow("Tipo").ToString = "4" Then
                    gramos += Val(dtrow("cantidad").ToString)
                Else
                    totalart += (Val(dtrow("cantidad").ToString))
                End If

                descuento += Val(dtrow("subdescuento").ToString)
                rentotal += Val(dtrow("neto").ToString)

                subtotalart = 0
                gravado = 0

                ' gravado is a line's neto minus its discount. For example, neto 116 with
                ' subdescuento 16 adds 100 to impuesto.
                gravado = Val(dtrow("neto").ToString) - Val(dtrow("subdescuento").ToString)
                impuesto += gravado

                ' For example, subtotal 100 with subdescuento 16 adds 84 to subtotalventa. The
                ' per-line variables are reset at the top of each pass so no value carries into
                ' the next row.
                subtotalart = Val(dtrow("subtotal").ToString) - Val(dtrow("subdescuento").ToString)
                subtotalventa += subtotalart

            Next

        Catch ex As Exception
            ' A failure while reading or totalling happens before any write. The error is
            ' reported, the payment form is closed, the main menu is re-enabled, and the sale
            ' stops.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinalrem1 - Seccion calculo de variables"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()

            rempago.Dispose()
            MainMenu.Enabled = True
            Exit Sub
        End Try

        Dim letras As String

        ' The radio choice picks which converter spells out the Label14 amount. The 0 or 1 in
        ' letras records that choice and is bound into the header row. The text is wrapped as "[ …
        ' ]" before it is stored in ventaletra.
        If remisionesalta.RadioButton1.Checked = True Then
            letras = 0
            txtletra = MODtickets.Letras(Val(rempago.Label14.Text))
            txtletra = "[ " & txtletra & " ]"
        Else
            letras = 1
            txtletra = MODtickets.Letras2(Val(rempago.Label14.Text))
            txtletra = "[ " & txtletra & " ]"
        End If

        If TIPCON = 1 Then
            Dim odbCon As New OleDb.OleDbCommand

            odbCon.Connection = DBACC

            Dim tasa As String

            ' tasa is stored in RemIVA and reflects the rempago CheckBox1 state as "1" or "0".
            If rempago.CheckBox1.Checked = True Then
                tasa = "1"
            Else
                tasa = "0"
            End If

            Try

                odbCon.Parameters.Clear()
                ' OleDb binds "?" markers strictly by position, so valores must follow the marker
                ' order. The five literals '1','0','0','1','0' fill Pagada through Facturada,
                ' which puts valores(20), tasa, into RemIVA.
                odbCon.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDRem], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Efectivo], [Tcredito], [Cambio], [NumtarjCredito], [NumAutoriza], [TipoTarjeta], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaRem], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'1','0','0','1','0',?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0')"
                ' This array must hold exactly as many entries as there are markers (38) and in
                ' the same order as the SqlClient copy below. Both paths fill their parameters
                ' from it.
                Dim valores() As String = {SERIAL, Usuario, CStr(remid), remisionesalta.Label30.Text, idsucursal, fechaventa, CStr(totalart), CStr(gramos), CStr(subtotalventa), CStr(descuento), CStr(impuesto), CStr(rentotal), formapago, letras, CStr(efectivo), CStr(tcredito), rempago.Label16.Text, pagada, monedapago, tipotarjeta, tasa, remisionesalta.DateTimePicker1.Text, remisionesalta.ComboBox1.Text, remisionesalta.TextBox1.Text, remisionesalta.TextBox2.Text, remisionesalta.TextBox3.Text, remisionesalta.TextBox4.Text, remisionesalta.TextBox5.Text, remisionesalta.TextBox6.Text, remisionesalta.TextBox7.Text, remisionesalta.TextBox11.Text, remisionesalta.TextBox17.Text, txtletra, formapagocfid, TipoCambioDollar, remisionesalta.TextBox26.Text, remisionesalta.TextBox25.Text, remisionesalta.TextBox27.Text}
                ' The generated names @p0, @p1 and so on are ignored by OleDb but match the named
                ' markers used by the SqlClient statement.
                For indice As Integer = 0 To valores.Length - 1
                    odbCon.Parameters.AddWithValue("@p" & indice, valores(indice))
                Next
                odbCon.ExecuteNonQuery()


            Catch ex As Exception
                ' If the header insert fails, nothing else runs: no lines are copied, inventory is
                ' untouched, and the held rows stay in t_ventasTEMP.
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La remision " & (remid) & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()

                rempago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try

            Try
                odbCon.Parameters.Clear()
                ' The held lines are copied while they still exist. This is why the DELETE further
                ' down must stay after this step.
                odbCon.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and IDRem = ?"
                odbCon.Parameters.AddWithValue("@Caja", SERIAL)
                odbCon.Parameters.AddWithValue("@IDRem", CStr(remid))
                odbCon.ExecuteNonQuery()
            Catch ex As Exception
                ' A failed copy leaves a header row with no lines. The sale stops here, so
                ' inventory, printing, cleanup and the counter are skipped.
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()

                rempago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try

            Try
                ' From this step onward each failure is only reported and the sequence continues,
                ' so a later step still runs even if an earlier one failed.
                actualizainvrem()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            'Generacion del ticket de remsision
            MODREPORTESDATASET.idrem = remid
            ' The note is printed before the temporary rows for this Caja and IDRem are deleted.
            ' A print error is reported, and the held rows are still deleted and the counter advances.
            Try
                MODREPORTESDATASET.SETPRINTREM()
            Catch ex As Exception
                ERR2 = "La venta se registro correctamente pero no se pudo imprimir la remision, favor de contactar a soporte"
                ERR3 = "Ocurrio un error al imprimir la remision " & remid
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            'GENERAR REPORTE--------------------------------------------------------------------------

            Try
                odbCon.Parameters.Clear()
                ' Cleanup covers only this register and remision, so held sales under other IDRem
                ' values are not affected.
                odbCon.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDRem = ?"
                odbCon.Parameters.AddWithValue("@Caja", SERIAL)
                odbCon.Parameters.AddWithValue("@IDRem", CStr(remid))
                odbCon.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' The counter advances even if printing or cleanup failed, so the next sale gets a
                ' new remid in either case.
                actualizaremid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        Else

            ' The SqlClient path repeats the OleDb steps in the same order and with the same abort
            ' and continue rules. A change to one path must be mirrored in the other.
            Dim odbCon As New SqlClient.SqlCommand

            odbCon.Connection = BDEXP
            Dim tasa As String

            If rempago.CheckBox1.Checked = True Then
                tasa = "1"
            Else
                tasa = "0"
            End If

            Try
                odbCon.Parameters.Clear()
                ' Named markers @p0–@p37 match the parameter names built from valores, so binding
                ' here is by name. The literal columns sit in the same positions as in the OleDb
                ' statement.
                odbCon.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDRem], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Efectivo], [Tcredito], [Cambio], [NumtarjCredito], [NumAutoriza], [TipoTarjeta], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaRem], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,'1','0','0','1','0',@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,@p33,@p34,@p35,@p36,@p37,'0')"
                Dim valores() As String = {SERIAL, Usuario, CStr(remid), remisionesalta.Label30.Text, idsucursal, fechaventa, CStr(totalart), CStr(gramos), CStr(subtotalventa), CStr(descuento), CStr(impuesto), CStr(rentotal), formapago, letras, CStr(efectivo), CStr(tcredito), rempago.Label16.Text, pagada, monedapago, tipotarjeta, tasa, remisionesalta.DateTimePicker1.Text, remisionesalta.ComboBox1.Text, remisionesalta.TextBox1.Text, remisionesalta.TextBox2.Text, remisionesalta.TextBox3.Text, remisionesalta.TextBox4.Text, remisionesalta.TextBox5.Text, remisionesalta.TextBox6.Text, remisionesalta.TextBox7.Text, remisionesalta.TextBox11.Text, remisionesalta.TextBox17.Text, txtletra, formapagocfid, TipoCambioDollar, remisionesalta.TextBox26.Text, remisionesalta.TextBox25.Text, remisionesalta.TextBox27.Text}
                For indice As Integer = 0 To valores.Length - 1
                    odbCon.Parameters.AddWithValue("@p" & indice, valores(indice))
                Next
                odbCon.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La remision " & (remid) & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()

                rempago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            Try
                odbCon.Parameters.Clear()
                ' As in the OleDb path, the lines are copied before the held rows are deleted.
                odbCon.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @Caja and IDRem = @IDRem"
                odbCon.Parameters.AddWithValue("@Caja", SERIAL)
                odbCon.Parameters.AddWithValue("@IDRem", CStr(remid))
                odbCon.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()

                rempago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try

            Try
                actualizainvrem()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            'Generacion del ticket de remsision
            MODREPORTESDATASET.idrem = remid
            ' A print error is reported, and the held rows are still deleted and the counter advances.
            Try
                MODREPORTESDATASET.SETPRINTREM()
            Catch ex As Exception
                ERR2 = "La venta se registro correctamente pero no se pudo imprimir la remision, favor de contactar a soporte"
                ERR3 = "Ocurrio un error al imprimir la remision " & remid
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            'GENERAR REPORTE--------------------------------------------------------------------------

            Try
                odbCon.Parameters.Clear()
                ' Runs after printing, so the printed note was generated while the held lines
                ' still existed.
                odbCon.CommandText = "DELETE FROM t_ventasTEMP where caja = @Caja and IDRem = @IDRem"
                odbCon.Parameters.AddWithValue("@Caja", SERIAL)
                odbCon.Parameters.AddWithValue("@IDRem", CStr(remid))
                odbCon.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                actualizaremid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        End If
        ' Runs for every sale that got past the line copy, whatever happened in the later steps.
        acomvariablesventa()

        ' The main menu is set back to the remisiones state: Button3 is disabled and the other
        ' three buttons are enabled.
        MainMenu.TextBox1.Text = "remisiones"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True

        MainMenu.Enabled = True
        ' Both sale forms are disposed only here or in the abort branches, which is why their
        ' controls are read directly in all the steps above.
        remisionesalta.Dispose()
        rempago.Dispose()

        'ABRIR CORTE X ACTUAL
        remisiones.MdiParent = MainMenu
        remisiones.StartPosition = "0,0"
        remisiones.Left = 0
        remisiones.Top = 0
        ' The window is shown before it is maximized. remisionlist then runs against the form that
        ' is already open.
        remisiones.Show()
        remisiones.WindowState = FormWindowState.Maximized
        'ABRIR EN LA OPCION DE LAS VENTAS EN HOLD. 
        Call remisionlist()

    End Sub
#End Region

End Module
