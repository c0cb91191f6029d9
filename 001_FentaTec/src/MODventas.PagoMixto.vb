' Completes a point-of-sale sale paid with a mix of cash, card, cheque, customer credit and wallet
' points, through an OleDb connection or a SQL Server connection chosen by TIPCON. pagofinalMIXTO
' first runs several checks: credit left on the customer, that the change text can be read, that
' no header exists yet for the sale id, and the wallet balance. If a check fails, it returns
' before the sale header is written. It then totals the pending lines in t_ventasTEMP and writes
' the t_ventasDetalle header. After that it copies the lines to t_ventasREG, updates stock, credit
' and the ticket, deletes the pending lines and advances the sale counter. AgregaParametro
' supplies every query parameter for both providers.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Module MODventas
    ''' <summary>
    ''' RetIDCaja and RetVentaIID are written only after the header insert succeeds; on every
    ''' earlier exit they keep what the caller passed. Payment amounts (efectivo, tcredito, cheque,
    ''' credito, monederov) and the sale key (SERIAL, ventaid) come from module-level state, and the
    ''' PagosMIXPV form supplies references, wallet amount and change.
    ''' </summary>
    Public Sub pagofinalMIXTO(ByRef RetIDCaja As String, ByRef RetVentaIID As Integer)
        Dim LimCre As Decimal, CreActual As Decimal, CreDisponible As Decimal
        Dim Nomcomple As String
        Dim fechventa As String
        Dim articulosg As Decimal
        Dim Subdescu As Decimal
        Dim subtotal As Decimal
        Dim iva As Decimal
        Dim contapat As Integer
        ' Stays True unless copying the lines into t_ventasREG fails; the DELETE of pending lines
        ' only executes while it is True.
        Dim copiado As Boolean = True

        Nomcomple = ""
        contapat = 0
        articulosg = 0
        Subdescu = 0
        subtotal = 0
        iva = 0
        ' Running totals over the pending lines, built in the loop after MUYMIX: Neto2 sums neto,
        ' subneto sums neto minus subdescuento, and subtotal sums subtotal minus subdescuento.
        Dim Neto2, subneto, subtotal2, subneto2 As Decimal
        Neto2 = 0
        subneto = 0
        subtotal2 = 0
        subneto2 = 0

        ' In a .NET custom format the "/" is replaced by the current culture's date separator, so
        ' the separator follows regional settings while the year, month, day order stays fixed.
        fechventa = Date.Today.ToString("yyyy/MM/dd")

        ' Stored as FormaPago in the header for every sale that passes through this method.
        Nomcomple = "PAGO MIXTO"

        Dim tabla As New DataTable
        ' With no customer-credit portion the balance check against the customer record is skipped
        ' entirely.
        If credito = 0 Then
            GoTo bmixto
        Else
            'aqui debemos verificar que alcance el credito del cliente para hacer el pago
            Dim clavectecre3 As String
            ' The customer key is read from the sale window's label; the same label text is later
            ' stored as IDCliente.
            clavectecre3 = PuntoVenta.Label31.Text
            If TIPCON = 1 Then
                Dim comandoelimina3 As New OleDbCommand
                Dim elimina3 As New OleDbDataAdapter
                comandoelimina3.Connection = DBACC
                elimina3 = New OleDbDataAdapter(comandoelimina3)
                comandoelimina3.CommandText = "SELECT * from t_clientes where ID = ?"
                AgregaParametro(comandoelimina3, "@ID", clavectecre3)
                elimina3.Fill(tabla)
                ' A missing client shows a warning and the method exits before anything is
                ' written.
                If tabla.Rows.Count = 0 Then
                    MsgBox("Cliente no Encontrado....", MsgBoxStyle.Exclamation)
                    Exit Sub
                Else
                    ' Val reads the leading number of the text and gives 0 for empty or
                    ' non-numeric values. Example: a limit of 5000 and a balance of 4200 leave 800
                    ' available, so a credit portion of 1000 fails. The dialog then shows both
                    ' figures and the sale stops.
                    CreActual = Val(tabla.Rows(0)("Balance").ToString)
                    LimCre = Val(tabla.Rows(0)("LimiteCredito").ToString)
                    CreDisponible = LimCre - CreActual
                    If credito > CreDisponible Then
                        MsgBox("Alerta el Credito del cliente a cambiado, se ha utilizado en otra maquina", MsgBoxStyle.Critical, "SIN CREDITO")
                        PagosMIXPV.TextBox14.Text = FormatCurrency(CreActual)
                        PagosMIXPV.TextBox13.Text = FormatCurrency(CreDisponible)
                        Exit Sub
                    End If
                End If
            Else
                Dim comandoelimina3 As New SqlCommand
                Dim elimina3 As New SqlDataAdapter
                ' Same check through the SQL Server connection; only the named @ID placeholder
                ' differs from the OleDb branch.
                comandoelimina3.Connection = BDEXP
                elimina3 = New SqlDataAdapter(comandoelimina3)
                comandoelimina3.CommandText = "SELECT * from t_clientes where ID = @ID"
                AgregaParametro(comandoelimina3, "@ID", clavectecre3)
                elimina3.Fill(tabla)
                If tabla.Rows.Count = 0 Then
                    MsgBox("Cliente no Encontrado....", MsgBoxStyle.Exclamation)
                    Exit Sub
                Else
                    CreActual = Val(tabla.Rows(0)("Balance").ToString)
                    LimCre = Val(tabla.Rows(0)("LimiteCredito").ToString)
                    CreDisponible = LimCre - CreActual
                    If credito > CreDisponible Then
                        MsgBox("Alerta el Credito del cliente a cambiado, se ha utilizado en otra maquina", MsgBoxStyle.Critical, "SIN CREDITO")
                        PagosMIXPV.TextBox14.Text = FormatCurrency(CreActual)
                        PagosMIXPV.TextBox13.Text = FormatCurrency(CreDisponible)
                        Exit Sub
                    End If
                End If
            End If
        End If
