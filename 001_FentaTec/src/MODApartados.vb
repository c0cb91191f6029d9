Imports System.Data.SqlClient
Imports System.Data.OleDb

Module MODApartados

    ''' <summary>
    ''' Module-level holder for the apartado ID that generaidAparta produces. Apartaventa reads it,
    ''' and so does actualizainvAPARTA, which gets no parameter. Both must run after generaidAparta
    ''' within the same Apartaventa call. An empty string marks a failed generation.
    ''' </summary>
    Dim IDAparta As String

    ''' <summary>
    ''' Computes the next apartado ID for this caja: it reads the counter stored in t_maquinas for
    ''' the row whose Nombre is SERIAL and adds one. The counter is not written back here.
    ''' Apartaventa persists it only after its totals check passes, so an attempt abandoned earlier
    ''' reuses the same number next time.
    ''' </summary>
    Public Sub generaidAparta()
        Dim DBT As New DataTable
        Try
            ' The TIPCON = 1 branch queries through OleDb on DBACC, and every other value uses
            ' SqlClient on BDEXP. Both branches fill the same DBT, so the arithmetic after End If
            ' serves either backend. The rest of the module repeats this two-branch pattern.
            If TIPCON = 1 Then
                'CONEXION LOCAL
                Dim cmd As New OleDbCommand
                Dim dat As New OleDbDataAdapter

                cmd.CommandText = "SELECT IDApartados from t_maquinas where Nombre = '" & SERIAL & "'"
                cmd.Connection = DBACC
                dat = New OleDbDataAdapter(cmd)
                dat.Fill(DBT)

            Else
                Dim cmd2 As New SqlCommand
                Dim dat2 As New SqlDataAdapter

                cmd2.CommandText = "SELECT IDApartados from t_maquinas where Nombre = '" & SERIAL & "'"
                cmd2.Connection = BDEXP
                dat2 = New SqlDataAdapter(cmd2)
                dat2.Fill(DBT)
            End If
            ' Val reads the stored counter and one is added. The Double result is implicitly
            ' converted into the String field, so a stored 41 becomes "42". An empty or
            ' non-numeric value gives Val 0 and the ID "1". When no t_maquinas row matches SERIAL,
            ' Rows(0) throws and control moves to the Catch.
            IDAparta = Val(DBT.Rows(0).Item("IDApartados").ToString) + 1

        Catch ex As Exception
            ' The empty string is the failure signal: Apartaventa checks for it right after
            ' calling this method and stops.
            IDAparta = ""
            ERRCAP = "NO SE PUDO GENERAR ID DE VENTA-------- SUB generaidAparta"
            capturapantalla()
            EnvioError.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Turns the sale being built under ventaid into an apartado. The steps run in this order:
    ''' validate the form, generate the ID, total the t_ventasTEMP rows, store the new counter, move
    ''' the rows to the new ID, write the header, copy the items, record the first abono, deduct
    ''' stock, drop the temporary rows and print. Each database step has its own Try, and a failure
    ''' exits without undoing the steps already executed. EsPagoInicial is not read in the shown
    ''' body.
    ''' </summary>
    Sub Apartaventa(ByVal EsPagoInicial As Integer, idComisionista As Integer)
        'BUENO ESTA ES UNA DE LAS MADRES MAS CABRONAS POR FAVOR CON LA MENTE ARRIBA EVITAR DESMADRE
        '-------------------------------------------------------------------------------------------
        '------------VAMOS A SUMAR LAS ARTICULOS-----
        If PuntoVenta.ListView4.Items.Count = 0 Then
            MsgBox("No hay articulos en la lista de venta para apartar", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The accumulators start at zero and are summed over the temporary rows. tot5 holds
        ' pieces, subto the subdescuento sum and neeto the neto sum. impor sums neto minus
        ' subdescuento, and artau sums subtotal minus subdescuento. tot1 and tot4 are per-row
        ' scratch values.
        Dim tot1, tot4, artau, subto, impor, neeto, Abonado_pag_inici As Decimal
        Dim tot5 As Integer
        Dim DBT As New DataTable
        Dim cliente, fechadeapartado, Telefono As String
        Dim FechaVence As Date
        ' The picker's displayed Text is stored as-is in the Fecha columns of the header and of
        ' the first abono. Its format therefore follows the picker's settings, unlike
        ' FechaVencimiento, which is formatted explicitly below.
        fechadeapartado = Apartados.DateTimePicker1.Text
        cliente = Apartados.TextBox1.Text
        Telefono = Apartados.TextBox2.Text
        Dim DiasCadenaVence As Integer
        ' Name and phone are both required before any ID is consumed or any row is touched, so
        ' rejecting here leaves the database unchanged.
        If cliente = "" Then
            MsgBox("Favor de capturar el nombre del cliente", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Telefono = "" Then
            MsgBox("Favor de capturar el telefono del cliente", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            'Comparto esto por si acaso requieren que le den un abono inicial:Esta se modifica automaticamente a 0 en el evento keypress
            Abonado_pag_inici = FormatCurrency(Apartados.TextBox3.Text)
        Catch ex As Exception
            ' FormatCurrency throws on text it cannot read as a number, which lands here. When it
            ' succeeds, the currency string is converted back into the Decimal, so "150" becomes
            ' "$150.00" and then 150.
            MsgBox("Solo valores numericos en el abono.", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        ' A zero abono passes this check, so an apartado may be created with nothing paid up
        ' front.
        If Abonado_pag_inici < 0 Then
            MsgBox("El abono no puede ser negativo", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The number of days must be chosen, because it is the only input to the due date.
        If Apartados.ComboBox1.Text = "" Then
            MsgBox("Selecciona los dias de vencimiento para apartado.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        FechaVence = Apartados.DateTimePicker1.Value
        ' Val takes the leading number of the combo text, so an entry such as "30 dias" gives 30.
        ' Text with no leading digits gives 0, and the due date then equals the apartado date.
        DiasCadenaVence = Val(Apartados.ComboBox1.Text)
        FechaVence = FechaVence.AddDays(DiasCadenaVence)
        ' The yyyy/MM/dd format puts the year first, so text comparison orders due dates
        ' chronologically. Abonos_List_Menu relies on that when it compares FechaVencimiento
        ' against today in the same format. Example: a 15 in the combo gives a string fifteen days
        ' after the picker's date.
        Dim Fechafinal As String = FechaVence.ToString("yyyy/MM/dd")

        'Vamos a generar el id del apartado:
        generaidAparta()
        ' generaidAparta has already reported its error, so this only stops before anything is
        ' written.
        If IDAparta = "" Then
            Exit Sub
        End If

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            Dim dat As New OleDbDataAdapter
            Try
                ' The rows are read under the current ventaid and not under IDAparta, because the
                ' renaming to IDAparta happens only later in this method.
                cmd.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and ID = '" & ventaid & "'"
                dat = New OleDbDataAdapter(cmd)
                dat.Fill(DBT)
                tot4 = 0
                tot1 = 0
                ' One row with cantidad 2, subtotal 100, subdescuento 10 and neto 116 gives tot5 =
                ' 2, subto = 10, neeto = 116, impor = 116 - 10 = 106 and artau = 100 - 10 = 90.
                ' Further rows add to each sum.
                For Each fila As DataRow In DBT.Rows 'lee los datos de todas las filas del datagrid
                    tot5 += Val(fila("cantidad").ToString) 'Sumatoria de articulos
                    subto += Val(fila("subdescuento").ToString) 'subtotal
                    neeto += Val(fila("neto").ToString) 'neto
                    tot1 = 0
                    tot4 = 0
                    tot4 = Val(fila("neto").ToString) - Val(fila("subdescuento").ToString)
                    impor += tot4 ' obtiene el importe
                    tot1 = Val(fila("subtotal").ToString) - Val(fila("subdescuento").ToString)
                    artau += tot1 'obtiene el subtotalmano
                Next

            Catch ex As Exception
                ' Every catch in this module clears ERR2 and ERR3 and prefixes ERRCAP with a label
                ' naming the failed step before the exception text. It then calls capturapantalla
                ' and shows EnvioError.
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try


            'vamos a verificar que la cantidad abonada inicial no pueda ser mayor al total:
            If Abonado_pag_inici >= neeto Then
                ' The abono must be strictly below the total: with neeto 116, an abono of 116 is
                ' rejected and 115.99 is accepted. If the temporary read returned no rows, neeto
                ' stays 0, and even a zero abono fails here. The counter has not been stored yet
                ' at this point.
                MsgBox("El abono no puede ser mayor o igual al total de la venta.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Try
                ' This is the first write. From here on the counter stays advanced even if a later
                ' step exits, so the next apartado takes the following number.
                cmd.CommandText = "UPDATE t_maquinas SET IDApartados = '" & IDAparta & "' where Nombre = '" & SERIAL & "'"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados Cambio ID" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try
            ' Any leftover temporary rows of this caja that already carry IDAparta are removed
            ' first. Otherwise the rename below would merge them with the current sale's rows, and
            ' they would be copied and deducted as if they belonged to it. When both IDs are
            ' equal, nothing is renamed and nothing must be deleted.
            If Not IDAparta = ventaid Then
                Try
                    cmd.CommandText = "DELETE FROM t_ventasTEMP WHERE  caja = '" & SERIAL & "' AND ID = '" & IDAparta & "' "
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    'VERSION 7.2
                    ERR2 = ""
                    ERR3 = ""
                    ERRCAP = ERR3 & "Apartados Cambio ID" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    acompuntoventa()
                    Exit Sub
                End Try
            End If
            Try
                ' After this statement, the sale's temporary rows live under IDAparta, which is
                ' the key that the item copy, actualizainvAPARTA and the final delete all use.
                cmd.CommandText = "UPDATE t_ventasTEMP SET ID = '" & IDAparta & "' where  caja = '" & SERIAL & "' AND ID = '" & ventaid & "'"
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados Cambio ID" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try

            Try
                ' OleDb binds the ? placeholders by position, so cliente must be added before
                ' Telefono. IDVentaApartado starts empty and Saldada and Cancelada start at '0';
                ' Abonar_Apartado fills in the sale ID when the apartado is settled. The header
                ' columns are filled as follows: Descuentos from artau, Subtotal from subto,
                ' Impuesto from impor, Total from neeto, and Abonado from the initial abono.
                cmd.CommandText = "INSERT INTO t_apartadosDetalle ([Caja],[IDApartado],[Fecha],[IDVentaApartado],[ClienteApartado],[TelefonoApartado],[ArticulosApartados],[Abonado],[Total],[Saldada],[IDSucursal],[Descuentos],[Subtotal],[Impuesto],[FechaVencimiento],[Cancelada],[IDCorte_Inicial],[Cajero]) Values ('" & SERIAL & "','" & IDAparta & "','" & fechadeapartado & "','',?,?,'" & tot5 & "','" & Abonado_pag_inici & "','" & neeto & "','0','" & idsucursal & "','" & artau & "','" & subto & "','" & impor & "','" & Fechafinal & "','0','" & CorteXid & "','" & Usuario & "')"
                cmd.Parameters.AddWithValue("@ClienteApartado", cliente)
                cmd.Parameters.AddWithValue("@TelefonoApartado", Telefono)
                cmd.ExecuteNonQuery()
                ' The same command is reused for the following statements, so its parameters are
                ' cleared to keep them from being carried over.
                cmd.Parameters.Clear()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try

            Try
                ' The item rows are copied into t_apartadosREG under the apartado ID. Later,
                ' actualizainvCANCELAApa reads these rows to return stock, and a settling abono
                ' copies them into t_ventasREG.
                cmd.CommandText = "INSERT INTO t_apartadosREG(Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = '" & SERIAL & "' and id = '" & IDAparta & "'"
                cmd.ExecuteNonQuery()

                ' The copy's SELECT does not include Cancelada or Saldada, so both flags are set
                ' explicitly on the new rows in a second statement.
                cmd.CommandText = "UPDATE t_apartadosREG SET Cancelada = '0', Saldada = '0' where Caja = '" & SERIAL & "' AND ID = '" & IDAparta & "'"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try

            Try
                'VERSION 7.2
                cmd.CommandText = "INSERT INTO t_apartadosAbonos([Caja],[IDApartado],[Abono],[Fecha],[Cajero],[CorteX],[Cancelada],[MontoSeparado],[IDComi]) Values ('" & SERIAL & "','" & IDAparta & "','" & Abonado_pag_inici & "','" & fechadeapartado & "','" & Usuario & "','" & CorteXid & "','0','0'," + idComisionista.ToString + ")"
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try

            ' This call must run before the delete below, because actualizainvAPARTA reads the
            ' t_ventasTEMP rows under IDAparta and subtracts only those of tipo 2 and 4 from
            ' stock.
            actualizainvAPARTA()

            Try
                ' Removing the temporary rows empties the sale that was being built. The items now
                ' exist only as apartado rows.
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = '" & SERIAL & "' and id = '" & IDAparta & "'"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try

        Else
            ' The SqlClient branch runs the same sequence of steps against BDEXP. The only
            ' difference is that the header insert uses named @ parameters instead of positional
            ' ?.
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            Dim dat As New SqlDataAdapter
            Try
                cmd.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and ID = '" & ventaid & "'"
                dat = New SqlDataAdapter(cmd)
                dat.Fill(DBT)
                tot4 = 0
                tot1 = 0
                For Each fila As DataRow In DBT.Rows 'lee los datos de todas las filas del datagrid
                    tot5 += Val(fila("cantidad").ToString) 'Sumatoria de articulos
                    subto += Val(fila("subdescuento").ToString) 'subtotal
                    neeto += Val(fila("neto").ToString) 'neto
                    tot1 = 0
                    tot4 = 0
                    tot4 = Val(fila("neto").ToString) - Val(fila("subdescuento").ToString)
                    impor += tot4 ' obtiene el importe
                    tot1 = Val(fila("subtotal").ToString) - Val(fila("subdescuento").ToString)
                    artau += tot1 'obtiene el subtotalmano
                Next

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try


            'vamos a verificar que la cantidad abonada inicial no pueda ser mayor al total:
            If Abonado_pag_inici >= neeto Then
                MsgBox("El abono no puede ser mayor o igual al total de la venta.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            Try
                cmd.CommandText = "UPDATE t_maquinas SET IDApartados = '" & IDAparta & "' where Nombre = '" & SERIAL & "'"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados Cambio ID" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try
            If Not IDAparta = ventaid Then
                Try '-------------------------------------------------VERSION 7.2.4 CAMBIO CRITICO SOLUCIONA EL ERROR DE LA VENTA CON ID DUPLICADO------------------------------------
                    cmd.CommandText = "DELETE FROM t_ventasTEMP WHERE  caja = '" & SERIAL & "' AND ID = '" & IDAparta & "' "
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    'VERSION 7.2
                    ERR2 = ""
                    ERR3 = ""
                    ERRCAP = ERR3 & "Apartados Cambio ID" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    acompuntoventa()
                    Exit Sub
                End Try
            End If
            Try
                cmd.CommandText = "UPDATE t_ventasTEMP SET ID = '" & IDAparta & "' where  caja = '" & SERIAL & "' AND ID = '" & ventaid & "'"
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados Cambio ID" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try

            Try
                ' SqlClient matches @ClienteApartado and @TelefonoApartado by name. The values are
                ' the same two strings that the OleDb branch binds by position.
                cmd.CommandText = "INSERT INTO t_apartadosDetalle ([Caja],[IDApartado],[Fecha],[IDVentaApartado],[ClienteApartado],[TelefonoApartado],[ArticulosApartados],[Abonado],[Total],[Saldada],[IDSucursal],[Descuentos],[Subtotal],[Impuesto],[FechaVencimiento],[Cancelada],[IDCorte_Inicial],[Cajero]) Values ('" & SERIAL & "','" & IDAparta & "','" & fechadeapartado & "','',@ClienteApartado,@TelefonoApartado,'" & tot5 & "','" & Abonado_pag_inici & "','" & neeto & "','0','" & idsucursal & "','" & artau & "','" & subto & "','" & impor & "','" & Fechafinal & "','0','" & CorteXid & "','" & Usuario & "')"
                cmd.Parameters.AddWithValue("@ClienteApartado", cliente)
                cmd.Parameters.AddWithValue("@TelefonoApartado", Telefono)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try

            Try
                cmd.CommandText = "INSERT INTO t_apartadosREG(Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasTEMP  where Caja = '" & SERIAL & "' and id = '" & IDAparta & "'"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE t_apartadosREG SET Cancelada = '0', Saldada = '0' where Caja = '" & SERIAL & "' AND ID = '" & IDAparta & "'"
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                acompuntoventa()
                Exit Sub
            End Try

            Try
                'VERSION 7.2
                cmd.CommandText = "INSERT INTO t_apartadosAbonos([Caja],[IDApartado],[Abono],[Fecha],[Cajero],[CorteX],[Cancelada],[MontoSeparado],[IDComi]) Values ('" & SERIAL & "','" & IDAparta & "','" & Abonado_pag_inici & "','" & fechadeapartado & "','" & Usuario & "','" & CorteXid & "','0','0'," + idComisionista.ToString + ")"
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
            actualizainvAPARTA()
            Try
                cmd.CommandText = "DELETE FROM t_ventasTEMP where caja = '" & SERIAL & "' and id = '" & IDAparta & "'"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Apartados" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try

        End If

        ' The ticket is only produced when imppos is not empty. IDApartadoPrint is set first so
        ' that SETPOSApartadosmake receives the new apartado's ID through it.
        If Not imppos = "" Then
            IDApartadoPrint = IDAparta
            SETPOSApartadosmake()
        End If
        ' This point is reached only when every step succeeded. Any earlier Exit Sub leaves the
        ' Apartados form open and PuntoVenta in whatever state it had.
        Apartados.Dispose()
        PuntoVenta.Enabled = True
        acompuntoventa()
        MsgBox("Articulos apartados correctamente", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Subtracts the quantities of the apartado's temporary rows from the branch stock column of
    ''' t_productos. It reads IDAparta from the module field, so it only gives correct results after
    ''' generaidAparta and the rename in Apartaventa. Only rows of tipo '2' and '4' are read.
    ''' </summary>
    Sub actualizainvAPARTA()
        'Ahora actualizamos el inventario
        Dim DBT As New DataTable 'utilizaremos este data table para leer la informacion de t_ventasTEMP del articulo en la fila X del datagrid()
        Dim existactual, canfun, existfinal As Decimal
        Dim codigoartX As String
        Dim DEMP As New DataTable
        DBT.Clear()
        'Vamos a leer todas las filas del Datagrid con un For
        If TIPCON = 1 Then
            Dim cmd2 As New OleDbCommand 'declaramos un comando que se usara para consultar la base de datos y asi ir buscando 
            Dim dat As New OleDbDataAdapter 'declaramos un data adapter que se usuara junto con el comando que declaramos arriba en su propiedad Select
            'vamos a enlazar el cliente de la base de datos generado con el DataTable (DBT) que declaramos al inicio
            cmd2.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and id = '" & IDAparta & "' and tipo = '2'"
            cmd2.Connection = DBACC
            dat = New OleDbDataAdapter(cmd2)
            dat.Fill(DBT)
            cmd2.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and id = '" & IDAparta & "' and tipo = '4'"
            dat.Fill(DBT)
        Else
            Dim cmd2 As New SqlCommand 'declaramos un comando que se usara para consultar la base de datos y asi ir buscando 
            Dim dat As New SqlDataAdapter 'declaramos un data adapter que se usuara junto con el comando que declaramos arriba en su propiedad Select
            'vamos a enlazar el cliente de la base de datos generado con el DataTable (DBT) que declaramos al inicio
            cmd2.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and id = '" & IDAparta & "' and tipo = '2'"
            cmd2.Connection = BDEXP
            dat = New SqlDataAdapter(cmd2)
            dat.Fill(DBT)
            cmd2.CommandText = "SELECT * from t_ventasTEMP where Caja = '" & SERIAL & "' and id = '" & IDAparta & "' and tipo = '4'"
            dat.Fill(DBT)
        End If

        ' Each row is processed independently: its product is read, the stock is recalculated, and
        ' the new value is written back.
        For Each Fila As DataRow In DBT.Rows 'lee los datos de todas las filas del datagrid
            existactual = 0
            existfinal = 0
            codigoartX = Fila("codigoart").ToString
            canfun = Val(Fila("cantidad").ToString)

            'version 7.2.4
            DEMP.Clear()
            ' DEMP is cleared before each read because Fill appends rows. Without clearing,
            ' Rows(0) would keep returning the first product of the loop.
            If TIPCON = 1 Then
                'VERSION 7.2.4 CAMBIO MENOR EN LOCAL
                Dim cmd3 As New OleDbCommand
                Dim dat As New OleDbDataAdapter
                cmd3.CommandText = "SELECT * from t_productos where Codigo = '" & codigoartX & "'"
                cmd3.Connection = DBACC
                dat = New OleDbDataAdapter(cmd3)
                dat.Fill(DEMP)
            Else
                Dim cmd3 As New SqlCommand
                Dim dat As New SqlDataAdapter
                cmd3.CommandText = "SELECT * from t_productos where Codigo = '" & codigoartX & "'"
                cmd3.Connection = BDEXP
                dat = New SqlDataAdapter(cmd3)
                dat.Fill(DEMP)
            End If
            ' The column name is built from the branch number, so idsucursal 3 reads suc3. If no
            ' product has this Codigo, Rows(0) throws. This method has no Try, so the exception
            ' propagates to Apartaventa.
            existactual = Val(DEMP.Rows(0)("suc" & idsucursal & "").ToString) 'extraemos la existencia del producto de la venta seleccionada
            ' Stock 10 and cantidad 2 give 8. There is no lower bound, so the result can go below
            ' zero.
            existfinal = existactual - canfun 'calculamos la existencia final restando las existencias menos las vendidas

            If TIPCON = 1 Then
                Dim cmd3 As New OleDbCommand
                cmd3.Connection = DBACC
                ' The new stock is written as a quoted string into the same suc column it was read
                ' from, for the same Codigo.
                cmd3.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = '" & existfinal & "' where Codigo = '" & codigoartX & "'"
                cmd3.ExecuteNonQuery()
            Else
                Dim cmd3 As New SqlCommand
                cmd3.Connection = BDEXP
                cmd3.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = '" & existfinal & "' where Codigo = '" & codigoartX & "'"
                cmd3.ExecuteNonQuery()
            End If

        Next
    End Sub

    ''' <summary>
    ''' Fills the abono form's list with the unsettled, uncancelled apartados whose client name
    ''' starts with the text in Apartado_Abonos.TextBox1. The query does not filter by Caja, so
    ''' apartados from every caja appear.
    ''' </summary>
    Sub abono_List()
        Dim longliston As Integer

        Dim debepagokeyes As Decimal
        Dim cmd2 As OleDbCommand
        Dim dat2 As OleDbDataAdapter
        Dim data2 As New DataTable

        Dim cmd2v2 As SqlCommand
        Dim dat2v2 As SqlDataAdapter

        If TIPCON = 1 Then
            cmd2 = New OleDbCommand
            dat2 = New OleDbDataAdapter
            ' The trailing % makes this a prefix match: "Ana" finds "Ana Lopez". An empty box
            ' yields "%", which matches every non-null name.
            cmd2.CommandText = "SELECT * from t_apartadosDetalle where ClienteApartado LIKE ? AND Cancelada = '0' order by IDApartado asc"
            cmd2.Parameters.AddWithValue("@ClienteApartado", Apartado_Abonos.TextBox1.Text & "%")
            cmd2.Connection = DBACC
            dat2 = New OleDbDataAdapter(cmd2)
            dat2.Fill(data2)
        Else
            cmd2v2 = New SqlCommand
            dat2v2 = New SqlDataAdapter
            cmd2v2.CommandText = "SELECT * from t_apartadosDetalle where ClienteApartado LIKE @ClienteApartado AND Cancelada = '0' order by IDApartado asc"
            cmd2v2.Parameters.AddWithValue("@ClienteApartado", Apartado_Abonos.TextBox1.Text & "%")
            cmd2v2.Connection = BDEXP
            dat2v2 = New SqlDataAdapter(cmd2v2)
            dat2v2.Fill(data2)
        End If

        Apartado_Abonos.ListView1.Clear()

        'Establesemos el ancho del Listview
        Dim ch2 As New ColumnHeader
        Dim ch22 As New ColumnHeader
        Dim ch23 As New ColumnHeader
        Dim ch24 As New ColumnHeader
        Dim ch25 As New ColumnHeader
        Dim ch26 As New ColumnHeader
        Dim ch27 As New ColumnHeader
        Dim ch28 As New ColumnHeader
        ' The column widths are fractions of the list width, and the divisors sum to about the
        ' whole width. A 1500-pixel list gives 100 for the ID, 400 for the client and 300 for the
        ' phone. Each Fecha, Articulos, Total, Abonado and Debe column gets 1500/10.71, assigned
        ' as 140.
        longliston = Apartado_Abonos.ListView1.Width

        ''Agregamos las columnas q necesitemos
        ch2.Text = "ID Apartado"
        ch2.Width = longliston / 15
        ch22.Text = "Fecha"
        ch22.Width = longliston / 10.71
        ch23.Text = "Cliente"
        ch23.Width = longliston / 3.75
        ch24.Text = "Telefono"
        ch24.Width = longliston / 5
        ch25.Text = "Articulos"
        ch25.Width = longliston / 10.71
        ch26.Text = "Total"
        ch26.Width = longliston / 10.71
        ch27.Text = "Abonado"
        ch27.Width = longliston / 10.71
        ch28.Text = "Debe"
        ch28.Width = longliston / 10.71

        'Luego las añadimos al listview
        Apartado_Abonos.ListView1.Columns.Clear()
        Apartado_Abonos.ListView1.Columns.Add(ch2)
        Apartado_Abonos.ListView1.Columns.Add(ch22)
        Apartado_Abonos.ListView1.Columns.Add(ch23)
        Apartado_Abonos.ListView1.Columns.Add(ch24)
        Apartado_Abonos.ListView1.Columns.Add(ch25)
        Apartado_Abonos.ListView1.Columns.Add(ch26)
        Apartado_Abonos.ListView1.Columns.Add(ch27)
        Apartado_Abonos.ListView1.Columns.Add(ch28)

        'Establecemos el modo de vista
        Apartado_Abonos.ListView1.View = View.Details
        '-----------------Aqui termina la contruccion de la columna

        For Each Fila As DataRow In data2.Rows

            ' Settled apartados are skipped here rather than in the query. Debe is Total minus
            ' Abonado, so a total of 1000 with 400 paid shows 600.
            If Fila.Item("Saldada").ToString = "0" Then
                debepagokeyes = Val(Fila.Item("Total").ToString) - Val(Fila.Item("Abonado").ToString)

                Apartado_Abonos.ListView1.Items.Add(New ListViewItem(New String() {Fila.Item("IDApartado").ToString, Fila.Item("Fecha").ToString, Fila.Item("ClienteApartado").ToString, Fila.Item("TelefonoApartado").ToString, Fila.Item("ArticulosApartados").ToString, FormatCurrency(Fila.Item("Total").ToString), FormatCurrency(Fila.Item("Abonado").ToString), FormatCurrency(debepagokeyes)}))

            End If
        Next
        showApartados_Abonos()
    End Sub

    ''' <summary>
    ''' Records one payment against the apartado selected in Apartado_Abonos. The Abonado total is
    ''' updated, an abono row is inserted, and when the payment exactly clears the balance, the
    ''' apartado becomes a sale under the current ventaid. Amounts come from the form's textboxes,
    ''' which are filled elsewhere, and not from a fresh database read.
    ''' </summary>
    Sub Abonar_Apartado(ByVal idComisionista As Integer)
        '---------Bonito nos acomodamos y abonamos!!!!!
        Dim ID_apart As String = Apartado_Abonos.TextBox2.Text
        If ID_apart = "" Then
            MsgBox("Selecciona un apartado de la lista para realizar esta accion.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Apartado_Abonos.TextBox7.Text = "" Then
            MsgBox("Escribe la cantidad a abonar", MsgBoxStyle.Exclamation)
            Apartado_Abonos.TextBox7.Focus()
            Exit Sub
        End If
        ' IsNumeric is checked before FormatCurrency is applied below, so the conversion of
        ' TextBox7 does not throw on letters.
        If Not IsNumeric(Apartado_Abonos.TextBox7.Text) Then
            MsgBox("Solo valores numericos.", MsgBoxStyle.Exclamation)
            Apartado_Abonos.TextBox7.Clear()
            Apartado_Abonos.TextBox7.Focus()
            Exit Sub
        End If
        Dim DT As New DataTable
        '-------------------------------
        Dim Clientes As String
        Dim total, Abonado, Resta, Abono_actual As Decimal
        Dim FechaEmitido As String
        Clientes = Apartado_Abonos.TextBox3.Text
        ' Each displayed amount passes through FormatCurrency and back into a Decimal. Total,
        ' Abonado and Resta are therefore whatever the form shows, formatted or not.
        total = FormatCurrency(Apartado_Abonos.TextBox4.Text)
        Abonado = FormatCurrency(Apartado_Abonos.TextBox5.Text)
        Resta = FormatCurrency(Apartado_Abonos.TextBox6.Text)
        Abono_actual = FormatCurrency(Apartado_Abonos.TextBox7.Text)
        FechaEmitido = Apartado_Abonos.DateTimePicker1.Text
        Dim SumaAbonado As Decimal
        ' The new running total is the previous Abonado plus this payment: 400 already paid plus
        ' 250 stores 650.
        SumaAbonado = Abonado + Abono_actual

        'Registraremos los abonos que ha hecho el cliente a este apartado
        '-------------------Aqui vincularemos la venta a los abonos para que ya no puedan facturar el aparato--
        'vamos a poner la cuenta con restar hasta el final
        If Abono_actual > Resta Then
            ' A payment larger than the remaining balance is refused. A payment exactly equal to
            ' it is allowed and triggers the settlement branch further down.
            MsgBox("El abono no puede ser mayor al saldo restante", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Abono_actual < 0 Then
            MsgBox("El abono no puede ser negativo", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'Mensajito informativo:
        Apartado_Abonos.TopMost = False
        ' The form is taken out of TopMost so that the confirmation box is not hidden behind it,
        ' and restored right after. Anything other than OK cancels before any write.
        Dim cuestion As Integer = MsgBox("Estas seguro de realizar el abono por $" & Abono_actual, vbOKCancel)
        Apartado_Abonos.TopMost = True
        If Not cuestion = MsgBoxResult.Ok Then
            Exit Sub
        End If

        If TIPCON = 1 Then
            Dim cmd2 As New OleDbCommand
            cmd2.Connection = DBACC
            Dim dat2 As New OleDbDataAdapter

            Try
                ' The header's Abonado is replaced with the summed value and not incremented in
                ' SQL, so the form's displayed Abonado must be current for the stored total to be
                ' correct.
                cmd2.CommandText = "UPDATE t_apartadosDetalle SET Abonado = '" & SumaAbonado & "' where Caja = '" & SERIAL & "' AND IDApartado = ?"
                cmd2.Parameters.AddWithValue("@IDApartado", ID_apart)
                cmd2.ExecuteNonQuery()
                ' OleDb binds by position, so the parameters are cleared after each statement.
                ' Otherwise the next statement's single ? would be bound to a stale first
                ' parameter.
                cmd2.Parameters.Clear()
            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
            'Mas informacion volvemos a mandarla a la base de datos
            'Ahora registraremos ea venta en el registro de abonos FECHA, CORTEX Y PRECIO POR TODO EL SISTEMA
            'VERSION 7.2
            Try
                ' Later payments carry MontoSeparado '1', which distinguishes them from the
                ' initial payment written by Apartaventa with '0'. Fecha comes from this form's
                ' picker text.
                cmd2.CommandText = "INSERT INTO t_apartadosAbonos([Caja],[IDApartado],[Abono],[Fecha],[Cajero],[CorteX],[Cancelada],[MontoSeparado],[IDComi]) Values ('" & SERIAL & "',?,'" & Abono_actual & "','" & FechaEmitido & "','" & Usuario & "','" & CorteXid & "','0','1'," + idComisionista.ToString + ")"
                cmd2.Parameters.AddWithValue("@IDApartado", ID_apart)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
            ' Settlement requires exact equality. With Resta 600, a payment of 600 settles, while
            ' 599.99 only records the abono and prints the apartado ticket in the Else.
            If Abono_actual = Resta Then
                'bloqueamos el apartado para que no pueda pagarse dos veces
                Try
                    ' Setting Saldada to '1' removes the apartado from abono_List and from the
                    ' "aun en cuenta" view. IDVentaApartado links it to the sale folio held in
                    ' ventaid.
                    cmd2.CommandText = "UPDATE t_apartadosDetalle SET Saldada = '1', IDVentaApartado = '" & ventaid & "' where Caja = '" & SERIAL & "' AND IDApartado = ?"
                    cmd2.Parameters.AddWithValue("@IDApartado", ID_apart)
                    cmd2.ExecuteNonQuery()
                    cmd2.Parameters.Clear()
                Catch ex As Exception
                    ERR2 = ""
                    ERR3 = ""
                    ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    Exit Sub
                End Try
                'VERSION 7.2
                Try
                    ' The item rows get the same sale ID. The copy into t_ventasREG below reads
                    ' IDVenta from them, so this update must come first.
                    cmd2.CommandText = "UPDATE t_apartadosREG SET IDVenta = '" & ventaid & "', Saldada = '1' where Caja = '" & SERIAL & "' AND ID = ?"
                    cmd2.Parameters.AddWithValue("@ID", ID_apart)
                    cmd2.ExecuteNonQuery()
                    cmd2.Parameters.Clear()
                Catch ex As Exception
                    ERR2 = ""
                    ERR3 = ""
                    ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    Exit Sub
                End Try

                'ahora procedemos a mandar la informacion que corresponde al apartado AKEPTONFIRME
                'al registro general de ventas para que salga en los reportes y demas pendejadas
                cmd2.CommandText = "SELECT * from t_apartadosDetalle where Caja = '" & SERIAL & "' AND IDApartado = ?"
                ' The header is re-read outside any Try to take its Descuentos, Subtotal and
                ' Impuesto. If no row comes back, the DT.Rows(0) access in the next insert throws
                ' inside that Try instead.
                cmd2.Parameters.AddWithValue("@IDApartado", ID_apart)
                cmd2.Connection = DBACC
                dat2 = New OleDbDataAdapter(cmd2)
                dat2.Fill(DT)
                cmd2.Parameters.Clear()
                Try
                    ' The sale is written as fully paid in cash. Neto and Efectivo both take total
                    ' from the form, not SumaAbonado, and Pagada is '1'. CantArticulos is bound
                    ' from TextBox8 through the single ? placeholder.
                    cmd2.CommandText = "INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Efectivo], [Tcredito], [Cambio], [PuntosRegalo], [IDPuntosregalo], [NumtarjCredito], [NumAutoriza], [ComisionCobra], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) Values ('" & SERIAL & "','" & Usuario & "','0','" & ventaid & "','0','0','" & idsucursal & "','" & FechaEmitido & "',?,'0','" & DT.Rows(0).Item("Descuentos").ToString & "','" & DT.Rows(0).Item("Subtotal").ToString & "','" & DT.Rows(0).Item("Impuesto").ToString & "','" & total & "','EFECTIVO','0','" & total & "','0','0','0','','','','0','1','0','1','0','0','Efectivo','0')"
                    cmd2.Parameters.AddWithValue("@CantArticulos", Apartado_Abonos.TextBox8.Text)
                    cmd2.ExecuteNonQuery()
                    cmd2.Parameters.Clear()
                Catch ex As Exception
                    ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte" 'Cuadro de dialogo cuando no le mandaste el reporte a soporte
                    ERR3 = "La venta " & ventaid & ", no se registro en la base de datos" 'cuadro de dialogo cuando si le mandaste el reporte
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    Exit Sub
                End Try

                Try
                    ' The copied rows select IDVenta as the ID column, so the items attach to the
                    ' new sale folio rather than to the apartado ID.
                    cmd2.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDVenta, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_apartadosREG  where Caja = '" & SERIAL & "' and ID = ?"
                    cmd2.Parameters.AddWithValue("@ID", ID_apart)
                    cmd2.ExecuteNonQuery()
                    cmd2.Parameters.Clear()
                Catch ex As Exception
                    ' Unlike the steps before it, this catch does not exit, so printing and the
                    ' folio advance still run when the item copy fails.
                    ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error." 'Cuadro de dialogo cuando no le mandaste el reporte a soporte
                    ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original." 'cuadro de dialogo cuando si le mandaste el reporte
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try
                'Ahora imprimimos el ticket para que sepa que ha liberado su apartado el cliente
                If Not imppos = "" Then
                    Apartado_Abonos.TopMost = False
                    IDApartadoPrint = ID_apart
                    Try
                        ' The apartado ticket is printed first and then SETPOSMIX. A printing
                        ' error is reported without stopping the folio update that follows.
                        SETPOSApartadosmake()

                        SETPOSMIX()
                    Catch ex As Exception
                        ERR2 = "La venta se registro correctamente pero no se pudo imprimir el ticket, favor de contactar a soporte"
                        ERR3 = "Ocurrio un error al imprimir el ticket " & ventaid
                        ERRCAP = ERR3 & vbNewLine & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                    Apartado_Abonos.TopMost = True
                End If
                'LUEGO GUARDAMOS EL FOLIO DE LA VENTA QUE SE ACABA DE REALIZAR PARA QUE ASI NO SE PIERDA Y PUEDA SEGUIR TRABAJND
                'LUEGO HACEMOS UN UPDATE
                'Lamamos al micro consecutivo para q no se quede pegado en el mismo numero y nos vuelva a carcar el sistema
                Try
                    ' This runs after t_ventasDetalle and t_ventasREG have used ventaid, so the
                    ' same folio is not given to the next sale.
                    actualizaventaid()
                Catch ex As Exception
                    ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                    ERR3 = "Ocurrio un error en el consecutivo de ventas"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try
                acompuntoventa()
            Else
                ' A partial payment only prints the apartado ticket. No sale is created and the
                ' folio is not advanced.
                If Not imppos = "" Then
                    Apartado_Abonos.TopMost = False
                    IDApartadoPrint = ID_apart
                    SETPOSApartadosmake()
                    Apartado_Abonos.TopMost = True
                End If
            End If
        Else
            ' The SqlClient branch mirrors the OleDb steps with named @ parameters. The adapter
            ' created here is replaced before it is used, at the header read.
            Dim cmd2 As New SqlCommand
            cmd2.Connection = BDEXP
            Dim dat2 As New SqlDataAdapter
            'Actualizamos el monto abonado para poder abonar despues
            dat2 = New SqlDataAdapter(cmd2)
            Try
                cmd2.CommandText = "UPDATE t_apartadosDetalle SET Abonado = '" & SumaAbonado & "' where Caja = '" & SERIAL & "' AND IDApartado = @IDApartado"
                cmd2.Parameters.AddWithValue("@IDApartado", ID_apart)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()
            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
            'Mas informacion volvemos a mandarla a la base de datos
            'Ahora registraremos ea venta en el registro de abonos FECHA, CORTEX Y PRECIO POR TODO EL SISTEMA
            'VERSION 7.2
            Try
                cmd2.CommandText = "INSERT INTO t_apartadosAbonos([Caja],[IDApartado],[Abono],[Fecha],[Cajero],[CorteX],[Cancelada],[MontoSeparado],[IDComi]) Values ('" & SERIAL & "',@IDApartado,'" & Abono_actual & "','" & FechaEmitido & "','" & Usuario & "','" & CorteXid & "','0','1'," + idComisionista.ToString + ")"
                cmd2.Parameters.AddWithValue("@IDApartado", ID_apart)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
            If Abono_actual = Resta Then
                'bloqueamos el apartado para que no pueda pagarse dos veces
                Try
                    cmd2.CommandText = "UPDATE t_apartadosDetalle SET Saldada = '1', IDVentaApartado = '" & ventaid & "' where Caja = '" & SERIAL & "' AND IDApartado = @IDApartado"
                    cmd2.Parameters.AddWithValue("@IDApartado", ID_apart)
                    cmd2.ExecuteNonQuery()
                    cmd2.Parameters.Clear()
                Catch ex As Exception
                    ERR2 = ""
                    ERR3 = ""
                    ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    Exit Sub
                End Try
                'VERSION 7.2
                Try
                    cmd2.CommandText = "UPDATE t_apartadosREG SET IDVenta = '" & ventaid & "', Saldada = '1' where Caja = '" & SERIAL & "' AND ID = @ID"
                    cmd2.Parameters.AddWithValue("@ID", ID_apart)
                    cmd2.ExecuteNonQuery()
                    cmd2.Parameters.Clear()
                Catch ex As Exception
                    ERR2 = ""
                    ERR3 = ""
                    ERRCAP = ERR3 & "Abonos_apartado" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    Exit Sub
                End Try

                'ahora procedemos a mandar la informacion que corresponde al apartado AKEPTONFIRME
                'al registro general de ventas para que salga en los reportes y demas pendejadas
                cmd2.CommandText = "SELECT * from t_apartadosDetalle where Caja = '" & SERIAL & "' AND IDApartado = @IDApartado"
                cmd2.Parameters.AddWithValue("@IDApartado", ID_apart)
                dat2 = New SqlDataAdapter(cmd2)
                dat2.Fill(DT)
                cmd2.Parameters.Clear()
                Try
                    cmd2.CommandText = "INSERT INTO t_ventasDetalle ([Caja],[Cajero],[IDComi],[ID],[CorteX], [IDCliente], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [FormaPago], [Monedapago], [Efectivo], [Tcredito], [Cambio], [PuntosRegalo], [IDPuntosregalo], [NumtarjCredito], [NumAutoriza], [ComisionCobra], [Pagada], [Cancelada], [Ticket], [Remision], [Facturada], [FormaPagoCFID], [FacturadaCFID]) Values ('" & SERIAL & "','" & Usuario & "','0','" & ventaid & "','0','0','" & idsucursal & "','" & FechaEmitido & "',@CantArticulos,'0','" & DT.Rows(0).Item("Descuentos").ToString & "','" & DT.Rows(0).Item("Subtotal").ToString & "','" & DT.Rows(0).Item("Impuesto").ToString & "','" & total & "','EFECTIVO','0','" & total & "','0','0','0','','','','0','1','0','1','0','0','Efectivo','0')"
                    cmd2.Parameters.AddWithValue("@CantArticulos", Apartado_Abonos.TextBox8.Text)
                    cmd2.ExecuteNonQuery()
                    cmd2.Parameters.Clear()
                Catch ex As Exception
                    ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte" 'Cuadro de dialogo cuando no le mandaste el reporte a soporte
                    ERR3 = "La venta " & ventaid & ", no se registro en la base de datos" 'cuadro de dialogo cuando si le mandaste el reporte
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    Exit Sub
                End Try

                Try
                    cmd2.CommandText = "INSERT INTO t_ventasREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDVenta, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_apartadosREG  where Caja = '" & SERIAL & "' and ID = @ID"
                    cmd2.Parameters.AddWithValue("@ID", ID_apart)
                    cmd2.ExecuteNonQuery()
                    cmd2.Parameters.Clear()
                Catch ex As Exception
                    ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error." 'Cuadro de dialogo cuando no le mandaste el reporte a soporte
                    ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original." 'cuadro de dialogo cuando si le mandaste el reporte
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try
                'Ahora imprimimos el ticket para que sepa que ha liberado su apartado el cliente
                If Not imppos = "" Then
                    Apartado_Abonos.TopMost = False
                    IDApartadoPrint = ID_apart
                    Try
                        SETPOSApartadosmake()

                        SETPOSMIX()
                    Catch ex As Exception
                        ERR2 = "La venta se registro correctamente pero no se pudo imprimir el ticket, favor de contactar a soporte"
                        ERR3 = "Ocurrio un error al imprimir el ticket " & ventaid
                        ERRCAP = ERR3 & vbNewLine & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                    Apartado_Abonos.TopMost = True
                End If
                'LUEGO GUARDAMOS EL FOLIO DE LA VENTA QUE SE ACABA DE REALIZAR PARA QUE ASI NO SE PIERDA Y PUEDA SEGUIR TRABAJND
                'LUEGO HACEMOS UN UPDATE
                'Lamamos al micro consecutivo para q no se quede pegado en el mismo numero y nos vuelva a carcar el sistema
                Try
                    actualizaventaid()
                Catch ex As Exception
                    ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                    ERR3 = "Ocurrio un error en el consecutivo de ventas"
                    ERRCAP = ERR3 & "PAGOMIXTO" & vbNewLine & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                End Try
                acompuntoventa()
            Else
                If Not imppos = "" Then
                    Apartado_Abonos.TopMost = False
                    IDApartadoPrint = ID_apart
                    SETPOSApartadosmake()
                    Apartado_Abonos.TopMost = True
                End If
            End If
        End If


        ' Clearing the selection fields forces a new pick before the next payment. With TextBox2
        ' empty, a repeated click stops at the first check.
        Apartado_Abonos.TextBox2.Clear()
        Apartado_Abonos.TextBox3.Clear()
        Apartado_Abonos.TextBox4.Clear()
        Apartado_Abonos.TextBox5.Clear()
        Apartado_Abonos.TextBox6.Clear()
        Apartado_Abonos.TextBox7.Clear()

        'Lista todos los articulos Lista todos los articulos
        abono_List()
        ' The list is reloaded before this message, so a settled apartado has already disappeared
        ' from it.
        Apartado_Abonos.TopMost = False
        MsgBox("Abonado correctamente", MsgBoxStyle.Information)
        Apartado_Abonos.TopMost = True
        ' PuntoVenta is left disabled when this method finishes successfully.
        PuntoVenta.Enabled = False
    End Sub

    ''' <summary>
    ''' Fills Apartados_Lista from t_apartadosDetalle. The query depends on the chosen status radio
    ''' button or, when FiltrarXFechas is set, on a range of creation dates. Rows are ordered by due
    ''' date and drawn for every caja.
    ''' </summary>
    Sub Abonos_List_Menu(ByVal FechaIni As String, ByVal FechaFin As String, ByVal FiltrarXFechas As Boolean)
        ' Today's date uses the same yyyy/MM/dd format that Apartaventa writes into
        ' FechaVencimiento, so the overdue comparison below orders dates correctly as text.
        Dim Fechahoy As String = Date.Today.ToString("yyyy/MM/dd")
        Dim SQLMENU As String = ""
        If Not FiltrarXFechas Then
            If Apartados_Lista.RadioButton1.Checked = True Then
                'AUN EN CUENTA
                SQLMENU = "SELECT * from t_apartadosDetalle where saldada = '0' AND Cancelada = '0' order by FechaVencimiento asc"
            ElseIf Apartados_Lista.RadioButton2.Checked = True Then
                'VENCIDAS
                SQLMENU = "SELECT * from t_apartadosDetalle where FechaVencimiento <= '" & Fechahoy & "' AND saldada = '0' AND Cancelada = '0' order by FechaVencimiento asc"
            ElseIf Apartados_Lista.RadioButton3.Checked = True Then
                'SALDADAS
                SQLMENU = "SELECT * from t_apartadosDetalle where saldada = '1' AND Cancelada = '0' order by FechaVencimiento asc"
            ElseIf Apartados_Lista.RadioButton4.Checked = True Then
                'CANCELADAS
                SQLMENU = "SELECT * from t_apartadosDetalle where Cancelada = '1' order by FechaVencimiento asc"
            End If
        Else
            ' The date range applies to Fecha, the creation date, and excludes only cancelled
            ' rows, so settled apartados are listed here too. If no radio button is checked and no
            ' date filter is set, SQLMENU stays empty.
            SQLMENU = "SELECT * from t_apartadosDetalle where Fecha >= '" & FechaIni & "' AND Fecha <= '" & FechaFin & "' AND Cancelada = '0' order by FechaVencimiento asc"
        End If
        Dim DT As New DataTable
        If TIPCON = 1 Then
            Dim cmd1 As New OleDbCommand
            Dim dat1 As New OleDbDataAdapter
            'sacamos los ID de los apartados que estan pendientes
            cmd1.CommandText = SQLMENU
            cmd1.Connection = DBACC
            dat1 = New OleDbDataAdapter(cmd1)
            dat1.Fill(DT)
        Else
            Dim cmd1 As New SqlCommand
            Dim dat1 As New SqlDataAdapter
            'sacamos los ID de los apartados que estan pendientes
            cmd1.CommandText = SQLMENU
            cmd1.Connection = BDEXP
            dat1 = New SqlDataAdapter(cmd1)
            dat1.Fill(DT)
        End If
        Dim meaayudis As Decimal
        Apartados_Lista.ListView1.Clear()

        'Establesemos el ancho del Listview
        Dim ch As New ColumnHeader
        Dim ch2 As New ColumnHeader
        Dim ch22 As New ColumnHeader
        Dim ch23 As New ColumnHeader
        Dim ch24 As New ColumnHeader
        Dim ch25 As New ColumnHeader
        Dim ch26 As New ColumnHeader
        Dim ch27 As New ColumnHeader
        Dim ch28 As New ColumnHeader
        Dim longliston As Integer
        ' The widths follow the same scheme as abono_List with a narrower phone column and an
        ' extra Cajero column, so together they come to about 99% of the list width. The height
        ' set below subtracts 1.4 GroupBox heights and the GroupBox top: a 600-pixel form with a
        ' 100-pixel box at 20 gives 440.
        longliston = Apartados_Lista.ListView1.Width

        ''Agregamos las columnas q necesitemos
        ch2.Text = "ID Apartado"
        ch2.Width = longliston / 15
        ch22.Text = "Fecha Limite"
        ch22.Width = longliston / 10.71
        ch23.Text = "Cliente"
        ch23.Width = longliston / 3.75
        ch24.Text = "Telefono"
        ch24.Width = longliston / 10
        ch25.Text = "Articulos"
        ch25.Width = longliston / 10.71
        ch26.Text = "Total"
        ch26.Width = longliston / 10.71
        ch27.Text = "Abonado"
        ch27.Width = longliston / 10.71
        ch28.Text = "Debe"
        ch28.Width = longliston / 10.71
        ch.Text = "Cajero"
        ch.Width = longliston / 10.71

        'Luego las añadimos al listview
        Apartados_Lista.ListView1.Columns.Clear()
        Apartados_Lista.ListView1.Columns.Add(ch2)
        Apartados_Lista.ListView1.Columns.Add(ch22)
        Apartados_Lista.ListView1.Columns.Add(ch23)
        Apartados_Lista.ListView1.Columns.Add(ch24)
        Apartados_Lista.ListView1.Columns.Add(ch25)
        Apartados_Lista.ListView1.Columns.Add(ch26)
        Apartados_Lista.ListView1.Columns.Add(ch27)
        Apartados_Lista.ListView1.Columns.Add(ch28)
        Apartados_Lista.ListView1.Columns.Add(ch)

        'Establecemos el modo de vista
        Apartados_Lista.ListView1.View = View.Details
        'Aqui terminamos con el estilazo del listview
        Apartados_Lista.ListView1.Height = Apartados_Lista.Height - (Apartados_Lista.GroupBox1.Height * 1.4) - Apartados_Lista.GroupBox1.Top

        For Each Fila As DataRow In DT.Rows
            ' The balance is recomputed for each row as Total minus Abonado, just as in
            ' abono_List.
            meaayudis = Val(Fila.Item("Total").ToString) - Val(Fila.Item("Abonado").ToString)
            Apartados_Lista.ListView1.Items.Add(New ListViewItem(New String() {Fila.Item("IDApartado").ToString, Fila.Item("FechaVencimiento").ToString, Fila.Item("ClienteApartado").ToString, Fila.Item("TelefonoApartado").ToString, Fila.Item("ArticulosApartados").ToString, FormatCurrency(Fila.Item("Total").ToString), FormatCurrency(Fila.Item("Abonado").ToString), FormatCurrency(meaayudis), Fila.Item("Cajero").ToString}))
        Next

        MODListvista.showApartados_Lista2()
    End Sub

    ''' <summary>
    ''' Cancels the apartado whose ID is in Apartados_Lista.TextBox1. Its abonos, its header and its
    ''' item rows are flagged Cancelada '1', and its items are returned to stock. Settled and
    ''' already cancelled apartados are refused, and the list is refreshed afterwards.
    ''' </summary>
    Sub Cancela_Apartado()
        ' Only a PVApartadosCancelar value of exactly 1 allows cancelling.
        If Not PVApartadosCancelar = 1 Then
            MsgBox("No tienes Permisos para realizar esta accion, consulta con el administrador del sistema.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The Saldadas and Canceladas views are refused outright, because everything they show is
        ' already closed.
        If Apartados_Lista.RadioButton4.Checked = True Or Apartados_Lista.RadioButton3.Checked = True Then
            MsgBox("No aplica esta opcion para los registros Saldados y los Cancelados")
            Exit Sub
        End If

        Dim ID As String = Apartados_Lista.TextBox1.Text
        If ID = "" Then
            MsgBox("Selecciona un apartado para cancelar.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The date-filtered view also lists settled apartados, so the settled state is checked
        ' again in the database for this caja. If no row is found, the cancellation goes on.
        Dim DTSaldada As New DataTable
        If TIPCON = 1 Then
            Dim cmdS As New OleDbCommand
            cmdS.CommandText = "SELECT Saldada from t_apartadosDetalle where Caja = ? AND IDApartado = ?"
            cmdS.Parameters.AddWithValue("@Caja", SERIAL)
            cmdS.Parameters.AddWithValue("@IDApartado", ID)
            cmdS.Connection = DBACC
            Dim datS As New OleDbDataAdapter(cmdS)
            datS.Fill(DTSaldada)
        Else
            Dim cmdS As New SqlCommand
            cmdS.CommandText = "SELECT Saldada from t_apartadosDetalle where Caja = @Caja AND IDApartado = @IDApartado"
            cmdS.Parameters.AddWithValue("@Caja", SERIAL)
            cmdS.Parameters.AddWithValue("@IDApartado", ID)
            cmdS.Connection = BDEXP
            Dim datS As New SqlDataAdapter(cmdS)
            datS.Fill(DTSaldada)
        End If
        If DTSaldada.Rows.Count > 0 AndAlso DTSaldada.Rows(0).Item("Saldada").ToString = "1" Then
            MsgBox("No aplica esta opcion para los registros Saldados y los Cancelados")
            Exit Sub
        End If

        Dim mensaje As Integer = MsgBox("Estas seguro de cancelar el registro de Apartado con ID N°: " & ID, vbOKCancel)
        If Not mensaje = MsgBoxResult.Ok Then
            Exit Sub
        End If

        If TIPCON = 1 Then
            'CANCELAMOS EL REGISTRO EN ABONOS
            Dim cmd2 As New OleDbCommand
            cmd2.Connection = DBACC
            Dim dat2 As New OleDbDataAdapter
            Try
                ' All three updates share one Try. If the second or third fails, the earlier ones
                ' stay applied, and actualizainvCANCELAApa is skipped because of the Exit Sub.
                cmd2.CommandText = "UPDATE t_apartadosAbonos SET Cancelada = '1' where Caja = '" & SERIAL & "' AND IDApartado = ?"
                cmd2.Parameters.AddWithValue("@IDApartado", ID)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()
                'CANCELAMOS EL REGISTRO DE DETALLES
                cmd2.CommandText = "UPDATE t_apartadosDetalle SET Cancelada = '1' where Caja = '" & SERIAL & "' AND IDApartado = ?"
                cmd2.Parameters.AddWithValue("@IDApartado", ID)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()

                'version 7.2
                cmd2.CommandText = "UPDATE t_apartadosREG SET Cancelada = '1' where Caja = '" & SERIAL & "' AND ID = ?"
                cmd2.Parameters.AddWithValue("@ID", ID)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Cancelacion_Apartado" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try

        Else
            'CANCELAMOS EL REGISTRO EN ABONOS
            Dim cmd2 As New SqlCommand
            cmd2.Connection = BDEXP
            Dim dat2 As New SqlDataAdapter
            dat2 = New SqlDataAdapter(cmd2)
            Try
                cmd2.CommandText = "UPDATE t_apartadosAbonos SET Cancelada = '1' where Caja = '" & SERIAL & "' AND IDApartado = @IDApartado"
                cmd2.Parameters.AddWithValue("@IDApartado", ID)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()
                'CANCELAMOS EL REGISTRO DE DETALLES
                cmd2.CommandText = "UPDATE t_apartadosDetalle SET Cancelada = '1' where Caja = '" & SERIAL & "' AND IDApartado = @IDApartado"
                cmd2.Parameters.AddWithValue("@IDApartado", ID)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()

                'version 7.2
                cmd2.CommandText = "UPDATE t_apartadosREG SET Cancelada = '1' where Caja = '" & SERIAL & "' AND ID = @ID"
                cmd2.Parameters.AddWithValue("@ID", ID)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()

            Catch ex As Exception
                ERR2 = ""
                ERR3 = ""
                ERRCAP = ERR3 & "Cancelacion_Apartado" & vbNewLine & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try

        End If
        'NOW ACTUALIZAMOS EL INVENTARIO PARA QUE COMO SE LIBERA EL Apartado el inventario tambien se libere y no se pierda por el camino
        actualizainvCANCELAApa()
        'PONEMOS LOS DETALLES BASICOS DE NUEVO EN EL SISTEMA
        Apartados_Lista.TextBox1.Text = ""
        Apartados_Lista.TextBox2.Text = ""

        ' The list is refreshed with the current state of the date checkbox. Date.Now is passed
        ' into the String parameters, which only matters when the date filter is checked.
        Abonos_List_Menu(Date.Now, Date.Now, Apartados_Lista.chk_Fechas.Checked)
    End Sub

    ''' <summary>
    ''' Adds the quantities of a cancelled apartado back to branch stock. It is the reverse of
    ''' actualizainvAPARTA, with t_apartadosREG as the source. It reads the ID from
    ''' Apartados_Lista.TextBox1, so Cancela_Apartado must call it before clearing that box.
    ''' </summary>
    Sub actualizainvCANCELAApa()
        'Ahora actualizamos el inventario
        Dim DBT As New DataTable 'utilizaremos este data table para leer la informacion de t_apartadosREG del apartado seleccionado
        Dim existactual, canfun, existfinal As Decimal
        Dim codigoartX As String
        Dim DEMP As New DataTable
        DBT.Clear()
        'Vamos a leer todas las filas del Datagrid con un For
        Dim idventadevolver As String = Apartados_Lista.TextBox1.Text
        ' The item rows are not filtered by Cancelada, so they are still found after
        ' Cancela_Apartado has flagged them. Only tipo '2' and '4' rows are read, the same types
        ' actualizainvAPARTA deducted.
        If TIPCON = 1 Then
            Dim cmd2 As New OleDbCommand 'declaramos un comando que se usara para consultar la base de datos y asi ir buscando 
            Dim dat As New OleDbDataAdapter 'declaramos un data adapter que se usuara junto con el comando que declaramos arriba en su propiedad Select
            'vamos a enlazar el cliente de la base de datos generado con el DataTable (DBT) que declaramos al inicio
            cmd2.CommandText = "SELECT * from t_apartadosREG where Caja = '" & SERIAL & "' and id = ? and tipo = '2'"
            ' The parameter stays on cmd2 while only CommandText changes, so the second Fill for
            ' tipo '4' binds the same ID and appends to DBT.
            cmd2.Parameters.AddWithValue("@ID", idventadevolver)
            cmd2.Connection = DBACC
            dat = New OleDbDataAdapter(cmd2)
            dat.Fill(DBT)
            cmd2.CommandText = "SELECT * from t_apartadosREG where Caja = '" & SERIAL & "' and id = ? and tipo = '4'"
            dat.Fill(DBT)
        Else
            Dim cmd2 As New SqlCommand 'declaramos un comando que se usara para consultar la base de datos y asi ir buscando 
            Dim dat As New SqlDataAdapter 'declaramos un data adapter que se usuara junto con el comando que declaramos arriba en su propiedad Select
            'vamos a enlazar el cliente de la base de datos generado con el DataTable (DBT) que declaramos al inicio
            cmd2.CommandText = "SELECT * from t_apartadosREG where Caja = '" & SERIAL & "' and id = @ID and tipo = '2'"
            cmd2.Parameters.AddWithValue("@ID", idventadevolver)
            cmd2.Connection = BDEXP
            dat = New SqlDataAdapter(cmd2)
            dat.Fill(DBT)
            cmd2.CommandText = "SELECT * from t_apartadosREG where Caja = '" & SERIAL & "' and id = @ID and tipo = '4'"
            dat.Fill(DBT)
        End If

        ' DEMP is cleared before each read, as in actualizainvAPARTA, so Rows(0) always refers to
        ' the current product. A missing product throws here with no local Try.
        For Each Fila As DataRow In DBT.Rows 'lee los datos de todas las filas del datagrid
            existactual = 0
            existfinal = 0
            codigoartX = Fila("codigoart").ToString
            canfun = Val(Fila("cantidad").ToString)

            'version 7.2.4
            DEMP.Clear()
            If TIPCON = 1 Then
                'VERSION 7.2.4 CAMBIO MENOR EN LOCAL
                Dim cmd3 As New OleDbCommand
                Dim dat As New OleDbDataAdapter
                cmd3.CommandText = "SELECT * from t_productos where Codigo = '" & codigoartX & "'"
                cmd3.Connection = DBACC
                dat = New OleDbDataAdapter(cmd3)
                dat.Fill(DEMP)
            Else
                Dim cmd3 As New SqlCommand
                Dim dat As New SqlDataAdapter
                cmd3.CommandText = "SELECT * from t_productos where Codigo = '" & codigoartX & "'"
                cmd3.Connection = BDEXP
                dat = New SqlDataAdapter(cmd3)
                dat.Fill(DEMP)
            End If


            existactual = Val(DEMP.Rows(0)("suc" & idsucursal & "").ToString) 'extraemos la existencia del producto de la venta seleccionada
            ' Stock 8 with cantidad 2 gives 10, which restores exactly what actualizainvAPARTA
            ' subtracted for the same row.
            existfinal = existactual + canfun 'calculamos la existencia final sumando las existencias mas las apartadas

            If TIPCON = 1 Then
                Dim cmd3 As New OleDbCommand
                cmd3.Connection = DBACC
                cmd3.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = '" & existfinal & "' where Codigo = '" & codigoartX & "'"
                cmd3.ExecuteNonQuery()
            Else
                Dim cmd3 As New SqlCommand
                cmd3.Connection = BDEXP
                cmd3.CommandText = "UPDATE t_productos SET suc" & idsucursal & " = '" & existfinal & "' where Codigo = '" & codigoartX & "'"
                cmd3.ExecuteNonQuery()
            End If

        Next
    End Sub
End Module
