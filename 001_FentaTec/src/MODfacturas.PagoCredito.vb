' Closes a credit sale for one client. It first rechecks that the client's remaining credit still
' covers the sale, then totals the rows staged in t_ventasTEMP for the current register and
' invoice. It writes one header row to t_ventasDetalle and copies the staged rows into
' t_ventasREG. Helper routines then handle inventory, the client balance, credit records,
' printing, deleting the staged rows and advancing the invoice counter, before the invoice list
' screen is rebuilt for the current month. Each database step is written twice, once for DBACC
' when TIPCON is 1 and once for BDEXP otherwise, so both branches must be kept matching.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Module MODfacturas

    Public Sub pagofactfinal2()

        ' The button is disabled at the start so the payment cannot be submitted again while this
        ' runs. The client-lookup and credit-limit exits below turn it back on before leaving.
        factpago.Button8.Enabled = False

        '#############################################################
        '#############################################################
        '>>>>>>>>>>>>DECLARACION DE VARIABLES BASICAS    <<<<<<<<<<<<
        '###############################################################
        '#############################################################
        Dim balancelocal As Decimal

        'Estas variables son de tipo decimal

        Dim limitecreditodecimal As Decimal
        ' Credit the client still has available, computed as LimiteCredito minus Balance and
        ' compared against the sale total before anything is written.
        Dim varhasta As Decimal

        ' Receives 0 or 1 from the radio button choice, converted to text, and is stored as the
        ' fourteenth value, the MonedaPago column of the header row.
        Dim formatoimprimir As String

        ' One table is reused throughout: it first holds the client row, and after Clear it holds
        ' the staged sale lines for this invoice.
        Dim datagridassist As DataTable

        ' The payment form is fixed to CREDITO, so the CREDITO branch of the chain below is the
        ' one that runs and transaccion becomes "Efectivo".
        Dim FPAGOS As String = "CREDITO"
        ' Count of non-gram items. Each row's cantidad is added to this Integer through Val, so
        ' fractional quantities do not survive here.
        Dim metalic As Integer = 0

        '###############################################################
        '#############################################################
        '>>>>>>>>>>>>VARIABLES DECLARADAS PARA CALCULOS    <<<<<<<<<<<<
        '###############################################################
        '#############################################################
        Dim gramos As Decimal = 0.0
        ' Running amount before tax, summing each staged row's subtotal column minus its
        ' subdescuento.
        Dim neto As Decimal = 0.0
        ' Per-row scratch value for subtotal minus subdescuento, reset on each pass of the loop.
        Dim nadaimpuesto As Decimal

        ' Running sum of each staged row's neto minus its subdescuento; this is a different figure
        ' from the subtotal column of the rows.
        Dim subtotal As Decimal = 0.0

        ' Sum of the per-line discounts stored in subdescuento.
        Dim subdesc As Decimal = 0.0
        Dim hoy1 As String
        Dim totaldeletras As String = ""
        Dim descuento As Decimal
        Dim totdeso As Decimal
        ' Sale date as year/month/day text; it is written to the Fechaventa column.
        hoy1 = Date.Today.ToString("yyyy/MM/dd")
        Dim IDCLI As String
        ' Client id is read from a label on facturasalta; the same text is written again as
        ' IDCliente in the header row.
        IDCLI = facturasalta.Label30.Text

        ' At this point totdeso holds the total shown on screen, and that is the figure checked
        ' against the client's available credit.
        totdeso = Val(facturasalta.TextBox23.Text)

        Dim transaccion As String = ""

        If FPAGOS = "T.CREDITO" Then
            If rempago.Button25.Enabled = False Then
                transaccion = "Tarjeta de crédito"
            Else
                transaccion = "Tarjeta de débito"
            End If
        ElseIf FPAGOS = "EFECTIVO" Then
            transaccion = "Efectivo"
        ElseIf FPAGOS = "CHEQUE" Then
            transaccion = "Cheque"
        ElseIf FPAGOS = "MONEDERO" Then
            transaccion = "Efectivo"
        ElseIf FPAGOS = "CREDITO" Then
            transaccion = "Efectivo"
        Else
            MsgBox("Error con la forma de pago, Contactese con soporte.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Both branches below fill this same table with the single client row and stop the sale if
        ' no row comes back.
        datagridassist = New DataTable
        If TIPCON = 1 Then
            Dim olecommand As OleDbCommand
            Dim oleadapter As OleDbDataAdapter
            olecommand = New OleDbCommand
            oleadapter = New OleDbDataAdapter
            olecommand.Connection = DBACC
            oleadapter = New OleDbDataAdapter(olecommand)
            ' OleDb uses ? placeholders bound by position, so the parameter name is only a label
            ' here.
            olecommand.CommandText = "SELECT * from t_clientes where ID = ?"
            olecommand.Parameters.AddWithValue("@ID", IDCLI)
            oleadapter.Fill(datagridassist)
            If datagridassist.Rows.Count = 0 Then
                MsgBox("No se encontro el cliente", MsgBoxStyle.Exclamation)
                factpago.Button8.Enabled = True
                Exit Sub
            End If
            balancelocal = Val(datagridassist.Rows(0).Item("Balance").ToString)
            limitecreditodecimal = Val(datagridassist.Rows(0).Item("LimiteCredito").ToString)
            ' Example: LimiteCredito 5000 and Balance 4200 give 800 available, so a 900 total is
            ' rejected and an 800 total passes. The check runs again here because the balance may
            ' have changed since the sale screen was opened.
            varhasta = limitecreditodecimal - balancelocal
            If totdeso > varhasta Then
                MsgBox("Alerta el Credito del cliente a cambiado, se ha utilizado en otra maquina", MsgBoxStyle.Critical, "SIN CREDITO")
                factpago.Button8.Enabled = True
                Exit Sub
            End If
        Else
            Dim olecommand As SqlCommand
            Dim oleadapter As SqlDataAdapter
            olecommand = New SqlCommand
            oleadapter = New SqlDataAdapter
            olecommand.Connection = BDEXP
            oleadapter = New SqlDataAdapter(olecommand)
            ' Same lookup as the OleDb branch but with a named @ID parameter, which SqlClient
            ' matches by name.
            olecommand.CommandText = "SELECT * from t_clientes where ID = @ID"
            olecommand.Parameters.AddWithValue("@ID", IDCLI)
            oleadapter.Fill(datagridassist)
            If datagridassist.Rows.Count = 0 Then
                MsgBox("No se encontro el cliente", MsgBoxStyle.Exclamation)
                factpago.Button8.Enabled = True
                Exit Sub
            Else
                balancelocal = Val(datagridassist.Rows(0).Item("Balance").ToString)
                limitecreditodecimal = Val(datagridassist.Rows(0).Item("LimiteCredito").ToString)
                varhasta = limitecreditodecimal - balancelocal
                If totdeso > varhasta Then
                    MsgBox("Alerta el Credito del cliente a cambiado, se ha utilizado en otra maquina", MsgBoxStyle.Critical, "SIN CREDITO")
                    factpago.Button8.Enabled = True
                    Exit Sub
                End If
            End If
        End If
        ' Reads the client row left by whichever branch ran. A non-empty IDTERMINAL stops the sale
        ' even when the credit check passed.
        If datagridassist.Rows(0).Item("IDTERMINAL").ToString <> "" Then
            MsgBox("Este cliente esta ligado a una terminal portatil, se requiere que sea desligado de ella para poder hacer cambios al credito", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Reset so that totdeso is rebuilt from the staged rows' neto values instead of the
        ' on-screen total; this rebuilt value is what gets recorded.
        totdeso = 0

        ' Clear drops the client row so the Fill below leaves only the staged lines for this
        ' register and invoice in the table.
        datagridassist.Clear()

        ' ---------------------------------------------------------------------------------------------------------------
        '#BLOQUE 3: calculo de registros saber la cantidad de cada articulos datos como ventas
        'y cuanto es en gramos dato que pasara al corte de X
        ' ---------------------------------------------------------------------------------------------------------------
        Try
            If TIPCON = 1 Then
                Dim olecommand As OleDbCommand
                Dim oleadapter As OleDbDataAdapter
                olecommand = New OleDbCommand
                oleadapter = New OleDbDataAdapter
                ' Staged lines are selected by register serial and invoice id, so sales staged on
                ' other registers or for other invoices are not included.
                olecommand.CommandText = "SELECT * from t_ventasTEMP where Caja = ? and IDFact = ?"
                olecommand.Parameters.AddWithValue("@Caja", SERIAL)
                olecommand.Parameters.AddWithValue("@IDFact", CStr(factid))
                olecommand.Connection = DBACC
                oleadapter = New OleDbDataAdapter(olecommand)
                oleadapter.Fill(datagridassist)
            Else
                Dim olecommand As SqlCommand
                Dim oleadapter As SqlDataAdapter
                olecommand = New SqlCommand
                oleadapter = New SqlDataAdapter
                olecommand.Connection = BDEXP
                olecommand.CommandText = "SELECT * from t_ventasTEMP where Caja = @Caja and IDFact = @IDFact"
                olecommand.Parameters.AddWithValue("@Caja", SERIAL)
                olecommand.Parameters.AddWithValue("@IDFact", CStr(factid))
                oleadapter = New SqlDataAdapter(olecommand)
                oleadapter.Fill(datagridassist)
            End If
            ' Worked example for one row with subtotal 100, subdescuento 10 and neto 104.4:
            ' subdesc gains 10, totdeso gains 104.4, subtotal gains 94.4 and neto gains 90. If
            ' Tipo is "4" the cantidad goes to gramos; otherwise it goes to metalic.
            For Each item As DataRow In datagridassist.Rows
                If item("Tipo").ToString = "4" Then
                    gramos += Val(item("cantidad").ToString)
                    '4 es gramo
                Else
                    metalic += Val(item("cantidad").ToString)
                End If
                'Tomando en cuenta el descuento del cliente subdescuento es nombre de la variable del datagrid que guarda todas las cantidades de descuentos por linea
                subdesc += Val(item("subdescuento").ToString)
                'Tomando en cuenta el neto '(neto es el elemento de la base que hace referencia a un articulo) = EL NETO es el numero final de cada articulo despues de haber sido caluculado con
                'su descuento y su impuesto.
                totdeso += Val(item("neto").ToString)
                nadaimpuesto = 0.0
                descuento = 0.0
                'aqui se guarda el tipo decimal de la cadena de descuento
                descuento = Val(item("neto").ToString) - Val(item("subdescuento").ToString)
                'Sumando el neto, por cantidad de descuentos obtenidos por cada articulo, va sumando cada uno de los articulos y se pone en una variable total
                subtotal = subtotal + descuento
                'monto sin impuesto
                nadaimpuesto = Val(item("subtotal").ToString) - Val(item("subdescuento").ToString)
                neto = neto + nadaimpuesto
            Next

        Catch ex As Exception
            ' A failure while reading or summing the staged lines aborts the sale before anything
            ' is written. The error is reported, the payment form is closed and the main menu is
            ' re-enabled.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "Pagofinalfact2 - Seccion calculo de variables"
            ERRCAP = ERR3 & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
            factpago.Dispose()
            MainMenu.Enabled = True
            Exit Sub
        End Try

        ' The first radio button selects Letras and the other selects Letras2 to spell out the
        ' amount in factpago.Label14. The words are wrapped as "[ ... ]" and stored in ventaletra.
        If facturasalta.RadioButton1.Checked = True Then
            formatoimprimir = 0
            totaldeletras = Letras(Val(factpago.Label14.Text))
            totaldeletras = "[ " & totaldeletras & " ]"
        Else
            formatoimprimir = 1
            totaldeletras = Letras2(Val(factpago.Label14.Text))
            totaldeletras = "[ " & totaldeletras & " ]"
        End If
        If TIPCON = 1 Then


            Dim oleComand3 As New OleDbCommand
            oleComand3.Connection = DBACC

            Dim tck As String
            ' The checkbox on rempago becomes "1" or "0" and is stored in the RemIVA column.
            If rempago.CheckBox1.Checked = True Then
                tck = "1"
            Else
                tck = "0"
            End If


            Try
                ' The order of this array must match the placeholders: 33 values fill the first 15
                ' slots, skip the five literal flags Pagada through Facturada, then fill the
                ' remaining 18 slots. totdeso is sent twice, for Neto and for Creditocli.
                Dim valores() As String = {SERIAL, Usuario, CStr(factid), facturasalta.Label30.Text, idsucursal, hoy1, CStr(metalic), CStr(gramos), CStr(neto), CStr(subdesc), CStr(subtotal), CStr(totdeso), FPAGOS, formatoimprimir, CStr(totdeso), tck, facturasalta.DateTimePicker1.Text, facturasalta.ComboBox1.Text, facturasalta.TextBox1.Text, facturasalta.TextBox2.Text, facturasalta.TextBox3.Text, facturasalta.TextBox4.Text, facturasalta.TextBox5.Text, facturasalta.TextBox6.Text, facturasalta.TextBox7.Text, facturasalta.TextBox11.Text, facturasalta.TextBox17.Text, totaldeletras, transaccion, TipoCambioDollar, facturasalta.TextBox26.Text, facturasalta.TextBox25.Text, facturasalta.TextBox27.Text}
                ' Pagada, Cancelada, Ticket and Remision are written as '0', Facturada as '1', and
                ' FacturadaCFID as '0' directly in the SQL.
                oleComand3.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDFact], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Creditocli], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaFact], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0','0','0','0','1',?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0')"
                oleComand3.Parameters.Clear()
                ' OleDb binds these by position and ignores the @p names; the same loop in the SQL
                ' Server branch relies on the names @p0 through @p32 matching the command text.
                For indice As Integer = 0 To valores.Length - 1
                    oleComand3.Parameters.AddWithValue("@p" & indice, valores(indice))
                Next
                ' The command object is reused for each later statement, which is why each step
                ' clears its parameters before adding new ones.
                oleComand3.ExecuteNonQuery()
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
            Try
                oleComand3.Parameters.Clear()
                ' Copies the staged lines into the permanent line table for this register and
                ' invoice. This must happen before the DELETE further down removes them from
                ' t_ventasTEMP.
                oleComand3.CommandText = "INSERT INTO t_ventasREG(Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = ? and IDFact = ?"
                oleComand3.Parameters.AddWithValue("@Caja", SERIAL)
                oleComand3.Parameters.AddWithValue("@IDFact", CStr(factid))
                oleComand3.ExecuteNonQuery()
            Catch ex As Exception
                ' A failure here leaves the header row already written without its lines, so the
                ' sale is aborted and the messages point the user to cancelling it.
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                factpago.Dispose()
                MainMenu.Enabled = True
                Exit Sub

            End Try
            Try
                ' From here on each helper step only reports its error and the sale carries on.
                ' Failures in inventory, balance, credit records, printing or cleanup do not undo
                ' the header or the lines already written.
                actualizainvfact()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                actsaldocredfact()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya sumado esta venta al balance del cliente."
                ERR3 = "Ocurrio un error al tratar de actualizar el balance del cliente con la venta reciente"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                regventcredfact()
            Catch ex As Exception
                ERR2 = "la venta no se registro en los pagos de credito, posiblemente esta no este visible"
                ERR3 = "Ocurrio un error al tratar de escribir la venta a credito en el sistema"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try

            ' The global idfact takes the invoice id just before printing; factid itself is set to
            ' 0 later, once the screen is rebuilt.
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

            Try
                oleComand3.Parameters.Clear()
                ' The staged rows are removed only after the copy and the print step have run, so
                ' the staging table is still complete while those steps execute.
                oleComand3.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDFact = ?"
                oleComand3.Parameters.AddWithValue("@Caja", SERIAL)
                oleComand3.Parameters.AddWithValue("@IDFact", CStr(factid))
                oleComand3.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                ' The invoice counter is advanced last; its message is the most severe because a
                ' failure here affects the sequence of later invoices.
                actualizafactid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de ventas"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()

            End Try

        Else

            ' The SQL Server branch repeats every step of the OleDb branch in the same order,
            ' using named parameters; any change to one branch has to be mirrored in the other.
            Dim Command3 As New SqlCommand
            Command3.Connection = BDEXP
            Dim tck As String
            If rempago.CheckBox1.Checked = True Then
                tck = "1"
            Else
                tck = "0"
            End If

            Try
                Dim valores() As String = {SERIAL, Usuario, CStr(factid), facturasalta.Label30.Text, idsucursal, hoy1, CStr(metalic), CStr(gramos), CStr(neto), CStr(subdesc), CStr(subtotal), CStr(totdeso), FPAGOS, formatoimprimir, CStr(totdeso), tck, facturasalta.DateTimePicker1.Text, facturasalta.ComboBox1.Text, facturasalta.TextBox1.Text, facturasalta.TextBox2.Text, facturasalta.TextBox3.Text, facturasalta.TextBox4.Text, facturasalta.TextBox5.Text, facturasalta.TextBox6.Text, facturasalta.TextBox7.Text, facturasalta.TextBox11.Text, facturasalta.TextBox17.Text, totaldeletras, transaccion, TipoCambioDollar, facturasalta.TextBox26.Text, facturasalta.TextBox25.Text, facturasalta.TextBox27.Text}
                ' Same column list and literal flags as the OleDb insert, with @p0 to @p32 in the
                ' positions where the OleDb version uses ?.
                Command3.CommandText = " INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDFact], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [MonedaPago], [Creditocli], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [RemIVA], [FechaFact], [NombreCli], [RfcCli], [DireccionCli], [ColoniaCli], [CPCli], [CiudadCli], [EstadoCli], [PaisCli], [OCCli], [Garantia], [ventaletra], [FormaPagoCFID], [TipoCambio], [NumExtCli], [NumIntCli], [ReferenciaCli], [FacturadaCFID]) Values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,'0','0','0','0','1',@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23,@p24,@p25,@p26,@p27,@p28,@p29,@p30,@p31,@p32,'0')"
                Command3.Parameters.Clear()
                For indice As Integer = 0 To valores.Length - 1
                    Command3.Parameters.AddWithValue("@p" & indice, valores(indice))
                Next
                Command3.ExecuteNonQuery()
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
            Try
                Command3.Parameters.Clear()
                ' Same copy from staging to the permanent line table as the OleDb branch, filtered
                ' by @Caja and @IDFact.
                Command3.CommandText = "INSERT INTO t_ventasREG(Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = @Caja and IDFact = @IDFact"
                Command3.Parameters.AddWithValue("@Caja", SERIAL)
                Command3.Parameters.AddWithValue("@IDFact", CStr(factid))
                Command3.ExecuteNonQuery()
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
            Try
                actualizainvfact()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya modificado el inventario de sus articulos en esta venta realizada"
                ERR3 = "Ocurrio un error al tratar de actualizar el inventario segun la venta realizada"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                actsaldocredfact()
            Catch ex As Exception
                ERR2 = "Posiblemente no se haya sumado esta venta al balance del cliente."
                ERR3 = "Ocurrio un error al tratar de actualizar el balance del cliente con la venta reciente"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
            Try
                regventcredfact()
            Catch ex As Exception
                ERR2 = "la venta no se registro en los pagos de credito, posiblemente esta no este visible"
                ERR3 = "Ocurrio un error al tratar de escribir la venta a credito en el sistema"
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

            Try
                Command3.Parameters.Clear()
                Command3.CommandText = "DELETE FROM t_ventasTEMP where caja = @Caja and IDFact = @IDFact"
                Command3.Parameters.AddWithValue("@Caja", SERIAL)
                Command3.Parameters.AddWithValue("@IDFact", CStr(factid))
                Command3.ExecuteNonQuery()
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

        ' Runs after both database branches and before the two payment-related forms are disposed.
        acomvariablesventa()

        ' Both the sale entry form and the payment form are disposed here, so nothing after this
        ' point can read their controls.
        facturasalta.Dispose()
        factpago.Dispose()
        Dim aqui As New Date
        Dim fechamin As String
        Dim trej As Date
        Dim dia As Integer
        Dim mes1 As Integer
        Dim ano As Integer

        ' The month and year are taken as plain integers so the date strings below contain no
        ' leading zeros.
        mes1 = DateTime.Now.Month
        ano = DateTime.Now.Year 'El año se asigna directamente a la variable para quitar los ceros.

        ' dia holds the number of next month, not a day. For December it wraps to 1.
        trej = DateTime.Now.AddMonths(1)
        dia = trej.Month
        ' The start picker is set to the first day of the current month.
        facturas.DateTimePicker1.Value = Convert.ToDateTime(ano.ToString & "/" & mes1.ToString & "/01")
        ' Each branch builds the first day of next month within the current year and steps back
        ' one day to get this month's last day. For example, February in a leap year gives March 1
        ' minus one day, which is February 29.
        If mes1 = 1 Then
            trej = Convert.ToDateTime(ano.ToString & "/" & dia.ToString & "/01")
            aqui = trej.AddDays(-1)
        ElseIf mes1 = 12 Then
            trej = Convert.ToDateTime(ano.ToString & "/" & dia.ToString & "/01")
            aqui = trej.AddDays(-1)
            aqui = aqui.AddYears(1)
        Else
            trej = Convert.ToDateTime(ano.ToString & "/" & dia.ToString & "/01")
            aqui = trej.AddDays(-1)
        End If
        ' The end picker receives the month's last day as year/month/day text.
        fechamin = aqui.ToString("yyyy/MM/dd")
        facturas.DateTimePicker2.Text = fechamin


        ' The invoice id is cleared only after every step that uses it has finished.
        factid = 0

        ' Called after the current invoice has been cleared, as part of resetting for the next
        ' sale.
        factdelettemp()

        ' The list form is hidden, attached to MainMenu as an MDI child, moved to the top-left
        ' corner, shown maximized and then refreshed by facturaslist for the date range set above.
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