' Reached directly when there is no credit portion, or after the credit check passes.
bmixto:
        'tarjeta de credito
        Dim numaut As String
        Dim numtarj As String
        numaut = ""
        numtarj = ""

        ' Card references are read only when part of the payment went to card; otherwise empty
        ' strings are stored in the header.
        If tcredito <> 0 Then
            numaut = PagosMIXPV.TextBox6.Text
            numtarj = PagosMIXPV.TextBox7.Text
        End If

        'cheques
        Dim numref As String
        Dim numbanco As String
        numref = ""
        numbanco = ""
        ' Cheque number and bank are read only when part of the payment is by cheque; otherwise
        ' empty strings are stored.
        If cheque <> 0 Then
            numref = PagosMIXPV.TextBox3.Text
            numbanco = PagosMIXPV.TextBox4.Text
        End If

        ' Removes the customer row so the same table can be refilled; its columns remain.
        tabla.Clear()

        Dim cambio As Decimal
        Try
            ' FormatCurrency turns the label into currency text under the regional settings, and
            ' the assignment converts that text back to Decimal. Text that cannot make the round
            ' trip raises an error, which is reported as a regional configuration problem. The
            ' payment form is then enabled again.
            cambio = FormatCurrency(PagosMIXPV.Label16.Text)
        Catch ex As Exception
            MsgBox("Favor de checar la configuracion de region de windows.", MsgBoxStyle.Exclamation)
            PagosMIXPV.Enabled = True
            Exit Sub
        End Try

        ' Looks for an existing header with this register and sale id before any wallet, stock or
        ' credit change.
        Dim tabla2 As New DataTable
        Try
            If TIPCON = 1 Then
                Dim comandoelimina1 As New OleDbCommand
                Dim elimina4 As New OleDbDataAdapter
                comandoelimina1.CommandText = "SELECT * from t_ventasDetalle where Caja = ? and id = ?"
                AgregaParametro(comandoelimina1, "@Caja", SERIAL)
                AgregaParametro(comandoelimina1, "@id", CStr(ventaid))
                comandoelimina1.Connection = DBACC
                elimina4 = New OleDbDataAdapter(comandoelimina1)
                elimina4.Fill(tabla2)
            Else
                Dim comandoelimina1 As New SqlCommand
                Dim elimina4 As New SqlDataAdapter
                comandoelimina1.CommandText = "SELECT * from t_ventasDetalle where Caja = @Caja and id = @id"
                AgregaParametro(comandoelimina1, "@Caja", SERIAL)
                AgregaParametro(comandoelimina1, "@id", CStr(ventaid))
                comandoelimina1.Connection = BDEXP
                elimina4 = New SqlDataAdapter(comandoelimina1)
                elimina4.Fill(tabla2)
            End If
        Catch ex As Exception
            ERRCAP = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte.-------- SUB pagofinalMIXTO" & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
            ' A failed lookup closes the sale window as well as reporting.
            PuntoVenta.Dispose()
            Exit Sub
        End Try
        ' Any matching header means the sale id is already used, so nothing is written.
        If tabla2.Rows.Count <> 0 Then
            MsgBox("Se encontro que el id de la venta ya existe, reinicie el punto de venta para su reparacion", MsgBoxStyle.Critical)
            Exit Sub
        End If

        'SI UTILIZO MONEDERO, DEBEMOS RESTAR ESTOS PUNTOS, PORQUE NO SE BORRAN
        If PagosMIXPV.TextBox8.Text = "0" Then
            GoTo seguimosMIXTO
        End If
        If TIPCON = 1 Then
            Dim VerUsuMoned1 As New OleDbCommand
            Dim VerUsuMoned As New OleDbDataAdapter
            VerUsuMoned1.Connection = DBACC
            VerUsuMoned = New OleDbDataAdapter(VerUsuMoned1)
            VerUsuMoned1.CommandText = "SELECT * from t_monedero where Codigo = ?"
            AgregaParametro(VerUsuMoned1, "@Codigo", moneid)
            VerUsuMoned.Fill(tabla)
        Else
            Dim VerUsuMoned1 As New SqlCommand
            Dim VerUsuMoned As New SqlDataAdapter
            VerUsuMoned1.CommandText = "SELECT * from t_monedero where Codigo = @Codigo"
            AgregaParametro(VerUsuMoned1, "@Codigo", moneid)
            VerUsuMoned1.Connection = BDEXP
            VerUsuMoned = New SqlDataAdapter(VerUsuMoned1)
            VerUsuMoned.Fill(tabla)
        End If
        ' Takes the first row as the wallet for moneid and shows its current balance before
        ' comparing it with the amount entered.
        PagosMIXPV.TextBox10.Text = tabla.Rows(0)("Saldo").ToString
        If (Val(tabla.Rows(0)("Saldo").ToString)) < Val(PagosMIXPV.TextBox8.Text) Then
            MsgBox("El saldo del monedero es insuficiente para efectuar la operacion", MsgBoxStyle.Critical)
            Exit Sub
        End If
