' Finalizes a remission paid by transfer. It reads the held line rows for this register (SERIAL)
' and remission (remid) from t_ventasTEMP and totals them. It then writes one header row to
' t_ventasDetalle and copies the line rows to t_ventasTEMP's permanent counterpart t_ventasREG.
' After that it calls the inventory update, the print, the deletion of the held rows and the
' counter update, in that order, and rebuilds the main menu and remission list. Two parallel
' branches do the same work: TIPCON = 1 uses OleDb on DBACC, and any other value uses SqlClient on
' BDEXP. A failure while reading, writing the header or copying the lines reports and exits, while
' a failure in any later step is reported and the sequence goes on.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Module MODRemisiones
    '-----------------------------------------------VARIABLES
    '-----------------------------------------------------------------INICIO DE PAGO    públicos

#Region "pagofinalrem3"
    ''' <summary>
    ''' Takes no parameters: every input comes from module-level values (SERIAL, remid, idsucursal,
    ''' Usuario, TipoCambioDollar, TIPCON) and from controls on the open rempago and remisionesalta
    ''' forms.
    ''' </summary>
    Public Sub pagoremfinal4()
        '------------------------------------------------------------declaracion de variables
        Dim cant As Integer = 0
        ' Per-row scratch values; they are reset inside the loop before each row is added into the
        ' running totals below.
        Dim Subtotal As Decimal = 0
        Dim Subtotal2 As Decimal = 0
        Dim TotSubtotal As Decimal = 0
        ' Running totals over all held rows; each is later written as text into one column of the
        ' header row.
        Dim TotImporte As Decimal = 0
        Dim TotDescuento As Decimal = 0
        Dim TotNeto As Decimal = 0
        Dim totpesoprod As Decimal = 0
        ' This value is stored in the FormaPago column and drives the chain below that picks
        ' FormaPagoCFID.
        Dim SerieVenta As String = "TRANSFERENCIA"
        Dim ventaletra As String = ""
        Dim formapagocfid As String = ""
        ' A text date of four-digit year, month and day separated by slashes, inserted as a quoted
        ' literal into Fechaventa.
        Dim FechaVenta As String = Date.Today.ToString("yyyy/MM/dd")
        ' Read from rempago before any database work and bound later as the TransferenciaCuenta
        ' parameter.
        Dim referencia As String = ""
        '--------------------------------------------------------------------------------

        referencia = rempago.TextBox24.Text

        '--------------------------------------------------------------------------------
        '-----------------------------------------seleccion de serie de pago
        '------------------------------------------------------------
        formapagocfid = ""
        ' For a card series, credit versus debit is decided only by whether rempago.Button25 is
        ' disabled.
        If SerieVenta = "T.CREDITO" Then
            If rempago.Button25.Enabled = False Then
                formapagocfid = "Tarjeta de crédito"
            Else
                formapagocfid = "Tarjeta de débito"
            End If
        ElseIf SerieVenta = "EFECTIVO" Then
            formapagocfid = "Efectivo"
        ElseIf SerieVenta = "CHEQUE" Then
            formapagocfid = "Cheque"
        ElseIf SerieVenta = "MONEDERO" Then
            formapagocfid = "Efectivo"
        ElseIf SerieVenta = "CREDITO" Then
            formapagocfid = "Efectivo"
        ElseIf SerieVenta = "TRANSFERENCIA" Then
            formapagocfid = "Transferencia"
        Else
            ' Any series not listed stops the method here, before the table is read or anything is
            ' written.
            MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Holds every held line row of this remission; it is filled by whichever branch matches
        ' TIPCON.
        Dim dttemp As New DataTable
        '------------------------------------------------------------Aplicación
        Try
            ' Both branches run the same SELECT text; only the provider and connection differ.
            If TIPCON = 1 Then
                '------------------------------------------------------------llena el DATATABLE con la Seleccion de entregas temporales
                Dim cmdd As New OleDbCommand
                Dim daa As New OleDbDataAdapter
                ' Rows are selected by register and remission, and both values are concatenated
                ' into quoted literals.
                cmdd.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                cmdd.Connection = DBACC
                daa = New OleDbDataAdapter(cmdd)
                daa.Fill(dttemp)
                '----------------------
            Else
                Dim cmd As New SqlCommand
                Dim da As New SqlDataAdapter
                cmd.Connection = BDEXP
                cmd.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                da = New SqlDataAdapter(cmd)
                da.Fill(dttemp)
                '----------------------
            End If
            '----------------------------------------------------------------

            For Each row As DataRow In dttemp.Rows
                ' Rows with Tipo "4" add their cantidad to the weight total (Gramos), and all
                ' other rows add it to the article count. For example, a Tipo 4 row of 1.5 and a
                ' Tipo 1 row of 2 give totpesoprod 1.5 and cant 2.
                If row("Tipo").ToString = "4" Then
                    totpesoprod = totpesoprod + Val(row("cantidad").ToString)
                Else
                    ' cant is an Integer, so each sum is rounded back to a whole number on
                    ' assignment. For example, 0 + 0.5 stores 0.
                    cant = cant + Val(row("cantidad").ToString)
                End If
                ' Val reads leading numeric characters only, so an empty or non-numeric cell adds
                ' 0, and "1,200" reads as 1.
                TotDescuento = TotDescuento + Val(row("subdescuento").ToString)
                TotNeto = TotNeto + Val(row("neto").ToString)
                Subtotal = 0
                Subtotal2 = 0
                ' Importe is net minus the row's discount. For example, neto 116 and subdescuento
                ' 16 add 100 to TotImporte; with subtotal 100 the same row adds 84 to TotSubtotal.
                Subtotal2 = Val(row("neto").ToString) - Val(row("subdescuento").ToString)
                TotImporte = TotImporte + Subtotal2
                Subtotal = Val(row("subtotal").ToString) - Val(row("subdescuento").ToString)
                TotSubtotal = TotSubtotal + Subtotal
            Next

        Catch ex As Exception
            ' A read or totalling failure shows ErrorWIN and leaves before anything is written, so
            ' the held rows stay untouched.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinalrem3 - Seccion calculo de variables"
            Dim er As New ErrorWIN : er.Show()
            Exit Sub
        End Try
        '--------------------------------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------
        'PREPARACION DE VARIABLES
        Dim tipopago As String
        ' RadioButton1 chooses both the MonedaPago value ("0" or "1"; tipopago is a String) and
        ' whether Letras or Letras2 converts the amount in rempago.Label14 into the bracketed
        ' ventaletra text.
        If remisionesalta.RadioButton1.Checked = True Then
            tipopago = 0
            ventaletra = Letras(Val(rempago.Label14.Text))
            ventaletra = "[ " & ventaletra & " ]"
        Else
            tipopago = 1
            ventaletra = Letras2(Val(rempago.Label14.Text))
            ventaletra = "[ " & ventaletra & " ]"
        End If
        '--------------------------------
        '---------------------------------------------------------------------------------
        'HACE VENTAS DETALLE
        If TIPCON = 1 Then
            '-----------------------------------------------------------------COMANDO DE INSERCION       s
            Dim COMD As New OleDbCommand
            COMD.Connection = DBACC
            Dim remiva As String = ""
            ' CheckBox1 on rempago becomes the RemIVA flag "1" or "0".
            If rempago.CheckBox1.Checked = True Then
                remiva = "1"
            Else
                remiva = "0"
            End If
            Try
                ' The values are positional, so their order must match the column list exactly.
                ' Transferencia receives TotNeto again, Pagada and Remision are fixed at "1", and
                ' Cancelada, Ticket, Facturada and FacturadaCFID are fixed at "0". User-typed form
                ' fields go through placeholders, while totals and flags are concatenated as text.
                COMD.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDRem], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], " & _
                    "[Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Transferencia], [Cambio], " &
                    "[TransferenciaCuenta], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaRem], " &
                   "[NombreCli], [RfcCli], [DireccionCli], " & _
                    "[ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], " & _
                    "[FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) " & _
                    "Values ('" & SERIAL & "',?,'" & remid & "',?,'" & idsucursal & "','" &
                    FechaVenta & "','" & cant & "','" & _
                    CDec(totpesoprod) & "','" & CDec(TotSubtotal) & "','" & CDec(TotDescuento) & "','" & CDec(TotImporte) & "','" & CDec(TotNeto) & "','" & _
                    SerieVenta & "','" & _
                    tipopago & "','" & CDec(TotNeto) & "',?,?,'" & _
                    "1" & "','" & _
                    "0" & "','" & _
                    "0" & "','" & _
                    "1" & "','" & _
                    "0" & "','" & _
                    remiva & "',?,?,?,?,?,?,?,?,?,?,?,'" & _
                    ventaletra & "','" & _
                    formapagocfid & "',?,?,?,?,'" & "0" & _
                    "')"
                ' OleDb binds ? placeholders by position, not by name, so these 19 calls must stay
                ' in the same order as the ? marks in the text. The order is Cajero, IDCliente,
                ' Cambio, TransferenciaCuenta, FechaRem, the ten client fields through Garantia,
                ' then TipoCambio, NumExtCli, NumIntCli and ReferenciaCli.
                COMD.Parameters.AddWithValue("@Cajero", Usuario)
                COMD.Parameters.AddWithValue("@IDCliente", remisionesalta.Label30.Text)
                COMD.Parameters.AddWithValue("@Cambio", rempago.Label16.Text)
                COMD.Parameters.AddWithValue("@TransferenciaCuenta", referencia)
                COMD.Parameters.AddWithValue("@FechaRem", remisionesalta.DateTimePicker1.Text)
                COMD.Parameters.AddWithValue("@NombreCli", remisionesalta.ComboBox1.Text)
                COMD.Parameters.AddWithValue("@RfcCli", remisionesalta.TextBox1.Text)
                COMD.Parameters.AddWithValue("@DireccionCli", remisionesalta.TextBox2.Text)
                COMD.Parameters.AddWithValue("@ColoniaCli", remisionesalta.TextBox3.Text)
                COMD.Parameters.AddWithValue("@CPCli", remisionesalta.TextBox4.Text)
                COMD.Parameters.AddWithValue("@CiudadCli", remisionesalta.TextBox5.Text)
                COMD.Parameters.AddWithValue("@EstadoCli", remisionesalta.TextBox6.Text)
                COMD.Parameters.AddWithValue("@PaisCli", remisionesalta.TextBox7.Text)
                COMD.Parameters.AddWithValue("@OCCli", remisionesalta.TextBox11.Text)
                COMD.Parameters.AddWithValue("@Garantia", remisionesalta.TextBox17.Text)
                COMD.Parameters.AddWithValue("@TipoCambio", TipoCambioDollar)
                COMD.Parameters.AddWithValue("@NumExtCli", remisionesalta.TextBox26.Text)
                COMD.Parameters.AddWithValue("@NumIntCli", remisionesalta.TextBox25.Text)
                COMD.Parameters.AddWithValue("@ReferenciaCli", remisionesalta.TextBox27.Text)
                ' Writes the single header row; every later step of this branch depends on it
                ' having succeeded.
                COMD.ExecuteNonQuery()
                ' COMD is reused for the copy and the delete below, which have no placeholders, so
                ' the header's parameters are removed first.
                COMD.Parameters.Clear()
            Catch ex As Exception
                ' If the header insert fails, the error is reported, rempago is closed, MainMenu
                ' is re-enabled and the method exits. The held rows stay in t_ventasTEMP and the
                ' counter is not advanced, so the same remission can be attempted again.
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La remision " & remid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                rempago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            '-----------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------
            'Hace los detalles COMPLETOS
            '---------------------------------------------------------------------------
            Try
                ' Copies every held row of this remission into t_ventasREG in one INSERT…SELECT,
                ' using the same register and remission filter as the initial read.
                COMD.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) " & _
                "SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP " & _
                " where Caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                COMD.ExecuteNonQuery()
            Catch ex As Exception
                ' The header row written above is kept when this copy fails; the method exits, so
                ' inventory, print, deletion and the counter update are skipped.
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
                ' An inventory failure is only reported; the method continues to print, delete and
                ' advance the counter.
                actualizainvrem()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' The module-level idrem takes the current remission number before the print and
            ' counter calls run.
            idrem = remid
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
            '-----------------------------------------------------------------------------------
            'ELIMINAR LA VENTA ACTUAL DE LA TEMP GLOBAL
            Try
                ' The deletion has to follow the copy into t_ventasREG; run earlier, the copy
                ' would find no rows. A failure here is reported and the method continues.
                COMD.CommandText = "DELETE FROM t_ventasTEMP where caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                COMD.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            '-----------------------------------------------------------------------------------
            'ACTUALIZA CONSECUTIVO DE VENTA
            Try
                ' The counter is advanced last, after all writes for this remission; a failure is
                ' reported but does not stop the screen reset below.
                actualizaremid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            '----------------------------------------------------------------------------------------------------------------

        Else

            ' The SQL Server branch repeats the OleDb steps in the same order, with named @
            ' parameters in place of ? marks.
            Dim COMD As New SqlCommand
            COMD.Connection = BDEXP
            Dim remiva As String = ""
            If rempago.CheckBox1.Checked = True Then
                remiva = "1"
            Else
                remiva = "0"
            End If
            Try
                ' Same column list and value layout as the OleDb statement; only the placeholders
                ' differ.
                COMD.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDRem], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], " & _
                    "[Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Transferencia], [Cambio], " &
                    "[TransferenciaCuenta], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaRem], " &
                   "[NombreCli], [RfcCli], [DireccionCli], " & _
                    "[ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], " & _
                    "[FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) " & _
                    "Values ('" & SERIAL & "',@Cajero,'" & remid & "',@IDCliente,'" & idsucursal & "','" &
                    FechaVenta & "','" & cant & "','" & _
                    CDec(totpesoprod) & "','" & CDec(TotSubtotal) & "','" & CDec(TotDescuento) & "','" & CDec(TotImporte) & "','" & CDec(TotNeto) & "','" & _
                    SerieVenta & "','" & _
                    tipopago & "','" & CDec(TotNeto) & "',@Cambio,@TransferenciaCuenta,'" & _
                    "1" & "','" & _
                    "0" & "','" & _
                    "0" & "','" & _
                    "1" & "','" & _
                    "0" & "','" & _
                    remiva & "',@FechaRem," & _
                    "@NombreCli,@RfcCli,@DireccionCli,@ColoniaCli,@CPCli,@CiudadCli,@EstadoCli,@PaisCli,@OCCli,@Garantia,'" & _
                    ventaletra & "','" & _
                    formapagocfid & "',@TipoCambio,@NumExtCli,@NumIntCli,@ReferenciaCli,'" & "0" & _
                    "')"
                ' SqlClient binds parameters by name, so the order of these calls does not matter
                ' here; TipoCambio is added before TransferenciaCuenta.
                COMD.Parameters.AddWithValue("@Cajero", Usuario)
                COMD.Parameters.AddWithValue("@IDCliente", remisionesalta.Label30.Text)
                COMD.Parameters.AddWithValue("@Cambio", rempago.Label16.Text)
                COMD.Parameters.AddWithValue("@FechaRem", remisionesalta.DateTimePicker1.Text)
                COMD.Parameters.AddWithValue("@TipoCambio", TipoCambioDollar)
                COMD.Parameters.AddWithValue("@TransferenciaCuenta", referencia)
                COMD.Parameters.AddWithValue("@NombreCli", remisionesalta.ComboBox1.Text)
                COMD.Parameters.AddWithValue("@RfcCli", remisionesalta.TextBox1.Text)
                COMD.Parameters.AddWithValue("@DireccionCli", remisionesalta.TextBox2.Text)
                COMD.Parameters.AddWithValue("@ColoniaCli", remisionesalta.TextBox3.Text)
                COMD.Parameters.AddWithValue("@CPCli", remisionesalta.TextBox4.Text)
                COMD.Parameters.AddWithValue("@CiudadCli", remisionesalta.TextBox5.Text)
                COMD.Parameters.AddWithValue("@EstadoCli", remisionesalta.TextBox6.Text)
                COMD.Parameters.AddWithValue("@PaisCli", remisionesalta.TextBox7.Text)
                COMD.Parameters.AddWithValue("@OCCli", remisionesalta.TextBox11.Text)
                COMD.Parameters.AddWithValue("@Garantia", remisionesalta.TextBox17.Text)
                COMD.Parameters.AddWithValue("@NumExtCli", remisionesalta.TextBox26.Text)
                COMD.Parameters.AddWithValue("@NumIntCli", remisionesalta.TextBox25.Text)
                COMD.Parameters.AddWithValue("@ReferenciaCli", remisionesalta.TextBox27.Text)
                COMD.ExecuteNonQuery()
                ' Cleared because COMD is reused for the parameterless copy and delete that
                ' follow.
                COMD.Parameters.Clear()
            Catch ex As Exception
                ' Same abort as the OleDb branch: nothing after the header runs and the held rows
                ' remain.
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La remision " & remid & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                rempago.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            '-----------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------
            'Hace los detalles COMPLETOS
            '---------------------------------------------------------------------------
            Try
                ' Copies the held rows into t_ventasREG with the same filter as the read; a
                ' failure leaves the header in place and exits.
                COMD.CommandText = "INSERT INTO t_ventasREG(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) " & _
                "SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP " & _
                " where Caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                COMD.ExecuteNonQuery()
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
                ' As in the OleDb branch, an inventory failure is reported without stopping the
                ' sequence.
                actualizainvrem()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            ' Set before the print and counter calls, as in the OleDb branch.
            idrem = remid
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
            '-----------------------------------------------------------------------------------
            'ELIMINAR LA VENTA ACTUAL DE LA TEMP GLOBAL
            Try
                ' Removes the held rows only after they were copied; a failure is reported and
                ' execution continues.
                COMD.CommandText = "DELETE FROM t_ventasTEMP where caja = '" & SERIAL & "' and IDRem = '" & remid & "'"
                COMD.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            '-----------------------------------------------------------------------------------
            'ACTUALIZA CONSECUTIVO DE VENTA
            Try
                ' Last database step of this branch; a failure is reported and the screen reset
                ' still follows.
                actualizaremid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            '-----------------------------------------------------------------------------------
        End If
        '---------------------------------------------------------------------------------------------------
        acomvariablesventa()
        '--------------------------------------------------------ACOMODO VARIABLES-------------------------
        '---------------------------------------ACOMODO DE PANTALLAS--------------------------
        MainMenu.TextBox1.Text = "remisiones"
        ' Reached only when neither branch exited early; restores the main menu's button states
        ' and re-enables it.
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        MainMenu.Enabled = True
        'remision de ventas
        remisionesalta.Dispose()
        ' Both payment-flow forms are disposed before the remission list is rebuilt and shown.
        rempago.Dispose()
        ' Called before the remisiones form is shown.
        remisionlist()
        ' remisiones opens as an MDI child of MainMenu.
        remisiones.MdiParent = MainMenu
        remisiones.StartPosition = "0,0"
        ' Left and Top are set explicitly to 0, placing the child at the top-left of the parent.
        remisiones.Left = 0
        remisiones.Top = 0
        remisiones.Show()

        '--------------------------------------------------------------------------------------------------
    End Sub
#End Region
    '------------------------------------------------------------------------------
End Module
