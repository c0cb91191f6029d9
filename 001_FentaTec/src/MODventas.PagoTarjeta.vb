' Finalizes a card payment for the sale identified by the module-level SERIAL and ventaid. It
' reads that sale's temporary line rows and totals them, then awards loyalty points and writes one
' header row into t_ventasDetalle. After that it copies the lines into t_ventasREG, updates
' inventory, fills the ticket globals and prints, removes the temporary rows, and advances the
' sale counter before calling acompuntoventa. TIPCON = 1 runs the sequence against the OleDb
' connection DBACC, and any other value runs it against the SQL Server connection BDEXP. The two
' branches perform the same steps in the same order. Failures are reported through ERR2, ERR3,
' ERRCAP, capturapantalla and EnvioError.Show; some of them end the sale early and others let it
' continue.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Module MODventas


    ''' <summary>
    ''' RetIDCaja and RetVentaIID are assigned only after the header insert succeeds. If the method
    ''' leaves earlier (a read error, an unknown payment form or a failed header insert), both keep
    ''' whatever values the caller passed in.
    ''' </summary>
    Public Sub pagofinal1_tCRED(ByRef RetIDCaja As String, ByRef RetVentaIID As Integer)
        Dim efectivo As String = ""
        Dim referencia As String = ""
        Dim fpago As String = ""
        Dim canarti As Integer = 0
        Dim dessub As Decimal = 0
        Dim descuentosub As Decimal = 0
        Dim subtotsub As Decimal = 0
        Dim ventasub As Decimal = 0
        Dim netsub As Decimal = 0
        Dim ivasub As Decimal = 0
        Dim ivaordsub As Decimal = 0
        ' Date.Now.Today evaluates to today's date at midnight. It is sent to the database as a
        ' preformatted string rather than as a Date. In a .NET custom format the "/" is replaced
        ' by the current culture's date separator.
        Dim FechaVenta As String = Date.Now.Today.ToString("yyyy/MM/dd")
        Dim cambio As Decimal = 0
        ' Starts True and is cleared only when the copy into t_ventasREG fails. The final DELETE
        ' of the temporary rows is skipped when it is False, so the line items are not lost.
        Dim copiaok As Boolean = True
        ' fpago is fixed here, so the payment-form chain further down always takes its first
        ' branch. Within that branch, credit versus debit depends only on RadioButton1.
        fpago = "T.CREDITO"
        ' The value read from TextBox6 is stored in the NumtarjCredito column, and TextBox7 is
        ' stored in NumAutoriza.
        efectivo = PagosMIXPV.TextBox6.Text
        referencia = PagosMIXPV.TextBox7.Text

        Dim dt As New DataTable
        Try
            ' OleDb binds parameters by position, not by name. The "?" placeholders are therefore
            ' filled in the order the AddWithValue calls are made, and the "@" names are ignored.
            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                Dim da As New OleDbDataAdapter
                cmd.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and id = ?"
                ' If(SERIAL, "") turns a Nothing register serial into an empty string, so
                ' AddWithValue always receives a value.
                cmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@id", ventaid)
                cmd.Connection = DBACC
                da = New OleDbDataAdapter(cmd)
                da.Fill(dt)
            Else
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                cmd.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and id = @id"
                cmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@id", ventaid)
                cmd.Connection = BDEXP
                da = New SqlDataAdapter(cmd)
                da.Fill(dt)
            End If

            ' Rows whose Tipo is "4" add their cantidad to dessub, which ends up in the Gramos
            ' column; every other row adds to the article count canarti. Val reads the leading
            ' number of the text and yields 0 for empty or non-numeric text. Because canarti is an
            ' Integer, each Double result is rounded when it is added.
            For Each dataRow2 As DataRow In dt.Rows
                If dataRow2.Item("Tipo").ToString = "4" Then
                    dessub = dessub + Val(dataRow2.Item("cantidad").ToString)
                Else
                    canarti = canarti + Val(dataRow2.Item("cantidad").ToString)
                End If
                subtotsub = subtotsub + Val(dataRow2.Item("subdescuento").ToString)
                netsub = netsub + Val(dataRow2.Item("neto").ToString)
                ivasub = 0
                ivaordsub = 0
                ' Worked example: a row with neto 116, subdescuento 100 and subtotal 110 adds 16
                ' to ventasub, which is stored as Impuesto. It also adds 10 (110 - 100) to
                ' descuentosub, which is stored as Descuentos, and adds 100 to subtotsub and 116
                ' to netsub.
                ivaordsub = Val(dataRow2.Item("neto").ToString) - Val(dataRow2.Item("subdescuento").ToString)
                ventasub = ventasub + ivaordsub
                ivasub = Val(dataRow2.Item("subtotal").ToString) - Val(dataRow2.Item("subdescuento").ToString)
                descuentosub = descuentosub + ivasub
            Next
        Catch ex As Exception
            ' Any failure while reading or totaling ends the method before anything is written, so
            ' the temporary rows, the sale counter and the return values stay untouched.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinal1 - Seccion calculo de variables"
            ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' Points are 0 when the loyalty feature is off or no loyalty id is set. In VB a
            ' Nothing string compares equal to "", so a Nothing moneid also gives 0. Otherwise
            ' points are netsub times moneporcent over 100; for example, netsub 250 and
            ' moneporcent 2 give 5.
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    puntosotorg = (netsub * moneporcent) / 100
                    Try
                        ' agregapuntos runs with puntosotorg already set. If it fails, the error
                        ' is reported but the sale still proceeds, and the computed points are
                        ' still written to PuntosRegalo and the ticket.
                        agregapuntos()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If
            'aqui se agrega el insert a la tabla ventadetalle
            Dim tpc As String = ""
            ' tpc becomes the FormaPagoCFID text. The MsgBox exit returns before the header
            ' insert, but after agregapuntos may already have run.
            If fpago = "T.CREDITO" Then
                If PagosMIXPV.RadioButton1.Checked Then
                    tpc = "Tarjeta de crédito"
                Else
                    tpc = "Tarjeta de débito"
                End If
            Else
                If fpago = "EFECTIVO" Then
                    tpc = "Efectivo"
                Else
                    If fpago = "CHEQUE" Then
                        tpc = "Cheque"
                    Else
                        If fpago = "MONEDERO" Then
                            tpc = "Efectivo"
                        Else
                            If fpago = "CREDITO" Then
                                tpc = "Efectivo"
                            Else
                                MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
            Try
                cmd.Parameters.Clear()
                ' The column list has 31 columns. Nine of them take literal values: IDComi,
                ' Monedapago, Efectivo, Remision, Facturada and FacturadaCFID get '0'; Pagada and
                ' Ticket get '1'; Cancelada gets '0'. The remaining 22 "?" placeholders must line
                ' up one-to-one with the 22 AddWithValue calls that follow, in the same order.
                cmd.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], " & _
                                  "[IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], " & _
                                  "[Neto], [FormaPago], [Monedapago], [Efectivo], [Tcredito], [Cambio], [PuntosRegalo], " & _
                                  "[IDPuntosregalo], [NumtarjCredito], [NumAutoriza], [ComisionCobra], [Pagada], [Cancelada], " & _
                                  "[Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) " & _
                                  "Values (?, ?, '0', ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '0', '0', ?, ?, ?, ?, ?, ?, ?, " & _
                                  "'1', '0', '1', '0', '0', ?, '0')"
                cmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                cmd.Parameters.AddWithValue("@ID", ventaid)
                cmd.Parameters.AddWithValue("@CorteX", CorteXid)
                cmd.Parameters.AddWithValue("@IDCliente", PuntoVenta.Label31.Text)
                cmd.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                cmd.Parameters.AddWithValue("@Fechaventa", FechaVenta)
                cmd.Parameters.AddWithValue("@CantArticulos", canarti)
                cmd.Parameters.AddWithValue("@Gramos", dessub)
                cmd.Parameters.AddWithValue("@Descuentos", descuentosub)
                cmd.Parameters.AddWithValue("@Subtotal", subtotsub)
                cmd.Parameters.AddWithValue("@Impuesto", ventasub)
                cmd.Parameters.AddWithValue("@Neto", netsub)
                cmd.Parameters.AddWithValue("@FormaPago", fpago)
                cmd.Parameters.AddWithValue("@Tcredito", tcredito)
                ' Cambio is taken as the raw text of Label16. The local cambio, which stays 0, is
                ' what goes into ComisionCobra.
                cmd.Parameters.AddWithValue("@Cambio", PagosMIXPV.Label16.Text)
                cmd.Parameters.AddWithValue("@PuntosRegalo", puntosotorg)
                cmd.Parameters.AddWithValue("@IDPuntosregalo", If(moneid, ""))
                cmd.Parameters.AddWithValue("@NumtarjCredito", efectivo)
                cmd.Parameters.AddWithValue("@NumAutoriza", referencia)
                cmd.Parameters.AddWithValue("@ComisionCobra", cambio)
                cmd.Parameters.AddWithValue("@FormaPagoCFID", tpc)
                ' This insert is what records the sale. If it throws, the method exits with no
                ' lines copied, the temporary rows kept, the counter not advanced and
                ' acompuntoventa not called.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
            ' Both outputs are set once the header exists, so the caller receives them even if a
            ' later step reports an error.
            RetIDCaja = SERIAL
            RetVentaIID = ventaid
            Try
                cmd.Parameters.Clear()
                ' INSERT ... SELECT copies every temporary line of this register and sale in a
                ' single statement, using the same Caja/id filter as the initial read. On failure
                ' the header remains, and copiaok preserves the temporary rows.
                cmd.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and id = ?"
                cmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@id", ventaid)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                copiaok = False
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                ' Inventory is updated whether or not the line copy succeeded. An error here is
                ' reported and does not stop the sale.
                actualizainv()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' The t* globals feed the ticket printed by SETPOS1, so they must be filled before it
            ' runs. tpagoconcred and tpagocon both come from TextBox5. These assignments are not
            ' inside a Try, so an exception here (for example, FormatCurrency given non-numeric
            ' label text) propagates to the caller after the header and lines are already stored.
            tdesccliente = descli
            tdescglobal = PuntoVenta.Label27.Text
            tsubtotal = FormatCurrency(PagosMIXPV.Label12.Text)
            tiva = FormatCurrency(PagosMIXPV.Label13.Text)
            ttotal = FormatCurrency(PuntoVenta.Label14.Text)
            tpagoconcred = FormatCurrency(PagosMIXPV.TextBox5.Text)
            tpagocon = FormatCurrency(PagosMIXPV.TextBox5.Text)
            tcambio = FormatCurrency(PagosMIXPV.Label16.Text)
            tpuntosobt = puntosotorg
            tpcliente = nomcli
            tidrecibo = ventaid
            tserial = SERIAL
            tfpago = fpago
            tfecha = Date.Now
            tusuario = Usuario

            ' Printing happens only when a printer setting is present, and it happens before the
            ' cleanup and counter steps.
            If imppos <> "" Then
                SETPOS1()
            End If


            Try
                cmd.Parameters.Clear()
                ' This runs only when the copy into t_ventasREG succeeded.
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and id = ?"
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@id", ventaid)
                If copiaok Then cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' Reached only after a successful header insert, so the sale counter moves forward
                ' only for a sale that was recorded.
                actualizaventaid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        Else
            ' The SQL Server branch repeats the OleDb sequence. SqlClient matches parameters by
            ' their @ names rather than by position, so the placeholder names in each statement
            ' must match the AddWithValue names.
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            ' Points are computed the same way as in the OleDb branch: zero when disabled or
            ' without a loyalty id, otherwise netsub times moneporcent divided by 100.
            If moneactivo = 0 Then
                puntosotorg = 0
            Else
                If moneid = "" Then
                    puntosotorg = 0
                Else
                    puntosotorg = (netsub * moneporcent) / 100
                    Try
                        agregapuntos()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "Puede ser que no se hayan agregado los puntos correctamente."
                        ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                End If
            End If
            'aqui se agrega el insert a la tabla ventadetalle
            Dim tpc As String = ""
            ' Same mapping to the FormaPagoCFID text as the OleDb branch; with fpago fixed above,
            ' only credit or debit can result here.
            If fpago = "T.CREDITO" Then
                If PagosMIXPV.RadioButton1.Checked Then
                    tpc = "Tarjeta de crédito"
                Else
                    tpc = "Tarjeta de débito"
                End If
            Else
                If fpago = "EFECTIVO" Then
                    tpc = "Efectivo"
                Else
                    If fpago = "CHEQUE" Then
                        tpc = "Cheque"
                    Else
                        If fpago = "MONEDERO" Then
                            tpc = "Efectivo"
                        Else
                            If fpago = "CREDITO" Then
                                tpc = "Efectivo"
                            Else
                                MsgBox("Error con la forma de pago, COntactese con soporte.", MsgBoxStyle.Exclamation)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
            Try
                cmd.Parameters.Clear()
                ' Each named placeholder below corresponds to one AddWithValue call. The literal
                ' '0' and '1' values fill the same nine columns as in the OleDb statement.
                cmd.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], " & _
                                  "[IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], " & _
                                  "[Neto], [FormaPago], [Monedapago], [Efectivo], [Tcredito], [Cambio], [PuntosRegalo], " & _
                                  "[IDPuntosregalo], [NumtarjCredito], [NumAutoriza], [ComisionCobra], [Pagada], [Cancelada], " & _
                                  "[Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) " & _
                                  "Values (@Caja, @Cajero, '0', @ID, @CorteX, @IDCliente, @IDSucursal, @Fechaventa, " & _
                                  "@CantArticulos, @Gramos, @Descuentos, @Subtotal, @Impuesto, @Neto, @FormaPago, '0', '0', " & _
                                  "@Tcredito, @Cambio, @PuntosRegalo, @IDPuntosregalo, @NumtarjCredito, @NumAutoriza, @ComisionCobra, " & _
                                  "'1', '0', '1', '0', '0', @FormaPagoCFID, '0')"
                cmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                cmd.Parameters.AddWithValue("@ID", ventaid)
                cmd.Parameters.AddWithValue("@CorteX", CorteXid)
                cmd.Parameters.AddWithValue("@IDCliente", PuntoVenta.Label31.Text)
                cmd.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                cmd.Parameters.AddWithValue("@Fechaventa", FechaVenta)
                cmd.Parameters.AddWithValue("@CantArticulos", canarti)
                cmd.Parameters.AddWithValue("@Gramos", dessub)
                cmd.Parameters.AddWithValue("@Descuentos", descuentosub)
                cmd.Parameters.AddWithValue("@Subtotal", subtotsub)
                cmd.Parameters.AddWithValue("@Impuesto", ventasub)
                cmd.Parameters.AddWithValue("@Neto", netsub)
                cmd.Parameters.AddWithValue("@FormaPago", fpago)
                cmd.Parameters.AddWithValue("@Tcredito", tcredito)
                cmd.Parameters.AddWithValue("@Cambio", PagosMIXPV.Label16.Text)
                cmd.Parameters.AddWithValue("@PuntosRegalo", puntosotorg)
                cmd.Parameters.AddWithValue("@IDPuntosregalo", If(moneid, ""))
                cmd.Parameters.AddWithValue("@NumtarjCredito", efectivo)
                cmd.Parameters.AddWithValue("@NumAutoriza", referencia)
                cmd.Parameters.AddWithValue("@ComisionCobra", cambio)
                cmd.Parameters.AddWithValue("@FormaPagoCFID", tpc)
                ' A failure here is reported and ends the method, leaving the temporary rows and
                ' the sale counter unchanged and skipping acompuntoventa.
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La venta " & ventaid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & "PAGOMIXTO" & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
            ' Returned only once the SQL Server header row has been written.
            RetIDCaja = SERIAL
            RetVentaIID = ventaid
            Try
                cmd.Parameters.Clear()
                ' Copies the lines into t_ventasREG with the same register and sale filter.
                ' Failure clears copiaok, so the DELETE below is skipped.
                cmd.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @Caja and id = @id"
                cmd.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@id", ventaid)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                copiaok = False
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                ' Inventory update errors are reported but do not stop the remaining steps.
                actualizainv()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' Ticket globals are filled from the payment and sale forms before printing; both
            ' tpagoconcred and tpagocon come from TextBox5.
            tdesccliente = descli
            tdescglobal = PuntoVenta.Label27.Text
            tsubtotal = FormatCurrency(PagosMIXPV.Label12.Text)
            tiva = FormatCurrency(PagosMIXPV.Label13.Text)
            ttotal = FormatCurrency(PuntoVenta.Label14.Text)
            tpagoconcred = FormatCurrency(PagosMIXPV.TextBox5.Text)
            tpagocon = FormatCurrency(PagosMIXPV.TextBox5.Text)
            tcambio = FormatCurrency(PagosMIXPV.Label16.Text)
            tpuntosobt = puntosotorg
            tpcliente = nomcli
            tidrecibo = ventaid
            tserial = SERIAL
            tfpago = fpago
            tfecha = Date.Now
            tusuario = Usuario

            ' Prints only when the printer setting is non-empty.
            If imppos <> "" Then
                SETPOS1()
            End If

            Try
                cmd.Parameters.Clear()
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and id = @id"
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@id", ventaid)
                ' The DELETE runs only when the line copy succeeded, so a failed copy never
                ' removes the only remaining copy of the lines.
                If copiaok Then cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' Advances the sale counter after cleanup. Errors are reported, and the method
                ' still proceeds to acompuntoventa.
                actualizaventaid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE HAGAN CAMBIO EN EL SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 + "PAGOMIXTO" + vbCrLf + ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        End If
        ' Reached from either branch only when no earlier Exit Sub was taken, that is, after the
        ' header insert has succeeded.
        acompuntoventa()
    End Sub


End Module
