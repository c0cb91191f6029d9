' Supports the expense entry form gastosalta and the purchase-order list ordencompra. It loads
' active suppliers and stages expense lines in t_OCREGTemp, keyed by the terminal's SERIAL and the
' current OCdid, then totals them. On save it writes a t_OCDetalle header and copies the staged
' lines into t_OCREG. Each database step exists twice: OleDb over DBACC when TIPCON is 1,
' SqlClient over BDEXP otherwise, so a change to one query must be mirrored in the other branch.
' OCdid is the shared key: addprodGA, calcularnetoGA and ventalistaGA work under it, GAfill sets
' it from the list's selection, and saving or cancelling resets it to 0 before returning to
' ordencompra.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Module MODGastos
    ''' <summary>
    ''' Payment form of the expense being cancelled, read from t_OCDetalle by cancelaGVprov; it
    ''' keeps its value between calls, so a lookup that returns no rows leaves an earlier expense's
    ''' form in place.
    ''' </summary>
    Dim Rpago As String
    ''' <summary>
    ''' Amount paid under that form, taken from the column matching Rpago, or 0 when the form is
    ''' none of the three handled.
    ''' </summary>
    Dim Rpagomonto As Decimal
    ''' <summary>
    ''' Poliza number of the cheque that paid the expense; set only when the form is CHEQUE, and
    ''' read by cancelCHEQUEGV to void that poliza.
    ''' </summary>
    Dim RpolizaOC As String
    ''' <summary>
    ''' Refills the supplier combo with the names of rows flagged activo = '1'; only names are kept,
    ''' so fillcliGA has to query again by name to get the supplier's ID and details.
    ''' </summary>
    Public Sub combocliGA()
        Dim datosc As New DataTable
        If TIPCON = 1 Then
            Dim sqlcomandoA As New OleDbCommand
            Dim sqladaptadorA As New OleDbDataAdapter
            sqlcomandoA.CommandText = "SELECT * from t_proveedores where activo = '1'"
            sqlcomandoA.Connection = DBACC
            sqladaptadorA = New OleDbDataAdapter(sqlcomandoA)
            sqladaptadorA.Fill(datosc)
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladaptador As New SqlClient.SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_proveedores where activo = '1'"
            sqlcomando.Connection = BDEXP
            sqladaptador = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladaptador.Fill(datosc)

        End If

        ' Clearing before the loop keeps repeated calls from duplicating names.
        gastosalta.ComboBox1.Items.Clear()

        For Each renglon As DataRow In datosc.Rows
            'Combo prov
            gastosalta.ComboBox1.Items.Add("" + renglon.Item("Nombre").ToString + "")
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the four-column layout of the expense list; ListView.Clear removes both items and
    ''' columns, so this must run before ventalistaGA or ventalistaGA2 adds rows.
    ''' </summary>
    Public Sub GAestruclista()
        gastosalta.ListView1.Clear()
        Dim cabecera1 As New ColumnHeader
        Dim cabecera2 As New ColumnHeader
        Dim cabecera3 As New ColumnHeader
        Dim cabecera4 As New ColumnHeader
        cabecera1.Text = "Concepto"
        cabecera1.Width = 190
        cabecera2.Text = "Subtotal"
        cabecera2.Width = 100
        cabecera3.Text = "Impuesto"
        cabecera3.Width = 100
        cabecera4.Text = "Total"
        cabecera4.Width = 100
        gastosalta.ListView1.Columns.Clear()
        gastosalta.ListView1.Columns.Add(cabecera1)
        gastosalta.ListView1.Columns.Add(cabecera2)
        gastosalta.ListView1.Columns.Add(cabecera3)
        gastosalta.ListView1.Columns.Add(cabecera4)
        ' Details view is needed for the column headers and sub-items to show.
        gastosalta.ListView1.View = View.Details
    End Sub

    ''' <summary>
    ''' Looks up the supplier chosen in the combo by its name and copies its fiscal and address
    ''' fields to the form, keeping its ID in Label30, which saveGAnew later stores as IDProv.
    ''' </summary>
    Public Sub fillcliGA()

        Dim datosc As New DataTable

        If TIPCON = 1 Then
            Dim sqlcomandoA As New OleDbCommand
            Dim sqladaptadorA As New OleDbDataAdapter
            sqlcomandoA.CommandText = "SELECT * from t_proveedores where Nombre = ?"
            ' OleDb binds ? placeholders by position, not by name, so the order of the added
            ' parameters must match the order of the ? marks.
            sqlcomandoA.Parameters.AddWithValue("?", gastosalta.ComboBox1.Text)
            sqlcomandoA.Connection = DBACC
            sqladaptadorA = New OleDbDataAdapter(sqlcomandoA)
            sqladaptadorA.Fill(datosc)
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladaptador As New SqlClient.SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_proveedores where Nombre = @nombre"
            sqlcomando.Parameters.AddWithValue("@nombre", gastosalta.ComboBox1.Text)
            sqlcomando.Connection = BDEXP
            sqladaptador = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladaptador.Fill(datosc)
        End If

        ' If several suppliers share a name, the last row returned wins; if none match, the fields
        ' keep their previous values.
        For Each renglon As DataRow In datosc.Rows
            gastosalta.TextBox1.Text = renglon.Item("Rfc").ToString
            gastosalta.TextBox2.Text = renglon.Item("Direccion").ToString
            gastosalta.TextBox3.Text = renglon.Item("Colonia").ToString
            gastosalta.TextBox4.Text = renglon.Item("CP").ToString
            gastosalta.TextBox5.Text = renglon.Item("Ciudad").ToString
            gastosalta.TextBox6.Text = renglon.Item("Estado").ToString
            gastosalta.TextBox7.Text = renglon.Item("Pais").ToString
            gastosalta.Label30.Text = renglon.Item("ID").ToString
        Next

        ' The detail section is enabled even when no supplier matched.
        gastosalta.GroupBox4.Enabled = True

    End Sub

    ''' <summary>
    ''' Adds one expense line to the staging table under this terminal and the current OCdid, then
    ''' refreshes the totals and the list from the database so the screen shows what was stored.
    ''' </summary>
    Public Sub addprodGA()
        Dim dtLista As New DataTable

        Dim nuevosp As String = ""


        If TIPCON = 1 Then

            Dim sqlcomando As New OleDbCommand
            sqlcomando.Connection = DBACC

            Dim ivafin, precio, tasa, ivau As Decimal
            Dim t As String

            ' FormatCurrency rounds to currency format and the resulting text is converted back to
            ' Decimal, so the subtotal is held at currency precision.
            precio = FormatCurrency(gastosalta.TextBox16.Text)              'subtotal deseado
            t = gastosalta.ComboBox4.Text                                   ' iva deseado
            ' The combo text is read as the digits after a decimal point: choosing 16 gives the
            ' string .16 and a rate of 0.16.
            t = "." + t                                                     ' iva deseado a decimal
            tasa = t
            ivau = FormatCurrency(precio * tasa)                            ' iva 
            ' Worked example: subtotal 100 at rate 16 gives a tax of 16 and a net of 116; the net
            ' is stored, while the tax amount is not and is recovered later as neto minus
            ' subtotal.
            ivafin = FormatCurrency(precio + ivau)                          'PRECIO ENAZATADO



            ' Quantity is fixed at 1 and cancelada at 0; the computed amounts are passed as
            ' strings for the database to convert.
            sqlcomando.CommandText = " INSERT INTO t_OCREGTemp ([caja],[ID], [codigoart], [cantidad], [Subtotal], [iva], [neto], [cancelada]) Values (?, ?, ?, '1', ?, ?, ?, '0')"
            sqlcomando.Parameters.AddWithValue("?", SERIAL & "")
            sqlcomando.Parameters.AddWithValue("?", CStr(OCdid))
            sqlcomando.Parameters.AddWithValue("?", gastosalta.ComboBox3.Text)
            sqlcomando.Parameters.AddWithValue("?", CStr(precio))
            ' The iva column receives the rate text as chosen, not the tax amount.
            sqlcomando.Parameters.AddWithValue("?", gastosalta.ComboBox4.Text)
            sqlcomando.Parameters.AddWithValue("?", CStr(ivafin))
            sqlcomando.ExecuteNonQuery()
            ' Totals are recalculated before the list is redrawn; both read back the row just
            ' inserted.
            calcularnetoGA()
            ventalistaGA()
        Else
            Dim sqlcomandoBA As New SqlClient.SqlCommand
            sqlcomandoBA.Connection = BDEXP

            Dim ivafinS, precioS, tasaS, ivauS As Decimal
            Dim tS As String

            ' Same calculation as the OleDb branch; keep both in step.
            precioS = FormatCurrency(gastosalta.TextBox16.Text)              'subtotal deseado
            tS = gastosalta.ComboBox4.Text                                   ' iva deseado
            tS = "." + tS                                                     ' iva deseado a decimal
            tasaS = tS
            ivauS = FormatCurrency(precioS * tasaS)                            ' iva 
            ivafinS = FormatCurrency(precioS + ivauS)                          'PRECIO ENAZATADO



            sqlcomandoBA.CommandText = " INSERT INTO t_OCREGTemp ([caja],[ID], [codigoart], [cantidad], [Subtotal], [iva], [neto], [cancelada]) Values (@caja, @id, @codigoart, '1', @subtotal, @iva, @neto, '0')"
            sqlcomandoBA.Parameters.AddWithValue("@caja", SERIAL & "")
            sqlcomandoBA.Parameters.AddWithValue("@id", CStr(OCdid))
            sqlcomandoBA.Parameters.AddWithValue("@codigoart", gastosalta.ComboBox3.Text)
            sqlcomandoBA.Parameters.AddWithValue("@subtotal", CStr(precioS))
            sqlcomandoBA.Parameters.AddWithValue("@iva", gastosalta.ComboBox4.Text)
            sqlcomandoBA.Parameters.AddWithValue("@neto", CStr(ivafinS))
            sqlcomandoBA.ExecuteNonQuery()
            calcularnetoGA()
            ventalistaGA()

        End If

    End Sub

    Public Sub calcularnetoGA()
        Dim dtLista As New DataTable
        Dim impuesto, total, subtotal As Decimal

        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            ' The adapter holds a reference to the command, so the connection, text and parameters
            ' set after building it still take effect at Fill.
            oleda = New OleDbDataAdapter(olecmd)
            olecmd.Connection = DBACC
            olecmd.CommandText = "SELECT * from t_OCREGTemp where caja = ? and ID = ?"
            olecmd.Parameters.AddWithValue("?", SERIAL & "")
            olecmd.Parameters.AddWithValue("?", CStr(OCdid))
            oleda.Fill(dtLista)

            For Each renglon As DataRow In dtLista.Rows
                ' Val reads the leading number of the text and gives 0 for text that does not
                ' start with one, so a blank column adds nothing.
                total += Val(renglon.Item("neto").ToString)
                subtotal += Val(renglon.Item("subtotal").ToString)
                impuesto += Val(renglon.Item("neto").ToString) - Val(renglon.Item("subtotal").ToString)
            Next
            ' Each sum is rounded through FormatCurrency and converted back before being shown, so
            ' the boxes hold plain decimals at currency precision.
            impuesto = FormatCurrency(impuesto)
            subtotal = FormatCurrency(subtotal)
            total = FormatCurrency(total)
            gastosalta.TextBox21.Text = subtotal
            gastosalta.TextBox22.Text = impuesto
            gastosalta.TextBox23.Text = total

        Else


            Dim sqlcomando As New SqlCommand
            Dim theAdapter As New SqlDataAdapter
            sqlcomando.Connection = BDEXP
            theAdapter = New SqlDataAdapter(sqlcomando)
            sqlcomando.CommandText = "SELECT * from t_OCREGTemp where caja = @caja and ID = @id"
            sqlcomando.Parameters.AddWithValue("@caja", SERIAL & "")
            sqlcomando.Parameters.AddWithValue("@id", CStr(OCdid))
            theAdapter.Fill(dtLista)

            For Each renglon As DataRow In dtLista.Rows
                total += Val(renglon.Item("neto").ToString)
                subtotal += Val(renglon.Item("subtotal").ToString)
                impuesto += Val(renglon.Item("neto").ToString) - Val(renglon.Item("subtotal").ToString)
            Next
            impuesto = FormatCurrency(impuesto)
            subtotal = FormatCurrency(subtotal)
            total = FormatCurrency(total)
            gastosalta.TextBox21.Text = subtotal
            gastosalta.TextBox22.Text = impuesto
            gastosalta.TextBox23.Text = total

        End If

    End Sub
    ''' <summary>
    ''' Redraws the expense list from the staging rows of this terminal and OCdid; subtotal and net
    ''' are shown in currency format, the iva column as stored, which after addprodGA is the rate.
    ''' </summary>
    Public Sub ventalistaGA()
        Dim dt3 As New DataTable

        If TIPCON = 1 Then

            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            olecmd.Connection = DBACC
            oleda = New OleDbDataAdapter(olecmd)
            olecmd.CommandText = "SELECT * from t_OCREGTemp where caja = ? and ID = ?"
            olecmd.Parameters.AddWithValue("?", SERIAL & "")
            olecmd.Parameters.AddWithValue("?", CStr(OCdid))
            oleda.Fill(dt3)

        Else

            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)


            sqlcomando.CommandText = "SELECT * from t_OCREGTemp where caja = @caja and ID = @id"
            sqlcomando.Parameters.AddWithValue("@caja", SERIAL & "")
            sqlcomando.Parameters.AddWithValue("@id", CStr(OCdid))
            sqladap.Fill(dt3)

        End If
        ' Items are cleared but columns kept, so GAestruclista must have built the columns first.
        gastosalta.ListView1.Items.Clear()

        For Each renglon As DataRow In dt3.Rows

            gastosalta.ListView1.Items.Add(New ListViewItem({(renglon.Item("codigoart").ToString), (FormatCurrency(renglon.Item("subtotal").ToString)), (renglon.Item("iva").ToString), FormatCurrency(renglon.Item("neto").ToString)}))

        Next
    End Sub
    ''' <summary>
    ''' Commits the staged expense: totals the staging rows, writes the header to t_OCDetalle,
    ''' copies the lines to t_OCREG, then runs the counter and cleanup steps and returns to the
    ''' purchase-order list.
    ''' </summary>
    Public Sub saveGAnew()

        Dim art As Integer = 0
        Dim subtotal, neto As Decimal
        subtotal = 0
        neto = 0

        Dim itemiva As Decimal
        Dim impuesto As Decimal = 0
        Dim antesiva As Decimal = 0
        Dim Letras As String
        Dim descuentot As Decimal = 0
        Letras = ""
        Dim nuevosproductos As String = ""

        Dim Fecha = Date.Today.ToString("yyyy/MM/dd")

        Dim dt3 As New DataTable 'Tabla de Busqueda de productos vendidos
        Dim tipoventa As String

        'CALCULAR VARIABLES
        Try
            If TIPCON = 1 Then

                Dim olecmd As New OleDbCommand
                Dim oleda As New OleDbDataAdapter
                ' Rows are selected by terminal only, not by OCdid, so the count and totals
                ' include every staged row of this terminal.
                olecmd.CommandText = "SELECT * from t_OCREGTemp where Caja = ?"
                olecmd.Parameters.AddWithValue("?", SERIAL & "")
                olecmd.Connection = DBACC
                oleda = New OleDbDataAdapter(olecmd)
                oleda.Fill(dt3)

            Else

                Dim sqlcomando As New SqlCommand
                Dim theAdapter As New SqlDataAdapter
                sqlcomando.Connection = BDEXP
                sqlcomando.CommandText = "SELECT * from t_OCREGTemp where Caja = @caja"
                sqlcomando.Parameters.AddWithValue("@caja", SERIAL & "")
                theAdapter = New SqlDataAdapter(sqlcomando)
                theAdapter.Fill(dt3)
            End If


            For Each renglon As DataRow In dt3.Rows
                ' Set on each pass to the row count; with no rows the loop never runs and the
                ' count stays 0.
                art = dt3.Rows.Count
                antesiva += Val(renglon.Item("subtotal").ToString)
                neto += Val(renglon.Item("neto").ToString)

                itemiva = 0
                ' Tax per line is derived as net minus subtotal, as in calcularnetoGA, because the
                ' iva column holds the rate.
                itemiva = Val(renglon.Item("neto").ToString) - Val(renglon.Item("subtotal").ToString)
                impuesto = impuesto + itemiva
            Next

        Catch ex As Exception
            ' Nothing has been written by this method at this point; the form is closed and the
            ' main menu re-enabled before leaving.
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de Orden de Compras esta correcto, favor de contactar a soporte"
            ERR3 = "saveOCnew - Seccion calculo de variables"

            ERRCAP = ERR3 & vbCrLf & ex.Message
            capturapantalla()

            EnvioError.Show()
            gastosalta.Dispose()
            MainMenu.Enabled = True
            Exit Sub
        End Try
        ' RadioButton1 selects payment type 0 with the amount in words from MODtickets.Letras;
        ' otherwise type 1 with Letras2. Both read the total from TextBox23, as left by
        ' calcularnetoGA, not the sum computed above.
        If gastosalta.RadioButton1.Checked = True Then
            ' tipoventa is a String, so the 0 or 1 is held as text and sent as the Monedapago
            ' value.
            tipoventa = 0
            Letras = MODtickets.Letras(Val(gastosalta.TextBox23.Text))
            Letras = "[ " + Letras + " ]"
        Else
            tipoventa = 1
            Letras = Letras2(Val(gastosalta.TextBox23.Text))
            Letras = "[ " + Letras + " ]"
        End If

        If TIPCON = 1 Then

            Dim sqlcomandoga3R As New OleDbCommand
            sqlcomandoga3R.Connection = DBACC
            Try
                ' newOCload runs inside the same Try as the header insert, so if it fails, no
                ' header is written and the method exits.
                newOCload()


                ' Merchandise received is set to 1, and paid, cancelled and GYO to 0; the purchase
                ' date is the picker's displayed text.
                sqlcomandoga3R.CommandText = " INSERT INTO t_OCDetalle ([Caja],[ID],[IDProv],[Usuario],[IDSucursal],[Observaciones],[FechaCompra],[CantArticulos],[Subtotal],[Impuesto],[Neto],[Monedapago],[Mercrecibida],[Pagada],[Cancelada],[ventaletra],[GYO]) Values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '1', '0', '0', ?, '0')"
                sqlcomandoga3R.Parameters.Clear()
                sqlcomandoga3R.Parameters.AddWithValue("?", SERIAL & "")
                sqlcomandoga3R.Parameters.AddWithValue("?", CStr(OCdid))
                sqlcomandoga3R.Parameters.AddWithValue("?", gastosalta.Label30.Text)
                sqlcomandoga3R.Parameters.AddWithValue("?", UsuarioName & "")
                sqlcomandoga3R.Parameters.AddWithValue("?", idsucursal & "")
                sqlcomandoga3R.Parameters.AddWithValue("?", gastosalta.TextBox11.Text)
                sqlcomandoga3R.Parameters.AddWithValue("?", gastosalta.DateTimePicker1.Text)
                sqlcomandoga3R.Parameters.AddWithValue("?", CStr(art))
                sqlcomandoga3R.Parameters.AddWithValue("?", CStr(antesiva))
                sqlcomandoga3R.Parameters.AddWithValue("?", CStr(impuesto))
                sqlcomandoga3R.Parameters.AddWithValue("?", CStr(neto))
                ' The statement has thirteen ? marks and thirteen values are added, in the same
                ' order as the columns that take them; the literal columns take none.
                sqlcomandoga3R.Parameters.AddWithValue("?", tipoventa)
                sqlcomandoga3R.Parameters.AddWithValue("?", Letras)
                sqlcomandoga3R.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "El gasto " & OCdid & ", no se registro en la base de datos"

                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()

                EnvioError.Show()
                gastosalta.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            'NOMBRE DE PRODUCTOS Y UNIDADES VENDIDAS
            Try
                ' updateidsREG runs before the copy inside the same Try; a failure in either exits
                ' with the header already written and no lines, which the message tells the user.
                updateidsREG()

                ' Copies the staged lines of this terminal and OCdid into t_OCREG column for
                ' column; unlike the totals query, this one also filters by OCdid.
                sqlcomandoga3R.CommandText = "INSERT INTO t_OCREG(Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal, cancelada) SELECT Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal, cancelada FROM t_OCREGTemp  where Caja = ? and ID = ?"
                sqlcomandoga3R.Parameters.Clear()
                sqlcomandoga3R.Parameters.AddWithValue("?", SERIAL & "")
                sqlcomandoga3R.Parameters.AddWithValue("?", CStr(OCdid))
                sqlcomandoga3R.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la Orden de Compra y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."

                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()

                EnvioError.Show()
                gastosalta.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try

            Try
                ' Failures from here on are reported but do not exit, so the form is still closed
                ' and the list reopened.
                actualizaOCid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de Ordenes"

                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()

                EnvioError.Show()
            End Try

            Try
                ' deleteidsreg runs only after the copy has succeeded, since a failed copy exits
                ' above.
                deleteidsreg()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales"

                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()

                EnvioError.Show()
            End Try

        Else

            ' Same sequence as the OleDb branch with named parameters; keep both in step.
            Dim sqlcomandoga3R As New SqlCommand
            sqlcomandoga3R.Connection = BDEXP
            Try
                newOCload()


                sqlcomandoga3R.CommandText = " INSERT INTO t_OCDetalle ([Caja],[ID],[IDProv],[Usuario],[IDSucursal],[Observaciones],[FechaCompra],[CantArticulos],[Subtotal],[Impuesto],[Neto],[Monedapago],[Mercrecibida],[Pagada],[Cancelada],[ventaletra],[GYO]) Values (@caja, @id, @idprov, @usuario, @idsucursal, @observaciones, @fechacompra, @cantarticulos, @subtotal, @impuesto, @neto, @monedapago, '1', '0', '0', @ventaletra, '0')"
                sqlcomandoga3R.Parameters.Clear()
                sqlcomandoga3R.Parameters.AddWithValue("@caja", SERIAL & "")
                sqlcomandoga3R.Parameters.AddWithValue("@id", CStr(OCdid))
                sqlcomandoga3R.Parameters.AddWithValue("@idprov", gastosalta.Label30.Text)
                sqlcomandoga3R.Parameters.AddWithValue("@usuario", UsuarioName & "")
                sqlcomandoga3R.Parameters.AddWithValue("@idsucursal", idsucursal & "")
                sqlcomandoga3R.Parameters.AddWithValue("@observaciones", gastosalta.TextBox11.Text)
                sqlcomandoga3R.Parameters.AddWithValue("@fechacompra", gastosalta.DateTimePicker1.Text)
                sqlcomandoga3R.Parameters.AddWithValue("@cantarticulos", CStr(art))
                sqlcomandoga3R.Parameters.AddWithValue("@subtotal", CStr(antesiva))
                sqlcomandoga3R.Parameters.AddWithValue("@impuesto", CStr(impuesto))
                sqlcomandoga3R.Parameters.AddWithValue("@neto", CStr(neto))
                sqlcomandoga3R.Parameters.AddWithValue("@monedapago", tipoventa)
                sqlcomandoga3R.Parameters.AddWithValue("@ventaletra", Letras)
                sqlcomandoga3R.ExecuteNonQuery()

            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "El gasto " & OCdid & ", no se registro en la base de datos"

                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()

                EnvioError.Show()
                gastosalta.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try
            'NOMBRE DE PRODUCTOS Y UNIDADES VENDIDAS
            Try
                updateidsREG()

                sqlcomandoga3R.CommandText = "INSERT INTO t_OCREG(Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal, cancelada) SELECT Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal, cancelada FROM t_OCREGTemp  where Caja = @caja and ID = @id"
                sqlcomandoga3R.Parameters.Clear()
                sqlcomandoga3R.Parameters.AddWithValue("@caja", SERIAL & "")
                sqlcomandoga3R.Parameters.AddWithValue("@id", CStr(OCdid))
                sqlcomandoga3R.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la Orden de Compra y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."

                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()

                EnvioError.Show()
                gastosalta.Dispose()
                MainMenu.Enabled = True
                Exit Sub
            End Try

            Try
                actualizaOCid()
            Catch ex As Exception
                ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
                ERR3 = "Ocurrio un error en el consecutivo de Ordenes"

                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()

                EnvioError.Show()
            End Try

            Try
                deleteidsreg()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales"

                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()

                EnvioError.Show()
            End Try

        End If

        '   FIN DE CODIGO DE GUARDAR   
        gastosalta.Dispose()

        ' The list is reopened on the last month: Festa is today and Fdeseada the same day one
        ' month earlier, both as yyyy/MM/dd text.
        Dim Fdeseada As String
        Dim Festa As String
        Dim fechadot As Date
        Fdeseada = ""
        Festa = ""
        Festa = Date.Today.ToString("yyyy/MM/dd")

        ' The text is converted back to a Date so AddMonths can be used; when the earlier month is
        ' shorter, AddMonths moves to that month's last day.
        fechadot = Festa
        fechadot = fechadot.AddMonths(-1)
        Fdeseada = fechadot.ToString("yyyy/MM/dd")


        salirclick()

        MainMenu.TextBox1.Text = "ordencompra"

        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True

        ' OCdid is reset so no later call reads or stages lines under the expense just saved.
        OCdid = 0
        ordencompra.Hide()


        ' The pickers are set before monestatus runs and before OClist fills the list, so the list
        ' uses this range.
        ordencompra.DateTimePicker1.Text = Fdeseada
        ordencompra.DateTimePicker2.Text = Festa


        'Status
        monestatus()

        ordencompra.MdiParent = MainMenu
        ordencompra.StartPosition = "0,0"

        ordencompra.Left = 0
        ordencompra.Top = 0

        ordencompra.Show()

        ordencompra.WindowState = FormWindowState.Maximized

        OClist()


    End Sub
    ''' <summary>
    ''' Opens a saved expense read-only: takes its ID from the list's text box into OCdid, loads its
    ''' header and supplier from c_OC1 into gastosalta, locks the edit sections and shows the saved
    ''' lines.
    ''' </summary>
    Public Sub GAfill()
        Dim dt3 As New DataTable 'Tabla de Busqueda de productos vendidos
        ' Val gives 0 for an empty or non-numeric box, which is treated as no selection.
        OCdid = (Val(ordencompra.TextBox1.Text))
        If OCdid = 0 Then
            MsgBox("Selecciona una Orden de Compra", MsgBoxStyle.Information)
            Exit Sub
        End If

        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            olecmd.CommandText = "SELECT * from c_OC1 where ID = ?"
            olecmd.Parameters.AddWithValue("?", CStr(OCdid))
            olecmd.Connection = DBACC
            oleda = New OleDbDataAdapter(olecmd)
            oleda.Fill(dt3)
        Else

            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from c_OC1 where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", CStr(OCdid))
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)
            sqladap.Fill(dt3)

        End If

        Dim status As String = ""
        Dim cancelada As String = ""
        Dim Pago As String = ""
        Dim moneda As String = ""


        ' If several rows come back, the last one's values stay on the form.
        For Each renglon As DataRow In dt3.Rows
            status = renglon.Item("Pagada").ToString
            cancelada = renglon.Item("Cancelada").ToString
            moneda = renglon.Item("Monedapago").ToString
            gastosalta.ComboBox1.Text = renglon.Item("Nombre").ToString
            gastosalta.DateTimePicker1.Text = renglon.Item("FechaCompra").ToString
            gastosalta.Label30.Text = renglon.Item("IDProv").ToString
            gastosalta.TextBox1.Text = renglon.Item("Rfc").ToString
            gastosalta.TextBox2.Text = renglon.Item("Direccion").ToString
            gastosalta.TextBox3.Text = renglon.Item("Colonia").ToString
            gastosalta.TextBox4.Text = renglon.Item("CP").ToString
            gastosalta.TextBox5.Text = renglon.Item("Ciudad").ToString
            gastosalta.TextBox6.Text = renglon.Item("Estado").ToString
            gastosalta.TextBox7.Text = renglon.Item("Pais").ToString

            ' Label9 is relabelled because TextBox8 now shows the form of payment.
            gastosalta.TextBox8.Text = renglon.Item("FormaPago").ToString
            gastosalta.Label9.Text = "Forma de Pago:"
            gastosalta.Label33.Text = renglon.Item("IDSucursal").ToString
            gastosalta.TextBox11.Text = renglon.Item("Observaciones").ToString
            gastosalta.TextBox19.Text = OCdid
            gastosalta.TextBox21.Text = renglon.Item("Subtotal").ToString
            gastosalta.TextBox22.Text = renglon.Item("Impuesto").ToString
            gastosalta.TextBox23.Text = renglon.Item("Neto").ToString

        Next

        ' Monedapago 1 selects RadioButton2 and anything else RadioButton1, mirroring how
        ' saveGAnew turns the radio choice into 0 or 1.
        If moneda = "1" Then
            gastosalta.RadioButton1.Checked = False
            gastosalta.RadioButton2.Checked = True
        Else
            gastosalta.RadioButton1.Checked = True
            gastosalta.RadioButton2.Checked = False
        End If


        ' Both input sections are disabled, so the opened expense cannot be edited.
        gastosalta.GroupBox1.Enabled = False
        gastosalta.GroupBox4.Enabled = False
        gastosalta.Button3.Visible = False

        gastosalta.Button2.Visible = True
        gastosalta.Button6.Visible = True

        ' Button6 stays hidden for an expense already cancelled.
        If cancelada = "1" Then
            gastosalta.Button6.Visible = False
        End If

        ' All four main-menu buttons are disabled while the expense is open.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False

        ordencompra.Hide()

        gastosalta.Button3.Visible = False ' Visible False

        ' The supplier combo is refilled and the columns rebuilt after the header fields are set;
        ' GAestruclista must run before ventalistaGA2 adds rows.
        combocliGA()
        GAestruclista()

        ventalistaGA2()

        gastosalta.MdiParent = MainMenu
        gastosalta.StartPosition = "0,0"

        gastosalta.Left = 0
        gastosalta.Top = 0

        gastosalta.Show()

    End Sub
    ''' <summary>
    ''' Shows the committed lines of OCdid from t_OCREG, selected by ID only, with the values as
    ''' stored rather than reformatted as currency.
    ''' </summary>
    Public Sub ventalistaGA2()
        Dim dt3 As New DataTable

        If TIPCON = 1 Then

            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            olecmd.Connection = DBACC
            oleda = New OleDbDataAdapter(olecmd)
            olecmd.CommandText = "SELECT * from t_OCREG where ID = ?"
            olecmd.Parameters.AddWithValue("?", CStr(OCdid))
            oleda.Fill(dt3)

        Else

            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)
            sqlcomando.CommandText = "SELECT * from t_OCREG where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", CStr(OCdid))
            sqladap.Fill(dt3)

        End If

        gastosalta.ListView1.Items.Clear()

        For Each renglon As DataRow In dt3.Rows

            gastosalta.ListView1.Items.Add(New ListViewItem({(renglon.Item("codigoart").ToString), (renglon.Item("subtotal").ToString), (renglon.Item("iva").ToString), (renglon.Item("neto").ToString)}))

        Next
    End Sub
    ''' <summary>
    ''' Cancels the open expense after confirmation: reads its payment form and amount from
    ''' t_OCDetalle, calls cancelOC, voids the cheque poliza when it was paid by cheque, then
    ''' returns to the purchase-order list.
    ''' </summary>
    Public Sub cancelaGVprov()

        Dim resp As String

        ' MsgBox returns 1 for OK and 2 for Cancel; stored in a String, OK becomes "1", so any
        ' other answer exits.
        resp = MsgBox("Estas seguro de cancelar el Gasto N° " & OCdid & "?", MsgBoxStyle.OkCancel)

        If resp = "1" Then

        Else
            Exit Sub
        End If

        Dim datosG As New DataTable

        If TIPCON = 1 Then
            Dim sqlcomando As New OleDbCommand
            Dim sqladaptador As New OleDbDataAdapter
            sqlcomando.CommandText = "SELECT * from t_OCDetalle where ID = ?"
            sqlcomando.Parameters.AddWithValue("?", CStr(OCdid))
            sqlcomando.Connection = DBACC
            sqladaptador = New OleDbDataAdapter(sqlcomando)
            sqladaptador.Fill(datosG)
        Else

            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_OCDetalle where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", CStr(OCdid))
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)
            sqladap.Fill(datosG)
        End If


        ' The last row wins; if no row comes back, Rpago and RpolizaOC keep the values of an
        ' earlier call.
        For Each renglon As DataRow In datosG.Rows

            Rpago = renglon.Item("FormaPago").ToString

            ' Each form takes its amount from its own column; an unrecognized form gets 0.
            If Rpago = "EFECTIVO" Then
                Rpagomonto = FormatCurrency(renglon.Item("Efectivo").ToString)
            ElseIf Rpago = "T.CREDITO" Then
                Rpagomonto = FormatCurrency(renglon.Item("Tcredito").ToString)
            ElseIf Rpago = "CHEQUE" Then
                Rpagomonto = FormatCurrency(renglon.Item("Cheque").ToString)
                ' Only the cheque form records a poliza, which cancelCHEQUEGV needs.
                RpolizaOC = renglon.Item("poliza").ToString
            Else
                Rpagomonto = FormatCurrency(0)
            End If

        Next

        ' cancelOC runs before the cheque is voided; the branch below depends on Rpago as read
        ' above.
        cancelOC()

        ' Both branches rebuild the list the same way over the last month; only the other branch
        ' maximizes ordencompra afterwards.
        If Rpago = "CHEQUE" Then
            cancelCHEQUEGV()
            Dim ffechadeseada As String
            Dim ffechaesta As String
            Dim ffechaquincen As Date

            ffechadeseada = ""
            ffechaesta = ""

            ffechaesta = Date.Today.ToString("yyyy/MM/dd")

            ffechaquincen = ffechaesta
            ffechaquincen = ffechaquincen.AddMonths(-1)
            ffechadeseada = ffechaquincen.ToString("yyyy/MM/dd")

            salirclick()

            MainMenu.TextBox1.Text = "ordencompra"

            MainMenu.Button1.Enabled = True
            MainMenu.Button2.Enabled = True
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = True

            ' Reset after the cancellation steps, which run with the expense's ID still set.
            OCdid = 0
            ' ordencompraalta is disposed here, while gastosalta is not closed in this method.
            ordencompraalta.Dispose()

            ordencompra.Hide()


            ordencompra.DateTimePicker1.Text = ffechadeseada
            ordencompra.DateTimePicker2.Text = ffechaesta


            'Status
            monestatus()

            ordencompra.MdiParent = MainMenu
            ordencompra.StartPosition = "0,0"

            ordencompra.Left = 0
            ordencompra.Top = 0

            ordencompra.Show()

            OClist()

        Else

            Dim ffechadeseada As String
            Dim ffechaesta As String
            Dim ffechaquincen As Date

            ffechadeseada = ""
            ffechaesta = ""

            ffechaesta = Date.Today.ToString("yyyy/MM/dd")

            ffechaquincen = ffechaesta
            ffechaquincen = ffechaquincen.AddMonths(-1)
            ffechadeseada = ffechaquincen.ToString("yyyy/MM/dd")

            salirclick()

            MainMenu.TextBox1.Text = "ordencompra"

            MainMenu.Button1.Enabled = True
            MainMenu.Button2.Enabled = True
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = True

            OCdid = 0
            ordencompraalta.Dispose()

            ordencompra.Hide()


            ordencompra.DateTimePicker1.Text = ffechadeseada
            ordencompra.DateTimePicker2.Text = ffechaesta


            'Status
            monestatus()

            ordencompra.MdiParent = MainMenu
            ordencompra.StartPosition = "0,0"

            ordencompra.Left = 0
            ordencompra.Top = 0

            ordencompra.Show()

            ordencompra.WindowState = FormWindowState.Maximized

            OClist()

        End If

    End Sub

    ''' <summary>
    ''' Marks as cancelled the poliza whose number cancelaGVprov stored in RpolizaOC, so it must run
    ''' after that lookup; appending an empty string passes a string even when the field was never
    ''' set.
    ''' </summary>
    Public Sub cancelCHEQUEGV()

        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            olecmd.Connection = DBACC
            olecmd.CommandText = "UPDATE t_polizas SET cancelada = '1' where PolizaNum = ?"
            olecmd.Parameters.AddWithValue("?", RpolizaOC & "")
            olecmd.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "UPDATE t_polizas SET cancelada = '1' where PolizaNum = @poliza"
            sqlcomando.Parameters.AddWithValue("@poliza", RpolizaOC & "")
            sqlcomando.ExecuteNonQuery()
        End If

    End Sub
End Module
