Imports System.Data.SqlClient
Imports System.Data.OleDb

''' <summary>
''' Purchase orders and expenses: the list for the chosen dates, a new order and its save, loading
''' an order for editing, its receipt into stock, and the number bookkeeping around saveOCnew and
''' saveGAnew (MODGastos). The last order number issued is Num of row ID '4' of t_ids; orders and
''' expenses share that counter.
''' </summary>
Module MODordencompra
    ''' <summary>
    ''' The order or expense being edited or saved; 0 when none is open.
    ''' </summary>
    Public OCdid As Integer

    ''' <summary>
    ''' The IDs of the suppliers newOCalta lists in ordencompraalta.ComboBox1, in the same order.
    ''' </summary>
    Dim provOC As New List(Of String)

    ''' <summary>
    ''' Lists the orders and expenses bought between the two pickers of ordencompra, newest first.
    ''' The last column reads N/A for an expense (GYO other than 1), which sends the edit to GAfill.
    ''' </summary>
    Public Sub OClist()
        Dim dt As New DataTable

        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            olecmd.CommandText = "SELECT * from c_OC1 where FechaCompra >= ? AND FechaCompra <= ? ORDER BY IDAUTO DESC"
            olecmd.Parameters.AddWithValue("?", ordencompra.DateTimePicker1.Text)
            olecmd.Parameters.AddWithValue("?", ordencompra.DateTimePicker2.Text)
            olecmd.Connection = DBACC
            oleda = New OleDbDataAdapter(olecmd)
            oleda.Fill(dt)
        Else
            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from c_OC1 where FechaCompra >= @desde AND FechaCompra <= @hasta ORDER BY IDAUTO DESC"
            sqlcomando.Parameters.AddWithValue("@desde", ordencompra.DateTimePicker1.Text)
            sqlcomando.Parameters.AddWithValue("@hasta", ordencompra.DateTimePicker2.Text)
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)
            sqladap.Fill(dt)
        End If

        ordencompra.ListView1.Clear()
        Dim ancho As Integer = ordencompra.Width
        Dim titulos() As String = {"ID", "Tipo", "Proveedor", "Fecha", "Moneda", "Total", "Pagada", "Cancelada", "Mercancia Recibida"}
        Dim anchos() As Double = {15, 10.71, 4, 9.37, 10.71, 9.37, 12, 12, 9.37}
        ordencompra.ListView1.Columns.Clear()
        For i As Integer = 0 To titulos.Length - 1
            Dim ch As New ColumnHeader
            ch.Text = titulos(i)
            ch.Width = ancho / anchos(i)
            ordencompra.ListView1.Columns.Add(ch)
        Next
        ordencompra.ListView1.View = View.Details
        ordencompra.ListView1.Items.Clear()

        For Each renglon As DataRow In dt.Rows
            Dim tipo, moneda, pagada, cancelada, recibida As String
            ' Only "1" reads SI; any other value, empty included, reads NO.
            pagada = If(renglon.Item("Pagada").ToString = "1", "SI", "NO")
            cancelada = If(renglon.Item("Cancelada").ToString = "1", "SI", "NO")
            ' Monedapago 0 is pesos, as in MODrecibepago.
            moneda = If(renglon.Item("Monedapago").ToString = "0", "PESOS", "DOLARES")
            If renglon.Item("GYO").ToString = "1" Then
                tipo = "ORDEN"
                recibida = If(renglon.Item("Mercrecibida").ToString = "1", "SI", "NO")
            Else
                tipo = "GASTO"
                recibida = "N/A"
            End If
            ordencompra.ListView1.Items.Add(New ListViewItem(New String() {renglon.Item("ID").ToString,
                                                                           tipo,
                                                                           renglon.Item("Nombre").ToString,
                                                                           renglon.Item("FechaCompra").ToString,
                                                                           moneda,
                                                                           FormatCurrency(Val(renglon.Item("Neto").ToString)),
                                                                           pagada,
                                                                           cancelada,
                                                                           recibida}))
        Next
        ordencompra.TextBox1.Text = ""
        ordencompra.TextBox2.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the purchase order chosen in ordencompra in ordencompraalta, read-only, with its lines
    ''' from c_OCREG. From there it can be printed (SETPRINTOC), received (recibeOC) or cancelled
    ''' (cancelacompraprov).
    ''' </summary>
    Public Sub OCfill()
        Dim dt3 As New DataTable
        ' Val of an empty selection gives 0, which stops before any query runs, as in GAfill.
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

        Dim cancelada As String = ""
        Dim moneda As String = ""
        Dim recibida As String = ""
        For Each renglon As DataRow In dt3.Rows
            cancelada = renglon.Item("Cancelada").ToString
            moneda = renglon.Item("Monedapago").ToString
            recibida = renglon.Item("Mercrecibida").ToString
            ordencompraalta.TextBox6.Text = renglon.Item("ID").ToString
            ordencompraalta.ComboBox1.Text = renglon.Item("Nombre").ToString
            ordencompraalta.Label30.Text = renglon.Item("IDProv").ToString
            ordencompraalta.Label33.Text = renglon.Item("IDSucursal").ToString
            ordencompraalta.DateTimePicker1.Text = renglon.Item("FechaCompra").ToString
            ordencompraalta.TextBox1.Text = renglon.Item("Observaciones").ToString
            ordencompraalta.TextBox5.Text = renglon.Item("FormaPago").ToString
            ordencompraalta.TextBox2.Text = FormatCurrency(Val(renglon.Item("Subtotal").ToString))
            ordencompraalta.TextBox3.Text = FormatCurrency(Val(renglon.Item("Impuesto").ToString))
            ordencompraalta.TextBox4.Text = FormatCurrency(Val(renglon.Item("Neto").ToString))
        Next

        ' Monedapago "0" is pesos; cancelacompraprov gives a credit note in pesos when
        ' RadioButton1 is checked.
        If moneda = "0" Then
            ordencompraalta.RadioButton1.Checked = True
        Else
            ordencompraalta.RadioButton2.Checked = True
        End If
        ' Stock can only go back when the goods were received.
        ordencompraalta.CheckBox3.Enabled = (recibida = "1")
        ordencompraalta.CheckBox3.Checked = False
        ordencompraalta.CheckBox2.Checked = False
        ordencompraalta.Button1.Visible = (cancelada <> "1")
        ' The goods are received once, and not for a cancelled order (recibeOC).
        ordencompraalta.Button5.Visible = (recibida <> "1" And cancelada <> "1")

        dt3 = New DataTable
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            olecmd.CommandText = "SELECT * from c_OCREG where ID = ?"
            olecmd.Parameters.AddWithValue("?", CStr(OCdid))
            olecmd.Connection = DBACC
            oleda = New OleDbDataAdapter(olecmd)
            oleda.Fill(dt3)
        Else
            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from c_OCREG where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", CStr(OCdid))
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)
            sqladap.Fill(dt3)
        End If
        ordencompraalta.ListView1.Items.Clear()
        For Each renglon As DataRow In dt3.Rows
            ordencompraalta.ListView1.Items.Add(New ListViewItem(New String() {renglon.Item("codigo").ToString,
                                                                               renglon.Item("descripcion").ToString,
                                                                               renglon.Item("cantidad").ToString,
                                                                               FormatCurrency(Val(renglon.Item("precio").ToString)),
                                                                               FormatCurrency(Val(renglon.Item("subtotal").ToString)),
                                                                               renglon.Item("iva").ToString,
                                                                               FormatCurrency(Val(renglon.Item("neto").ToString))}))
        Next

        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False

        ordencompra.Hide()
        ordencompraalta.MdiParent = MainMenu
        ordencompraalta.StartPosition = "0,0"
        ordencompraalta.Left = 0
        ordencompraalta.Top = 0
        ordencompraalta.Show()
    End Sub

    ''' <summary>
    ''' Sets OCdid to the next order number: Num of t_ids row '4' plus 1, or 1 when the row is not
    ''' there yet. Nothing is written; actualizaOCid stores the number once the order is saved.
    ''' </summary>
    Public Sub newOCload()
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            olecmd.CommandText = "SELECT * from t_ids where ID = ?"
            olecmd.Parameters.AddWithValue("?", "4")
            olecmd.Connection = DBACC
            oleda = New OleDbDataAdapter(olecmd)
            oleda.Fill(dt)
        Else
            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_ids where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", "4")
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)
            sqladap.Fill(dt)
        End If
        OCdid = 1
        For Each renglon As DataRow In dt.Rows
            OCdid = Val(renglon.Item("Num").ToString) + 1
        Next
    End Sub

    ''' <summary>
    ''' Stores OCdid as the last order number issued, adding the counter row the first time.
    ''' </summary>
    Public Sub actualizaOCid()
        Dim cambios As Integer
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            olecmd.Connection = DBACC
            olecmd.CommandText = "UPDATE t_ids SET Num = ? where ID = ?"
            olecmd.Parameters.AddWithValue("?", CStr(OCdid))
            olecmd.Parameters.AddWithValue("?", "4")
            cambios = olecmd.ExecuteNonQuery()
            If cambios = 0 Then
                olecmd.Parameters.Clear()
                olecmd.CommandText = "INSERT INTO t_ids ([ID],[Num]) Values (?, ?)"
                olecmd.Parameters.AddWithValue("?", "4")
                olecmd.Parameters.AddWithValue("?", CStr(OCdid))
                olecmd.ExecuteNonQuery()
            End If
        Else
            Dim sqlcomando As New SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "UPDATE t_ids SET Num = @num where ID = @id"
            sqlcomando.Parameters.AddWithValue("@num", CStr(OCdid))
            sqlcomando.Parameters.AddWithValue("@id", "4")
            cambios = sqlcomando.ExecuteNonQuery()
            If cambios = 0 Then
                sqlcomando.Parameters.Clear()
                sqlcomando.CommandText = "INSERT INTO t_ids ([ID],[Num]) Values (@id, @num)"
                sqlcomando.Parameters.AddWithValue("@id", "4")
                sqlcomando.Parameters.AddWithValue("@num", CStr(OCdid))
                sqlcomando.ExecuteNonQuery()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves every temporary line of this register to OCdid, the number the order is saved under,
    ''' so that the copy into t_OCREG finds them all.
    ''' </summary>
    Public Sub updateidsREG()
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            olecmd.Connection = DBACC
            olecmd.CommandText = "UPDATE t_OCREGTemp SET ID = ? where Caja = ?"
            olecmd.Parameters.AddWithValue("?", CStr(OCdid))
            olecmd.Parameters.AddWithValue("?", SERIAL & "")
            olecmd.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "UPDATE t_OCREGTemp SET ID = @id where Caja = @caja"
            sqlcomando.Parameters.AddWithValue("@id", CStr(OCdid))
            sqlcomando.Parameters.AddWithValue("@caja", SERIAL & "")
            sqlcomando.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Removes this register's temporary order lines: after a save, and before a new expense or
    ''' order starts so that saveGAnew's or saveOCnew's totals cover only its own lines.
    ''' </summary>
    Public Sub deleteidsreg()
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            olecmd.Connection = DBACC
            olecmd.CommandText = "DELETE FROM t_OCREGTemp where Caja = ?"
            olecmd.Parameters.AddWithValue("?", SERIAL & "")
            olecmd.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "DELETE FROM t_OCREGTemp where Caja = @caja"
            sqlcomando.Parameters.AddWithValue("@caja", SERIAL & "")
            sqlcomando.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Opens ordencompraalta for a new order under OCdid, with the active suppliers to pick from
    ''' (as combocliGA lists them for an expense): lines are added once one is picked, and the order
    ''' is saved instead of printed, received or cancelled.
    ''' </summary>
    Public Sub newOCalta()
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            olecmd.CommandText = "SELECT * from t_proveedores where activo = '1'"
            olecmd.Connection = DBACC
            oleda = New OleDbDataAdapter(olecmd)
            oleda.Fill(dt)
        Else
            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_proveedores where activo = '1'"
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)
            sqladap.Fill(dt)
        End If
        provOC.Clear()
        For Each renglon As DataRow In dt.Rows
            ordencompraalta.ComboBox1.Items.Add(renglon.Item("Nombre").ToString)
            provOC.Add(renglon.Item("ID").ToString)
        Next
        ordencompraalta.TextBox6.Text = OCdid
        ordencompraalta.TextBox2.Text = FormatCurrency(0)
        ordencompraalta.TextBox3.Text = FormatCurrency(0)
        ordencompraalta.TextBox4.Text = FormatCurrency(0)
        ordencompraalta.ComboBox1.Enabled = True
        ordencompraalta.DateTimePicker1.Enabled = True
        ordencompraalta.TextBox1.ReadOnly = False
        ordencompraalta.RadioButton1.Checked = True
        ordencompraalta.GroupBox2.Visible = False
        ordencompraalta.Button2.Visible = False
        ordencompraalta.GroupBox3.Visible = True
        ordencompraalta.Button4.Visible = True

        ordencompraalta.MdiParent = MainMenu
        ordencompraalta.StartPosition = "0,0"
        ordencompraalta.Left = 0
        ordencompraalta.Top = 0
        ordencompraalta.Show()
    End Sub

    ''' <summary>
    ''' The supplier picked in ordencompraalta.ComboBox1: its ID goes to Label30, which saveOCnew
    ''' stores as IDProv, and the lines can be added.
    ''' </summary>
    Public Sub fillprovOC()
        ordencompraalta.Label30.Text = provOC(ordencompraalta.ComboBox1.SelectedIndex)
        ordencompraalta.GroupBox3.Enabled = True
    End Sub

    ''' <summary>
    ''' Adds a line to the new order as addprodGA adds one to an expense, in t_OCREGTemp under this
    ''' register and OCdid: the article of code TextBox7 from t_productos with its type and VAT rate
    ''' (kept in iva as the expense keeps its rate), TextBox8 units at the cost TextBox9. An unknown
    ''' code or an empty quantity is refused.
    ''' </summary>
    Public Sub addprodOC()
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            olecmd.CommandText = "SELECT * from t_productos where codigo = ?"
            olecmd.Parameters.AddWithValue("?", ordencompraalta.TextBox7.Text)
            olecmd.Connection = DBACC
            oleda = New OleDbDataAdapter(olecmd)
            oleda.Fill(dt)
        Else
            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_productos where codigo = @codigo"
            sqlcomando.Parameters.AddWithValue("@codigo", ordencompraalta.TextBox7.Text)
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)
            sqladap.Fill(dt)
        End If
        If dt.Rows.Count = 0 Then
            MsgBox("No existe articulo.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If ordencompraalta.TextBox8.Text = "" Then
            MsgBox("Escribe la cantidad", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim articulo As DataRow = dt.Rows(0)
        Dim cantidad As Decimal = Val(ordencompraalta.TextBox8.Text)
        Dim precio As Decimal = Val(ordencompraalta.TextBox9.Text)
        Dim subtotal As Decimal = Math.Round(cantidad * precio, 2)
        Dim neto As Decimal = subtotal + Math.Round(subtotal * CDec(Val(articulo.Item("impuesto").ToString)) / 100, 2)
        ' Values bind in the order of the column list.
        Dim valores() As Object = {SERIAL & "", CStr(OCdid), articulo.Item("codigo").ToString, articulo.Item("Tipo").ToString, cantidad, precio, subtotal, articulo.Item("impuesto").ToString, neto}
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            olecmd.Connection = DBACC
            olecmd.CommandText = "INSERT INTO t_OCREGTemp ([caja],[ID],[codigoart],[Tipo],[cantidad],[precio],[subtotal],[iva],[neto],[cancelada]) Values (?, ?, ?, ?, ?, ?, ?, ?, ?, '0')"
            For Each valor As Object In valores
                olecmd.Parameters.AddWithValue("?", valor)
            Next
            olecmd.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "INSERT INTO t_OCREGTemp ([caja],[ID],[codigoart],[Tipo],[cantidad],[precio],[subtotal],[iva],[neto],[cancelada]) Values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, '0')"
            For x As Integer = 0 To valores.Length - 1
                sqlcomando.Parameters.AddWithValue("@p" & x, valores(x))
            Next
            sqlcomando.ExecuteNonQuery()
        End If

        ordencompraalta.ListView1.Items.Add(New ListViewItem(New String() {articulo.Item("codigo").ToString,
                                                                           articulo.Item("Descripcion").ToString,
                                                                           CStr(cantidad),
                                                                           FormatCurrency(precio),
                                                                           FormatCurrency(subtotal),
                                                                           articulo.Item("impuesto").ToString,
                                                                           FormatCurrency(neto)}))
        ordencompraalta.TextBox2.Text = FormatCurrency(CDec(ordencompraalta.TextBox2.Text) + subtotal)
        ordencompraalta.TextBox3.Text = FormatCurrency(CDec(ordencompraalta.TextBox3.Text) + neto - subtotal)
        ordencompraalta.TextBox4.Text = FormatCurrency(CDec(ordencompraalta.TextBox4.Text) + neto)
        ordencompraalta.TextBox7.Text = ""
        ordencompraalta.TextBox8.Text = ""
        ordencompraalta.TextBox9.Text = ""
        ordencompraalta.TextBox7.Focus()
    End Sub

    ''' <summary>
    ''' Saves the new order of ordencompraalta as saveGAnew saves an expense: the header in
    ''' t_OCDetalle with GYO '1' and the goods not yet received (Mercrecibida '0'), its totals summed
    ''' from this register's temporary lines, which are copied into t_OCREG under the next order
    ''' number; then the list shows it.
    ''' </summary>
    Public Sub saveOCnew()
        Dim dt As New DataTable
        Dim subtotal, neto As Decimal
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            Dim oleda As New OleDbDataAdapter
            olecmd.CommandText = "SELECT * from t_OCREGTemp where Caja = ?"
            olecmd.Parameters.AddWithValue("?", SERIAL & "")
            olecmd.Connection = DBACC
            oleda = New OleDbDataAdapter(olecmd)
            oleda.Fill(dt)
        Else
            Dim sqlcomando As New SqlCommand
            Dim sqladap As New SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_OCREGTemp where Caja = @caja"
            sqlcomando.Parameters.AddWithValue("@caja", SERIAL & "")
            sqlcomando.Connection = BDEXP
            sqladap = New SqlDataAdapter(sqlcomando)
            sqladap.Fill(dt)
        End If
        For Each renglon As DataRow In dt.Rows
            subtotal += Val(renglon.Item("subtotal").ToString)
            neto += Val(renglon.Item("neto").ToString)
        Next
        ' Monedapago and the amount in words as saveGAnew gives them: 0 and Letras for pesos, 1 and
        ' Letras2 otherwise.
        Dim moneda As String = If(ordencompraalta.RadioButton1.Checked, "0", "1")
        Dim letras As String = "[ " & If(moneda = "0", MODtickets.Letras(neto), Letras2(neto)) & " ]"

        newOCload()
        updateidsREG()
        ' Values bind in the order of the column list.
        Dim valores() As Object = {SERIAL & "", CStr(OCdid), ordencompraalta.Label30.Text, UsuarioName & "", idsucursal & "", ordencompraalta.TextBox1.Text, ordencompraalta.DateTimePicker1.Text, CStr(dt.Rows.Count), CStr(subtotal), CStr(neto - subtotal), CStr(neto), moneda, letras}
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            olecmd.Connection = DBACC
            olecmd.CommandText = "INSERT INTO t_OCDetalle ([Caja],[ID],[IDProv],[Usuario],[IDSucursal],[Observaciones],[FechaCompra],[CantArticulos],[Subtotal],[Impuesto],[Neto],[Monedapago],[Mercrecibida],[Pagada],[Cancelada],[ventaletra],[GYO]) Values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, '0', '0', '0', ?, '1')"
            For Each valor As Object In valores
                olecmd.Parameters.AddWithValue("?", valor)
            Next
            olecmd.ExecuteNonQuery()
            olecmd.Parameters.Clear()
            olecmd.CommandText = "INSERT INTO t_OCREG(Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal, cancelada) SELECT Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal, cancelada FROM t_OCREGTemp where Caja = ? and ID = ?"
            olecmd.Parameters.AddWithValue("?", SERIAL & "")
            olecmd.Parameters.AddWithValue("?", CStr(OCdid))
            olecmd.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "INSERT INTO t_OCDetalle ([Caja],[ID],[IDProv],[Usuario],[IDSucursal],[Observaciones],[FechaCompra],[CantArticulos],[Subtotal],[Impuesto],[Neto],[Monedapago],[Mercrecibida],[Pagada],[Cancelada],[ventaletra],[GYO]) Values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, '0', '0', '0', @p12, '1')"
            For x As Integer = 0 To valores.Length - 1
                sqlcomando.Parameters.AddWithValue("@p" & x, valores(x))
            Next
            sqlcomando.ExecuteNonQuery()
            sqlcomando.Parameters.Clear()
            sqlcomando.CommandText = "INSERT INTO t_OCREG(Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal, cancelada) SELECT Caja, ID, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal, cancelada FROM t_OCREGTemp where Caja = @caja and ID = @id"
            sqlcomando.Parameters.AddWithValue("@caja", SERIAL & "")
            sqlcomando.Parameters.AddWithValue("@id", CStr(OCdid))
            sqlcomando.ExecuteNonQuery()
        End If
        actualizaOCid()
        deleteidsreg()

        ' Back to the list, which ordencompra's New left hidden with its dates.
        ordencompraalta.Dispose()
        OCdid = 0
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button4.Enabled = True
        ordencompra.Show()
        OClist()
    End Sub

    ''' <summary>
    ''' Receives the opened order OCdid into stock: reginvOC adds the quantities of its type-2 lines
    ''' to the stock column of its branch (ordencompraalta.Label33), the order is marked
    ''' Mercrecibida '1', and OCfill shows it again, received.
    ''' </summary>
    Public Sub recibeOC()
        reginvOC(1)
        If TIPCON = 1 Then
            Dim olecmd As New OleDbCommand
            olecmd.Connection = DBACC
            olecmd.CommandText = "UPDATE t_OCDetalle SET Mercrecibida = '1' where ID = ?"
            olecmd.Parameters.AddWithValue("?", CStr(OCdid))
            olecmd.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "UPDATE t_OCDetalle SET Mercrecibida = '1' where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", CStr(OCdid))
            sqlcomando.ExecuteNonQuery()
        End If
        OCfill()
    End Sub
End Module
