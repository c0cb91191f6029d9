' Closes a cash sale. The sale's lines are read from t_ventasTEMP, and their quantities, discounts
' and amounts are totalled. The sale stops if t_ventasDetalle already holds a header for the same
' Caja and id. Otherwise it grants loyalty points and writes the header. It then copies the lines
' into t_ventasREG, fills the shared ticket variables, updates inventory, deletes the temporary
' lines and calls actualizaventaid. TIPCON selects either the OleDb path on DBACC or the SqlClient
' path on BDEXP, and both run the same steps in the same order.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Module MODventas

    ''' <summary>
    ''' The caja serial and sale id are passed back ByRef only after the header row is stored, so on
    ''' an earlier exit the caller's variables keep whatever they held before.
    ''' </summary>
    Public Sub pagofinal1(ByRef RetIDCaja As String, ByRef RetVentaIID As Integer)
        Dim descpaso As String = ""
        Dim extpaso As String = ""
        Dim fpag As String = ""
        Dim articpaso As Integer = 0
        Dim grampaso As Decimal = 0
        Dim netopaso As Decimal = 0
        Dim subtpaso As Decimal = 0
        Dim nettotal As Decimal = 0
        Dim impuesto As Decimal = 0
        Dim ivatotal As Decimal = 0
        Dim subtotal As Decimal = 0
        Dim desctotal As Decimal = 0
        Dim copiado As Boolean = True
        ' In a .NET custom format the '/' is replaced by the current culture's date separator, so
        ' the stored text follows that separator rather than always using a slash.
        Dim fecha As String = Date.Today.ToString("yyyy/MM/dd")
        ' The payment type is fixed here, so every branch of the later form-of-payment mapping
        ' resolves to the cash case.
        fpag = "EFECTIVO"
        Dim tdanlist As New DataTable
        Try
            ' TIPCON = 1 means the OleDb connection DBACC, whose '?' placeholders are bound by
            ' position. Any other value uses SqlClient on BDEXP with named @ parameters.
            If TIPCON = 1 Then
                Dim cmdveltdan As New OleDbCommand
                Dim daveltdan As New OleDbDataAdapter
                ' Loads every temporary line of the current sale, keyed by the caja serial and
                ' ventaid, so the header totals can be rebuilt from the stored rows.
                cmdveltdan.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and id = ?"
                ' If(SERIAL, "") turns a Nothing serial into an empty string, because a null value
                ' cannot be bound as a parameter value.
                cmdveltdan.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmdveltdan.Parameters.AddWithValue("@id", CStr(ventaid))
                cmdveltdan.Connection = DBACC
                daveltdan = New OleDbDataAdapter(cmdveltdan)
                daveltdan.Fill(tdanlist)
            Else
                Dim cmdveltdan As New SqlCommand
                Dim daveltdan As New SqlDataAdapter
                cmdveltdan.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and id = @id"
                cmdveltdan.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmdveltdan.Parameters.AddWithValue("@id", CStr(ventaid))
                cmdveltdan.Connection = BDEXP
                daveltdan = New SqlDataAdapter(cmdveltdan)
                daveltdan.Fill(tdanlist)
            End If

            ' Totals the lines. For example, a row with Tipo 4, cantidad 1.5, subtotal 100,
            ' subdescuento 10 and neto 116 adds 1.5 to grampaso, 10 to desctotal, 116 to nettotal,
            ' 106 to ivatotal and 90 to subtotal. An empty table leaves every total at zero.
            For Each tdanr As DataRow In tdanlist.Rows
                ' Tipo "4" lines are counted as weight in grampaso, while every other type counts
                ' as items in articpaso.
                If tdanr("Tipo").ToString = "4" Then
                    ' Val reads the leading number with '.' as the decimal point whatever the
                    ' culture, and returns 0 for empty or non-numeric text, so a bad cell adds
                    ' nothing instead of throwing.
                    grampaso = grampaso + Val(tdanr("cantidad").ToString)
                Else
                    ' articpaso is an Integer, so each running sum is converted back with banker's
                    ' rounding. For example, 0 + 2.5 becomes 2, and 0 + 3.5 becomes 4.
                    articpaso = articpaso + Val(tdanr("cantidad").ToString)
                End If
                desctotal = desctotal + Val(tdanr("subdescuento").ToString)
                nettotal = nettotal + Val(tdanr("neto").ToString)
                subtpaso = 0
                netopaso = 0
                ' The per-line net after discount is neto minus subdescuento. ivatotal accumulates
                ' this value, not a separate tax figure.
                netopaso = Val(tdanr("neto").ToString) - Val(tdanr("subdescuento").ToString)
                ivatotal = ivatotal + netopaso
                ' The per-line subtotal after discount is subtotal minus subdescuento, accumulated
                ' into subtotal.
                subtpaso = Val(tdanr("subtotal").ToString) - Val(tdanr("subdescuento").ToString)
                subtotal = subtotal + subtpaso
            Next
        Catch var As Exception
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinal1 - Seccion calculo de variables"
            ERRCAP = ERR3 + "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try

        ' This second read only checks whether a header already exists for the same caja and id.
        Dim tdarvlist As New DataTable

        Try
            If TIPCON = 1 Then
                Dim cmdveltdar As New OleDbCommand
                Dim daveltdar As New OleDbDataAdapter
                cmdveltdar.CommandText = "SELECT * from t_ventasDetalle where Caja = ? and id = ?"
                cmdveltdar.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmdveltdar.Parameters.AddWithValue("@id", CStr(ventaid))
                cmdveltdar.Connection = DBACC
                daveltdar = New OleDbDataAdapter(cmdveltdar)
                daveltdar.Fill(tdarvlist)
            Else
                Dim cmdveltdar As New SqlCommand
                Dim daveltdar As New SqlDataAdapter
                cmdveltdar.CommandText = "SELECT * from t_ventasDetalle where Caja = @Caja and id = @id"
                cmdveltdar.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmdveltdar.Parameters.AddWithValue("@id", CStr(ventaid))
                cmdveltdar.Connection = BDEXP
                daveltdar = New SqlDataAdapter(cmdveltdar)
                daveltdar.Fill(tdarvlist)
            End If
        Catch var As Exception
            ' When this check fails, the sale exits and PuntoVenta is disposed before any row is
            ' written.
            ERRCAP = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte.-------- SUB pagofinalMIXTO" + Chr(13) + Chr(10) + var.Message
            capturapantalla()
            EnvioError.Show()
            PuntoVenta.Dispose()
            Exit Sub
        End Try

        ' Any existing header row means this id was already used, so the sale stops before
        ' inserting to avoid a second header with the same key.
        If tdarvlist.Rows.Count <> 0 Then
            MsgBox("Se encontro que el id de la venta ya existe, reinicie el punto de venta para su reparacion", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If TIPCON = 1 Then
            Dim cmdapv As New OleDbCommand
            cmdapv.Connection = DBACC
            ' Points are granted only when the points program is active (moneactivo not 0) and a
            ' points id (moneid) is present. Otherwise puntosotorg is 0 and appears as such on the
            ' header and the ticket.
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    ' Points are a percentage of the gross net total, before any discount is
                    ' subtracted. For example, nettotal 250 with moneporcent 5 gives 12.5.
                    puntosotorg = nettotal * moneporcent / 100
                    Try
                        ' agregapuntos runs before the header insert. If it fails, the error is
                        ' reported and the sale still continues.
                        agregapuntos()
                    Catch var As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = ERR3 + "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If

            ' formpagoch is the form-of-payment label stored in FormaPagoCFID. An unrecognised
            ' fpag would stop the sale before the insert.
            Dim formpagoch As String = ""
            If fpag = "T.CREDITO" Then
                If PagosMIXPV.RadioButton1.Checked = True Then
                    formpagoch = "Tarjeta de crédito"
                Else
                    formpagoch = "Tarjeta de débito"
                End If
            Else
                ' With fpag fixed to "EFECTIVO", this branch sets "Efectivo".
                If fpag = "EFECTIVO" Then
                    formpagoch = "Efectivo"
                ElseIf fpag = "CHEQUE" Then
                    formpagoch = "Cheque"
                ElseIf fpag = "MONEDERO" Then
                    formpagoch = "Efectivo"
                ElseIf fpag = "CREDITO" Then
                    formpagoch = "Efectivo"
                Else
                    MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

            ' Writes the sale header. The quoted values are constants written for every cash sale,
            ' among them Pagada '1', Cancelada '0' and Ticket '1'.
            Try
                With cmdapv
                    .CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Efectivo], [Tcredito], [Cambio], [PuntosRegalo], [IDPuntosregalo], [NumtarjCredito], [NumAutoriza], [ComisionCobra], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) " _
                & "Values (?, ?, '0', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '0', ?, '0', ?, ?, ?, ?, ?, ?, '1', '0', '1', '0', '0', ?, '0')"
                    ' cmdapv is reused for every statement below, so its parameters are cleared
                    ' each time before the new set is bound.
                    .Parameters.Clear()
                    ' For OleDb these AddWithValue calls must follow the order of the '?'
                    ' placeholders exactly, since the names are ignored. Reordering a line would
                    ' shift every value after it into the wrong column.
                    .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                    .Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                    .Parameters.AddWithValue("@ID", CStr(ventaid))
                    .Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                    ' The customer id and the change amount are read from the text of controls on
                    ' the PuntoVenta and PagosMIXPV forms, so those forms must still be loaded
                    ' when this runs.
                    .Parameters.AddWithValue("@IDCliente", PuntoVenta.Label31.Text)
                    .Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                    .Parameters.AddWithValue("@Fechaventa", fecha)
                    ' Numeric totals are bound as strings made by CStr, which uses the current
                    ' culture's decimal separator.
                    .Parameters.AddWithValue("@CantArticulos", CStr(articpaso))
                    .Parameters.AddWithValue("@Gramos", CStr(grampaso))
                    ' The running subtotal is bound to @Descuentos and the discount total to
                    ' @Subtotal.
                    .Parameters.AddWithValue("@Descuentos", CStr(subtotal))
                    .Parameters.AddWithValue("@Subtotal", CStr(desctotal))
                    .Parameters.AddWithValue("@Impuesto", CStr(ivatotal))
                    .Parameters.AddWithValue("@Neto", CStr(nettotal))
                    .Parameters.AddWithValue("@FormaPago", fpag)
                    .Parameters.AddWithValue("@Efectivo", CStr(efectivo))
                    .Parameters.AddWithValue("@Cambio", PagosMIXPV.Label16.Text)
                    .Parameters.AddWithValue("@PuntosRegalo", CStr(puntosotorg))
                    .Parameters.AddWithValue("@IDPuntosregalo", If(moneid, ""))
                    ' descpaso and extpaso are never assigned in this method, so the card number
                    ' and authorization columns receive empty strings.
                    .Parameters.AddWithValue("@NumtarjCredito", descpaso)
                    .Parameters.AddWithValue("@NumAutoriza", extpaso)
                    ' impuesto is never assigned here, so ComisionCobra is always stored as "0".
                    .Parameters.AddWithValue("@ComisionCobra", CStr(impuesto))
                    .Parameters.AddWithValue("@FormaPagoCFID", formpagoch)
                    .ExecuteNonQuery()
                End With
            Catch var As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
                ' Without a header there is nothing to attach the lines to, so the sale stops here
                ' and the temporary rows are kept.
                Exit Sub
            End Try

            ' The ids are returned only now that a header exists for them.
            RetIDCaja = SERIAL
            RetVentaIID = ventaid

            Try
                'Pasar articulos comprados de TEMPORAL a FINAL
                With cmdapv
                    ' Copies the temporary lines into t_ventasREG with a single INSERT ... SELECT,
                    ' using the same caja and id filter as the initial read.
                    .CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and id = ?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                    .Parameters.AddWithValue("@id", CStr(ventaid))
                    .ExecuteNonQuery()
                End With
            Catch var As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
                ' copiado = False tells the delete step below to keep the temporary lines, because
                ' they are the only copy of the items.
                copiado = False
            End Try
            ' The t-prefixed module variables are filled from the totals and the payment form's
            ' labels before SETPOS1 runs. FormatCurrency with -1 uses the regional setting for
            ' decimal digits.
            tdesccliente = descli
            tdescglobal = PuntoVenta.Label27.Text
            tsubtotal = FormatCurrency(PagosMIXPV.Label12.Text, -1)
            tiva = FormatCurrency(PagosMIXPV.Label13.Text, -1)
            ttotal = FormatCurrency(PuntoVenta.Label14.Text, -1)
            tpagoconcred = FormatCurrency(PagosMIXPV.TextBox5.Text, -1)
            tpagocon = FormatCurrency(PagosMIXPV.TextBox1.Text, -1)
            tcambio = FormatCurrency(PagosMIXPV.Label16.Text, -1)
            tpuntosobt = puntosotorg
            tpcliente = nomcli
            tidrecibo = ventaid
            tserial = SERIAL
            tfpago = fpag
            tfecha = Date.Now()
            tusuario = Usuario
            ' SETPOS1 is called only when imppos is not empty.
            If imppos <> "" Then SETPOS1()

            ' Inventory is updated after the header and the line copy. A failure is reported, and
            ' the sale still finishes.
            Try
                actualizainv()
            Catch var As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' The temporary lines are deleted only when the copy into t_ventasREG succeeded.
                If Not copiado Then Exit Try
                With cmdapv
                    .CommandText = "DELETE FROM t_ventasTEMP where caja = ? and id = ?"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                    .Parameters.AddWithValue("@id", CStr(ventaid))
                    .ExecuteNonQuery()
                End With
            Catch var As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                ' actualizaventaid runs last, after every statement above has used the current
                ' ventaid. A failure is reported but does not stop the final call.
                actualizaventaid()
            Catch var As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        Else
            ' This SQL Server branch repeats the same steps in the same order as the OleDb branch,
            ' with named parameters on BDEXP.
            Dim cmdapv As New SqlCommand
            cmdapv.Connection = BDEXP
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    puntosotorg = nettotal * moneporcent / 100
                    Try
                        agregapuntos()
                    Catch var As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If
            Dim formpagoch As String = ""
            If fpag = "T.CREDITO" Then
                If PagosMIXPV.RadioButton1.Checked = True Then
                    formpagoch = "Tarjeta de crédito"
                Else
                    formpagoch = "Tarjeta de débito"
                End If
            Else
                If fpag = "EFECTIVO" Then
                    formpagoch = "Efectivo"
                ElseIf fpag = "CHEQUE" Then
                    formpagoch = "Cheque"
                ElseIf fpag = "MONEDERO" Then
                    formpagoch = "Efectivo"
                ElseIf fpag = "CREDITO" Then
                    formpagoch = "Efectivo"
                Else
                    MsgBox("Error con la forma de pago, COntactese con soporte.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If

            Try
                With cmdapv
                    ' Named @ placeholders bind by name, so here the parameter order does not have
                    ' to match the column list.
                    .CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Efectivo], [Tcredito], [Cambio], [PuntosRegalo], [IDPuntosregalo], [NumtarjCredito], [NumAutoriza], [ComisionCobra], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) " _
                & "Values (@Caja, @Cajero, '0', @ID, @CorteX, @IDCliente, @IDSucursal, @Fechaventa, @CantArticulos, @Gramos, @Descuentos, @Subtotal, @Impuesto, @Neto, @FormaPago, '0', @Efectivo, '0', @Cambio, @PuntosRegalo, @IDPuntosregalo, @NumtarjCredito, @NumAutoriza, @ComisionCobra, '1', '0', '1', '0', '0', @FormaPagoCFID, '0')"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                    .Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                    .Parameters.AddWithValue("@ID", CStr(ventaid))
                    .Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                    .Parameters.AddWithValue("@IDCliente", PuntoVenta.Label31.Text)
                    .Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                    .Parameters.AddWithValue("@Fechaventa", fecha)
                    .Parameters.AddWithValue("@CantArticulos", CStr(articpaso))
                    .Parameters.AddWithValue("@Gramos", CStr(grampaso))
                    .Parameters.AddWithValue("@Descuentos", CStr(subtotal))
                    .Parameters.AddWithValue("@Subtotal", CStr(desctotal))
                    .Parameters.AddWithValue("@Impuesto", CStr(ivatotal))
                    .Parameters.AddWithValue("@Neto", CStr(nettotal))
                    .Parameters.AddWithValue("@FormaPago", fpag)
                    .Parameters.AddWithValue("@Efectivo", CStr(efectivo))
                    .Parameters.AddWithValue("@Cambio", PagosMIXPV.Label16.Text)
                    .Parameters.AddWithValue("@PuntosRegalo", CStr(puntosotorg))
                    .Parameters.AddWithValue("@IDPuntosregalo", If(moneid, ""))
                    .Parameters.AddWithValue("@NumtarjCredito", descpaso)
                    .Parameters.AddWithValue("@NumAutoriza", extpaso)
                    .Parameters.AddWithValue("@ComisionCobra", CStr(impuesto))
                    .Parameters.AddWithValue("@FormaPagoCFID", formpagoch)
                    .ExecuteNonQuery()
                End With
            Catch var As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
                ' In this branch a failed header insert also disposes PuntoVenta before exiting.
                PuntoVenta.Dispose()
                Exit Sub
            End Try

            ' The ids are returned only after the header was written.
            RetIDCaja = SERIAL
            RetVentaIID = ventaid

            Try
                'Pasar articulos comprados de TEMPORAL a FINAL
                With cmdapv
                    ' Copies the lines with the same caja and id filter used for the totals.
                    .CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @Caja and id = @id"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                    .Parameters.AddWithValue("@id", CStr(ventaid))
                    .ExecuteNonQuery()
                End With
            Catch var As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
                ' Keeps the temporary lines when the copy fails, so the delete below is skipped.
                copiado = False
            End Try
            ' Fills the shared ticket variables from the same sources as the OleDb branch.
            tdesccliente = descli
            tdescglobal = PuntoVenta.Label27.Text
            tsubtotal = FormatCurrency(PagosMIXPV.Label12.Text, -1)
            tiva = FormatCurrency(PagosMIXPV.Label13.Text, -1)
            ttotal = FormatCurrency(PuntoVenta.Label14.Text, -1)
            tpagoconcred = FormatCurrency(PagosMIXPV.TextBox5.Text, -1)
            tpagocon = FormatCurrency(PagosMIXPV.TextBox1.Text, -1)
            tcambio = FormatCurrency(PagosMIXPV.Label16.Text, -1)
            tpuntosobt = puntosotorg
            tpcliente = nomcli
            tidrecibo = ventaid
            tserial = SERIAL
            tfpago = fpag
            tfecha = Date.Now()
            tusuario = Usuario
            If imppos <> "" Then SETPOS1()

            Try
                actualizainv()
            Catch var As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' Deletes the temporary lines only when the copy succeeded.
                If Not copiado Then Exit Try
                With cmdapv
                    .CommandText = "DELETE FROM t_ventasTEMP where caja = @Caja and id = @id"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                    .Parameters.AddWithValue("@id", CStr(ventaid))
                    .ExecuteNonQuery()
                End With
            Catch var As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' Runs after the current ventaid has been used by every statement above.
                actualizaventaid()
            Catch var As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE HAGAN CAMBIO EN EL SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & "PAGOMIXTO" + Chr(13) + Chr(10) + var.Message
                capturapantalla()
                EnvioError.Show()
            End Try

        End If
        ' Reached from both connection branches whenever none of the earlier steps exited the
        ' method.
        acompuntoventa()
    End Sub
End Module
