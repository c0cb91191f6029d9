' Records a sale on customer credit. It first rechecks the customer's available credit in
' t_clientes, then totals this register's temporary lines from t_ventasTEMP, and aborts if a
' t_ventasDetalle header already exists for the same register serial and sale id. It then writes
' the header, copies the lines into t_ventasREG, and calls the inventory, credit-balance,
' credit-registration, ticket and sale-id helpers in that order. TIPCON picks Access through DBACC
' with positional ? parameters, or SQL Server through BDEXP with named @ parameters, and both
' branches repeat the same steps. Values come from the module-level SERIAL, ventaid and Usuario
' and from controls on the PuntoVenta and PagosMIXPV forms.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODventas
	''' <summary>
	''' RetIDCaja and RetVentaIID are set to SERIAL and ventaid only after the header insert
	''' succeeds; on every earlier exit they keep whatever the caller passed in.
	''' </summary>
	Public Sub pagofinal2(ByRef RetIDCaja As String, ByRef RetVentaIID As Integer)
		'Seleccionar el registro
		Dim billetes As Decimal
		Dim forpa As String
		Dim cantart As Integer
        ' Per temp line, Subtot adds neto, SSUBD adds subdescuento, SNET adds neto minus
        ' subdescuento, and Dtotal adds subtotal minus subdescuento; Dtotal and dtotal below are
        ' the same variable because Visual Basic ignores case.
        Dim Subtot, porpagar, SSUBD, SNET As Decimal
        Dim Dtotal, dsubtot, dsnet As Decimal
        Dim regventas As DataTable
        Dim FECHAACTUAL As String
        Dim clienid As String
        Dim credicli, limitecreditodisp, saldo As Decimal
        ' Only a failed line copy sets copiado to False, and the DELETE of temporary lines runs
        ' only while it is still True.
        Dim copiado As Boolean = True
        ' In a custom format the '/' is replaced by the current culture's date separator, so the
        ' stored text depends on the machine's culture.
        FECHAACTUAL = Date.Today.ToString("yyyy/MM/dd")
        ' forpa is fixed to "CREDITO", so the header's FormaPago is "CREDITO" and the mapping
        ' below always gives FormaPagoCFID "Efectivo".
        forpa = "CREDITO"
        cantart = 0
        Subtot = 0
        Dtotal = 0
        dsubtot = 0
        dsnet = 0
        regventas = New DataTable
        clienid = PuntoVenta.Label31.Text
        ' Val reads only the leading numeric part of the label text and returns 0 when the text
        ' does not start with a number.
        credicli = Val(PuntoVenta.Label14.Text)
        'consultar saldo y limite.
        If TIPCON = 1 Then
            'ACCESS
            Dim consultacredcli As New OleDbCommand
            Dim comando_sel As New OleDbDataAdapter
            consultacredcli.Connection = DBACC
            ' The adapter keeps a reference to the command object, so the text and parameter set
            ' after construction still apply when Fill runs.
            comando_sel = New OleDbDataAdapter(consultacredcli)
            ' OLE DB binds ? placeholders by position and ignores the parameter name, so only the
            ' order of AddWithValue calls matters.
            consultacredcli.CommandText = "SELECT * from t_clientes where ID = ?"
            consultacredcli.Parameters.AddWithValue("@ID", clienid)
            comando_sel.Fill(regventas)
            If regventas.Rows.Count = 0 Then
                MsgBox("No se encontro el cliente", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' A null column gives an empty string from ToString, which Val turns into 0.
            saldo = Val(regventas.Rows(0).Item("Balance").ToString)
            limitecreditodisp = Val(regventas.Rows(0).Item("LimiteCredito").ToString)
            'cli se calcula
            porpagar = limitecreditodisp - saldo
            ' The comparison is strict: with 800 available, a sale of 800 passes and a sale of 950
            ' stops here before anything is written.
            If credicli > porpagar Then 'avisar si no queda credito disponible
                MsgBox("Alerta el Credito del cliente a cambiado, se ha utilizado en otra maquina", MsgBoxStyle.Critical, "SIN CREDITO")
                Exit Sub
            End If
        Else
            'SQL
            Dim consultacredcli As New SqlCommand
            Dim comando_sel As New SqlDataAdapter
            consultacredcli.Connection = BDEXP
            comando_sel = New SqlDataAdapter(consultacredcli)
            consultacredcli.CommandText = "SELECT * from t_clientes where ID = @ID"
            consultacredcli.Parameters.AddWithValue("@ID", clienid)
            comando_sel.Fill(regventas)
            ' With Option Strict Off, a nonzero row count converts to True, so the empty Then
            ' branch means the customer was found and only a count of zero reaches Else.
            If regventas.Rows.Count Then
            Else
                MsgBox("No se encontro el cliente", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            saldo = Val(regventas.Rows(0).Item("Balance").ToString)
            limitecreditodisp = Val(regventas.Rows(0).Item("LimiteCredito").ToString)
            'cli se calcula
            porpagar = limitecreditodisp - saldo
            If credicli > porpagar Then 'avisar si no queda credito disponible
                MsgBox("Alerta el Credito del cliente a cambiado, se ha utilizado en otra maquina", MsgBoxStyle.Critical, "SIN CREDITO")
                Exit Sub
            End If
        End If
        credicli = 0
        ' Clear removes rows but keeps the t_clientes columns; the Fill below adds the temp-line
        ' columns next to them, and the loop reads only the line columns by name.
        regventas.Clear()
        'hacer la venta
        Try
            If TIPCON = 1 Then
                'ACCESS
                Dim consultacomando5 As New OleDbCommand
                Dim comando_sel5 As New OleDbDataAdapter
                consultacomando5.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and id = ?"
                ' If(SERIAL, "") passes an empty string when SERIAL is Nothing, so the query never
                ' gets a null register value.
                consultacomando5.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                consultacomando5.Parameters.AddWithValue("@id", CStr(ventaid))
                consultacomando5.Connection = DBACC
                comando_sel5 = New OleDbDataAdapter(consultacomando5)
                comando_sel5.Fill(regventas)
            Else
                'SQL
                Dim consultacomando5 As New SqlCommand
                Dim comando_sel5 As New SqlDataAdapter
                consultacomando5.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and id = @id"
                consultacomando5.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                consultacomando5.Parameters.AddWithValue("@id", CStr(ventaid))
                consultacomando5.Connection = BDEXP
                comando_sel5 = New SqlDataAdapter(consultacomando5)
                comando_sel5.Fill(regventas)
            End If
            ' Example line with subtotal 100, subdescuento 10 and neto 116: SSUBD grows by 10,
            ' Subtot by 116, SNET by 106 and dtotal by 90.
            For Each row As DataRow In regventas.Rows
                ' Tipo is compared as text. Lines of type "4" add their cantidad to billetes, and
                ' every other line adds it to the article count.
                If row.Item("Tipo").ToString = "4" Then
                    billetes = billetes + Val(row.Item("cantidad").ToString)
                Else
                    ' Val returns Double, so the sum is rounded back to Integer on assignment,
                    ' with ties going to the even number, e.g. 2.5 becomes 2.
                    cantart = cantart + Val(row.Item("cantidad").ToString)
                End If
                SSUBD = SSUBD + Val(row.Item("subdescuento").ToString)
                Subtot = Subtot + Val(row.Item("neto").ToString)
                dsubtot = 0
                dsnet = 0
                dsnet = Val(row.Item("neto").ToString) - Val(row.Item("subdescuento").ToString)
                SNET = SNET + dsnet
                dsubtot = Val(row.Item("subtotal").ToString) - Val(row.Item("subdescuento").ToString)
                dtotal = dtotal + dsubtot
            Next row
        Catch ex As Exception
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinal2 - Seccion calculo de ventas"
            ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
            PuntoVenta.Dispose()
            Exit Sub
        End Try
        ' regdet3 receives any header rows already stored for this register serial and sale id.
        Dim regdet3 As New DataTable
        Try
            If TIPCON = 1 Then
                'ACCESS
                Dim consulta As New OleDbCommand
                Dim comando_sel9 As New OleDbDataAdapter
                consulta.CommandText = "SELECT * from t_ventasDetalle where Caja = ? and id = ?"
                consulta.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                consulta.Parameters.AddWithValue("@id", CStr(ventaid))
                consulta.Connection = DBACC
                comando_sel9 = New OleDbDataAdapter(consulta)
                comando_sel9.Fill(regdet3)
            Else
                'SQL
                Dim consulta As New SqlCommand
                Dim comando_sel9 As New SqlDataAdapter
                consulta.CommandText = "SELECT * from t_ventasDetalle where Caja = @Caja and id = @id"
                consulta.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                consulta.Parameters.AddWithValue("@id", CStr(ventaid))
                consulta.Connection = BDEXP
                comando_sel9 = New SqlDataAdapter(consulta)
                comando_sel9.Fill(regdet3)
            End If
        Catch ex As Exception
            ERRCAP = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte." & "-------- SUB pagofinalMIXTO" & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
            PuntoVenta.Dispose()
            Exit Sub
        End Try
        ' An existing header stops the sale before any write, so a register and id pair never gets
        ' a second header; the temporary lines stay untouched.
        If Not regdet3.Rows.Count = 0 Then
            MsgBox("Se encontro que el id de la venta ya existe, reinicie el punto de venta para su reparacion", MsgBoxStyle.Critical)
            Exit Sub
        End If
        regventas.Clear()
        ' Access branch; the SQL branch further down repeats each step with named parameters.
        If TIPCON = 1 Then
            'ACCESS
            Dim consultacomand8 As New OleDbCommand
            consultacomand8.Connection = DBACC
            'agregar puntos por compra
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    puntosotorg = (Subtot * moneporcent) / 100
                    Try
                        ' puntosotorg is assigned before this call. A failure here is reported and
                        ' the sale still continues.
                        agregapuntos()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If
            ' Maps forpa to the FormaPagoCFID text. A value not listed exits before the header is
            ' written; the points step above has already run.
            Dim formpagocf As String = ""
            If forpa = "T.CREDITO" Then
                If PagosMIXPV.RadioButton1.Checked = True Then
                    formpagocf = "Tarjeta de crédito"
                Else
                    formpagocf = "Tarjeta de débito"
                End If
            ElseIf forpa = "EFECTIVO" Then
                formpagocf = "Efectivo"
            ElseIf forpa = "CHEQUE" Then
                formpagocf = "Cheque"
            ElseIf forpa = "MONEDERO" Then
                formpagocf = "Efectivo"
            ElseIf forpa = "CREDITO" Then
                formpagocf = "Efectivo"
            Else
                MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Try
                ' The literals fix IDComi, Monedapago, Pagada, Cancelada, Remision, Facturada and
                ' FacturadaCFID to '0' and Ticket to '1' for every credit sale.
                consultacomand8.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Creditocli], [Cambio], [PuntosRegalo], [IDPuntosregalo], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID])" &
                " Values (?,?,'0',?,?,?,?,?,?,?,?,?,?,?,?,'0',?,?,?,?,'0','0','1','0','0',?,'0')"
                ' The command object is reused for several statements, so each one clears the
                ' previous parameters first.
                consultacomand8.Parameters.Clear()
                ' The parameters must be added in the order of the ? marks in VALUES: Caja,
                ' Cajero, ID, CorteX, IDCliente, IDSucursal, Fechaventa, CantArticulos, Gramos,
                ' Descuentos, Subtotal, Impuesto, Neto, FormaPago, Creditocli, Cambio,
                ' PuntosRegalo, IDPuntosregalo, FormaPagoCFID.
                consultacomand8.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                consultacomand8.Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                consultacomand8.Parameters.AddWithValue("@ID", CStr(ventaid))
                consultacomand8.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                consultacomand8.Parameters.AddWithValue("@IDCliente", PuntoVenta.Label31.Text)
                consultacomand8.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                consultacomand8.Parameters.AddWithValue("@Fechaventa", FECHAACTUAL)
                ' CStr formats numbers with the current culture's decimal separator before they
                ' are sent as text.
                consultacomand8.Parameters.AddWithValue("@CantArticulos", CStr(cantart))
                consultacomand8.Parameters.AddWithValue("@Gramos", CStr(billetes))
                ' Using the single-line example: Descuentos gets 90, Subtotal gets SSUBD 10,
                ' Impuesto gets SNET 106 and Neto gets Subtot 116; Gramos receives the quantity
                ' summed from type 4 lines.
                consultacomand8.Parameters.AddWithValue("@Descuentos", CStr(dtotal))
                consultacomand8.Parameters.AddWithValue("@Subtotal", CStr(SSUBD))
                consultacomand8.Parameters.AddWithValue("@Impuesto", CStr(SNET))
                consultacomand8.Parameters.AddWithValue("@Neto", CStr(Subtot))
                consultacomand8.Parameters.AddWithValue("@FormaPago", forpa)
                ' Creditocli receives the same Subtot as Neto, so the whole neto amount is
                ' recorded as charged to credit.
                consultacomand8.Parameters.AddWithValue("@Creditocli", CStr(Subtot))
                ' Cambio is stored as the raw label text, without Val or CStr conversion.
                consultacomand8.Parameters.AddWithValue("@Cambio", PagosMIXPV.Label16.Text)
                consultacomand8.Parameters.AddWithValue("@PuntosRegalo", CStr(puntosotorg))
                consultacomand8.Parameters.AddWithValue("@IDPuntosregalo", If(moneid, ""))
                consultacomand8.Parameters.AddWithValue("@FormaPagoCFID", formpagocf)
                consultacomand8.ExecuteNonQuery()
            Catch ex As Exception
                ' The header was not stored, so the method disposes the sale form and exits
                ' without setting the return values or touching the temporary lines.
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                PuntoVenta.Dispose()
                Exit Sub
            End Try
            ' The return values are set only at this point, after the header exists, so the caller
            ' receives them only for a stored sale.
            RetIDCaja = SERIAL
            RetVentaIID = ventaid
            Try
                ' The lines are copied straight from t_ventasTEMP with INSERT ... SELECT, so this
                ' must run before the DELETE further down, which is skipped when this copy fails.
                ' From here on, each failure is reported and the following steps still run.
                consultacomand8.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal)" &
                " SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP " &
                " where Caja = ? and id = ?"
                ' Cleared again because the command text changed. Caja and id must stay in this
                ' order to match the two ? marks.
                consultacomand8.Parameters.Clear()
                consultacomand8.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                consultacomand8.Parameters.AddWithValue("@id", CStr(ventaid))
                consultacomand8.ExecuteNonQuery()
            Catch ex As Exception
                ' Clearing copiado keeps the temporary lines for this sale in place, because the
                ' DELETE below will not run.
                copiado = False
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                ' Inventory update, credit-balance update and credit-sale registration follow the
                ' line copy in this fixed order.
                actualizainv()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                actsaldocred()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya sumado esta venta al credito del cliente."
                ERR3 = "Ocurrio un error al tratar de actualizar el credito del cliente con la venta reciente"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                regventcred()
            Catch ex As Exception
                ERR2 = "la venta no se registro en los pagos de credito, posiblemente esta no este visible"
                ERR3 = "Ocurrio un error al tratar de escribir la venta a credito en el sistema"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' These ticket values are assigned outside any Try. FormatCurrency on label text that
            ' is not numeric throws to the caller after the sale has already been stored.
            tdesccliente = descli
            tdescglobal = PuntoVenta.Label27.Text
            tsubtotal = FormatCurrency(PagosMIXPV.Label12.Text)
            tiva = FormatCurrency(PagosMIXPV.Label13.Text)
            ttotal = FormatCurrency(PuntoVenta.Label14.Text)
            tpagoconcred = FormatCurrency(PagosMIXPV.TextBox5.Text)
            tpagocon = FormatCurrency(PagosMIXPV.TextBox12.Text)
            tcambio = FormatCurrency(PagosMIXPV.Label16.Text)
            tpuntosobt = puntosotorg
            tpcliente = nomcli
            tidrecibo = ventaid
            tserial = SERIAL
            tfpago = forpa
            ' tfecha takes the full current date and time, while the header's Fechaventa holds
            ' only today's date text.
            tfecha = Date.Now
            tusuario = Usuario
            ' SETPOS1 runs only when imppos is set, and only after all t* values above have been
            ' assigned.
            If Not imppos = "" Then
                SETPOS1()
            End If
            'ELIMINAR TEMPORALES
            Try
                consultacomand8.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and id = ?"
                consultacomand8.Parameters.Clear()
                consultacomand8.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                consultacomand8.Parameters.AddWithValue("@id", CStr(ventaid))
                ' The temporary lines are deleted only when copiado is still True; otherwise they
                ' remain in t_ventasTEMP under the same Caja and id.
                If copiado Then consultacomand8.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' The sale-id update runs last in the branch, after the temporary lines have been
            ' handled.
            Try
                'actualizar id
                actualizaventaid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE HAGAN CAMBIO EN EL SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        Else
            'SQL
            Dim consultacomand8 As New SqlCommand
            consultacomand8.Connection = BDEXP
            'agregar puntos por compra
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    ' Same points rule as the Access branch: zero unless moneactivo is nonzero and
                    ' moneid is set.
                    puntosotorg = (Subtot * moneporcent) / 100
                    Try
                        agregapuntos()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If
            Dim formpagocf As String = ""
            If forpa = "T.CREDITO" Then
                If PagosMIXPV.RadioButton1.Checked = True Then
                    formpagocf = "Tarjeta de crédito"
                Else
                    formpagocf = "Tarjeta de débito"
                End If
            ElseIf forpa = "EFECTIVO" Then
                formpagocf = "Efectivo"
            ElseIf forpa = "CHEQUE" Then
                formpagocf = "Cheque"
            ElseIf forpa = "MONEDERO" Then
                formpagocf = "Efectivo"
            ElseIf forpa = "CREDITO" Then
                formpagocf = "Efectivo"
            Else
                MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Try
                ' Same columns and fixed literals as the Access insert, with named placeholders in
                ' place of ? marks.
                consultacomand8.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Creditocli], [Cambio], [PuntosRegalo], [IDPuntosregalo], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID])" &
                " Values (@Caja,@Cajero,'0',@ID,@CorteX,@IDCliente,@IDSucursal,@Fechaventa,@CantArticulos,@Gramos,@Descuentos,@Subtotal,@Impuesto,@Neto,@FormaPago,'0',@Creditocli,@Cambio,@PuntosRegalo,@IDPuntosregalo,'0','0','1','0','0',@FormaPagoCFID,'0')"
                consultacomand8.Parameters.Clear()
                consultacomand8.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                consultacomand8.Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                consultacomand8.Parameters.AddWithValue("@ID", CStr(ventaid))
                consultacomand8.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                consultacomand8.Parameters.AddWithValue("@IDCliente", PuntoVenta.Label31.Text)
                consultacomand8.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                consultacomand8.Parameters.AddWithValue("@Fechaventa", FECHAACTUAL)
                consultacomand8.Parameters.AddWithValue("@CantArticulos", CStr(cantart))
                consultacomand8.Parameters.AddWithValue("@Gramos", CStr(billetes))
                consultacomand8.Parameters.AddWithValue("@Descuentos", CStr(dtotal))
                consultacomand8.Parameters.AddWithValue("@Subtotal", CStr(SSUBD))
                consultacomand8.Parameters.AddWithValue("@Impuesto", CStr(SNET))
                consultacomand8.Parameters.AddWithValue("@Neto", CStr(Subtot))
                consultacomand8.Parameters.AddWithValue("@FormaPago", forpa)
                consultacomand8.Parameters.AddWithValue("@Creditocli", CStr(Subtot))
                consultacomand8.Parameters.AddWithValue("@Cambio", PagosMIXPV.Label16.Text)
                consultacomand8.Parameters.AddWithValue("@PuntosRegalo", CStr(puntosotorg))
                consultacomand8.Parameters.AddWithValue("@IDPuntosregalo", If(moneid, ""))
                consultacomand8.Parameters.AddWithValue("@FormaPagoCFID", formpagocf)
                consultacomand8.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                PuntoVenta.Dispose()
                Exit Sub
            End Try
            ' Set only after the SQL header insert succeeds, matching the Access branch.
            RetIDCaja = SERIAL
            RetVentaIID = ventaid
            Try
                ' The copy reads t_ventasTEMP directly, so it must run before the DELETE below,
                ' which is skipped when this copy fails.
                consultacomand8.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal)" &
                " SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP " &
                " where Caja = @Caja and id = @id"
                consultacomand8.Parameters.Clear()
                consultacomand8.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                consultacomand8.Parameters.AddWithValue("@id", CStr(ventaid))
                consultacomand8.ExecuteNonQuery()
            Catch ex As Exception
                ' A failed copy leaves copiado False, so the DELETE below is skipped and the
                ' temporary lines stay in place.
                copiado = False
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                actualizainv()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                actsaldocred()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya sumado esta venta al credito del cliente."
                ERR3 = "Ocurrio un error al tratar de actualizar el credito del cliente con la venta reciente"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                regventcred()
            Catch ex As Exception
                ERR2 = "la venta no se registro en los pagos de credito, posiblemente esta no este visible"
                ERR3 = "Ocurrio un error al tratar de escribir la venta a credito en el sistema"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' The ticket values are filled exactly as in the Access branch, also outside any Try.
            tdesccliente = descli
            tdescglobal = PuntoVenta.Label27.Text
            tsubtotal = FormatCurrency(PagosMIXPV.Label12.Text)
            tiva = FormatCurrency(PagosMIXPV.Label13.Text)
            ttotal = FormatCurrency(PuntoVenta.Label14.Text)
            tpagoconcred = FormatCurrency(PagosMIXPV.TextBox5.Text)
            tpagocon = FormatCurrency(PagosMIXPV.TextBox12.Text)
            tcambio = FormatCurrency(PagosMIXPV.Label16.Text)
            tpuntosobt = puntosotorg
            tpcliente = nomcli
            tidrecibo = ventaid
            tserial = SERIAL
            tfpago = forpa
            tfecha = Date.Now
            tusuario = Usuario
            If Not imppos = "" Then
                SETPOS1()
            End If
            'ELIMINAR TEMPORALES
            Try
                consultacomand8.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and id = @id"
                consultacomand8.Parameters.Clear()
                consultacomand8.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                consultacomand8.Parameters.AddWithValue("@id", CStr(ventaid))
                ' As in the Access branch, the delete runs only when the line copy succeeded.
                If copiado Then consultacomand8.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                'actualizar id
                actualizaventaid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE HAGAN CAMBIO EN EL SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        End If
        ' Runs after either branch finishes. Every Exit Sub above skips it, including the credit
        ' check, the duplicate-header check, the payment-form check and a failed header insert.
        acompuntoventa()
    End Sub

End Module
