' Turns the pending lines of one invoice into a paid bank-transfer sale, using an OleDb connection
' or a SQL Server connection depending on TIPCON. The lines are read from t_ventasTEMP by register
' serial and invoice number and summed into quantities and amounts. Those totals and the customer
' fields of facturasalta are written as one t_ventasDetalle row, and the lines are copied to
' t_ventasREG. Inventory update, printing, deleting the pending lines and advancing the invoice
' number follow in that order. Failures up to the line copy abort the sale, later ones are
' reported and the sale continues, and finally the forms close and the invoice list reopens for
' the current month.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODfacturas
    ''' <summary>
    ''' Expects factid and SERIAL to identify lines already in t_ventasTEMP, and facturasalta and
    ''' factpago to hold the customer and payment data; when the routine runs to its end, factid is
    ''' set back to 0.
    ''' </summary>
    Public Sub pagofactfinal4()
        ' Disabled at once so the payment can't be started twice; only the validation exits enable
        ' it again, because every other path disposes factpago.
        factpago.Button12.Enabled = False
        Dim b As Integer ' Y CONTADOR DE CANTIDADES
        Dim cant As Decimal
        Dim dvariables As String
        Dim DT As DataTable
        Dim fechfin As Date
        Dim mesfin As Integer
        Dim fech As String
        ' Fixed payment form: it is written to the FormaPago column and selects the tipopago text
        ' below.
        Dim Virgen As String = "TRANSFERENCIA"
        b = 0
        Dim tipopago As String
        Dim envio As Decimal = 0
        Dim impuesto As Decimal = 0
        Dim varldisp As Decimal = 0
        Dim vartotimp As Decimal = 0
        Dim vartotnet As Decimal = 0
        Dim varsumadescuentos As Decimal = 0
        Dim canletras As String = ""
        Dim pag_cta As String = ""
        ' Today's date as year/month/day text with slashes; it is stored as text in Fechaventa.
        fech = Date.Today.ToString("yyyy/MM/dd")
        Dim mes, año As Integer
        pag_cta = factpago.TextBox12.Text
        ' An empty account number stops the routine before any database work, with the button
        ' enabled again.
        If pag_cta = "" Then
            MsgBox("Favor de escribir el numero de cuenta", MsgBoxStyle.Information)
            factpago.Button12.Enabled = True
            Exit Sub
        End If
        tipopago = ""
        ' With Virgen as set above, the chain yields "Transferencia", the text later stored in
        ' FormaPagoCFID; a form not listed here would stop with a message before any database
        ' work.
        If Virgen = "T.CREDITO" Then
            If factpago.Button25.Enabled = False Then
                tipopago = "Tarjeta de crédito"
            Else
                tipopago = "Tarjeta de débito"
            End If
        ElseIf Virgen = "EFECTIVO" Then
            tipopago = "Efectivo"
        ElseIf Virgen = "CHEQUE" Then
            tipopago = "Cheque"
        ElseIf Virgen = "MONEDERO" Then
            tipopago = "Efectivo"
        ElseIf Virgen = "CREDITO" Then
            tipopago = "Efectivo"
        ElseIf Virgen = "TRANSFERENCIA" Then
            tipopago = "Transferencia"
        Else
            MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
            factpago.Button12.Enabled = True
            Exit Sub
        End If
        '------------------------------------OBTENEMOS LOS VALORES QUE NECESITAMOS para facturar------------------------------------
        DT = New DataTable
        Try
            ' TIPCON 1 uses DBACC through OleDb with positional ? markers; any other value uses
            ' BDEXP through SqlClient with named parameters. The same split repeats for every
            ' write below.
            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                Dim da As New OleDbDataAdapter
                cmd.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and IDFact = ?"
                ' A null SERIAL is sent as an empty string.
                cmd.Parameters.AddWithValue("?", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("?", CStr(factid))
                cmd.Connection = DBACC
                da = New OleDbDataAdapter(cmd)
                da.Fill(DT)
            Else : Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                cmd.Connection = BDEXP
                cmd.CommandText = "SELECT * from t_ventasTEMP where Caja = @caja and IDFact = @idfact"
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@idfact", CStr(factid))
                da = New SqlDataAdapter(cmd)
                da.Fill(DT)
            End If
            ' Rows of Tipo "4" add their cantidad to envio and all other rows add it to b; over
            ' all rows the loop sums subdescuento, neto, neto minus subdescuento, and subtotal
            ' minus subdescuento. Val reads empty or non-numeric text as 0. Example: rows with
            ' neto 100 and 50, subdescuento 10 and 0, subtotal 86 and 43 give vartotnet 150,
            ' varsumadescuentos 10, varldisp 140 and impuesto 119.
            For Each w As DataRow In DT.Rows
                If w.Item("Tipo").ToString = "4" Then
                    envio = envio + Val(w.Item("cantidad").ToString)
                Else
                    ' b is an Integer, so a fractional cantidad is rounded when the sum is stored
                    ' back in it.
                    b = b + Val(w.Item("cantidad").ToString)
                End If
                varsumadescuentos = varsumadescuentos + Val(w.Item("subdescuento").ToString)

                vartotnet = vartotnet + Val(w.Item("neto").ToString)
                cant = 0
                ' vartotimp only holds the current row's value; the running total is kept in
                ' varldisp.
                vartotimp = 0
                vartotimp = Val(w.Item("neto").ToString) - (Val(w.Item("subdescuento").ToString))
                varldisp = varldisp + vartotimp
                cant = Val(w.Item("subtotal").ToString) - Val(w.Item("subdescuento").ToString)
                impuesto = impuesto + cant
            Next
        Catch ex As Exception
            ' Nothing has been written yet: the message and a screen capture go to EnvioError,
            ' factpago closes, the main menu is enabled again, and the pending lines stay in
            ' t_ventasTEMP.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a " & _
          "soporte"
            ERR3 = "Pagofinalfact4 - Seccion calculo de variables"

            ERRCAP = ERR3 & vbCrLf & ex.Message

            capturapantalla()
            EnvioError.Show()
            factpago.Dispose()
            MainMenu.Enabled = True
            Exit Sub
        End Try
        ' RadioButton1 selects Letras and a MonedaPago of "0"; otherwise Letras2 and "1" are used.
        ' In both cases the amount shown in factpago.Label14 is converted and wrapped in square
        ' brackets for ventaletra.
        If facturasalta.RadioButton1.Checked = True Then
            dvariables = 0
            canletras = Letras(Val(factpago.Label14.Text))
            canletras = "[ " & canletras & " ]"
        Else : dvariables = 1
            canletras = Letras2(Val(factpago.Label14.Text))
            canletras = "[ " & canletras & " ]"
        End If
        If TIPCON = 1 Then
            '-----------------------------------COMENZAMOS A PASAR LOS DATOS A T_VENTASDETALLE--------------------------------------------------
            Dim cmd As New OleDbCommand
            ' This one command is reused for all four statements of the branch.
            cmd.Connection = DBACC
            'variable firma
            Dim vfirma As String = "1"
            Try
                ' Pagada, Cancelada, Ticket, Remision, Facturada and FacturadaCFID are literals in
                ' the SQL; the other 35 columns take their values from valores.
                cmd.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDFact], [IDCliente], " & _
                    "[IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], " & _
                    "[MonedaPago], [Transferencia], [Cambio], [TransferenciaCuenta], [Pagada], [Cancelada], [Ticket], " & _
                    "[Remision], [Facturada], [RemIVA], [FechaFact], [NombreCli], [RfcCli], [DireccionCli], " & _
                    "[ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) " & _
                 "Values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '1', '0', '0', '0', '1', " & _
                 "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '0')"
                ' OleDb binds ? markers by position, so this array order must match the column
                ' list. For example, b fills CantArticulos, envio fills Gramos, impuesto fills
                ' Descuentos, varsumadescuentos fills Subtotal, varldisp fills Impuesto, vartotnet
                ' fills both Neto and Transferencia, and vfirma fills RemIVA. Amounts pass through
                ' CStr, so they follow the current culture's number format.
                Dim valores() As String = {SERIAL, Usuario, CStr(factid), facturasalta.Label30.Text, idsucursal, fech, _
                    CStr(b), CStr(envio), CStr(impuesto), CStr(varsumadescuentos), CStr(varldisp), CStr(vartotnet), Virgen, dvariables, CStr(vartotnet), _
                    factpago.Label16.Text, pag_cta, vfirma, facturasalta.DateTimePicker1.Text, facturasalta.ComboBox1.Text, facturasalta.TextBox1.Text, _
                    facturasalta.TextBox2.Text, facturasalta.TextBox3.Text, facturasalta.TextBox4.Text, facturasalta.TextBox5.Text, facturasalta.TextBox6.Text, _
                    facturasalta.TextBox7.Text, facturasalta.TextBox11.Text, facturasalta.TextBox17.Text, canletras, tipopago, TipoCambioDollar, _
                    facturasalta.TextBox26.Text, facturasalta.TextBox25.Text, facturasalta.TextBox27.Text}
                For Each valor As String In valores
                    ' Null entries are sent as empty strings.
                    cmd.Parameters.AddWithValue("?", If(valor, ""))
                Next
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' The header insert failed, so the routine stops before the lines are copied; the
                ' pending lines stay in t_ventasTEMP under the same invoice number.
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a " & _
                "soporte"
                ERR3 = "La factura " & factid & ", no se registro en la base de datos"

                ERRCAP = ERR3 & vbCrLf & ex.Message

                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            Try
                ' Copies the pending lines column for column into t_ventasREG. It must run before
                ' the delete below, which removes the same rows.
                cmd.CommandText = "INSERT INTO t_ventasREG(Caja, IDFact, CorteX, codigoart, " & _
               "Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and IDFact = ?"
                ' Clearing drops the 35 header parameters, so only the two filter values bind to
                ' the ? markers.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("?", CStr(factid))
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' The header row already exists, so the sale stays registered without lines; the
                ' routine still stops here.
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y sigui" & _
                "r trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."

                ERRCAP = ERR3 & vbCrLf & ex.Message

                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            '------------------------------------------ACTUALIZAMOS EL INVENTARIO FISICO Y EL VIRTUAL------------------------------
            Try
                ' An inventory failure is reported but does not stop the sale.
                actualizainvfact()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"

                ERRCAP = ERR3 & vbCrLf & ex.Message

                capturapantalla()
                EnvioError.Show()

            End Try
            '---------------------------------------SETPRINTFACT---------------------------------------------------
            idfact = factid
            ' A print error is reported, and the pending lines are still deleted and the number advances.
            Try
                SETPRINTFACT()
            Catch ex As Exception
                ERR2 = "La venta se registro correctamente pero no se pudo imprimir la factura, favor de contactar a soporte"
                ERR3 = "Ocurrio un error al imprimir la factura " & factid
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            '------------------------------------EliminarTRANSitoria---------------------------------------------------
            Try
                ' Reached only after the copy to t_ventasREG succeeded. If the delete fails, the
                ' lines stay in t_ventasTEMP, but the invoice number still advances below.
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDFact = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("?", CStr(factid))
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"

                ERRCAP = ERR3 & vbCrLf & ex.Message

                capturapantalla()
                EnvioError.Show()

            End Try
            Try
                ' Runs after the sale is stored and printed. A failure here is reported as
                ' serious, but the forms still close normally.
                actualizafactid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO" & _
                    " DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"

                ERRCAP = ERR3 & vbCrLf & ex.Message

                capturapantalla()
                EnvioError.Show()
            End Try
            '--------------------------TERMINAMOS ------------------------------------------
        Else
            '-----------------------------------COMENZAMOS A PASAR LOS DATOS A T_VENTASDETALLE--------------------------------------------------
            Dim cmd As New SqlCommand
            ' Same steps and abort rules as the OleDb branch, on the SQL Server connection.
            cmd.Connection = BDEXP
            'variable firma
            Dim vfirma As String = "1"

            Try
                cmd.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDFact], [IDCliente], " & _
                                     "[IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], " & _
                                     "[MonedaPago], [Transferencia], [Cambio], [TransferenciaCuenta], [Pagada], [Cancelada], [Ticket], " & _
                                     "[Remision], [Facturada], [RemIVA], [FechaFact], [NombreCli], [RfcCli], [DireccionCli], " & _
                                     "[ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) " & _
                              "Values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, '1', '0', '0', '0', '1', " & _
                              "@p17, @p18, @p19, @p20, @p21, @p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, @p30, @p31, @p32, @p33, @p34, '0')"
                ' Values bind by name here, @p0 to @p34 following the array index, so the order
                ' still has to match the markers in VALUES.
                Dim valores() As String = {SERIAL, Usuario, CStr(factid), facturasalta.Label30.Text, idsucursal, fech, _
                    CStr(b), CStr(envio), CStr(impuesto), CStr(varsumadescuentos), CStr(varldisp), CStr(vartotnet), Virgen, dvariables, CStr(vartotnet), _
                    factpago.Label16.Text, pag_cta, vfirma, facturasalta.DateTimePicker1.Text, facturasalta.ComboBox1.Text, facturasalta.TextBox1.Text, _
                    facturasalta.TextBox2.Text, facturasalta.TextBox3.Text, facturasalta.TextBox4.Text, facturasalta.TextBox5.Text, facturasalta.TextBox6.Text, _
                    facturasalta.TextBox7.Text, facturasalta.TextBox11.Text, facturasalta.TextBox17.Text, canletras, tipopago, TipoCambioDollar, _
                    facturasalta.TextBox26.Text, facturasalta.TextBox25.Text, facturasalta.TextBox27.Text}
                For indice As Integer = 0 To valores.Length - 1
                    ' Each parameter name is built from the loop index, so entry 0 becomes @p0.
                    cmd.Parameters.AddWithValue("@p" & indice, If(valores(indice), ""))
                Next
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a " & _
                "soporte"
                ERR3 = "La factura " & factid & ", no se registro en la base de datos"

                ERRCAP = ERR3 & vbCrLf & ex.Message

                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            Try
                cmd.CommandText = "INSERT INTO t_ventasREG(Caja, IDFact, CorteX, codigoart, " & _
               "Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @caja and IDFact = @idfact"
                ' Clearing removes the @p parameters before the two filter values are bound by
                ' name.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@idfact", CStr(factid))
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y sigui" & _
                "r trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."

                ERRCAP = ERR3 & vbCrLf & ex.Message

                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            '------------------------------------------ACTUALIZAMOS EL INVENTARIO FISICO Y EL VIRTUAL------------------------------
            Try
                actualizainvfact()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"

                ERRCAP = ERR3 & vbCrLf & ex.Message

                capturapantalla()
                EnvioError.Show()

            End Try
            '---------------------------------------SETPRINTFACT---------------------------------------------------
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
            '------------------------------------EliminarTRANSitoria---------------------------------------------------
            Try
                ' Same delete as in the OleDb branch; its failure is also only reported.
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and IDFact = @idfact"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@idfact", CStr(factid))
                cmd.ExecuteNonQuery()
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
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO" & _
                    " DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"

                ERRCAP = ERR3 & vbCrLf & ex.Message

                capturapantalla()
                EnvioError.Show()
            End Try
            '--------------------------TERMINAMOS ------------------------------------------
        End If
        ' Runs after either branch, including when later steps failed. factid still holds the
        ' sale's number here and is reset only further down.
        acomvariablesventa()
        facturasalta.Dispose()
        factpago.Dispose()
        mes = DateTime.Now.Month
        año = DateTime.Now.Year
        mesfin = DateTime.Now.AddMonths(1).Month
        ' The list's range starts on the first day of the current month. The date is built as
        ' year/month/01 text and parsed by Convert.ToDateTime under the current culture.
        facturas.DateTimePicker1.Value = Convert.ToDateTime(año.ToString + "/" + mes.ToString + "/01")
        ' fechfin is meant to end on the last day of the current month, one day before the first
        ' of the next. Month 5 of year Y: mesfin is 6, and Y/6/01 minus one day gives May 31 of Y.
        ' Month 12: mesfin is 1, so Y/1/01 minus a day gives December 31 of Y-1, and AddYears(1)
        ' moves that to December 31 of Y. Month 1 takes the same steps as the general case.
        If mes = 1 Then
            fechfin = Convert.ToDateTime(año.ToString + "/" + mesfin.ToString + "/01")
            fechfin = fechfin.AddDays(-1)
        ElseIf mes = 12 Then
            fechfin = Convert.ToDateTime(año.ToString + "/" + mesfin.ToString + "/01")
            fechfin = fechfin.AddDays(-1)
            fechfin = fechfin.AddYears(1)
        Else
            fechfin = Convert.ToDateTime(año.ToString + "/" + mesfin.ToString + "/01")
            fechfin = fechfin.AddDays(-1)
        End If
        ' The end date reaches DateTimePicker2 as year/month/day text.
        Dim dtfin As String = fechfin.ToString("yyyy/MM/dd")
        facturas.DateTimePicker2.Text = dtfin
        ' The invoice number is cleared before factdelettemp runs and before the list reopens.
        factid = 0
        factdelettemp()
        ' facturas is hidden, attached to MainMenu as an MDI child at the top-left corner, shown
        ' maximized, and facturaslist is called with the new date range already set.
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
    End Sub
End Module