seguimosMIXTO:
        ' When the wallet was skipped by the first test, control reaches this label directly and
        ' this second test passes on to MUYMIX without deducting points.
        If PagosMIXPV.TextBox8.Text = "0" Then
            GoTo MUYMIX
        End If
        Try
            ' Wallet points are deducted here, before any header or stock change; a failure
            ' reports and stops the sale.
            disminuyepunt()
        Catch ex As Exception
            ERRCAP = "Hubo un error al bajar los puntos del usuario, la venta no se realizo.-------- SUB pagofinalMIXTO" & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try
        'SI EL VALIDADOR REGRESA 1 LA VENTA NO DEBE DE SEGUIR, SE DEBE ABONAR A ESE CLIENTE
        If monedvalidate = 1 Then
            MsgBox("El saldo del monedero se a reducido por otro punto de venta, no se realizara el pago.", MsgBoxStyle.Information)
            Exit Sub
        End If
' Every path joins here: with the wallet skipped, or with points deducted and the validator
' passed.
MUYMIX:
        'APARTIR DE AQUI SE EMPEXA A HACER CAMBIOS EN EL INVENTRIO
        tabla.Clear()
        Try
            If TIPCON = 1 Then
                Dim comandoelimina As New OleDbCommand
                Dim elimina As New OleDbDataAdapter
                comandoelimina.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and id = ?"
                AgregaParametro(comandoelimina, "@Caja", SERIAL)
                AgregaParametro(comandoelimina, "@id", CStr(ventaid))
                comandoelimina.Connection = DBACC
                elimina = New OleDbDataAdapter(comandoelimina)
                elimina.Fill(tabla)
            Else
                Dim comandoelimina As New SqlCommand
                Dim elimina As New SqlDataAdapter
                comandoelimina.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and id = @id"
                AgregaParametro(comandoelimina, "@Caja", SERIAL)
                AgregaParametro(comandoelimina, "@id", CStr(ventaid))
                comandoelimina.Connection = BDEXP
                elimina = New SqlDataAdapter(comandoelimina)
                elimina.Fill(tabla)
            End If
            ' A line with Tipo 4 and cantidad 250 adds 250 to articulosg, which is stored as
            ' Gramos; other types add to contapat, stored as CantArticulos. A line with neto 116,
            ' subtotal 100 and subdescuento 10 adds 10 to Subdescu and 116 to Neto2. It also adds
            ' 106 to subneto and 90 to subtotal.
            For Each campo As DataRow In tabla.Rows
                If campo("Tipo").ToString = "4" Then
                    articulosg = articulosg + Val(campo("cantidad").ToString)
                Else
                    contapat = contapat + Val(campo("cantidad").ToString)
                End If
                Subdescu = Subdescu + Val(campo("subdescuento").ToString)
                Neto2 = Neto2 + Val(campo("neto").ToString)
                subtotal2 = 0
                subneto2 = 0
                subneto2 = Val(campo("neto").ToString) - Val(campo("subdescuento").ToString)
                subneto = subneto + subneto2
                subtotal2 = Val(campo("subtotal").ToString) - Val(campo("subdescuento").ToString)
                subtotal = subtotal + subtotal2
            Next
        Catch ex As Exception
            ' Besides reporting, this failure disposes both the sale window and the payment
            ' window.
            ERRCAP = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte.-------- SUB pagofinalMIXTO" & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
            PuntoVenta.Dispose()
            PagosMIXPV.Dispose()
            Exit Sub
        End Try
        ' From here the OleDb and SQL Server branches run the same steps in the same order.
        If TIPCON = 1 Then
            Dim comando1 As New OleDbCommand
            ' The connection is used as it is; this method never opens or closes it.
            comando1.Connection = DBACC
            ' Points are granted only when the wallet feature is on and a wallet id is set;
            ' otherwise 0 is stored in PuntosRegalo.
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    ' Points are a percentage of the non-wallet tender less the change. Example:
                    ' cash 300, card 200, cheque 0, credit 0, change 50 and moneporcent 2 give
                    ' (500 − 50) × 2 / 100 = 9 points. The value is computed before the header
                    ' insert because it is stored there.
                    puntosotorg = ((((efectivo + cheque + tcredito + credito) - cambio) * moneporcent) / (100))
                    Try
                        ' A failure to add points is reported but the sale continues.
                        agregapuntos()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = "Puede ser que no se hayan agregado los puntos correctamente..-------- SUB agregapuntos" & vbNewLine & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If
            ' Always stored as an empty FormaPagoCFID.
            Dim clavectecre As String
            clavectecre = ""
            Dim comprobante As String
            comprobante = "1"
            ' Pagada is "0" when any part is owed on customer credit and "1" otherwise.
            If credito > 0 Then
                comprobante = "0"
            End If
            Try
                ' OleDb binds each ? by position, not by name, so the AgregaParametro calls below
                ' must follow the order of the ? marks. The literal values fill IDComi,
                ' Monedapago, Cancelada, Ticket ('1'), Remision, Facturada and FacturadaCFID.
                comando1.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [IDMonedero], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Efectivo], [Tcredito], [CreditoCli], [Cheque], [Monedero], [Cambio], [MonederoAcu], [MonederoAbo], [PuntosRegalo], [IDPuntosregalo], [NumtarjCredito], [NumAutoriza], [NumCheque], [BancoCheque], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) Values (?,?,'0',?,?,?,?,?,?,?,?,?,?,?,?,?,'0',?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0','1','0','0',?,'0')"
                ' comando1 is reused for every statement in this branch, so each statement clears
                ' the previous parameters first.
                comando1.Parameters.Clear()
                AgregaParametro(comando1, "@Caja", SERIAL)
                AgregaParametro(comando1, "@Cajero", Usuario)
                AgregaParametro(comando1, "@ID", CStr(ventaid))
                AgregaParametro(comando1, "@CorteX", CStr(CorteXid))
                AgregaParametro(comando1, "@IDCliente", PuntoVenta.Label31.Text)
                AgregaParametro(comando1, "@IDSucursal", idsucursal)
                AgregaParametro(comando1, "@IDMonedero", moneid)
                AgregaParametro(comando1, "@Fechaventa", fechventa)
                AgregaParametro(comando1, "@CantArticulos", CStr(contapat))
                AgregaParametro(comando1, "@Gramos", CStr(articulosg))
                AgregaParametro(comando1, "@Descuentos", CStr(subtotal))
                AgregaParametro(comando1, "@Subtotal", CStr(Subdescu))
                AgregaParametro(comando1, "@Impuesto", CStr(subneto))
                AgregaParametro(comando1, "@Neto", CStr(Neto2))
                AgregaParametro(comando1, "@FormaPago", Nomcomple)
                AgregaParametro(comando1, "@Efectivo", CStr(efectivo))
                AgregaParametro(comando1, "@Tcredito", CStr(tcredito))
                AgregaParametro(comando1, "@CreditoCli", CStr(credito))
                AgregaParametro(comando1, "@Cheque", CStr(cheque))
                AgregaParametro(comando1, "@Monedero", CStr(monederov))
                ' Cambio is stored as formatted currency text, while the other amounts go through
                ' CStr.
                AgregaParametro(comando1, "@Cambio", FormatCurrency(PagosMIXPV.Label16.Text))
                AgregaParametro(comando1, "@MonederoAcu", CStr(saldoACU))
                AgregaParametro(comando1, "@MonederoAbo", CStr(saldoABO))
                AgregaParametro(comando1, "@PuntosRegalo", CStr(puntosotorg))
                AgregaParametro(comando1, "@IDPuntosregalo", moneid)
                AgregaParametro(comando1, "@NumtarjCredito", numaut)
                AgregaParametro(comando1, "@NumAutoriza", numtarj)
                AgregaParametro(comando1, "@NumCheque", numref)
                AgregaParametro(comando1, "@BancoCheque", numbanco)
                AgregaParametro(comando1, "@Pagada", comprobante)
                AgregaParametro(comando1, "@FormaPagoCFID", clavectecre)
                comando1.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                ' The header was not written, so the wallet part taken at seguimosMIXTO goes back
                ' to the card, nothing else is attempted and the returned ids keep their incoming
                ' values.
                If PagosMIXPV.TextBox8.Text <> "0" Then regresapuntos()
                Exit Sub
            End Try
            'DEBO RETORNAR LOS ID QUE ESTEN INVOLUCRADOS PARA PODER EMPEXAR A HACER EL PAGO
            RetIDCaja = SERIAL
            RetVentaIID = ventaid

            Try
                ' The pending lines are copied while they still exist; this must run before the
                ' DELETE below. A failure only reports, leaving a header with no lines, and the
                ' DELETE is then skipped so the lines stay in t_ventasTEMP.
                comando1.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and id = ?"
                comando1.Parameters.Clear()
                AgregaParametro(comando1, "@Caja", SERIAL)
                AgregaParametro(comando1, "@id", CStr(ventaid))
                comando1.ExecuteNonQuery()
            Catch ex As Exception
                copiado = False
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                ' Stock is updated after the copy step whether or not the copy succeeded; a
                ' failure only reports.
                actualizainv()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' The customer balance and the credit-sale record are written only for a credit
            ' portion. Each has its own Try, so one failing does not block the other.
            If credito > 0 Then
                Try
                    actsaldocred()
                Catch ex As Exception
                    ERR2 = "Posiblemente no se haya sumado esta venta al credito del cliente."
                    ERR3 = "Ocurrio un error al tratar de actualizar el credito del cliente con la venta reciente"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try
                Try
                    regventcred()
                Catch ex As Exception
                    ERR2 = "la venta no se registro en los pagos de credito, posiblemente esta no este visible"
                    ERR3 = "Ocurrio un error al tratar de escribir la venta a credito en el sistema"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try
            End If
            ' The ticket is printed only when imppos is not empty; a print failure leaves the
            ' recorded sale as it is.
            If imppos <> "" Then
                Try
                    SETPOSMIX()
                Catch ex As Exception
                    ERR2 = "La venta se registro correctamente pero no se pudo imprimir el ticket, favor de contactar a soporte"
                    ERR3 = "Ocurrio un error al imprimir el ticket " & ventaid
                    ERRCAP = ERR3 & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try
            End If
            Try
                comando1.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and id = ?"
                comando1.Parameters.Clear()
                AgregaParametro(comando1, "@caja", SERIAL)
                AgregaParametro(comando1, "@id", CStr(ventaid))
                If copiado Then comando1.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                ' Runs once the header exists, after the DELETE, whatever happened in the steps
                ' between.
                actualizaventaid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        Else
            ' SQL Server branch; apart from the placeholders, it differs from the OleDb branch
            ' only in the header-failure handling below.
            Dim comando1 As New SqlCommand
            comando1.Connection = BDEXP
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    puntosotorg = ((((efectivo + cheque + tcredito + credito) - cambio) * moneporcent) / (100))
                    Try
                        agregapuntos()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If
            Dim clavectecre As String
            clavectecre = ""
            Dim comprobante As String
            comprobante = "1"
            If credito > 0 Then
                comprobante = "0"
            End If
            Try
                ' SqlClient matches the @names, and the parameter calls keep the same order as in
                ' the OleDb branch.
                comando1.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [IDMonedero], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Efectivo], [Tcredito], [CreditoCli], [Cheque], [Monedero], [Cambio], [MonederoAcu], [MonederoAbo], [PuntosRegalo], [IDPuntosregalo], [NumtarjCredito], [NumAutoriza], [NumCheque], [BancoCheque], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) Values (@Caja,@Cajero,'0',@ID,@CorteX,@IDCliente,@IDSucursal,@IDMonedero,@Fechaventa,@CantArticulos,@Gramos,@Descuentos,@Subtotal,@Impuesto,@Neto,@FormaPago,'0',@Efectivo,@Tcredito,@CreditoCli,@Cheque,@Monedero,@Cambio,@MonederoAcu,@MonederoAbo,@PuntosRegalo,@IDPuntosregalo,@NumtarjCredito,@NumAutoriza,@NumCheque,@BancoCheque,@Pagada,'0','1','0','0',@FormaPagoCFID,'0')"
                comando1.Parameters.Clear()
                AgregaParametro(comando1, "@Caja", SERIAL)
                AgregaParametro(comando1, "@Cajero", Usuario)
                AgregaParametro(comando1, "@ID", CStr(ventaid))
                AgregaParametro(comando1, "@CorteX", CStr(CorteXid))
                AgregaParametro(comando1, "@IDCliente", PuntoVenta.Label31.Text)
                AgregaParametro(comando1, "@IDSucursal", idsucursal)
                AgregaParametro(comando1, "@IDMonedero", moneid)
                AgregaParametro(comando1, "@Fechaventa", fechventa)
                AgregaParametro(comando1, "@CantArticulos", CStr(contapat))
                AgregaParametro(comando1, "@Gramos", CStr(articulosg))
                AgregaParametro(comando1, "@Descuentos", CStr(subtotal))
                AgregaParametro(comando1, "@Subtotal", CStr(Subdescu))
                AgregaParametro(comando1, "@Impuesto", CStr(subneto))
                AgregaParametro(comando1, "@Neto", CStr(Neto2))
                AgregaParametro(comando1, "@FormaPago", Nomcomple)
                AgregaParametro(comando1, "@Efectivo", CStr(efectivo))
                AgregaParametro(comando1, "@Tcredito", CStr(tcredito))
                AgregaParametro(comando1, "@CreditoCli", CStr(credito))
                AgregaParametro(comando1, "@Cheque", CStr(cheque))
                AgregaParametro(comando1, "@Monedero", CStr(monederov))
                AgregaParametro(comando1, "@Cambio", FormatCurrency(PagosMIXPV.Label16.Text))
                AgregaParametro(comando1, "@MonederoAcu", CStr(saldoACU))
                AgregaParametro(comando1, "@MonederoAbo", CStr(saldoABO))
                AgregaParametro(comando1, "@PuntosRegalo", CStr(puntosotorg))
                AgregaParametro(comando1, "@IDPuntosregalo", moneid)
                AgregaParametro(comando1, "@NumtarjCredito", numaut)
                AgregaParametro(comando1, "@NumAutoriza", numtarj)
                AgregaParametro(comando1, "@NumCheque", numref)
                AgregaParametro(comando1, "@BancoCheque", numbanco)
                AgregaParametro(comando1, "@Pagada", comprobante)
                AgregaParametro(comando1, "@FormaPagoCFID", clavectecre)
                comando1.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                ' Besides returning the wallet points, this branch disposes the sale window before
                ' leaving; the returned ids stay unchanged.
                If PagosMIXPV.TextBox8.Text <> "0" Then regresapuntos()
                PuntoVenta.Dispose()
                Exit Sub
            End Try
            'DEBO RETORNAR LOS ID QUE ESTEN INVOLUCRADOS PARA PODER EMPEXAR A HACER EL PAGO
            RetIDCaja = SERIAL
            RetVentaIID = ventaid

            Try
                ' Copies the pending lines before the DELETE further down, as in the OleDb branch;
                ' a failure clears copiado.
                comando1.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @Caja and id = @id"
                comando1.Parameters.Clear()
                AgregaParametro(comando1, "@Caja", SERIAL)
                AgregaParametro(comando1, "@id", CStr(ventaid))
                comando1.ExecuteNonQuery()
            Catch ex As Exception
                copiado = False
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                actualizainv()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' As in the OleDb branch, both credit steps run only for a credit portion and each
            ' reports its own failure.
            If credito > 0 Then
            Try
                actsaldocred()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya sumado esta venta al credito del cliente."
                ERR3 = "Ocurrio un error al tratar de actualizar el credito del cliente con la venta reciente"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                regventcred()
            Catch ex As Exception
                ERR2 = "la venta no se registro en los pagos de credito, posiblemente esta no este visible"
                ERR3 = "Ocurrio un error al tratar de escribir la venta a credito en el sistema"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            End If
            If imppos <> "" Then
                Try
                    SETPOSMIX()
                Catch ex As Exception
                    ERR2 = "La venta se registro correctamente pero no se pudo imprimir el ticket, favor de contactar a soporte"
                    ERR3 = "Ocurrio un error al imprimir el ticket " & ventaid
                    ERRCAP = ERR3 & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try
            End If
            Try
                comando1.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and id = @id"
                comando1.Parameters.Clear()
                AgregaParametro(comando1, "@caja", SERIAL)
                AgregaParametro(comando1, "@id", CStr(ventaid))
                ' The pending lines are deleted only if the copy into t_ventasREG succeeded.
                If copiado Then comando1.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                actualizaventaid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE HAGAN CAMBIO EN EL SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        End If
        ' Reached after either branch finishes, even when later steps only reported errors; no
        ' earlier Exit Sub reaches it.
        acompuntoventa()
    End Sub

    ''' <summary>
    ''' Builds the parameter through IDbCommand, so one helper serves both OleDbCommand and
    ''' SqlCommand. A Nothing value is stored as an empty string. Every value goes in as text, and
    ''' the database converts it to the column type.
    ''' </summary>
    Private Sub AgregaParametro(ByVal comando As IDbCommand, ByVal nombre As String, ByVal valor As String)
        Dim parametro As IDbDataParameter = comando.CreateParameter()
        parametro.ParameterName = nombre
        parametro.Value = If(valor, "")
        comando.Parameters.Add(parametro)
    End Sub
End Module
