' Records a remision paid by cheque. It checks the cheque fields, totals the held sale rows for
' the current till and remision from t_ventasTEMP, and writes one header row to t_ventasDetalle.
' It then copies those rows into t_ventasREG, calls the inventory, print and counter routines,
' deletes the held rows, and returns the main menu to the remision list. Module state drives every
' query: TIPCON selects the OleDb connection DBACC (value 1) or the SqlClient connection BDEXP
' (any other value), and SERIAL with remid select the rows. The rempago and remisionesalta forms
' supply the payment and customer data, so their controls must hold the values being recorded when
' this runs.
Option Strict Off
Option Explicit On

Imports Stimulsoft.Report
Imports System.data.DataTable
Imports System.data.SqlClient
Partial Module MODRemisiones

#Region "ALTA REMISION"

    ''' <summary>
    ''' The two database branches below repeat the same steps with the same texts. Any change to a
    ''' statement, a parameter or an error path has to be made in both, or the OleDb and SqlClient
    ''' stores will record different data.
    ''' </summary>
    Sub pagoremfinal3()
        ' Fixed to "CHEQUE". It is stored as FormaPago and selects the Cheque label in the chain
        ' below.
        Dim forma_pago As String = "CHEQUE"
        Dim numarti As Integer = 0
        Dim gramo As Decimal
        Dim pogramo As Decimal = 0
        Dim subtot As Decimal
        Dim pesos As Decimal = 0
        Dim subpagtot As Decimal = 0
        Dim cantot As Decimal = 0
        Dim tot As Decimal
        Dim dinero_letras As String = ""
        Dim tablaventas As DataTable
        Dim nocheque As String = ""
        Dim banqueta As String = ""
        Dim CuentaCheque As String = ""
        Dim fechapagorem As String = ""
        ' The slash in a custom format string is replaced by the current culture's date separator,
        ' so the stored Fechaventa text follows the machine's regional settings.
        fechapagorem = Date.Today.ToString("yyyy/MM/dd")
        ' Cheque number, bank and account come from rempago text boxes. Only the first two are
        ' required below, and a value made only of spaces still passes the empty check.
        nocheque = rempago.TextBox8.Text
        banqueta = rempago.TextBox9.Text
        CuentaCheque = rempago.TextBox22.Text
        Dim forma_pagoletra As String = ""


        ' Both checks run before any query, so an exit here leaves the database and both forms
        ' untouched.
        If nocheque = "" Then
            MsgBox("Favor de Escribir el numero de cheque", vbInformation)
            Exit Sub
        End If
        If banqueta = "" Then
            MsgBox("Favor de Escribir el nombre del banco de procedencia", vbInformation)
            Exit Sub
        End If
        forma_pagoletra = ""
        ' Maps the internal payment code to the label stored in FormaPagoCFID. MONEDERO and
        ' CREDITO also get "Efectivo", and for T.CREDITO a disabled Button25 on rempago selects
        ' credit rather than debit.
        If forma_pago = "T.CREDITO" Then
            If rempago.Button25.Enabled = False Then
                forma_pagoletra = "Tarjeta de crédito"
            Else
                forma_pagoletra = "Tarjeta de débito"
            End If
        ElseIf forma_pago = "EFECTIVO" Then
            forma_pagoletra = "Efectivo"
        ElseIf forma_pago = "CHEQUE" Then
            forma_pagoletra = "Cheque"
        ElseIf forma_pago = "MONEDERO" Then
            forma_pagoletra = "Efectivo"
        ElseIf forma_pago = "CREDITO" Then
            forma_pagoletra = "Efectivo"
        Else
            MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        tablaventas = New DataTable

        ' Any failure while reading or totalling the held rows shows ErrorWIN and leaves before
        ' anything is written, so nothing of this sale is recorded.
        Try
            ' TIPCON 1 reads through the OleDb connection DBACC and any other value reads through
            ' BDEXP. Both branches fill the same tablaventas, so the totalling loop is shared.
            If TIPCON = 1 Then
                Dim atable As New OleDb.OleDbCommand
                Dim adaptador5 As New OleDb.OleDbDataAdapter
                atable.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                atable.Connection = DBACC
                adaptador5 = New OleDb.OleDbDataAdapter(atable)
                adaptador5.Fill(tablaventas)
            Else
                Dim atable As New SqlClient.SqlCommand
                Dim adaptador5 As New SqlClient.SqlDataAdapter
                atable.Connection = BDEXP
                atable.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                adaptador5 = New SqlClient.SqlDataAdapter(atable)
                adaptador5.Fill(tablaventas)
            End If

            ' With no held rows the loop does nothing, every total stays at its default of zero,
            ' and the header below is still written with zeros.
            For Each rowdtBusqueda As DataRow In tablaventas.Rows

                ' Tipo is compared as text. Rows whose Tipo reads "4" add their cantidad to gramo,
                ' and every other row adds to numarti. Val returns 0 for empty or non-numeric text
                ' and stops at the first character it cannot read, so "2.5kg" counts as 2.5.
                If rowdtBusqueda("Tipo").ToString = "4" Then
                    gramo = gramo + Val(rowdtBusqueda("cantidad").ToString)
                Else
                    ' numarti is an Integer. With Option Strict Off, each Double sum is converted
                    ' back and rounded, so fractional quantities are lost row by row.
                    numarti = numarti + Val(rowdtBusqueda("cantidad").ToString)
                End If

                ' For a row with subtotal 100, subdescuento 10 and neto 116: subpagtot grows by
                ' 10, tot by 116, cantot by 116 − 10 = 106, and pogramo by 100 − 10 = 90. These
                ' sums later go to the Subtotal, Neto, Impuesto and Descuentos columns in that
                ' pairing.
                subpagtot = subpagtot + Val(rowdtBusqueda("subdescuento").ToString)
                tot = tot + Val(rowdtBusqueda("neto").ToString)
                ' subtot and pesos are reset on each row, so they hold only the current row's
                ' difference before it is added to its running total.
                subtot = 0
                pesos = 0
                pesos = Val(rowdtBusqueda("neto").ToString) - Val(rowdtBusqueda("subdescuento").ToString)
                cantot = cantot + pesos
                subtot = Val(rowdtBusqueda("subtotal").ToString) - Val(rowdtBusqueda("subdescuento").ToString)
                pogramo = pogramo + subtot
            Next
        Catch ex As Exception
            ' This handler sets only ERR2 and ERR3 and shows ErrorWIN. The later handlers also put
            ' the exception text in ERRCAP and report through capturapantalla and EnvioError.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinalrem3 - Seccion calculo de variables"
            Dim ventanaerror As New ErrorWIN
            ventanaerror.Show()
            Exit Sub
        End Try

        Dim tipounidad As String
        ' RadioButton1 on remisionesalta picks the currency code and the amount-in-words routine.
        ' When checked, tipounidad is "0" and Letras is used; otherwise tipounidad is "1" and
        ' Letras2 is used. The amount is Val of rempago.Label14.Text, and the result is wrapped so
        ' that text T becomes "[ T ]".
        If remisionesalta.RadioButton1.Checked = True Then
            ' tipounidad is a String. With Option Strict Off, the integer 0 or 1 is stored as "0"
            ' or "1" and sent as MonedaPago.
            tipounidad = 0
            dinero_letras = Letras(Val(rempago.Label14.Text))
            dinero_letras = "[ " & dinero_letras & " ]"
        Else
            tipounidad = 1
            dinero_letras = Letras2(Val(rempago.Label14.Text))
            dinero_letras = "[ " & dinero_letras & " ]"
        End If

        Dim modasis As String
        If TIPCON = 1 Then

            Dim simon As New OleDb.OleDbCommand
            simon.Connection = DBACC
            ' When CheckBox1 on rempago is checked, RemIVA is stored as "1"; otherwise it is "0".
            If rempago.CheckBox1.Checked = True Then
                modasis = "1"
            Else
                modasis = "0"
            End If
            Try
                ' OleDb binds ? markers by position and ignores the names given to AddWithValue,
                ' so the parameters below must be added in exactly the placeholder order. The
                ' literals after CuentaCheque set Pagada '1', Cancelada '0', Ticket '0', Remision
                ' '1' and Facturada '0', and FacturadaCFID is always '0'.
                simon.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDRem], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Cheque], [Cambio], [NumCheque], [BancoCheque], [CuentaCheque], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaRem], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'1','0','0','1','0',?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0')"
                ' If(x, "") sends empty text when SERIAL, Usuario, idsucursal or TipoCambioDollar
                ' is Nothing, rather than a parameter with no value.
                simon.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                simon.Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                simon.Parameters.AddWithValue("@IDRem", CStr(remid))
                simon.Parameters.AddWithValue("@IDCliente", remisionesalta.Label30.Text)
                simon.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                simon.Parameters.AddWithValue("@Fechaventa", fechapagorem)
                simon.Parameters.AddWithValue("@CantArticulos", CStr(numarti))
                simon.Parameters.AddWithValue("@Gramos", CStr(gramo))
                simon.Parameters.AddWithValue("@Descuentos", CStr(pogramo))
                simon.Parameters.AddWithValue("@Subtotal", CStr(subpagtot))
                simon.Parameters.AddWithValue("@Impuesto", CStr(cantot))
                simon.Parameters.AddWithValue("@Neto", CStr(tot))
                simon.Parameters.AddWithValue("@FormaPago", forma_pago)
                simon.Parameters.AddWithValue("@MonedaPago", tipounidad)
                ' The cheque amount recorded equals the full neto total tot. Cambio is copied as
                ' displayed in rempago.Label16, without conversion.
                simon.Parameters.AddWithValue("@Cheque", CStr(tot))
                simon.Parameters.AddWithValue("@Cambio", rempago.Label16.Text)
                simon.Parameters.AddWithValue("@NumCheque", nocheque)
                simon.Parameters.AddWithValue("@BancoCheque", banqueta)
                simon.Parameters.AddWithValue("@CuentaCheque", CuentaCheque)
                simon.Parameters.AddWithValue("@RemIVA", modasis)
                simon.Parameters.AddWithValue("@FechaRem", remisionesalta.DateTimePicker1.Text)
                simon.Parameters.AddWithValue("@NombreCli", remisionesalta.ComboBox1.Text)
                simon.Parameters.AddWithValue("@RfcCli", remisionesalta.TextBox1.Text)
                simon.Parameters.AddWithValue("@DireccionCli", remisionesalta.TextBox2.Text)
                simon.Parameters.AddWithValue("@ColoniaCli", remisionesalta.TextBox3.Text)
                simon.Parameters.AddWithValue("@CPCli", remisionesalta.TextBox4.Text)
                simon.Parameters.AddWithValue("@CiudadCli", remisionesalta.TextBox5.Text)
                simon.Parameters.AddWithValue("@EstadoCli", remisionesalta.TextBox6.Text)
                simon.Parameters.AddWithValue("@PaisCli", remisionesalta.TextBox7.Text)
                simon.Parameters.AddWithValue("@OCCli", remisionesalta.TextBox11.Text)
                simon.Parameters.AddWithValue("@Garantia", remisionesalta.TextBox17.Text)
                simon.Parameters.AddWithValue("@ventaletra", dinero_letras)
                simon.Parameters.AddWithValue("@FormaPagoCFID", forma_pagoletra)
                simon.Parameters.AddWithValue("@TipoCambio", If(TipoCambioDollar, ""))
                simon.Parameters.AddWithValue("@NumExtCli", remisionesalta.TextBox26.Text)
                simon.Parameters.AddWithValue("@NumIntCli", remisionesalta.TextBox25.Text)
                simon.Parameters.AddWithValue("@ReferenciaCli", remisionesalta.TextBox27.Text)
                simon.ExecuteNonQuery()
                ' Clearing the parameters leaves the reused command bare for the copy and delete
                ' statements that follow, which take their filter values from the SQL text.
                simon.Parameters.Clear()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La remision " & remid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                rempago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            Try
                ' Copies the held rows column by column into t_ventasREG. This must run before the
                ' DELETE further down, which removes the same Caja and IDRem rows from
                ' t_ventasTEMP.
                simon.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                simon.ExecuteNonQuery()

            Catch ex As Exception
                ' If the copy fails, the header row already exists, so the exit leaves a header
                ' with no linked rows, as ERR2 tells the user. The held rows are not deleted.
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
                ' The inventory, print, delete and counter steps each have their own handler that
                ' reports the error and carries on, so a failure in one does not stop the later
                ' ones or the final screen reset.
                actualizainvrem()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            ' idrem on MODREPORTESDATASET takes the current remid. Printing therefore happens
            ' after the rows are in t_ventasREG and before they are removed from t_ventasTEMP.
            MODREPORTESDATASET.idrem = remid
            ' A print error is reported, and the held rows are still deleted and the counter advances.
            Try
                SETPRINTREM()
            Catch ex As Exception
                ERR2 = "La venta se registro correctamente pero no se pudo imprimir la remision, favor de contactar a soporte"
                ERR3 = "Ocurrio un error al imprimir la remision " & remid
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' Runs after the copy and the print. If it fails, this till and remision's rows
                ' stay in both t_ventasTEMP and t_ventasREG.
                simon.CommandText = "DELETE FROM t_ventasTEMP where caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                simon.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' actualizaremid is the last database step. If it fails, ERR2 marks the error as
                ' serious, while the header and copied rows remain recorded.
                actualizaremid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try


        Else
            ' Same sequence and error handling as the OleDb branch, on the SqlClient connection
            ' BDEXP.
            Dim simon As New SqlCommand
            simon.Connection = BDEXP
            If rempago.CheckBox1.Checked = True Then
                modasis = "1"
            Else
                modasis = "0"
            End If
            Try
                ' SqlClient binds by @ name, so the order of AddWithValue calls need not match the
                ' VALUES list, but every name used in the text must be added or the insert fails.
                simon.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDRem], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Cheque], [Cambio], [NumCheque], [BancoCheque], [CuentaCheque], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaRem], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (@Caja,@Cajero,@IDRem,@IDCliente,@IDSucursal,@Fechaventa,@CantArticulos,@Gramos,@Descuentos,@Subtotal,@Impuesto,@Neto,@FormaPago,@MonedaPago,@Cheque,@Cambio,@NumCheque,@BancoCheque,@CuentaCheque,'1','0','0','1','0',@RemIVA,@FechaRem,@NombreCli,@RfcCli,@DireccionCli,@ColoniaCli,@CPCli,@CiudadCli,@EstadoCli,@PaisCli,@OCCli,@Garantia,@ventaletra,@FormaPagoCFID,@TipoCambio,@NumExtCli,@NumIntCli,@ReferenciaCli,'0')"
                simon.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                simon.Parameters.AddWithValue("@Cajero", If(Usuario, ""))
                simon.Parameters.AddWithValue("@IDRem", CStr(remid))
                simon.Parameters.AddWithValue("@IDCliente", remisionesalta.Label30.Text)
                simon.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
                simon.Parameters.AddWithValue("@Fechaventa", fechapagorem)
                simon.Parameters.AddWithValue("@CantArticulos", CStr(numarti))
                simon.Parameters.AddWithValue("@Gramos", CStr(gramo))
                simon.Parameters.AddWithValue("@Descuentos", CStr(pogramo))
                simon.Parameters.AddWithValue("@Subtotal", CStr(subpagtot))
                simon.Parameters.AddWithValue("@Impuesto", CStr(cantot))
                simon.Parameters.AddWithValue("@Neto", CStr(tot))
                simon.Parameters.AddWithValue("@FormaPago", forma_pago)
                simon.Parameters.AddWithValue("@MonedaPago", tipounidad)
                simon.Parameters.AddWithValue("@Cheque", CStr(tot))
                simon.Parameters.AddWithValue("@Cambio", rempago.Label16.Text)
                simon.Parameters.AddWithValue("@NumCheque", nocheque)
                simon.Parameters.AddWithValue("@BancoCheque", banqueta)
                simon.Parameters.AddWithValue("@CuentaCheque", CuentaCheque)
                simon.Parameters.AddWithValue("@RemIVA", modasis)
                simon.Parameters.AddWithValue("@FechaRem", remisionesalta.DateTimePicker1.Text)
                simon.Parameters.AddWithValue("@NombreCli", remisionesalta.ComboBox1.Text)
                simon.Parameters.AddWithValue("@RfcCli", remisionesalta.TextBox1.Text)
                simon.Parameters.AddWithValue("@DireccionCli", remisionesalta.TextBox2.Text)
                simon.Parameters.AddWithValue("@ColoniaCli", remisionesalta.TextBox3.Text)
                simon.Parameters.AddWithValue("@CPCli", remisionesalta.TextBox4.Text)
                simon.Parameters.AddWithValue("@CiudadCli", remisionesalta.TextBox5.Text)
                simon.Parameters.AddWithValue("@EstadoCli", remisionesalta.TextBox6.Text)
                simon.Parameters.AddWithValue("@PaisCli", remisionesalta.TextBox7.Text)
                simon.Parameters.AddWithValue("@OCCli", remisionesalta.TextBox11.Text)
                simon.Parameters.AddWithValue("@Garantia", remisionesalta.TextBox17.Text)
                simon.Parameters.AddWithValue("@ventaletra", dinero_letras)
                simon.Parameters.AddWithValue("@FormaPagoCFID", forma_pagoletra)
                simon.Parameters.AddWithValue("@TipoCambio", If(TipoCambioDollar, ""))
                simon.Parameters.AddWithValue("@NumExtCli", remisionesalta.TextBox26.Text)
                simon.Parameters.AddWithValue("@NumIntCli", remisionesalta.TextBox25.Text)
                simon.Parameters.AddWithValue("@ReferenciaCli", remisionesalta.TextBox27.Text)
                simon.ExecuteNonQuery()
                simon.Parameters.Clear()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La remision " & remid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                rempago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            Try
                ' As in the OleDb branch, this copy must precede the DELETE of the same rows from
                ' t_ventasTEMP.
                simon.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                simon.ExecuteNonQuery()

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

            MODREPORTESDATASET.idrem = remid
            ' A print error is reported, and the held rows are still deleted and the counter advances.
            Try
                SETPRINTREM()
            Catch ex As Exception
                ERR2 = "La venta se registro correctamente pero no se pudo imprimir la remision, favor de contactar a soporte"
                ERR3 = "Ocurrio un error al imprimir la remision " & remid
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            Try
                ' Removes the held rows only after they were copied and printing was attempted. A
                ' failure is reported and the routine continues to the counter step.
                simon.CommandText = "DELETE FROM t_ventasTEMP where caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                simon.ExecuteNonQuery()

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


        ' Reached only when the header and row copy succeeded.
        acomvariablesventa()

        ' Returns the main menu to the remisiones state: Button3 is disabled and the other three
        ' buttons and the menu are enabled. Both entry forms are disposed, remisionlist refreshes
        ' the list, and the remisiones form is shown as an MDI child of MainMenu at its top-left
        ' corner.
        MainMenu.TextBox1.Text = "remisiones"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        MainMenu.Enabled = True
        remisionesalta.Dispose()
        rempago.Dispose()
        remisionlist()
        remisiones.MdiParent = MainMenu
        remisiones.StartPosition = "0,0"
        remisiones.Left = 0
        remisiones.Top = 0
        remisiones.Show()

    End Sub

#End Region


End Module
