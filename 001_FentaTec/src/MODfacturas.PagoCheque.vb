' Finalizes an invoice paid by cheque. It validates the cheque fields on factpago and totals the
' pending item rows that t_ventasTEMP holds for the current register (SERIAL) and invoice number
' (factid). It then writes one header row to t_ventasDetalle, copies the item rows into
' t_ventasREG, updates inventory, prints, clears the temporary rows and advances the invoice
' counter. Each database step exists in two mirrored forms, through OleDb on DBACC when TIPCON is
' 1 and through SqlClient on BDEXP otherwise. A failure in the header insert or the item copy
' aborts the routine, while later steps only report their error and let the sale complete.
' Afterwards factid is reset to 0 and the facturas list form is reopened with its date range set
' to the current month.
Imports System.Data.OleDb
Partial Module MODfacturas
    ''' <summary>
    ''' Takes no parameters and returns nothing. It reads its inputs from the factpago and
    ''' facturasalta controls and from module-level values such as SERIAL, factid, Usuario,
    ''' idsucursal, TIPCON and TipoCambioDollar, so those must be filled in before it is called.
    ''' </summary>
    Public Sub pagofactfinal3()
        ' Disabling the pay button stops a second click from registering the sale twice. It is
        ' re-enabled only on the two validation failures below, while the abort paths dispose
        ' factpago instead.
        factpago.Button10.Enabled = False

        Dim folio As String
        Dim CAN As Integer
        ' Fixed to CHEQUE, so the chain below sets formacargo to Cheque, and this text is also
        ' stored as FormaPago.
        Dim tipocredito As String = "CHEQUE"
        Dim dias As Integer = 0
        Dim cadena As String


        Dim med As Decimal
        Dim cantidaddes As Decimal = 0
        Dim preprodes As Decimal = 0
        Dim articulodes As Decimal = 0
        Dim preventa As Decimal = 0

        Dim totalmenosdes As Decimal
        Dim subtotal As Decimal


        Dim idrem As Integer
        Dim letrastotal As String
        Dim C As Integer
        Dim ta As String
        Dim totneto As Decimal
        Dim idnot As Integer
        Dim fechanow As String
        Dim fechacredito As Date
        Dim diastm As Date
        Dim fechastring As String
        Dim millenar As Integer
        Dim DIAS2 As Integer
        Dim subdes As Decimal

        totalmenosdes = 0
        subtotal = 0
        preventa = 0
        millenar = 0
        C = 0
        ta = ""
        idnot = 0
        fechanow = ""
        letrastotal = ""
        folio = ""
        ' The sale date is today as yyyy/MM/dd text and is stored as Fechaventa; the invoice date
        ' FechaFact comes separately from facturasalta.DateTimePicker1.
        fechanow = Date.Today.ToString("yyyy/MM/dd")

        Dim numcheque As String
        Dim bancocheque As String
        Dim cuentacheque As String
        numcheque = ""
        bancocheque = ""
        cuentacheque = ""
        ' Cheque number, bank and account are read from factpago; only the first two are required,
        ' and an empty account is stored as an empty string.
        numcheque = factpago.TextBox8.Text
        bancocheque = factpago.TextBox9.Text
        cuentacheque = factpago.TextBox11.Text

        ' Validation stops at the first missing field and leaves the form open for correction;
        ' nothing has been read from or written to the database at this point.
        If numcheque = "" Then
            MsgBox("Favor de Escribir el numero de cheque", MsgBoxStyle.Information)
            factpago.Button10.Enabled = True
        ElseIf bancocheque = "" Then
            MsgBox("Favor de Escribir el nombre del banco de procedencia", MsgBoxStyle.Information)
            factpago.Button10.Enabled = True
        Else
            Dim formacargo As String
            formacargo = ""
            ' formacargo is the payment-form text saved as FormaPagoCFID; for T.CREDITO the
            ' wording depends on whether rempago.Button25 is disabled.
            If tipocredito = "T.CREDITO" Then
                If rempago.Button25.Enabled = False Then
                    formacargo = "Tarjeta de crédito"
                Else
                    formacargo = "Tarjeta de débito"
                End If
            ElseIf tipocredito = "EFECTIVO" Then
                formacargo = "Efectivo"
            ElseIf tipocredito = "CHEQUE" Then
                formacargo = "Cheque"
            ElseIf tipocredito = "MONEDERO" Then
                formacargo = "Efectivo"
            ElseIf tipocredito = "CREDITO" Then
                formacargo = "Efectivo"
            Else
                MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If


            ' mytel receives the temp rows of this register and invoice only to compute totals;
            ' the rows themselves are copied later by an INSERT ... SELECT.
            Dim mytel As New DataTable
            Try


                If TIPCON = 1 Then

                    Dim comdbfp3 As New OleDbCommand
                    Dim myalfp3 As New OleDbDataAdapter

                    With comdbfp3
                        ' OleDb binds ? placeholders by position, not by name, so parameters must
                        ' be added in the same order as the ? marks; the @ names are only labels.
                        .CommandText = "SELECT * from t_ventasTEMP where Caja = ? and IDFact = ?"
                        .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                        .Parameters.AddWithValue("@IDFact", CStr(factid))
                        .Connection = DBACC
                    End With

                    myalfp3 = New OleDbDataAdapter(comdbfp3)
                    myalfp3.Fill(mytel)

                Else

                    ' SqlClient binds by name, so each @ name in the text must match the name
                    ' given to AddWithValue.
                    Dim comdbfp3 As New SqlClient.SqlCommand
                    Dim myalfp3 As New SqlClient.SqlDataAdapter

                    With comdbfp3
                        .Connection = BDEXP
                        .CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and IDFact = @IDFact"
                        .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                        .Parameters.AddWithValue("@IDFact", CStr(factid))
                    End With

                    myalfp3 = New SqlClient.SqlDataAdapter(comdbfp3)
                    myalfp3.Fill(mytel)

                End If

                ' Builds all sale totals in one pass. Val reads the leading number of each field's
                ' text and gives 0 for blank or non-numeric text, so a bad cell counts as zero
                ' instead of failing.
                For Each Reader As DataRow In mytel.Rows

                    ' Rows of Tipo 4 add their quantity to med, stored as Gramos; all other rows
                    ' add to CAN, stored as CantArticulos. CAN is an Integer, so a fractional
                    ' running sum is rounded on assignment, while med keeps its decimals.
                    If Reader("Tipo").ToString = "4" Then
                        med = med + (Val(Reader("cantidad").ToString()))
                    Else
                        CAN = CAN + (Val(Reader("cantidad").ToString()))
                    End If
                    ' subdes sums subdescuento and is written as Subtotal; totneto sums neto and
                    ' is written as both Neto and Cheque.
                    subdes = subdes + (Val(Reader("subdescuento").ToString()))
                    totneto = (totneto + (Val(Reader("neto").ToString())))

                    preventa = 0
                    articulodes = 0
                    ' cantidaddes sums neto minus subdescuento per row and is written as Impuesto;
                    ' a row with subtotal 100, subdescuento 10 and neto 116 adds 106.
                    articulodes = Val(Reader("neto").ToString()) - Val(Reader("subdescuento").ToString())
                    cantidaddes = cantidaddes + articulodes
                    ' preprodes sums subtotal minus subdescuento and is written as Descuentos; the
                    ' same row adds 90. preventa and articulodes hold only the current row's
                    ' value.
                    preventa = Val(Reader("subtotal").ToString()) - Val(Reader("subdescuento").ToString())
                    preprodes = preprodes + preventa

                Next

            Catch ex As Exception
                ' A failure while loading or totaling aborts before anything is written. The error
                ' goes into ERR2, ERR3 and ERRCAP and is shown through EnvioError, factpago is
                ' closed and MainMenu is re-enabled.
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "Pagofinalfact3 - Seccion calculo de variables"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try

            ' RadioButton1 decides the code stored as MonedaPago (0 when checked, 1 otherwise) and
            ' whether Letras or Letras2 builds ventaletra. ta is a String, so these numbers are
            ' stored as the text 0 or 1.
            If facturasalta.RadioButton1.Checked = True Then
                ta = 0
                ' The amount passed in is the text of factpago.Label14, not the totneto computed
                ' above; the result is wrapped in brackets before it is stored.
                letrastotal = Letras(Val(factpago.Label14.Text))
                letrastotal = "[ " & letrastotal & " ]"
            Else
                ta = 1
                letrastotal = Letras2(Val(factpago.Label14.Text))
                letrastotal = "[ " & letrastotal & " ]"
            End If

            ' Write phase. The steps are separate commands with no transaction, so a failure
            ' part-way leaves the earlier steps in place.
            If TIPCON = 1 Then

                Dim connn As New OleDbCommand
                connn.Connection = DBACC
                Dim ventatemp As String
                ' Value stored in RemIVA.
                ventatemp = "1"

                Try
                    With connn
                        ' Header row of the invoice. Pagada and Facturada are written as 1, and
                        ' Cancelada, Ticket, Remision and FacturadaCFID as 0, directly in the SQL.
                        ' The remaining ? marks are filled by the parameters below in exactly this
                        ' column order.
                        .CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDFact], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Cheque], [Cambio], [NumCheque], [BancoCheque], [CuentaCheque], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaFact], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'1','0','0','0','1',?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0')"
                        ' The one command object connn serves every step, so Parameters must be
                        ' cleared each time, or values left from the previous statement would
                        ' shift the positional bindings.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                        .Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                        .Parameters.AddWithValue("@IDFact", CStr(factid))
                        .Parameters.AddWithValue("@IDCliente", facturasalta.Label30.Text)
                        .Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                        .Parameters.AddWithValue("@Fechaventa", fechanow)
                        .Parameters.AddWithValue("@CantArticulos", CStr(CAN))
                        .Parameters.AddWithValue("@Gramos", CStr(med))
                        .Parameters.AddWithValue("@Descuentos", CStr(preprodes))
                        .Parameters.AddWithValue("@Subtotal", CStr(subdes))
                        .Parameters.AddWithValue("@Impuesto", CStr(cantidaddes))
                        .Parameters.AddWithValue("@Neto", CStr(totneto))
                        .Parameters.AddWithValue("@FormaPago", tipocredito)
                        .Parameters.AddWithValue("@MonedaPago", ta)
                        ' The cheque amount recorded is the full net total, and Cambio is the text
                        ' shown in factpago.Label16.
                        .Parameters.AddWithValue("@Cheque", CStr(totneto))
                        .Parameters.AddWithValue("@Cambio", factpago.Label16.Text)
                        .Parameters.AddWithValue("@NumCheque", numcheque)
                        .Parameters.AddWithValue("@BancoCheque", bancocheque)
                        .Parameters.AddWithValue("@CuentaCheque", cuentacheque)
                        .Parameters.AddWithValue("@RemIVA", ventatemp)
                        .Parameters.AddWithValue("@FechaFact", facturasalta.DateTimePicker1.Text)
                        .Parameters.AddWithValue("@NombreCli", facturasalta.ComboBox1.Text)
                        .Parameters.AddWithValue("@RfcCli", facturasalta.TextBox1.Text)
                        .Parameters.AddWithValue("@DireccionCli", facturasalta.TextBox2.Text)
                        .Parameters.AddWithValue("@ColoniaCli", facturasalta.TextBox3.Text)
                        .Parameters.AddWithValue("@CPCli", facturasalta.TextBox4.Text)
                        .Parameters.AddWithValue("@CiudadCli", facturasalta.TextBox5.Text)
                        .Parameters.AddWithValue("@EstadoCli", facturasalta.TextBox6.Text)
                        .Parameters.AddWithValue("@PaisCli", facturasalta.TextBox7.Text)
                        .Parameters.AddWithValue("@OCCli", facturasalta.TextBox11.Text)
                        .Parameters.AddWithValue("@Garantia", facturasalta.TextBox17.Text)
                        .Parameters.AddWithValue("@ventaletra", letrastotal)
                        .Parameters.AddWithValue("@FormaPagoCFID", formacargo)
                        .Parameters.AddWithValue("@TipoCambio", If(TipoCambioDollar, ""))
                        .Parameters.AddWithValue("@NumExtCli", facturasalta.TextBox26.Text)
                        .Parameters.AddWithValue("@NumIntCli", facturasalta.TextBox25.Text)
                        .Parameters.AddWithValue("@ReferenciaCli", facturasalta.TextBox27.Text)
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    ' If the header cannot be written, the routine stops before copying items, so
                    ' no item rows are moved without a header.
                    ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                    ERR3 = "La factura " & factid & ", no se registro en la base de datos"
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    factpago.Dispose()
                    MainMenu.Enabled = True
                    Exit Sub
                End Try

                Try
                    With connn
                        ' Copies the pending item rows into the permanent item table with the same
                        ' register and invoice filter used for the totals. It must run before the
                        ' DELETE below, which clears the rows it reads.
                        .CommandText = "INSERT INTO t_ventasREG(Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and IDFact = ?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                        .Parameters.AddWithValue("@IDFact", CStr(factid))
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    ' A failure here leaves a header with no items, which is why the message says
                    ' the sale can be cancelled.
                    ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                    ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    factpago.Dispose()
                    MainMenu.Enabled = True
                    Exit Sub
                End Try

                ' From here on, errors are reported but do not exit, so the sale stays recorded
                ' even if inventory, printing, cleanup or the counter update fails.
                Try
                    actualizainvfact()
                Catch ex As Exception
                    ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                    ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()

                End Try

                ' The invoice number is copied into idfact just before SETPRINTFACT, and factid
                ' stays unchanged for the delete and counter steps that follow.
                idfact = factid
                Try
                    SETPRINTFACT()
                Catch ex As Exception
                    ERR2 = "La venta se registro correctamente pero no se pudo imprimir la factura, favor de contactar a soporte"
                    ERR3 = "Ocurrio un error al imprimir la factura " & factid
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

                ' Removes this invoice's temporary rows once they have been copied; if it fails,
                ' they remain in t_ventasTEMP under the same register and invoice number.
                Try
                    With connn
                        .CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDFact = ?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                        .Parameters.AddWithValue("@IDFact", CStr(factid))
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                    ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

                ' actualizafactid runs last in the write phase, after the current factid has
                ' served every insert, print and delete above.
                Try
                    actualizafactid()
                Catch ex As Exception
                    ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                    ERR3 = "Ocurrio un error en el consecutivo de ventas"
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

            Else

                ' SqlClient branch with the same sequence, abort points and error texts as the
                ' OleDb branch, using named parameters on BDEXP.
                Dim connn As New SqlClient.SqlCommand
                connn.Connection = BDEXP
                Dim ventatemp As String
                ventatemp = "1"

                Try
                    With connn
                        ' Same header columns and literal flag values as the OleDb insert. Binding
                        ' is by name here, so the order of the Add calls does not matter, but each
                        ' name must match the text.
                        .CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDFact], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Cheque], [Cambio], [NumCheque], [BancoCheque], [CuentaCheque], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaFact], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (@Caja,@Cajero,@IDFact,@IDCliente,@IDSucursal,@Fechaventa,@CantArticulos,@Gramos,@Descuentos,@Subtotal,@Impuesto,@Neto,@FormaPago,@MonedaPago,@Cheque,@Cambio,@NumCheque,@BancoCheque,@CuentaCheque,'1','0','0','0','1',@RemIVA,@FechaFact,@NombreCli,@RfcCli,@DireccionCli,@ColoniaCli,@CPCli,@CiudadCli,@EstadoCli,@PaisCli,@OCCli,@Garantia,@ventaletra,@FormaPagoCFID,@TipoCambio,@NumExtCli,@NumIntCli,@ReferenciaCli,'0')"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                        .Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                        .Parameters.AddWithValue("@IDFact", CStr(factid))
                        .Parameters.AddWithValue("@IDCliente", facturasalta.Label30.Text)
                        .Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                        .Parameters.AddWithValue("@Fechaventa", fechanow)
                        .Parameters.AddWithValue("@CantArticulos", CStr(CAN))
                        .Parameters.AddWithValue("@Gramos", CStr(med))
                        .Parameters.AddWithValue("@Descuentos", CStr(preprodes))
                        .Parameters.AddWithValue("@Subtotal", CStr(subdes))
                        .Parameters.AddWithValue("@Impuesto", CStr(cantidaddes))
                        .Parameters.AddWithValue("@Neto", CStr(totneto))
                        .Parameters.AddWithValue("@FormaPago", tipocredito)
                        .Parameters.AddWithValue("@MonedaPago", ta)
                        .Parameters.AddWithValue("@Cheque", CStr(totneto))
                        .Parameters.AddWithValue("@Cambio", factpago.Label16.Text)
                        .Parameters.AddWithValue("@NumCheque", numcheque)
                        .Parameters.AddWithValue("@BancoCheque", bancocheque)
                        .Parameters.AddWithValue("@CuentaCheque", cuentacheque)
                        .Parameters.AddWithValue("@RemIVA", ventatemp)
                        .Parameters.AddWithValue("@FechaFact", facturasalta.DateTimePicker1.Text)
                        .Parameters.AddWithValue("@NombreCli", facturasalta.ComboBox1.Text)
                        .Parameters.AddWithValue("@RfcCli", facturasalta.TextBox1.Text)
                        .Parameters.AddWithValue("@DireccionCli", facturasalta.TextBox2.Text)
                        .Parameters.AddWithValue("@ColoniaCli", facturasalta.TextBox3.Text)
                        .Parameters.AddWithValue("@CPCli", facturasalta.TextBox4.Text)
                        .Parameters.AddWithValue("@CiudadCli", facturasalta.TextBox5.Text)
                        .Parameters.AddWithValue("@EstadoCli", facturasalta.TextBox6.Text)
                        .Parameters.AddWithValue("@PaisCli", facturasalta.TextBox7.Text)
                        .Parameters.AddWithValue("@OCCli", facturasalta.TextBox11.Text)
                        .Parameters.AddWithValue("@Garantia", facturasalta.TextBox17.Text)
                        .Parameters.AddWithValue("@ventaletra", letrastotal)
                        .Parameters.AddWithValue("@FormaPagoCFID", formacargo)
                        .Parameters.AddWithValue("@TipoCambio", If(TipoCambioDollar, ""))
                        .Parameters.AddWithValue("@NumExtCli", facturasalta.TextBox26.Text)
                        .Parameters.AddWithValue("@NumIntCli", facturasalta.TextBox25.Text)
                        .Parameters.AddWithValue("@ReferenciaCli", facturasalta.TextBox27.Text)
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                    ERR3 = "La factura " & factid & ", no se registro en la base de datos"
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    factpago.Dispose()
                    MainMenu.Enabled = True
                    Exit Sub
                End Try

                ' Same item copy as the OleDb branch; it must come before the DELETE further down.
                Try
                    With connn
                        .CommandText = "INSERT INTO t_ventasREG(Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @Caja and IDFact = @IDFact"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                        .Parameters.AddWithValue("@IDFact", CStr(factid))
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                    ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    factpago.Dispose()
                    MainMenu.Enabled = True
                    Exit Sub
                End Try

                ' As in the OleDb branch, failures from here on only report.
                Try
                    actualizainvfact()
                Catch ex As Exception
                    ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                    ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()

                End Try

                idfact = factid
                Try
                    SETPRINTFACT()
                Catch ex As Exception
                    ERR2 = "La venta se registro correctamente pero no se pudo imprimir la factura, favor de contactar a soporte"
                    ERR3 = "Ocurrio un error al imprimir la factura " & factid
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try


                ' Temporary row cleanup, after the copy, the inventory update and printing.
                Try
                    With connn
                        .CommandText = "DELETE FROM t_ventasTEMP where caja = @Caja and IDFact = @IDFact"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                        .Parameters.AddWithValue("@IDFact", CStr(factid))
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                    ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

                Try
                    actualizafactid()
                Catch ex As Exception
                    ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                    ERR3 = "Ocurrio un error en el consecutivo de ventas"
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try

            End If

            ' Runs after either branch, whether or not the non-fatal steps succeeded.
            acomvariablesventa()


            ' Both entry forms are disposed on this path and on the abort paths, but not on the
            ' validation failures, which leave them open for another try.
            facturasalta.Dispose()
            factpago.Dispose()


            Dim mesp As Integer
            Dim nuan As Integer
            Dim mesp2 As Integer
            mesp = Date.Now.Month()
            nuan = Date.Now.Year
            mesp2 = Date.Now.AddMonths(1).Month
            ' Sets the list's start date to the first day of the current month by parsing
            ' year/month/01 text.
            facturas.DateTimePicker1.Value = Convert.ToDateTime(nuan.ToString & "/" & mesp.ToString & "/" & "01")


            ' Each branch takes the first of next month minus one day to get the last day of the
            ' current month. For June, mesp2 is 7, and the first of July minus a day is June 30.
            If mesp = 1 Then
                fechacredito = (Convert.ToDateTime(nuan.ToString & "/" & mesp2.ToString & "/" & "01"))
                diastm = fechacredito.AddDays(-1)
            ElseIf mesp = 12 Then
                fechacredito = (Convert.ToDateTime(nuan.ToString & "/" & mesp2.ToString & "/" & "01"))
                diastm = fechacredito.AddDays(-1)
                ' In December, mesp2 wraps to 1 while nuan stays the current year, so the built
                ' date is January 1 of this year and one day earlier is December 31 of last year;
                ' adding a year gives December 31 of the current year.
                diastm = diastm.AddYears(1)
            Else
                fechacredito = (Convert.ToDateTime(nuan.ToString & "/" & mesp2.ToString & "/" & "01"))
                diastm = fechacredito.AddDays(-1)
            End If

            ' DateTimePicker2 gets the month end as yyyy/MM/dd text, so together with
            ' DateTimePicker1 the list covers the current month.
            fechastring = diastm.ToString("yyyy/MM/dd")
            facturas.DateTimePicker2.Text = fechastring
            ' factid is reset only now, after every statement and message above that used it.
            factid = 0


            factdelettemp()


            ' facturas is hidden, attached to MainMenu as an MDI child at the top-left, shown
            ' maximized and then reloaded by facturaslist, with MainMenu re-enabled first.
            facturas.Hide()

            monestatus()
            MainMenu.Enabled = True
            facturas.MdiParent = MainMenu
            facturas.StartPosition = "0,0"
            facturas.Left = 0
            facturas.Top = 0
            facturas.Show()
            facturas.WindowState = FormWindowState.Maximized
            facturaslist()

        End If

    End Sub
End Module
