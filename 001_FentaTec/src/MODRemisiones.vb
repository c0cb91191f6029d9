' Runs the data side of the remission screens: it removes pending lines, prepares the next
' remission number, fills the client and product fields, and lists recorded remissions for a date
' range. Every query goes to one of two back ends chosen by TIPCON. A value of 1 uses the OleDb
' connection DBACC with positional ? placeholders, and any other value uses the SqlClient
' connection BDEXP with named parameters. Pending lines sit in t_ventasTEMP, keyed by register
' (Caja, taken from SERIAL) and by remission id. The module field remid, set by newremload,
' carries that id, and all results go straight into the controls of the remisionesalta and
' remisiones forms.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODRemisiones

    ''' <summary>
    ''' remid holds the next remission number: the register's stored idremisiones plus one, as
    ''' computed by newremload.
    ''' </summary>
    Public remid, factid, ncredid As Integer
    ' Nothing sets an exchange rate: sales are in pesos, so the rate is 1, which the stamping
    ' console requires on every invoice.
    Public TipoCambioDollar As String = "1"


    ''' <summary>
    ''' Removes the pending line whose article code is shown in Label34, after the user confirms. It
    ''' deletes every row on this register with that code, whatever its IDRem, then refreshes the
    ''' form. An empty label means nothing is selected, so it returns without asking.
    ''' </summary>
    Sub remaltadelete()
        Dim query As OleDbCommand
        Dim qserver As SqlCommand
        If remisionesalta.Label34.Text = "" Then
            Exit Sub
        End If
        Dim retval As Integer
        retval = MsgBox("Estas seguro de eliminar el registro seleccionado?", MsgBoxStyle.OkCancel)

        ' Cancel leaves the lines and totals untouched.
        If retval = MsgBoxResult.Ok Then
            If TIPCON = 1 Then
                query = New OleDbCommand
                query.Connection = DBACC
                ' OleDb binds parameters by position, so the AddWithValue calls must follow the
                ' order of the ? marks; the names given are ignored.
                query.CommandText = "DELETE FROM t_ventasTEMP where codigoart = ? and Caja = ?"
                query.Parameters.AddWithValue("@codigoart", remisionesalta.Label34.Text)
                ' If(SERIAL, "") sends an empty string when SERIAL is Nothing, so such a machine
                ' only touches rows whose Caja is empty.
                query.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                query.ExecuteNonQuery()

            Else
                qserver = New SqlCommand
                qserver.Connection = BDEXP
                qserver.CommandText = "DELETE FROM t_ventasTEMP where codigoart = @codigoart and Caja = @caja"
                qserver.Parameters.AddWithValue("@codigoart", remisionesalta.Label34.Text)
                qserver.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                qserver.ExecuteNonQuery()
            End If

            ' The refresh calls run only on a confirmed delete, so the totals and list are rebuilt
            ' from the rows that remain.
            calcularventarem()
            calcularnetorem()
            ventalistarem()

        End If

    End Sub

    ''' <summary>
    ''' Reads this register's t_maquinas row and sets remid to its idremisiones plus one; a stored
    ''' 41 gives 42, and an empty value gives Val 0, so 1. Then it deletes any pending lines already
    ''' filed under that register and number, so the new remission starts empty. If no row matches,
    ''' remid keeps its previous value and the delete uses that.
    ''' </summary>
    Sub newremload()
        Dim dt As New DataTable
        Dim query As OleDbCommand
        If TIPCON = 1 Then
            query = New OleDbCommand
            Dim da As New OleDbDataAdapter
            query.CommandText = "SELECT * from t_maquinas where Nombre = ?"
            query.Parameters.AddWithValue("@nombre", If(SERIAL, ""))
            query.Connection = DBACC
            da = New OleDbDataAdapter(query)
            da.Fill(dt)
        Else
            Dim qs As New SqlCommand
            Dim ds As New SqlDataAdapter
            qs.CommandText = "SELECT * from t_maquinas where Nombre = @nombre"
            qs.Parameters.AddWithValue("@nombre", If(SERIAL, ""))
            qs.Connection = BDEXP
            ds = New SqlDataAdapter(qs)
            ds.Fill(dt)
        End If
        Dim DR As DataRow
        ' With several matching rows, the last one read sets remid.
        For Each DR In dt.Rows
            remid = Val(DR.Item("idremisiones").ToString) + 1
        Next
        If TIPCON = 1 Then
            query = New OleDbCommand
            Dim da As New OleDbDataAdapter
            query.Connection = DBACC
            da = New OleDbDataAdapter(query)
            query.CommandText = "DELETE FROM t_ventasTEMP where caja = ? and IDRem = ?"
            query.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            ' IDRem is compared with remid sent as text.
            query.Parameters.AddWithValue("@idrem", CStr(remid))
            query.ExecuteNonQuery()

        Else
            Dim qs As New SqlCommand
            Dim ds As New SqlDataAdapter
            qs.Connection = BDEXP
            ds = New SqlDataAdapter(qs)
            qs.CommandText = "DELETE FROM t_ventasTEMP where caja = @caja and IDRem = @idrem"
            qs.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            qs.Parameters.AddWithValue("@idrem", CStr(remid))
            qs.ExecuteNonQuery()

        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBox1 with the names of active clients (activo compared as the text '1') in
    ''' alphabetical order. The list is cleared first, so repeated calls do not duplicate names.
    ''' </summary>
    Public Sub comboclirem()
        Dim dt As New DataTable
        Dim query As OleDbCommand
        If TIPCON = 1 Then
            query = New OleDbCommand
            Dim da As New OleDbDataAdapter
            query.CommandText = "SELECT * from t_clientes where activo = '1' order by nombre asc"
            query.Connection = DBACC
            da = New OleDbDataAdapter(query)
            da.Fill(dt)
        Else
            Dim qs As New SqlCommand
            Dim ds As New SqlDataAdapter
            qs.CommandText = "SELECT * from t_clientes where activo = '1' order by nombre asc"
            qs.Connection = BDEXP
            ds = New SqlDataAdapter(qs)
            ds.Fill(dt)
        End If

        remisionesalta.ComboBox1.Items.Clear()
        Dim DR As DataRow
        For Each DR In dt.Rows
            remisionesalta.ComboBox1.Items.Add("" & DR.Item("Nombre").ToString & "")
        Next

    End Sub
    ''' <summary>
    ''' Looks up the client whose name exactly equals the combo text and copies its record into the
    ''' form; Label30 keeps the client ID. With no match the boxes keep their earlier values, and
    ''' with duplicate names the last row read wins.
    ''' </summary>
    Sub fillclirem()

        Dim dt As New DataTable
        Dim query As OleDbCommand
        If TIPCON = 1 Then
            query = New OleDbCommand
            Dim da As New OleDbDataAdapter
            query.CommandText = "SELECT * from t_clientes where Nombre = ?"
            query.Parameters.AddWithValue("@nombre", remisionesalta.ComboBox1.Text)
            query.Connection = DBACC
            da = New OleDbDataAdapter(query)
            da.Fill(dt)
        Else
            Dim qs As New SqlCommand
            Dim ds As New SqlDataAdapter
            qs.CommandText = "SELECT * from t_clientes where Nombre = @nombre"
            qs.Parameters.AddWithValue("@nombre", remisionesalta.ComboBox1.Text)
            qs.Connection = BDEXP
            ds = New SqlDataAdapter(qs)
            ds.Fill(dt)
        End If

        Dim DR As DataRow
        For Each DR In dt.Rows
            remisionesalta.TextBox1.Text = DR.Item("Rfc").ToString
            remisionesalta.TextBox2.Text = DR.Item("Calle").ToString & ""
            remisionesalta.TextBox3.Text = DR.Item("Colonia").ToString
            remisionesalta.TextBox4.Text = DR.Item("CP").ToString
            remisionesalta.TextBox5.Text = DR.Item("Ciudad").ToString
            remisionesalta.TextBox6.Text = DR.Item("Estado").ToString
            remisionesalta.TextBox7.Text = DR.Item("Pais").ToString
            remisionesalta.TextBox8.Text = DR.Item("Terminos").ToString
            remisionesalta.TextBox9.Text = DR.Item("LimiteCredito").ToString
            remisionesalta.TextBox10.Text = DR.Item("Balance").ToString
            remisionesalta.TextBox20.Text = DR.Item("NDescuento").ToString
            remisionesalta.Label30.Text = DR.Item("ID").ToString
            remisionesalta.TextBox26.Text = DR.Item("NoExterior").ToString
            remisionesalta.TextBox25.Text = DR.Item("NoInterior").ToString
            remisionesalta.TextBox27.Text = DR.Item("Referencia").ToString
            remisionesalta.Label37.Text = DR.Item("NumCuentaCliente").ToString
        Next
        ' These two steps run whether or not a client was found.
        actdesclienterem()
        remisionesalta.GroupBox4.Enabled = True

    End Sub
    ''' <summary>
    ''' Looks up an active product by the code typed in TextBox12 and fills the item fields, with
    ''' quantity reset to 1. An unknown or inactive code shows a message and leaves the fields as
    ''' they were.
    ''' </summary>
    Sub artfillrem()

        Dim dt As New DataTable
        Dim query As OleDbCommand
        If TIPCON = 1 Then
            query = New OleDbCommand
            Dim da As New OleDbDataAdapter
            query.CommandText = "SELECT codigo,descripcion,pre_venta,pre_ventaDOLLAR,impuesto from t_productos where codigo = ? and activo = '1'"
            query.Parameters.AddWithValue("@codigo", remisionesalta.TextBox12.Text)
            query.Connection = DBACC
            da = New OleDbDataAdapter(query)
            da.Fill(dt)
        Else
            Dim qs As New SqlCommand
            Dim ds As New SqlDataAdapter
            qs.CommandText = "SELECT codigo,descripcion,pre_venta,pre_ventaDOLLAR,impuesto from t_productos where codigo = @codigo and activo = '1'"
            qs.Parameters.AddWithValue("@codigo", remisionesalta.TextBox12.Text)
            qs.Connection = BDEXP
            ds = New SqlDataAdapter(qs)
            ds.Fill(dt)
        End If


        If dt.Rows.Count = 0 Then
            MsgBox("No existe articulo.")
            Exit Sub
        End If

        Dim DR As DataRow
        For Each DR In dt.Rows
            remisionesalta.TextBox13.Text = DR.Item("codigo").ToString
            remisionesalta.TextBox14.Text = DR.Item("descripcion").ToString
            remisionesalta.TextBox15.Text = 1
            ' RadioButton1 selects the peso price and otherwise the dollar price. Val turns an
            ' empty or non-numeric value into 0 and stops at the first invalid character, so
            ' "12.5x" gives 12.5.
            If remisionesalta.RadioButton1.Checked = True Then
                remisionesalta.TextBox16.Text = Val(DR.Item("pre_venta").ToString)
            Else
                remisionesalta.TextBox16.Text = Val(DR.Item("pre_ventaDOLLAR").ToString)
            End If
            remisionesalta.TextBox18.Text = Val(DR.Item("impuesto").ToString)

        Next
    End Sub
    ''' <summary>
    ''' Lists this register's remissions (remision = '1') whose Fechaventa falls between the two
    ''' pickers, inclusive, newest IDMOV first. It then rebuilds the ListView columns to the form's
    ''' size and fills one row per record.
    ''' </summary>
    Sub remisionlist()

        Dim dte As New DataTable
        Dim query As OleDbCommand
        Dim qserver As SqlCommand

        Dim remi As String = ""
        Dim mess As String = ""
        ' DateTimePicker1 gives the start bound and DateTimePicker2 the end; both are passed as
        ' their display text.
        mess = remisiones.DateTimePicker2.Text
        remi = remisiones.DateTimePicker1.Text

        If TIPCON = 1 Then
            query = New OleDbCommand
            Dim da As New OleDbDataAdapter
            query.CommandText = "SELECT * from t_ventasDetalle where remision = '1' AND Fechaventa >= ? AND Fechaventa <= ? AND Caja = ? ORDER BY IDMOV DESC"
            query.Parameters.AddWithValue("@desde", remi)
            query.Parameters.AddWithValue("@hasta", mess)
            query.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            query.Connection = DBACC
            da = New OleDbDataAdapter(query)
            da.Fill(dte)
        Else
            qserver = New SqlCommand
            Dim ds As New SqlDataAdapter
            qserver.CommandText = "SELECT * from t_ventasDetalle where remision = '1' AND Fechaventa >= @desde AND Fechaventa <= @hasta AND Caja = @caja ORDER BY IDMOV DESC"
            qserver.Parameters.AddWithValue("@desde", remi)
            qserver.Parameters.AddWithValue("@hasta", mess)
            qserver.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            qserver.Connection = BDEXP
            ds = New SqlDataAdapter(qserver)
            ds.Fill(dte)
        End If


        ' The list height is the form height minus one and a half group-box heights; a 600 form
        ' with a 100 group box gives 450.
        remisiones.ListView1.Height = remisiones.Height - (remisiones.GroupBox1.Height * 1.5)
        ' Clear removes both columns and items, so the columns must be rebuilt below before rows
        ' are added.
        remisiones.ListView1.Clear()
        Dim ch1 As ColumnHeader
        ch1 = New ColumnHeader
        Dim ch4 As ColumnHeader
        ch4 = New ColumnHeader
        Dim currentWidth As Integer
        Dim ch2 As ColumnHeader
        ch2 = New ColumnHeader
        Dim ch3 As ColumnHeader
        ch3 = New ColumnHeader
        Dim ch5 As ColumnHeader
        ch5 = New ColumnHeader
        Dim ch6 As ColumnHeader
        ch6 = New ColumnHeader
        Dim ch7 As ColumnHeader
        ch7 = New ColumnHeader
        Dim ch8 As ColumnHeader
        ch8 = New ColumnHeader
        Dim ch9 As ColumnHeader
        ch9 = New ColumnHeader

        currentWidth = remisiones.Width
        Dim iva, pagada, codigoar, monedapagos As String

        ch1.Text = "ID"
        ' Widths are fractions of the form width that add up to about all of it. For a width of
        ' 1500: ID 100, Cliente 300, Total, IVA, Pagada and Factura 140 each, Fecha 200, Cancelada
        ' 180 and Moneda 160, a sum of 1500.
        ch1.Width = currentWidth / 15
        ch2.Text = "Cliente"
        ch2.Width = currentWidth / 5
        ch3.Text = "Total"
        ch3.Width = currentWidth / 10.71
        ch4.Text = "Incluye IVA?"
        ch4.Width = currentWidth / 10.71
        ch5.Text = "Pagada"
        ch5.Width = currentWidth / 10.71
        ch6.Text = "Fecha"
        ch6.Width = currentWidth / 7.5
        ch7.Text = "N°Factura"
        ch7.Width = currentWidth / 10.71
        ch8.Text = "Cancelada"
        ch8.Width = currentWidth / 8.33
        ch9.Text = "Moneda"
        ch9.Width = currentWidth / 9.37

        remisiones.ListView1.Columns.Clear()
        remisiones.ListView1.Columns.Add(ch1)
        remisiones.ListView1.Columns.Add(ch2)
        ' Moneda is added third, so the item arrays below must put the currency right after the
        ' client name.
        remisiones.ListView1.Columns.Add(ch9)
        remisiones.ListView1.Columns.Add(ch3)
        remisiones.ListView1.Columns.Add(ch4)
        remisiones.ListView1.Columns.Add(ch5)
        remisiones.ListView1.Columns.Add(ch6)
        remisiones.ListView1.Columns.Add(ch7)
        remisiones.ListView1.Columns.Add(ch8)

        remisiones.ListView1.View = View.Details
        remisiones.ListView1.Items.Clear()

        Dim DR As DataRow
        For Each DR In dte.Rows
            iva = DR.Item("RemIVA").ToString
            pagada = DR.Item("Pagada").ToString
            codigoar = DR.Item("Cancelada").ToString
            monedapagos = DR.Item("Monedapago").ToString
            ' Each flag shows SI only for the text "1"; empty or any other value shows NO.
            If iva = "1" Then
                iva = "SI"
            Else
                iva = "NO"
            End If
            If pagada = "1" Then
                pagada = "SI"
            Else
                pagada = "NO"
            End If

            If codigoar = "1" Then
                codigoar = "SI"
            Else
                codigoar = "NO"
            End If
            ' Only "0" means pesos; any other value, including empty, shows DOLARES.
            If monedapagos = "0" Then
                monedapagos = "PESOS"
            Else
                monedapagos = "DOLARES"
            End If
            ' The array order matches the column order added above. FormatCurrency with -1 uses
            ' the regional default number of decimals and the regional currency symbol.
            remisiones.ListView1.Items.Add(New ListViewItem(New String() {DR.Item("IDRem").ToString,
                                                                          DR.Item("NombreCli").ToString,
                                                                          monedapagos,
                                                                          FormatCurrency(DR.Item("Neto").ToString, -1),
                                                                          iva,
                                                                          pagada,
                                                                          DR.Item("FechaRem").ToString,
                                                                          DR.Item("IDFact").ToString,
                                                                          codigoar
                                                                          }))

        Next
        ' showremisiones runs only after the rows are loaded.
        showremisiones()

    End Sub

End Module
