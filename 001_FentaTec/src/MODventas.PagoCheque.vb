' Records a cheque payment as a finished sale and closes it out. Both database paths, OleDb on
' DBACC when TIPCON is 1 and SqlClient on BDEXP otherwise, follow the same sequence. First the
' routine sums the sale's lines from t_ventasTEMP and refuses to go on if t_ventasDetalle already
' has that Caja/ID. It then writes the sale header, copies the lines into t_ventasREG, updates
' inventory, fills the module-level ticket values and prints. Last, it clears the temporary lines
' and advances the sale counter. Module-wide state such as SERIAL, ventaid, the PuntoVenta and
' PagosMIXPV forms and the ERR2/ERR3/ERRCAP error strings ties these steps together.
Imports System.Data.SqlClient
Imports System.Diagnostics.FileVersionInfo
Imports System.Drawing.Graphics
Imports FentaTec.PuntoVenta
Imports System.Drawing.Printing
Partial Module MODventas

#Region "PAGO MIXTO"

    ''' <summary>
    ''' Finalises the current sale, identified by SERIAL and ventaid. It hands those two values back
    ''' through RetIDCaja and RetVentaIID only once the header row in t_ventasDetalle has been
    ''' inserted. An exit before that point leaves both ByRef arguments exactly as the caller passed
    ''' them in.
    ''' </summary>
    Public Sub pagofinal3(ByRef RetIDCaja As String, ByRef RetVentaIID As Integer)
        ' ChequeNUM and ChequeBANC are filled from PagosMIXPV.TextBox3 and TextBox4, and they are
        ' stored as the Numcheque and Bancocheque columns of the header.
        Dim tipop, ChequeNUM, ChequeBANC As String
        Dim dr As DataRow
        Dim cantidadarts As Integer
        Dim gramosartsN As Decimal
        Dim totalsinimpuesto As Decimal
        Dim Subt As Decimal = 0
        Dim subd As Decimal = 0
        Dim impuest As Decimal = 0
        Dim fech As String
        ' This flag starts True and turns False only when copying lines into t_ventasREG fails. In
        ' that case the t_ventasTEMP rows are kept, so the sale's articles are not lost.
        Dim lineasCopiadas As Boolean = True
        ' The payment type is set here and never reassigned, so the mapping further down always
        ' gives tpago = "Cheque", and FormaPago is stored as "CHEQUE".
        tipop = "CHEQUE"
        cantidadarts = 0
        gramosartsN = 0
        totalsinimpuesto = 0
        '***obteniendo totales
        Dim DT As DataTable
        DT = New DataTable
        ChequeNUM = ""
        ChequeBANC = ""
        ' In a .NET custom format string, "/" is replaced by the current culture's date separator.
        ' The stored text therefore has the year-month-day order, but its separator depends on the
        ' machine's culture.
        fech = Date.Today.ToString("yyyy/MM/dd")
        ChequeNUM = PagosMIXPV.TextBox3.Text
        ChequeBANC = PagosMIXPV.TextBox4.Text
        Try
            'CALCULO DE TOTAL
            If TIPCON = 1 Then

                ' OleDb uses positional "?" placeholders, so the parameters must be added in the
                ' same order as the placeholders appear in the SQL text. The names passed to
                ' AddWithValue are ignored.
                Dim Consulta As New OleDb.OleDbCommand
                Dim da As New OleDb.OleDbDataAdapter
                Consulta.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and id = ?"
                Consulta.Parameters.AddWithValue("?", If(SERIAL, ""))
                Consulta.Parameters.AddWithValue("?", CStr(ventaid))
                Consulta.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(Consulta)
                da.Fill(DT)
            Else
                ' This is the SQL Server path. Its parameters are bound by name, so their order
                ' does not matter here, unlike on the OleDb path.
                Dim Consulta As New SqlClient.SqlCommand
                Dim da As New SqlClient.SqlDataAdapter
                Consulta.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and id = @ID"
                Consulta.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                Consulta.Parameters.AddWithValue("@ID", CStr(ventaid))
                Consulta.Connection = BDEXP
                da = New SqlClient.SqlDataAdapter(Consulta)
                da.Fill(DT)
            End If
            ' The totals are built line by line from the temporary table. With no rows every total
            ' stays 0, and the sale is still recorded with zero amounts.
            For Each dr In DT.Rows
                ' Lines whose Tipo is "4" add their quantity to gramosartsN. All other lines add
                ' to cantidadarts, which is an Integer, so a fractional quantity there is rounded
                ' when it is added.
                If dr("Tipo").ToString = "4" Then
                    gramosartsN += Val(dr("cantidad").ToString)
                Else
                    cantidadarts += Val(dr("cantidad").ToString)
                End If
                ' subd collects the line discounts, while totalsinimpuesto sums neto before any
                ' discount. For example, a line with subtotal 100, neto 116 and subdescuento 10
                ' adds 10 to subd, 116 to totalsinimpuesto, 106 to impuest and 90 to Subt.
                subd += Val(dr("subdescuento").ToString)
                totalsinimpuesto += Val(dr("neto").ToString)
                Dim subtotal As Decimal
                Dim netoT As Decimal
                subtotal = 0
                netoT = 0
                netoT = Val(dr("neto").ToString) - Val(dr("subdescuento").ToString)
                impuest = impuest + netoT
                subtotal = Val(dr("subtotal").ToString) - Val(dr("subdescuento").ToString)
                Subt = Subt + subtotal
            Next
        Catch ex As Exception
            ' A failure while reading the totals is fatal. The screen is captured, the error form
            ' is shown, and PuntoVenta is disposed before the routine leaves without writing
            ' anything.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinal2 - Seccion calculo de ventas"
            ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
            capturapantalla()
            EnvioError.Show()
            PuntoVenta.Dispose()
            Exit Sub
        End Try
        'Comprobar si hay id duplicado########################################################################################################################################################
        Dim Dtcomprueba As New DataTable
        ' This looks for an existing header with the same Caja and ID. It runs before any insert,
        ' so a counter that is out of step cannot produce two sales with the same key.
        Try
            If TIPCON = 1 Then

                Dim Consulta As New OleDb.OleDbCommand
                Dim da As New OleDb.OleDbDataAdapter
                Consulta.CommandText = "SELECT * from t_ventasDetalle where Caja = ? and id = ?"
                Consulta.Parameters.AddWithValue("?", If(SERIAL, ""))
                Consulta.Parameters.AddWithValue("?", CStr(ventaid))
                Consulta.Connection = DBACC
                da = New OleDb.OleDbDataAdapter(Consulta)
                da.Fill(Dtcomprueba)
            Else
                Dim consulta As New SqlClient.SqlCommand
                Dim dataa As New SqlClient.SqlDataAdapter
                consulta.CommandText = "SELECT * from t_ventasDetalle where Caja = @Caja and id = @ID"
                consulta.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                consulta.Parameters.AddWithValue("@ID", CStr(ventaid))
                consulta.Connection = BDEXP
                dataa = New SqlClient.SqlDataAdapter(consulta)
                dataa.Fill(Dtcomprueba)
            End If
        Catch ex As Exception
            ERRCAP = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte.-------- SUB pagofinalMIXTO" + vbCrLf + ex.Message
            capturapantalla()
            EnvioError.Show()
            PuntoVenta.Dispose()
            Exit Sub
        End Try
        ' When a duplicate is found, the routine warns the user and returns. Nothing is written,
        ' PuntoVenta is not disposed, and acompuntoventa is not called.
        If Not Dtcomprueba.Rows.Count = 0 Then
            MsgBox("Se encontro que el id de la venta ya existe, reinicie el punto de venta para su reparacion", MsgBoxStyle.Critical)
            Exit Sub
        End If
        'Comprobacion ID completa.
        '*********************************************************************************
        DT.Clear()
        ' This branch writes the sale through Access/OleDb. The Else branch repeats the same steps
        ' against SQL Server, so any change made to one branch must also be made to the other.
        If TIPCON = 1 Then
            '*******PASANDO TICKET************
            '*************************************************************************************************************************************
            Dim Consulta As New OleDb.OleDbCommand
            Consulta.Connection = DBACC
            ' Loyalty points are given only when the wallet feature is active and a wallet id is
            ' present. Otherwise puntosotorg is 0 and is stored as 0.
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    ' The points are a percentage of the undiscounted neto total. For example, 500
                    ' × 2 / 100 gives 10 points, computed before agregapuntos is called.
                    puntosotorg = totalsinimpuesto * moneporcent / 100
                    ' A failure while adding points is reported but does not stop the sale. The
                    ' header still records puntosotorg even if the points were not credited.
                    Try
                        Call agregapuntos()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If
            ' tpago becomes the FormaPagoCFID column. Any tipop value outside the listed ones
            ' aborts the routine before the header is written.
            Dim tpago As String = ""
            If tipop = "T.CREDITO" Then
                If PagosMIXPV.RadioButton1.Checked = True Then
                    tpago = "Tarjeta de crédito"
                Else
                    tpago = "Tarjeta de débito"
                End If
            ElseIf tipop = "EFECTIVO" Then
                tpago = "Efectivo"
            ElseIf tipop = "CHEQUE" Then
                tpago = "Cheque"
            ElseIf tipop = "MONEDERO" Then
                tpago = "Efectivo"
            ElseIf tipop = "CREDITO" Then
                tpago = "Efectivo"
            Else
                MsgBox("Error con la forma de pago, COntactese con soporte.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            'crea la venta detalle
            Try
                ' The literal values mark the sale as paid ('1'), not cancelled ('0'), issued as a
                ' ticket ('1'), not a remision and not invoiced. IDComi and Monedapago are also
                ' stored as '0'. There are 21 placeholders, matching the 21 parameters added
                ' below.
                Consulta.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Cheque], [Cambio], [PuntosRegalo], [IDPuntosregalo], [Numcheque], [Bancocheque], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) Values (?, ?, '0', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '0', ?, ?, ?, ?, ?, ?, '1', '0', '1', '0', '0', ?, '0')"
                ' Consulta is reused for every statement in this branch. Clearing its parameters
                ' first stops values from an earlier command from shifting the positional
                ' bindings.
                Consulta.Parameters.Clear()
                Consulta.Parameters.AddWithValue("?", If(SERIAL, ""))
                Consulta.Parameters.AddWithValue("?", If(Usuario, ""))
                Consulta.Parameters.AddWithValue("?", CStr(ventaid))
                Consulta.Parameters.AddWithValue("?", CStr(CorteXid))
                Consulta.Parameters.AddWithValue("?", PuntoVenta.Label31.Text)
                Consulta.Parameters.AddWithValue("?", If(idsucursal, ""))
                Consulta.Parameters.AddWithValue("?", fech)
                Consulta.Parameters.AddWithValue("?", CStr(cantidadarts))
                Consulta.Parameters.AddWithValue("?", CStr(gramosartsN))
                Consulta.Parameters.AddWithValue("?", CStr(Subt))
                Consulta.Parameters.AddWithValue("?", CStr(subd))
                Consulta.Parameters.AddWithValue("?", CStr(impuest))
                Consulta.Parameters.AddWithValue("?", CStr(totalsinimpuesto))
                Consulta.Parameters.AddWithValue("?", tipop)
                ' The Cheque column receives the whole undiscounted neto total, and Cambio is
                ' taken as text from PagosMIXPV.Label16.
                Consulta.Parameters.AddWithValue("?", CStr(totalsinimpuesto))
                Consulta.Parameters.AddWithValue("?", PagosMIXPV.Label16.Text)
                Consulta.Parameters.AddWithValue("?", CStr(puntosotorg))
                Consulta.Parameters.AddWithValue("?", If(moneid, ""))
                Consulta.Parameters.AddWithValue("?", ChequeNUM)
                Consulta.Parameters.AddWithValue("?", ChequeBANC)
                Consulta.Parameters.AddWithValue("?", tpago)
                ' If this insert fails, the sale is not recorded. The routine then disposes
                ' PuntoVenta and exits before copying lines, updating inventory or touching the
                ' counter.
                Consulta.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
                PuntoVenta.Dispose()
                Exit Sub
            End Try
            ' The return values are set only after the header exists, so the caller can rely on
            ' them pointing to a stored sale.
            RetIDCaja = SERIAL
            RetVentaIID = ventaid
            Try
                ' This copies every temporary line of this Caja and ID into t_ventasREG inside the
                ' database, using a single INSERT…SELECT statement.
                Consulta.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and id = ?"
                Consulta.Parameters.Clear()
                Consulta.Parameters.AddWithValue("?", If(SERIAL, ""))
                Consulta.Parameters.AddWithValue("?", CStr(ventaid))
                Consulta.ExecuteNonQuery()
            Catch ex As Exception
                ' A failed copy leaves a header with no linked articles. The flag keeps the
                ' temporary rows so that the lines still exist in t_ventasTEMP.
                lineasCopiadas = False
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                ' The inventory update runs even when copying the lines failed. Its own failure is
                ' only reported, and the routine continues.
                Call actualizainv()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            '###############################################################################################################################
            '$$$$$$$$$ PASA AQUI DESCLIENTEYGLOBAL
            '###############################################################################################################################
            tdesccliente = descli
            ' The t-prefixed module values are assigned here and below, before SETPOS1 is called
            ' and before the temporary rows are deleted.
            tdescglobal = PuntoVenta.Label27.Text
            '###############################################################################################################################
            '$$$$$$$$$ PASA AQUI DESCLIENTEYGLOBAL
            '###############################################################################################################################
            tsubtotal = (FormatCurrency(PagosMIXPV.Label12.Text))
            ' FormatCurrency turns each label's text into a currency string using the current
            ' culture's format.
            tiva = (FormatCurrency(PagosMIXPV.Label13.Text))
            ttotal = (FormatCurrency(PuntoVenta.Label14.Text))
            tpagocon = (FormatCurrency(PagosMIXPV.TextBox2.Text))
            tchequenum = PagosMIXPV.TextBox3.Text
            tchequebanc = PagosMIXPV.TextBox4.Text
            tpuntosobt = puntosotorg
            tpcliente = nomcli
            ' The receipt id and serial match the Caja and ID just used for the header row.
            tidrecibo = ventaid
            tserial = SERIAL
            tfpago = tipop
            tfecha = Date.Now
            tusuario = Usuario
            ' Printing through SETPOS1 happens only when imppos holds a non-empty value.
            If imppos <> "" Then
                SETPOS1()
            End If
            'vaciando archivos temporales
            If lineasCopiadas Then
            ' The temporary lines are deleted only after they have been copied, so a sale whose
            ' copy failed keeps its lines in t_ventasTEMP.
            Try
                Consulta.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and id = ?"
                Consulta.Parameters.Clear()
                Consulta.Parameters.AddWithValue("?", If(SERIAL, ""))
                Consulta.Parameters.AddWithValue("?", CStr(ventaid))
                Consulta.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            End If
            Try
                ' The sale counter is advanced last, after the rows for the current ventaid have
                ' been written and cleared. A failure here is reported but does not undo the sale.
                Call actualizaventaid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE HAGAN CAMBIO EN EL SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        Else
            '*******PASANDO TICKET************
            '*************************************************************************************************************************************
            Dim Consulta As New SqlClient.SqlCommand
            ' The SQL Server path runs the same sequence on BDEXP with a single reused SqlCommand,
            ' including the points, the tpago mapping, the header, the line copy, inventory, the
            ' ticket values, the delete and the counter.
            Consulta.Connection = BDEXP
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    ' As in the OleDb branch, the points are derived from the undiscounted total.
                    ' For example, 1,000 × 5 / 100 gives 50.
                    puntosotorg = totalsinimpuesto * moneporcent / 100
                    Try
                        Call agregapuntos()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If
            Dim tpago As String = ""
            If tipop = "T.CREDITO" Then
                If PagosMIXPV.RadioButton1.Checked = True Then
                    tpago = "Tarjeta de crédito"
                Else
                    tpago = "Tarjeta de débito"
                End If
            ElseIf tipop = "EFECTIVO" Then
                tpago = "Efectivo"
            ElseIf tipop = "CHEQUE" Then
                tpago = "Cheque"
            ElseIf tipop = "MONEDERO" Then
                tpago = "Efectivo"
            ElseIf tipop = "CREDITO" Then
                tpago = "Efectivo"
            Else
                MsgBox("Error con la forma de pago, COntactese con soporte.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            Try
                ' The named parameters carry the same values as the positional OleDb ones, and the
                ' header takes the same fixed literals for paid, cancelled, ticket, remision and
                ' invoiced.
                Consulta.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Cheque], [Cambio], [PuntosRegalo], [IDPuntosregalo], [Numcheque], [Bancocheque], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) Values (@Caja, @Cajero, '0', @ID, @CorteX, @IDCliente, @IDSucursal, @Fechaventa, @CantArticulos, @Gramos, @Descuentos, @Subtotal, @Impuesto, @Neto, @FormaPago, '0', @Cheque, @Cambio, @PuntosRegalo, @IDPuntosregalo, @Numcheque, @Bancocheque, '1', '0', '1', '0', '0', @FormaPagoCFID, '0')"
                Consulta.Parameters.Clear()
                Consulta.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                Consulta.Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                Consulta.Parameters.AddWithValue("@ID", CStr(ventaid))
                Consulta.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                Consulta.Parameters.AddWithValue("@IDCliente", PuntoVenta.Label31.Text)
                Consulta.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                Consulta.Parameters.AddWithValue("@Fechaventa", fech)
                Consulta.Parameters.AddWithValue("@CantArticulos", CStr(cantidadarts))
                Consulta.Parameters.AddWithValue("@Gramos", CStr(gramosartsN))
                Consulta.Parameters.AddWithValue("@Descuentos", CStr(Subt))
                Consulta.Parameters.AddWithValue("@Subtotal", CStr(subd))
                Consulta.Parameters.AddWithValue("@Impuesto", CStr(impuest))
                Consulta.Parameters.AddWithValue("@Neto", CStr(totalsinimpuesto))
                Consulta.Parameters.AddWithValue("@FormaPago", tipop)
                Consulta.Parameters.AddWithValue("@Cheque", CStr(totalsinimpuesto))
                Consulta.Parameters.AddWithValue("@Cambio", PagosMIXPV.Label16.Text)
                Consulta.Parameters.AddWithValue("@PuntosRegalo", CStr(puntosotorg))
                Consulta.Parameters.AddWithValue("@IDPuntosregalo", If(moneid, ""))
                Consulta.Parameters.AddWithValue("@Numcheque", ChequeNUM)
                Consulta.Parameters.AddWithValue("@Bancocheque", ChequeBANC)
                Consulta.Parameters.AddWithValue("@FormaPagoCFID", tpago)
                ' A failed insert here also disposes PuntoVenta and leaves without setting the
                ' return values.
                Consulta.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
                PuntoVenta.Dispose()
                Exit Sub
            End Try
            RetIDCaja = SERIAL
            RetVentaIID = ventaid
            Try
                ' The same server-side copy is bound by @Caja and @ID, so only the lines of this
                ' sale move into t_ventasREG.
                Consulta.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @Caja and id = @ID"
                Consulta.Parameters.Clear()
                Consulta.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                Consulta.Parameters.AddWithValue("@ID", CStr(ventaid))
                Consulta.ExecuteNonQuery()
            Catch ex As Exception
                ' Clearing the flag here stops the later DELETE, which keeps the temporary lines
                ' of a sale whose copy failed.
                lineasCopiadas = False
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                Call actualizainv()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            '###############################################################################################################################
            '$$$$$$$$$ PASA AQUI DESCLIENTEYGLOBAL
            '###############################################################################################################################
            tdesccliente = descli
            tdescglobal = PuntoVenta.Label27.Text
            '###############################################################################################################################
            '$$$$$$$$$ PASA AQUI DESCLIENTEYGLOBAL
            '###############################################################################################################################
            tsubtotal = (FormatCurrency(PagosMIXPV.Label12.Text))
            tiva = (FormatCurrency(PagosMIXPV.Label13.Text))
            ttotal = (FormatCurrency(PuntoVenta.Label14.Text))
            tpagocon = (FormatCurrency(PagosMIXPV.TextBox2.Text))
            tchequenum = PagosMIXPV.TextBox3.Text
            tchequebanc = PagosMIXPV.TextBox4.Text
            tpuntosobt = puntosotorg
            tpcliente = nomcli
            tidrecibo = ventaid
            tserial = SERIAL
            tfpago = tipop
            tfecha = Date.Now
            tusuario = Usuario
            ' The ticket is printed only when imppos is non-empty, using the t-prefixed values set
            ' just above.
            If imppos <> "" Then
                SETPOS1()
            End If
            If lineasCopiadas Then
            Try
                ' The DELETE uses the same Caja and ID as the copy, so it removes exactly the rows
                ' that were moved into t_ventasREG.
                Consulta.CommandText = "DELETE FROM t_ventasTEMP where caja = @Caja and id = @ID"
                Consulta.Parameters.Clear()
                Consulta.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                Consulta.Parameters.AddWithValue("@ID", CStr(ventaid))
                Consulta.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            End If
            Try
                ' A counter failure is reported as serious but is not fatal, and control still
                ' reaches acompuntoventa.
                Call actualizaventaid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE HAGAN CAMBIO EN EL SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        End If
        ' This runs only when neither a fatal error nor the duplicate check has caused an exit,
        ' whichever database path was used.
        acompuntoventa()
    End Sub
#End Region
End Module
