''' <summary>
''' Keeps quotation lines in the per-terminal scratch table t_ventasCOTTEMP while they are edited
''' and prices them. It then saves them as a header row in t_ventasCOTDetalle plus lines in
''' t_ventasCOTREG, from where they can be reopened, moved to another terminal, or passed to the
''' facturasalta and remisionesalta forms. Nearly every routine branches on TIPCON: 1 sends the SQL
''' through OleDb on DBACC, and any other value sends it through SqlClient on BDEXP. Most queries
''' filter by the shared COTID and by SERIAL in the Caja column. After a line changes,
''' calcularventaCOT, calcularnetoCOT and ventalistaCOT run in that order, because the totals are
''' summed from the per-line amounts just written.
''' </summary>
Module MODpresupuestos
#Region "COTIZACIONES"
    ''' <summary>
    ''' Number of the quotation being edited, held as text. newCOTload, COTfill and cambiomaquinaCOT
    ''' set it, and almost every query in the module reads it. Arithmetic on it relies on VB's
    ''' implicit conversion, so the String "41" plus 1 becomes 42 and is stored back as "42".
    ''' </summary>
    Public COTID As String
#Region "ESTANDARZACION"

    ''' <summary>
    ''' Removes the scratch line whose article code is shown in Label34, after an OK/Cancel
    ''' confirmation; an empty code does nothing. The delete filters by article code and Caja only,
    ''' not by COTID. The three calls afterwards keep the stored line amounts, the total boxes and
    ''' the grid in step with the remaining lines.
    ''' </summary>
    Public Sub cotaltadelete()
        Dim codigo As String = cotizacionesalta.Label34.Text
        If codigo = "" Then
        Else
            Dim resp As Integer
            ' MsgBox returns the button pressed; only OK goes ahead, while Cancel or Esc leaves
            ' the line untouched.
            resp = MsgBox("Estas seguro de eliminar el registro seleccionado?", vbOKCancel)
            If resp = vbOK Then
                If TIPCON = 1 Then
                    Dim delete As New OleDb.OleDbCommand
                    delete.Connection = DBACC
                    ' OleDb binds ? placeholders by position, so the @codigo name on the next line
                    ' is only a label; SqlClient in the other branch binds by name.
                    ' ExecuteNonQuery needs DBACC to be open already, and no routine in this
                    ' module opens it.
                    delete.CommandText = "DELETE FROM t_ventasCOTTEMP where codigoart = ? and Caja = '" & SERIAL & "'"
                    delete.Parameters.AddWithValue("@codigo", codigo)
                    delete.ExecuteNonQuery()
                Else
                    Dim delete As New SqlClient.SqlCommand
                    delete.Connection = BDEXP
                    delete.CommandText = "DELETE FROM t_ventasCOTTEMP where codigoart = @codigo and Caja = '" & SERIAL & "'"
                    delete.Parameters.AddWithValue("@codigo", codigo)
                    delete.ExecuteNonQuery()
                End If
                ' Order matters: calcularnetoCOT sums the neto and subdescuento values that
                ' calcularventaCOT has just written, and ventalistaCOT then redraws the grid from
                ' the table.
                calcularventaCOT()
                calcularnetoCOT()
                ventalistaCOT()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts a new quotation. It reads the counter in the t_ids row whose ID is '9', adds one to
    ''' get COTID, and clears any leftover scratch lines this terminal has under that number. It
    ''' then writes the new number back to the counter straight away. Example: Num 41 gives COTID
    ''' "42", and t_ids holds 42 before any line is added, so the number stays taken even if the
    ''' quotation is never saved.
    ''' </summary>
    Public Sub newCOTload()
        Dim table As New DataTable
        If TIPCON = 1 Then
            Dim select_ As New OleDb.OleDbCommand
            Dim sda As New OleDb.OleDbDataAdapter
            ' This row of t_ids is the counter shared with actualizaCOTtid; its Num column is read
            ' as text and parsed with Val.
            select_.CommandText = "SELECT * from t_ids where ID = '9'"
            select_.Connection = DBACC
            sda = New OleDb.OleDbDataAdapter(select_)
            sda.Fill(table)
        Else
            Dim select_ As New SqlClient.SqlCommand
            Dim sda As New SqlClient.SqlDataAdapter
            select_.CommandText = "SELECT * from t_ids where ID = '9'"
            select_.Connection = BDEXP
            sda = New SqlClient.SqlDataAdapter(select_)
            sda.Fill(table)
        End If
        ' If the counter row is missing, the loop body never runs and COTID keeps whatever value
        ' it held before. With several rows, the last one wins. Val gives a Double that becomes
        ' text in COTID, and adding 1 converts it back to a number first.
        For Each dr As DataRow In table.Rows
            COTID = Val(dr.Item("Num").ToString)
            COTID = COTID + 1
        Next
        If TIPCON = 1 Then
            Dim delete As New OleDb.OleDbCommand
            Dim da_ As New OleDb.OleDbDataAdapter
            delete.Connection = DBACC
            da_ = New OleDb.OleDbDataAdapter(delete)
            ' Clears this terminal's temporary lines whose ID equals the new number before
            ' anything is added under it.
            delete.CommandText = "DELETE FROM t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
            delete.ExecuteNonQuery()
        Else
            Dim delete As New SqlClient.SqlCommand
            Dim da_ As New SqlClient.SqlDataAdapter
            delete.Connection = BDEXP
            da_ = New SqlClient.SqlDataAdapter(delete)
            delete.CommandText = "DELETE FROM t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
            delete.ExecuteNonQuery()
        End If
        ' actualizaCOTtid catches its own database errors; this handler reports anything else
        ' thrown while storing the counter, using the stronger support message.
        Try
            actualizaCOTtid()
        Catch ex As Exception
            ERR2 = "ERROR CONSIDERABLE, PONGASE EN CONTACTO CON SOPORTE, SE RECOMIENDA YA NO SE UTILIZE SISTEMA PARA NO DAÑARLO MAS"
            ERR3 = "Ocurrio un error en el consecutivo de ventas"
            ERRCAP = ERR3 & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the nine-column grid of the edit form. ListView.Clear removes both items and
    ''' columns, so this must run before ventalistaCOT adds rows.
    ''' </summary>
    Public Sub COTestruclista()
        cotizacionesalta.ListView1.Clear()
        Dim cntaliv As New ColumnHeader
        Dim desliv As New ColumnHeader
        Dim preliv As New ColumnHeader
        Dim dpliv As New ColumnHeader
        Dim dcliv As New ColumnHeader
        Dim ivliv As New ColumnHeader
        Dim totliv As New ColumnHeader
        Dim codliv As New ColumnHeader
        Dim stliv As New ColumnHeader
        cntaliv.Text = "Cantidad"
        cntaliv.Width = 80
        desliv.Text = "Descripcion"
        desliv.Width = 190
        preliv.Text = "Precio"
        preliv.Width = 60
        dpliv.Text = "D.Prod"
        dpliv.Width = 60
        dcliv.Text = "D.Cliente"
        dcliv.Width = 60
        ivliv.Text = "IVA"
        ivliv.Width = 60
        totliv.Text = "Total"
        totliv.Width = 80
        codliv.Text = "Codigo"
        codliv.Width = 50
        stliv.Text = "Subtotal"
        stliv.Width = 80
        ' Columns get their positions from the Add order, not the declaration order. The resulting
        ' Codigo, Cantidad, Descripcion, Precio, D.Prod, D.Cliente, IVA, Subtotal, Total sequence
        ' must match the field order of the string arrays built in ventalistaCOT.
        cotizacionesalta.ListView1.Columns.Clear()
        cotizacionesalta.ListView1.Columns.Add(codliv)
        cotizacionesalta.ListView1.Columns.Add(cntaliv)
        cotizacionesalta.ListView1.Columns.Add(desliv)
        cotizacionesalta.ListView1.Columns.Add(preliv)
        cotizacionesalta.ListView1.Columns.Add(dpliv)
        cotizacionesalta.ListView1.Columns.Add(dcliv)
        cotizacionesalta.ListView1.Columns.Add(ivliv)
        cotizacionesalta.ListView1.Columns.Add(stliv)
        cotizacionesalta.ListView1.Columns.Add(totliv)
        ' Details view is what makes the column headers and sub-item columns visible.
        cotizacionesalta.ListView1.View = View.Details
    End Sub
    ''' <summary>
    ''' Lists saved quotations whose Fechaventa lies between the two date pickers, newest IDMOV
    ''' first, and sizes the list grid to the cotizaciones form. The pickers' Text strings go in as
    ''' parameters, so the range test depends on how the database converts that text to its date
    ''' column type.
    ''' </summary>
    Public Sub COTlist()
        Dim table As New DataTable
        Dim status As String
        Dim fechaff As String = ""
        Dim fechain As String = ""
        fechaff = cotizaciones.DateTimePicker2.Text
        fechain = cotizaciones.DateTimePicker1.Text
        If TIPCON = 1 Then
            Dim select_ As New OleDb.OleDbCommand
            Dim sda As New OleDb.OleDbDataAdapter
            ' The first ? receives fechain and the second fechaff, so the two AddWithValue calls
            ' must stay in this order for OleDb.
            select_.CommandText = "SELECT ID,NombreCli,Fechaventa,Monedapago,Neto from t_ventasCOTDetalle where Fechaventa >= ? AND Fechaventa <= ? ORDER BY IDMOV DESC"
            select_.Parameters.AddWithValue("@fechain", fechain)
            select_.Parameters.AddWithValue("@fechaff", fechaff)
            select_.Connection = DBACC
            sda = New OleDb.OleDbDataAdapter(select_)
            sda.Fill(table)
        Else
            Dim select_ As New SqlClient.SqlCommand
            Dim sda As New SqlClient.SqlDataAdapter
            select_.CommandText = "SELECT ID,NombreCli,Fechaventa,Monedapago,Neto from t_ventasCOTDetalle where Fechaventa >= @fechain AND Fechaventa <= @fechaff ORDER BY IDMOV DESC"
            select_.Parameters.AddWithValue("@fechain", fechain)
            select_.Parameters.AddWithValue("@fechaff", fechaff)
            select_.Connection = BDEXP
            sda = New SqlClient.SqlDataAdapter(select_)
            sda.Fill(table)
        End If
        ' Leaves room for the filter group box. For example, a form height of 600 and a group box
        ' of 80 gives 600 − 120 = 480; the Double result is rounded into the Integer Height.
        cotizaciones.ListView1.Height = cotizaciones.Height - cotizaciones.GroupBox1.Height * 1.5
        cotizaciones.ListView1.Clear()
        Dim id As New ColumnHeader
        Dim nombres As New ColumnHeader
        Dim fecha As New ColumnHeader
        Dim mon As New ColumnHeader
        Dim totales As New ColumnHeader
        Dim porcentaje As New ColumnHeader
        Dim sntr As New ColumnHeader
        Dim siva As New ColumnHeader
        Dim total As New ColumnHeader
        Dim santa_nota_maldita As New ColumnHeader
        ' Column widths are fractions of the form width, about 98.6% in total (1/9 + 1/2 + 3 ×
        ' 1/8). For a width of 900, ID gets 100 and Cliente 450. Each of the other three gets
        ' 900/8 = 112.5, which becomes 112 because conversion to Integer rounds halves to even.
        Dim tamaño As Integer
        tamaño = cotizaciones.Width
        id.Text = "ID"
        id.Width = tamaño / 9
        nombres.Text = "Cliente"
        nombres.Width = tamaño / 2
        fecha.Text = "Fecha"
        fecha.Width = tamaño / 8
        mon.Text = "Moneda"
        mon.Width = tamaño / 8
        total.Text = "Total"
        total.Width = tamaño / 8
        cotizaciones.ListView1.Columns.Clear()
        cotizaciones.ListView1.Columns.Add(id)
        cotizaciones.ListView1.Columns.Add(nombres)
        cotizaciones.ListView1.Columns.Add(fecha)
        cotizaciones.ListView1.Columns.Add(mon)
        cotizaciones.ListView1.Columns.Add(total)
        cotizaciones.ListView1.View = View.Details
        cotizaciones.ListView1.Items.Clear()
        For Each dr As DataRow In table.Rows
            ' A Monedapago of '0' shows as PESOS and every other value as DOLARES. saveCOT stores
            ' 0 when RadioButton1 is checked and 1 otherwise.
            status = dr.Item("Monedapago").ToString
            If status = "0" Then
                status = "PESOS"
            Else
                status = "DOLARES"
            End If
            ' FormatCurrency applies the current regional currency format to the stored Neto. The
            ' five values match the five headers added above, in the same order.
            cotizaciones.ListView1.Items.Add(New ListViewItem(New String() {dr.Item("ID").ToString, dr.Item("NombreCli").ToString, dr.Item("Fechaventa").ToString, status, FormatCurrency(dr.Item("Neto").ToString)}))
        Next
        showcotizaciones()
    End Sub
    ''' <summary>
    ''' Clears every scratch line of this terminal whose ID compares greater than the quoted literal
    ''' '0', whatever quotation number it belongs to. How that comparison behaves follows the ID
    ''' column's type in the database.
    ''' </summary>
    Public Sub COTdelettemp()
        If TIPCON = 1 Then
            Dim delete As New OleDb.OleDbCommand
            delete.Connection = DBACC
            delete.CommandText = "DELETE FROM t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID > '0'"
            delete.ExecuteNonQuery()
        Else
            Dim delete As New SqlClient.SqlCommand
            delete.Connection = BDEXP
            delete.CommandText = "DELETE FROM t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID > '0'"
            delete.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Recomputes and stores subtotal, subdescuento and neto for each scratch line of COTID on this
    ''' terminal. For each line, quantity × price gives subtotal. The product, client and global
    ''' discounts then come off what remains, one after another, and the rounded result is
    ''' subdescuento. Tax at the line's iva rate is added to give neto. Example: 3 × 10.50 with
    ''' discounts '10', '0', '5' and iva '16' ends with subtotal 31.50, subdescuento 26.93 and neto
    ''' 31.24.
    ''' </summary>
    Public Sub calcularventaCOT()
        Dim cantidad As Decimal
        Dim descuento As String
        Dim preciodes As Decimal
        Dim descliente As String
        Dim pdes As Decimal
        Dim desglobal As String
        Dim pdesg As Decimal
        Dim table As New DataTable
        Dim iva As Decimal
        Dim sti As String
        Dim subde As Decimal
        Dim neto As Decimal
        Dim precio As Decimal
        Dim preciofinal As Decimal
        Dim descuentomonto As Decimal
        Dim ivamonto As Decimal
        Dim descgloblalmonto As Decimal
        Dim subtotaldesc As Decimal
        If TIPCON = 1 Then
            Dim select_ As New OleDb.OleDbCommand
            Dim sda As New OleDb.OleDbDataAdapter
            ' The same command object later runs the UPDATE inside the loop, after Fill has loaded
            ' the rows. Fill opens a closed connection and closes it again by itself, but
            ' ExecuteNonQuery needs DBACC already open.
            select_.CommandText = "SELECT * from t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
            select_.Connection = DBACC
            sda = New OleDb.OleDbDataAdapter(select_)
            sda.Fill(table)
            For Each dr As DataRow In table.Rows
                cantidad = Val(dr.Item("cantidad").ToString)
                preciodes = Val(dr.Item("precio").ToString)
                descuento = dr.Item("descuento").ToString
                descliente = dr.Item("descliente").ToString
                desglobal = dr.Item("desglobal").ToString
                sti = dr.Item("iva").ToString
                ' The line amount is rounded to two places before any discount, e.g. 3 × 10.50 =
                ' 31.50. Math.Round on Decimal rounds halves to even, so 2.345 becomes 2.34.
                precio = cantidad * preciodes
                precio = Math.Round(precio, 2)
                ' Discount codes are whole percentages stored as text. '100' becomes 1, and '1' to
                ' '9' get a leading zero (.01 to .09). Any other text just gets a leading point,
                ' so '10' becomes .10, '25' becomes .25 and '0' becomes 0. Assigning the number 1
                ' to this String stores "1".
                If descuento = "100" Then
                    descuento = 1
                ElseIf descuento = "1" Then
                    descuento = ".01"
                ElseIf descuento = "2" Then
                    descuento = ".02"
                ElseIf descuento = "3" Then
                    descuento = ".03"
                ElseIf descuento = "4" Then
                    descuento = ".04"
                ElseIf descuento = "5" Then
                    descuento = ".05"
                ElseIf descuento = "6" Then
                    descuento = ".06"
                ElseIf descuento = "7" Then
                    descuento = ".07"
                ElseIf descuento = "8" Then
                    descuento = ".08"
                ElseIf descuento = "9" Then
                    descuento = ".09"
                Else
                    descuento = "." & descuento
                End If
                ' Val always reads a period as the decimal separator, whatever the regional
                ' settings, which is why the point-prefixed text works here.
                pdes = Val(descuento)
                ' The product discount comes off the rounded line amount: 31.50 × 0.10 = 3.15,
                ' leaving 28.35.
                descuentomonto = precio * pdes
                subde = precio - descuentomonto
                If descliente = "100" Then
                    descliente = 1
                ElseIf descliente = "1" Then
                    descliente = ".01"
                ElseIf descliente = "2" Then
                    descliente = ".02"
                ElseIf descliente = "3" Then
                    descliente = ".03"
                ElseIf descliente = "4" Then
                    descliente = ".04"
                ElseIf descliente = "5" Then
                    descliente = ".05"
                ElseIf descliente = "6" Then
                    descliente = ".06"
                ElseIf descliente = "7" Then
                    descliente = ".07"
                ElseIf descliente = "8" Then
                    descliente = ".08"
                ElseIf descliente = "9" Then
                    descliente = ".09"
                Else
                    descliente = "." & descliente
                End If
                pdesg = Val(descliente)
                ' The client discount reuses pdesg and descgloblalmonto; the global discount below
                ' overwrites both, so neither holds the client discount once the line is finished.
                descgloblalmonto = subde * pdesg
                subde = subde - descgloblalmonto
                If desglobal = "100" Then
                    desglobal = 1
                ElseIf desglobal = "1" Then
                    desglobal = ".01"
                ElseIf desglobal = "2" Then
                    desglobal = ".02"
                ElseIf desglobal = "3" Then
                    desglobal = ".03"
                ElseIf desglobal = "4" Then
                    desglobal = ".04"
                ElseIf desglobal = "5" Then
                    desglobal = ".05"
                ElseIf desglobal = "6" Then
                    desglobal = ".06"
                ElseIf desglobal = "7" Then
                    desglobal = ".07"
                ElseIf desglobal = "8" Then
                    desglobal = ".08"
                ElseIf desglobal = "9" Then
                    desglobal = ".09"
                Else
                    desglobal = "." & desglobal
                End If
                pdesg = Val(desglobal)
                ' The global discount applies last, to what the product and client discounts left.
                ' With '5' in the example, 28.35 × 0.05 = 1.4175 comes off, leaving 26.9325.
                descgloblalmonto = subde * pdesg
                subde = subde - descgloblalmonto
                ' Only this running amount is rounded before tax; the individual discount amounts
                ' are not. So 26.9325 becomes 26.93 here, and tax is computed on 26.93.
                subde = Math.Round(subde, 2)
                ' Tax rates are whole percentages too. A one-character rate such as '8' becomes
                ' '.08', and anything longer only gets a point, so '16' becomes .16. CDec, unlike
                ' Val, parses using the current culture. In the example, 26.93 × 0.16 = 4.3088, so
                ' neto 31.2388 rounds to 31.24.
                If sti.Length = 1 Then
                    sti = ".0" & sti
                Else
                    sti = "." & sti
                End If
                iva = CDec(sti)
                ivamonto = subde * iva
                neto = subde + ivamonto
                neto = Math.Round(neto, 2)
                ' The three computed amounts are concatenated into the text in the current
                ' culture's number format; the article code is the only parameter.
                ' Parameters.Clear keeps the previous row's code from being bound a second time.
                select_.CommandText = "UPDATE t_ventasCOTTEMP SET subtotal = '" & precio & "',subdescuento = '" & subde & "',neto = '" & neto & "' where caja = '" & SERIAL & "' and ID = '" & COTID & "' and codigoart = ?"
                select_.Parameters.Clear()
                select_.Parameters.AddWithValue("@codigoart", dr.Item("codigoart").ToString)
                select_.ExecuteNonQuery()
            Next
        Else
            ' Same calculation as the OleDb branch, on the SqlClient connection. Any change to the
            ' pricing rules has to be made in both branches.
            Dim select_ As New SqlClient.SqlCommand
            Dim sda As New SqlClient.SqlDataAdapter
            select_.CommandText = "SELECT * from t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
            select_.Connection = BDEXP
            sda = New SqlClient.SqlDataAdapter(select_)
            sda.Fill(table)
            For Each dr As DataRow In table.Rows
                cantidad = Val(dr.Item("cantidad").ToString)
                preciodes = Val(dr.Item("precio").ToString)
                descuento = dr.Item("descuento").ToString
                descliente = dr.Item("descliente").ToString
                desglobal = dr.Item("desglobal").ToString
                sti = dr.Item("iva").ToString
                precio = cantidad * preciodes
                precio = Math.Round(precio, 2)
                If descuento = "100" Then
                    descuento = 1
                ElseIf descuento = "1" Then
                    descuento = ".01"
                ElseIf descuento = "2" Then
                    descuento = ".02"
                ElseIf descuento = "3" Then
                    descuento = ".03"
                ElseIf descuento = "4" Then
                    descuento = ".04"
                ElseIf descuento = "5" Then
                    descuento = ".05"
                ElseIf descuento = "6" Then
                    descuento = ".06"
                ElseIf descuento = "7" Then
                    descuento = ".07"
                ElseIf descuento = "8" Then
                    descuento = ".08"
                ElseIf descuento = "9" Then
                    descuento = ".09"
                Else
                    descuento = "." & descuento
                End If
                pdes = Val(descuento)
                descuentomonto = precio * pdes
                subde = precio - descuentomonto
                If descliente = "100" Then
                    descliente = 1
                ElseIf descliente = "1" Then
                    descliente = ".01"
                ElseIf descliente = "2" Then
                    descliente = ".02"
                ElseIf descliente = "3" Then
                    descliente = ".03"
                ElseIf descliente = "4" Then
                    descliente = ".04"
                ElseIf descliente = "5" Then
                    descliente = ".05"
                ElseIf descliente = "6" Then
                    descliente = ".06"
                ElseIf descliente = "7" Then
                    descliente = ".07"
                ElseIf descliente = "8" Then
                    descliente = ".08"
                ElseIf descliente = "9" Then
                    descliente = ".09"
                Else
                    descliente = "." & descliente
                End If
                pdesg = Val(descliente)
                descgloblalmonto = subde * pdesg
                subde = subde - descgloblalmonto
                If desglobal = "100" Then
                    desglobal = 1
                ElseIf desglobal = "1" Then
                    desglobal = ".01"
                ElseIf desglobal = "2" Then
                    desglobal = ".02"
                ElseIf desglobal = "3" Then
                    desglobal = ".03"
                ElseIf desglobal = "4" Then
                    desglobal = ".04"
                ElseIf desglobal = "5" Then
                    desglobal = ".05"
                ElseIf desglobal = "6" Then
                    desglobal = ".06"
                ElseIf desglobal = "7" Then
                    desglobal = ".07"
                ElseIf desglobal = "8" Then
                    desglobal = ".08"
                ElseIf desglobal = "9" Then
                    desglobal = ".09"
                Else
                    desglobal = "." & desglobal
                End If
                pdesg = Val(desglobal)
                descgloblalmonto = subde * pdesg
                subde = subde - descgloblalmonto
                subde = Math.Round(subde, 2)
                If sti.Length = 1 Then
                    sti = ".0" & sti
                Else
                    sti = "." & sti
                End If
                iva = CDec(sti)
                ivamonto = subde * iva
                neto = subde + ivamonto
                neto = Math.Round(neto, 2)
                select_.CommandText = "UPDATE t_ventasCOTTEMP SET subtotal = '" & precio & "',subdescuento = '" & subde & "',neto = '" & neto & "' where caja = '" & SERIAL & "' and ID = '" & COTID & "' and codigoart = @codigoart"
                select_.Parameters.Clear()
                select_.Parameters.AddWithValue("@codigoart", dr.Item("codigoart").ToString)
                select_.ExecuteNonQuery()
            Next
        End If
    End Sub
    ''' <summary>
    ''' Sums the stored line amounts of COTID on this terminal into the edit form's three total
    ''' boxes. TextBox21 gets the sum of subdescuento, the discounted amount before tax. TextBox22
    ''' gets the sum of neto − subdescuento, which is the tax. TextBox23 gets the sum of neto; the
    ''' variable cantidad accumulates neto here, not quantities. With the single line from the
    ''' calcularventaCOT example, the boxes show 26.93, 4.31 and 31.24.
    ''' </summary>
    Public Sub calcularnetoCOT()
        Dim table_remnet As New DataTable
        Dim cantidad As Decimal
        Dim descuento As Decimal
        Dim neto As Decimal
        Dim subtotal As Decimal
        Dim descuentog As Decimal
        If TIPCON = 1 Then
            Dim select_ As New OleDb.OleDbCommand
            Dim da_ As New OleDb.OleDbDataAdapter
            ' The adapter is created before the command has a connection or text. This works
            ' because the adapter keeps a reference to that same command object, which is complete
            ' by the time Fill runs.
            da_ = New OleDb.OleDbDataAdapter(select_)
            select_.Connection = DBACC
            select_.CommandText = "SELECT * from t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
            da_.Fill(table_remnet)
            For Each dr As DataRow In table_remnet.Rows
                cantidad = cantidad + Val(dr.Item("neto").ToString)
                descuentog = descuentog + Val(dr.Item("subdescuento").ToString)
                subtotal = subtotal + Val(dr.Item("neto").ToString) - Val(dr.Item("subdescuento").ToString)
            Next
            subtotal = Math.Round(subtotal, 2)
            descuentog = Math.Round(descuentog, 2)
            cantidad = Math.Round(cantidad, 2)
            ' The Decimals become text in the current culture's format. saveCOT and UpdateCOT
            ' later read TextBox23 back with Val to build ventaletra.
            cotizacionesalta.TextBox21.Text = descuentog
            cotizacionesalta.TextBox22.Text = subtotal
            cotizacionesalta.TextBox23.Text = cantidad
        Else
            Dim select_ As New SqlClient.SqlCommand
            Dim da_ As New SqlClient.SqlDataAdapter
            select_.Connection = BDEXP
            da_ = New SqlClient.SqlDataAdapter(select_)
            select_.CommandText = "SELECT * from t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
            da_.Fill(table_remnet)
            For Each dr As DataRow In table_remnet.Rows
                cantidad = cantidad + Val(dr.Item("neto").ToString)
                descuentog = descuentog + Val(dr.Item("subdescuento").ToString)
                subtotal = subtotal + Val(dr.Item("neto").ToString) - Val(dr.Item("subdescuento").ToString)
            Next
            subtotal = Math.Round(subtotal, 2)
            descuentog = Math.Round(descuentog, 2)
            cantidad = Math.Round(cantidad, 2)
            cotizacionesalta.TextBox21.Text = descuentog
            cotizacionesalta.TextBox22.Text = subtotal
            cotizacionesalta.TextBox23.Text = cantidad
        End If
    End Sub
    ''' <summary>
    ''' Refills the grid rows of the edit form from c_ventaCOTTEMP for COTID. It filters by ID only,
    ''' with no Caja condition, unlike the queries on t_ventasCOTTEMP. The result must provide
    ''' codigoart, cantidad, descripcion, precio, descuento, descliente, iva, subtotal and neto.
    ''' </summary>
    Public Sub ventalistaCOT()
        Dim table As New DataTable
        If TIPCON = 1 Then
            Dim select_ As New OleDb.OleDbCommand
            Dim sda As New OleDb.OleDbDataAdapter
            select_.Connection = DBACC
            sda = New OleDb.OleDbDataAdapter(select_)
            select_.CommandText = "SELECT * from c_ventaCOTTEMP where ID = '" & COTID & "'"
            sda.Fill(table)
        Else
            Dim select_ As New SqlClient.SqlCommand
            Dim sda As New SqlClient.SqlDataAdapter
            select_.CommandText = "SELECT * from c_ventaCOTTEMP where ID = '" & COTID & "'"
            select_.Connection = BDEXP
            sda = New SqlClient.SqlDataAdapter(select_)
            sda.Fill(table)
        End If
        ' Only the items are cleared, so the headers built by COTestruclista stay. saveCOT and
        ' UpdateCOT use the item count to refuse an empty quotation.
        cotizacionesalta.ListView1.Items.Clear()
        For Each dr As DataRow In table.Rows
            cotizacionesalta.ListView1.Items.Add(New ListViewItem(New String() {dr.Item("codigoart").ToString, dr.Item("cantidad").ToString, dr.Item("descripcion").ToString, dr.Item("precio").ToString, dr.Item("descuento").ToString, dr.Item("descliente").ToString, dr.Item("iva").ToString, dr.Item("subtotal").ToString, dr.Item("neto").ToString}))
        Next
    End Sub
    ''' <summary>
    ''' Looks up the active product whose code is typed in TextBox12 and fills the entry boxes from
    ''' it: code, description, quantity 1, unit price and tax rate. Nothing is added to the
    ''' quotation here; addprodCOT does that from these boxes. If no active product matches, only a
    ''' message appears and the boxes keep their previous values.
    ''' </summary>
    Public Sub artfillCOT()
        Dim tableproad As New DataTable

        If TIPCON = 1 Then
            Dim addprod As New OleDb.OleDbCommand
            Dim prodadd As New OleDb.OleDbDataAdapter
            addprod.CommandText = "SELECT codigo,descripcion,pre_venta,pre_ventaDOLLAR,impuesto from t_productos where codigo = ? and activo = '1'"
            addprod.Parameters.AddWithValue("@codigo", cotizacionesalta.TextBox12.Text)
            addprod.Connection = DBACC
            prodadd = New OleDb.OleDbDataAdapter(addprod)
            prodadd.Fill(tableproad)
        Else
            Dim addprod As New SqlClient.SqlCommand
            Dim prodadd As New SqlClient.SqlDataAdapter
            addprod.CommandText = "SELECT codigo,descripcion,pre_venta,pre_ventaDOLLAR,impuesto from t_productos where codigo = @codigo and activo = '1'"
            addprod.Parameters.AddWithValue("@codigo", cotizacionesalta.TextBox12.Text)
            addprod.Connection = BDEXP
            prodadd = New SqlClient.SqlDataAdapter(addprod)
            prodadd.Fill(tableproad)
        End If
        If tableproad.Rows.Count = 0 Then
            MsgBox("No existe articulo.")
        Else
            ' If several active rows share the code, the loop leaves the last row's values in the
            ' boxes.
            For Each dr As DataRow In tableproad.Rows
                cotizacionesalta.TextBox13.Text = dr.Item("codigo").ToString
                cotizacionesalta.TextBox14.Text = dr.Item("descripcion").ToString
                cotizacionesalta.TextBox15.Text = 1
                ' RadioButton1 selects pre_venta, and the other choice pre_ventaDOLLAR. saveCOT
                ' records RadioButton1 as Monedapago 0, which COTlist shows as PESOS.
                If cotizacionesalta.RadioButton1.Checked = True Then
                    cotizacionesalta.TextBox16.Text = Val(dr.Item("pre_venta").ToString)
                Else
                    cotizacionesalta.TextBox16.Text = Val(dr.Item("pre_ventaDOLLAR").ToString)
                End If
                cotizacionesalta.TextBox18.Text = Val(dr.Item("impuesto").ToString)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Adds the article in TextBox13 to COTID, or raises its quantity if this terminal already has
    ''' a scratch line for that code. A new line takes the price from TextBox16 rounded to two
    ''' places, the product discount from ComboBox4, the tax rate from TextBox18, and 0 for the
    ''' client and global discounts. Either way, the line is then repriced, the totals are summed
    ''' again and the grid is redrawn.
    ''' </summary>
    Public Sub addprodCOT()
        Dim tableproadd As New DataTable
        Dim tipo As String = ""
        If TIPCON = 1 Then
            Dim addprod As New OleDb.OleDbCommand
            Dim prodadd As New OleDb.OleDbDataAdapter
            addprod.Connection = DBACC
            prodadd = New OleDb.OleDbDataAdapter(addprod)
            ' This parameter stays on the command for the rest of the routine. The t_productos
            ' lookup and the quantity UPDATE below reuse it by position without adding their own.
            addprod.CommandText = "SELECT * from t_ventasCOTTEMP where caja = '" & SERIAL & "' and codigoart = ? and ID = '" & COTID & "'"
            addprod.Parameters.AddWithValue("@codigo", cotizacionesalta.TextBox13.Text)
            prodadd.Fill(tableproadd)
            ' The product lookup fills the same, still empty DataTable, so Rows(0) is the product
            ' row. Unlike artfillCOT, it does not check activo. If this lookup also finds nothing,
            ' the routine ends without any message.
            If tableproadd.Rows.Count = 0 Then

                addprod.CommandText = "SELECT * from t_productos where codigo = ?"
                prodadd.Fill(tableproadd)
                If tableproadd.Rows.Count = 0 Then
                Else
                    tipo = tableproadd.Rows(0)("Tipo").ToString
                    Dim canti As Decimal
                    ' tipo is text compared with the number 4, so VB converts it to a number
                    ' first; the Tipo column must therefore hold numeric text.
                    If tipo = 4 Then
                        Dim str1 As String
                        str1 = ""
                        Dim x As Char
                        ' For Tipo 4, input made only of digits is divided by 1000, while input
                        ' containing any other character, such as a decimal point, is taken as
                        ' written. Examples: '1500' gives 1.5, '250' gives 0.25, '1.5' gives 1.5.
                        For Each x In cotizacionesalta.TextBox15.Text
                            If Char.IsDigit(x) Then

                            Else
                                str1 = "normal"
                            End If
                        Next
                        If str1 = "normal" Then
                            canti = Val(cotizacionesalta.TextBox15.Text)
                        Else
                            canti = Val(cotizacionesalta.TextBox15.Text) / 1000
                        End If
                    Else
                        ' Other types keep whole units. Assigning Val's Double to an Integer
                        ' rounds to the nearest whole number with halves going to even, so '2.5'
                        ' gives 2 and '3.7' gives 4.
                        Dim inti As Integer
                        inti = Val(cotizacionesalta.TextBox15.Text)
                        canti = inti
                    End If
                    Dim valor As Decimal
                    valor = Val(cotizacionesalta.TextBox16.Text)
                    valor = Math.Round(valor, 2)
                    ' OleDb fills the three ? in order: product code, discount, tax rate. SERIAL,
                    ' COTID, tipo, quantity and price are concatenated, with the Decimals in the
                    ' current culture's format.
                    addprod.CommandText = " INSERT INTO t_ventasCOTTEMP ([caja],[ID], [codigoart], [Tipo], [cantidad], [precio], [descuento], [iva], [desglobal], [descliente]) Values ('" & SERIAL & "','" & COTID & "',?,'" & tipo & "','" & canti & "','" & valor & "',?,?,'0','0')"
                    addprod.Parameters.Clear()
                    addprod.Parameters.AddWithValue("@codigo", tableproadd.Rows(0)("codigo").ToString)
                    addprod.Parameters.AddWithValue("@descuento", cotizacionesalta.ComboBox4.Text)
                    addprod.Parameters.AddWithValue("@iva", cotizacionesalta.TextBox18.Text)
                    addprod.ExecuteNonQuery()
                    calcularventaCOT()
                    calcularnetoCOT()
                    ventalistaCOT()
                End If
            Else
                tipo = tableproadd.Rows(0)("Tipo").ToString
                ' The stored quantity is converted from text to Decimal implicitly. The new amount
                ' is parsed by the same rules as for a new line and then added. Example: an
                ' existing 2 of a non-Tipo-4 article plus '3' gives 5; an existing 1.5 of a Tipo 4
                ' article plus '500' gives 2.
                Dim cant As Decimal = tableproadd.Rows(0)("cantidad").ToString
                If tipo = 4 Then
                    Dim str1 As String
                    str1 = ""
                    Dim x As Char
                    For Each x In cotizacionesalta.TextBox15.Text
                        If Char.IsDigit(x) Then
                        Else
                            str1 = "normal"
                        End If
                    Next
                    If str1 = "normal" Then
                        cant = CDec(Val(cotizacionesalta.TextBox15.Text)) + cant
                    Else
                        cant = CDec(Val(cotizacionesalta.TextBox15.Text) / 1000) + cant
                    End If

                Else
                    Dim inti As Integer
                    inti = Val(cotizacionesalta.TextBox15.Text)
                    cant = cant + inti
                End If
                ' The single ? is still bound to TextBox13 from the first query, so no parameter
                ' is added here. The line's price, discount and tax are left as they were; only
                ' the quantity changes before repricing.
                addprod.CommandText = "UPDATE t_ventasCOTTEMP SET cantidad = '" & cant & "' where caja = '" & SERIAL & "' and codigoart = ? and ID = '" & COTID & "'"
                addprod.ExecuteNonQuery()
                calcularventaCOT()
                calcularnetoCOT()
                ventalistaCOT()
            End If
        Else
            ' Same flow with name-bound parameters. @codigo from the first query serves the
            ' product lookup and the UPDATE; the INSERT clears it and adds @codigoprod, @descuento
            ' and @iva.
            Dim addprod As New SqlClient.SqlCommand
            Dim prodadd As New SqlClient.SqlDataAdapter
            addprod.Connection = BDEXP
            prodadd = New SqlClient.SqlDataAdapter(addprod)
            addprod.CommandText = "SELECT * from t_ventasCOTTEMP where caja = '" & SERIAL & "' and codigoart = @codigo and ID = '" & COTID & "'"
            addprod.Parameters.AddWithValue("@codigo", cotizacionesalta.TextBox13.Text)
            prodadd.Fill(tableproadd)
            If tableproadd.Rows.Count = 0 Then
                addprod.CommandText = "SELECT * from t_productos where codigo = @codigo"
                prodadd.Fill(tableproadd)
                If tableproadd.Rows.Count = 0 Then
                Else
                    tipo = tableproadd.Rows(0)("Tipo").ToString
                    Dim canti As Decimal
                    If tipo = 4 Then
                        Dim str1 As String
                        str1 = ""
                        Dim x As Char
                        For Each x In cotizacionesalta.TextBox15.Text
                            If Char.IsDigit(x) Then

                            Else
                                str1 = "normal"
                            End If
                        Next
                        If str1 = "normal" Then
                            canti = Val(cotizacionesalta.TextBox15.Text)
                        Else
                            canti = Val(cotizacionesalta.TextBox15.Text) / 1000
                        End If

                    Else
                        Dim inti As Integer
                        inti = Val(cotizacionesalta.TextBox15.Text)
                        canti = inti
                    End If
                    Dim valor As Decimal
                    valor = Val(cotizacionesalta.TextBox16.Text)
                    valor = Math.Round(valor, 2)
                    addprod.CommandText = " INSERT INTO t_ventasCOTTEMP ([caja],[ID], [codigoart], [Tipo], [cantidad], [precio], [descuento], [iva], [desglobal], [descliente]) Values ('" & SERIAL & "','" & COTID & "',@codigoprod,'" & tipo & "','" & canti & "','" & valor & "',@descuento,@iva,'0','0')"
                    addprod.Parameters.Clear()
                    addprod.Parameters.AddWithValue("@codigoprod", tableproadd.Rows(0)("codigo").ToString)
                    addprod.Parameters.AddWithValue("@descuento", cotizacionesalta.ComboBox4.Text)
                    addprod.Parameters.AddWithValue("@iva", cotizacionesalta.TextBox18.Text)
                    addprod.ExecuteNonQuery()
                    calcularventaCOT()
                    calcularnetoCOT()
                    ventalistaCOT()
                End If
            Else
                tipo = tableproadd.Rows(0)("Tipo").ToString
                Dim cant As Decimal = tableproadd.Rows(0)("cantidad").ToString
                If tipo = 4 Then
                    Dim str1 As String
                    str1 = ""
                    Dim x As Char
                    For Each x In cotizacionesalta.TextBox15.Text
                        If Char.IsDigit(x) Then
                        Else
                            str1 = "normal"
                        End If
                    Next
                    If str1 = "normal" Then
                        cant = CDec(Val(cotizacionesalta.TextBox15.Text)) + cant
                    Else
                        cant = CDec(Val(cotizacionesalta.TextBox15.Text) / 1000) + cant
                    End If
                Else
                    Dim inti As Integer
                    inti = Val(cotizacionesalta.TextBox15.Text)
                    cant = cant + inti
                End If
                addprod.CommandText = "UPDATE t_ventasCOTTEMP SET cantidad = '" & cant & "' where caja = '" & SERIAL & "' and codigoart = @codigo and ID = '" & COTID & "'"
                addprod.ExecuteNonQuery()
                calcularventaCOT()
                calcularnetoCOT()
                ventalistaCOT()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the quotation being edited. It requires a client name in TextBox1 and at least one
    ''' grid row, then totals the scratch lines, inserts the header into t_ventasCOTDetalle, copies
    ''' the lines into t_ventasCOTREG and deletes the scratch lines before returning to the
    ''' refreshed list. A failure in the totals, header or copy step shows EnvioError, re-enables
    ''' the forms and stops. A failure while deleting the scratch lines is only reported, and the
    ''' return to the list still happens.
    ''' </summary>
    Public Sub saveCOT()
        If cotizacionesalta.TextBox1.Text = "" Then
            MsgBox("Escribe el nombre del cliente para poder Guardar", MsgBoxStyle.Information)
            cotizacionesalta.Enabled = True
        Else
            If cotizacionesalta.ListView1.Items.Count = 0 Then
                MsgBox("No existen articulos en la Cotizacion", MsgBoxStyle.Information)
                cotizacionesalta.Enabled = True
            Else
                Dim cantidad As Integer = 0
                Dim gramo As Decimal = 0
                Dim descuento As Decimal = 0
                Dim table As New DataTable
                Dim monedainsert As String
                Dim subtot As New Decimal
                Dim sumtot As New Decimal
                Dim subiva As New Decimal
                Dim sumaiva As New Decimal
                Dim neto As New Decimal
                Dim letra As String = ""
                ' In a custom format, '/' is replaced by the current culture's date separator, so
                ' the stored Fechaventa text is year, month and day joined by that separator.
                Dim sentesta As String = Today.ToString("yyyy/MM/dd")
                Try
                    If TIPCON = 1 Then
                        Dim select_ As New OleDb.OleDbCommand
                        Dim da_ As New OleDb.OleDbDataAdapter
                        select_.CommandText = "SELECT * from t_ventasCOTTEMP where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                        select_.Connection = DBACC
                        da_ = New OleDb.OleDbDataAdapter(select_)
                        da_.Fill(table)
                    Else
                        Dim select_ As New SqlClient.SqlCommand
                        Dim da_ As New SqlClient.SqlDataAdapter
                        select_.Connection = BDEXP
                        select_.CommandText = "SELECT * from t_ventasCOTTEMP where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                        da_ = New SqlClient.SqlDataAdapter(select_)
                        da_.Fill(table)
                    End If

                    ' For each line, Tipo 4 quantities add to gramo and others to the Integer
                    ' cantidad. descuento sums subdescuento, sumtot sums neto, neto sums neto −
                    ' subdescuento, and subtot sums subtotal − subdescuento. For one line with
                    ' subtotal 31.50, subdescuento 26.93 and neto 31.24, that gives descuento
                    ' 26.93, neto 4.31, subtot 4.57 and sumtot 31.24.
                    For Each dr As DataRow In table.Rows
                        If dr.Item("Tipo").ToString = "4" Then
                            gramo = gramo + Val(dr.Item("cantidad").ToString)
                        Else
                            cantidad = cantidad + Val(dr.Item("cantidad").ToString)
                        End If
                        descuento = descuento + Val(dr.Item("subdescuento").ToString)
                        sumtot = sumtot + Val(dr.Item("neto").ToString)
                        subiva = 0
                        sumaiva = 0
                        sumaiva = Val(dr.Item("neto").ToString) - Val(dr.Item("subdescuento").ToString)
                        neto = neto + sumaiva
                        subiva = Val(dr.Item("subtotal").ToString) - Val(dr.Item("subdescuento").ToString)
                        subtot = subtot + subiva
                    Next
                Catch ex As Exception
                    ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                    ERR3 = "COT-VENT - Seccion calculo de variables"
                    ERRCAP = ERR3 & vbCrLf & ex.Message
                    capturapantalla()
                    EnvioError.Show()
                    cotizacionesalta.Enabled = True
                    MainMenu.Enabled = True
                    Exit Sub
                End Try
                ' RadioButton1 stores Monedapago 0 and calls Letras; otherwise 1 is stored and
                ' Letras2 is called. Both take the total in TextBox23, and the result is wrapped
                ' in brackets to become ventaletra.
                If cotizacionesalta.RadioButton1.Checked = True Then
                    monedainsert = 0
                    letra = Letras(Val(cotizacionesalta.TextBox23.Text))
                    letra = "[ " & letra & " ]"
                Else
                    monedainsert = 1
                    letra = Letras2(Val(cotizacionesalta.TextBox23.Text))
                    letra = "[ " & letra & " ]"
                End If

                If TIPCON = 1 Then
                    Dim inserttipofact = New OleDb.OleDbCommand
                    inserttipofact.Connection = DBACC
                    Try
                        ' Values are placed by position: Descuentos receives subtot, Subtotal
                        ' receives descuento, Impuesto receives neto and Neto receives sumtot.
                        ' With the example above, the header holds 4.57, 26.93, 4.31 and 31.24,
                        ' matching what COTfill later loads into TextBox21 to 23. Only the name,
                        ' phone, email and guarantee are ? parameters, bound in that order, and
                        ' Cancelada starts as '0'.
                        inserttipofact.CommandText = " INSERT INTO t_ventasCOTDetalle ([Caja],[Cajero],[ID], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [MonedaPago], [Cancelada], [NombreCli], [TelefonoCli], [EmailCli], [Garantia], [ventaletra]) Values ('" & SERIAL & "','" & Usuario & "','" & COTID & "','" & idsucursal & "','" & sentesta & "','" & cantidad & "','" & gramo & "','" & subtot & "','" & descuento & "','" & neto & "','" & sumtot & "','" & monedainsert & "','0',?,?,?,?,'" & letra & "')"
                        inserttipofact.Parameters.AddWithValue("@nombre", cotizacionesalta.TextBox1.Text)
                        inserttipofact.Parameters.AddWithValue("@telefono", cotizacionesalta.TextBox2.Text)
                        inserttipofact.Parameters.AddWithValue("@email", cotizacionesalta.TextBox3.Text)
                        inserttipofact.Parameters.AddWithValue("@garantia", cotizacionesalta.TextBox17.Text)
                        inserttipofact.ExecuteNonQuery()
                        ' The same command object runs the copy and delete statements next, and
                        ' those have no placeholders, so the four parameters are removed first.
                        inserttipofact.Parameters.Clear()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "La Cotizacion " & COTID & ", no se registro en la base de datos"
                        ERRCAP = ERR3 & vbCrLf & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                        cotizacionesalta.Enabled = True
                        MainMenu.Enabled = True
                        Exit Sub
                    End Try
                    Try
                        ' Copies every scratch line of this terminal and quotation into
                        ' t_ventasCOTREG, column for column. The header already exists at this
                        ' point, so a failure here leaves a header with no lines, as the message
                        ' tells the user.
                        inserttipofact.CommandText = "INSERT INTO t_ventasCOTREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTTEMP  where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                        inserttipofact.ExecuteNonQuery()
                    Catch ex As Exception
                        ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                        ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                        ERRCAP = ERR3 & vbCrLf & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                        cotizacionesalta.Enabled = True
                        MainMenu.Enabled = True
                        Exit Sub
                    End Try
                    Try
                        ' Runs only after the copy succeeded, so the scratch lines are not removed
                        ' before they are stored. A failure here does not stop the switch back to
                        ' the list.
                        inserttipofact.CommandText = "DELETE FROM t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                        inserttipofact.ExecuteNonQuery()
                    Catch ex As Exception
                        ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                        ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                        ERRCAP = ERR3 & vbCrLf & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                    End Try
                Else
                    ' Same three steps through SqlClient, with parameters bound by name.
                    Dim inserttipofact = New SqlClient.SqlCommand
                    inserttipofact.Connection = BDEXP
                    Try
                        inserttipofact.CommandText = " INSERT INTO t_ventasCOTDetalle ([Caja],[Cajero],[ID], [IDSucursal], [Fechaventa], [CantArticulos], [Gramos], [Descuentos], [Subtotal], [Impuesto], [Neto], [MonedaPago], [Cancelada], [NombreCli], [TelefonoCli], [EmailCli], [Garantia], [ventaletra]) Values ('" & SERIAL & "','" & Usuario & "','" & COTID & "','" & idsucursal & "','" & sentesta & "','" & cantidad & "','" & gramo & "','" & subtot & "','" & descuento & "','" & neto & "','" & sumtot & "','" & monedainsert & "','0',@nombre,@telefono,@email,@garantia,'" & letra & "')"
                        inserttipofact.Parameters.AddWithValue("@nombre", cotizacionesalta.TextBox1.Text)
                        inserttipofact.Parameters.AddWithValue("@telefono", cotizacionesalta.TextBox2.Text)
                        inserttipofact.Parameters.AddWithValue("@email", cotizacionesalta.TextBox3.Text)
                        inserttipofact.Parameters.AddWithValue("@garantia", cotizacionesalta.TextBox17.Text)
                        inserttipofact.ExecuteNonQuery()
                    Catch ex As Exception
                        ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                        ERR3 = "La Cotizacion " & COTID & ", no se registro en la base de datos"
                        ERRCAP = ERR3 & vbCrLf & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                        cotizacionesalta.Enabled = True
                        MainMenu.Enabled = True
                        Exit Sub
                    End Try
                    Try
                        inserttipofact.CommandText = "INSERT INTO t_ventasCOTREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTTEMP  where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                        inserttipofact.ExecuteNonQuery()
                    Catch ex As Exception
                        ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                        ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                        ERRCAP = ERR3 & vbCrLf & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                        cotizacionesalta.Enabled = True
                        MainMenu.Enabled = True
                        Exit Sub
                    End Try
                    Try
                        inserttipofact.CommandText = "DELETE FROM t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                        inserttipofact.ExecuteNonQuery()
                    Catch ex As Exception
                        ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                        ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                        ERRCAP = ERR3 & vbCrLf & ex.Message
                        capturapantalla()
                        EnvioError.Show()
                        cotizacionesalta.Enabled = True
                    End Try
                End If
                ' Re-enables the four MainMenu buttons that COTfill disables, disposes the edit
                ' form, and shows the list form maximized inside MainMenu before reloading it.
                MainMenu.TextBox1.Text = "cotizaciones"
                MainMenu.Button1.Enabled = True
                MainMenu.Button2.Enabled = True
                MainMenu.Button3.Enabled = True
                MainMenu.Button4.Enabled = True
                MainMenu.Enabled = True
                cotizacionesalta.Enabled = True
                cotizacionesalta.Dispose()
                cotizaciones.MdiParent = MainMenu
                cotizaciones.StartPosition = "0,0"
                cotizaciones.Left = 0
                cotizaciones.Top = 0
                cotizaciones.Show()
                cotizaciones.WindowState = FormWindowState.Maximized
                COTlist()
                SETPRINTCOT()
                acomvariablesventa()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the current COTID as Num in the t_ids row '9', which is the counter newCOTload reads
    ''' for the next number. Errors are reported through EnvioError and not rethrown, so the caller
    ''' continues either way.
    ''' </summary>
    Public Sub actualizaCOTtid()
        If TIPCON = 1 Then
            Dim uptadeID As New OleDb.OleDbCommand
            uptadeID.Connection = DBACC
            Try
                uptadeID.CommandText = "UPDATE t_ids SET Num='" & COTID & "' where ID = '9'"
                uptadeID.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        Else
            Dim uptadeID As New SqlClient.SqlCommand
            uptadeID.Connection = BDEXP
            Try
                uptadeID.CommandText = "UPDATE t_ids SET Num='" & COTID & "' where ID = '9'"
                uptadeID.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Opens the quotation whose number is in the list form's TextBox1 for editing. It copies the
    ''' header fields into the edit form and replaces any scratch lines under that number with the
    ''' saved lines from t_ventasCOTREG. It then sets the currency buttons and the edit form's
    ''' buttons and shows the form inside MainMenu. Totals are shown as stored in the header and are
    ''' not recomputed here.
    ''' </summary>
    Public Sub COTfill()
        Dim table As New DataTable
        ' Val gives 0 for text with no leading number, so 0 means no quotation is selected.
        ' Comparing the String COTID with 0 is done numerically.
        COTID = Val(cotizaciones.TextBox1.Text)
        If COTID = 0 Then
            MsgBox("Selecciona una Cotizacion", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim cfill As String
        Dim cntfill As String
        Dim destfill As String
        Dim monfill As String
        Dim fafill As String
        If TIPCON = 1 Then
            Dim select_ As New OleDb.OleDbCommand
            Dim sda As New OleDb.OleDbDataAdapter
            select_.CommandText = "SELECT * from t_ventasCOTDetalle where ID = '" & COTID & "'"
            select_.Connection = DBACC
            sda = New OleDb.OleDbDataAdapter(select_)
            sda.Fill(table)
        Else
            Dim select_ As New SqlClient.SqlCommand
            Dim sda As New SqlClient.SqlDataAdapter
            select_.CommandText = "SELECT * from t_ventasCOTDetalle where ID = '" & COTID & "'"
            select_.Connection = BDEXP
            sda = New SqlClient.SqlDataAdapter(select_)
            sda.Fill(table)
        End If
        fafill = ""
        cfill = ""
        cntfill = ""
        destfill = ""
        monfill = ""
        ' The header's Subtotal, Impuesto and Neto go to TextBox21, 22 and 23. These are the same
        ' boxes calcularnetoCOT fills with the pre-tax amount, the tax and the total.
        For Each dr As DataRow In table.Rows
            monfill = dr.Item("Monedapago").ToString
            cotizacionesalta.TextBox1.Text = dr.Item("NombreCli").ToString
            cotizacionesalta.TextBox2.Text = dr.Item("TelefonoCli").ToString
            cotizacionesalta.TextBox3.Text = dr.Item("EmailCli").ToString
            cotizacionesalta.DateTimePicker1.Text = dr.Item("Fechaventa").ToString
            cotizacionesalta.TextBox17.Text = dr.Item("Garantia").ToString
            cotizacionesalta.TextBox19.Text = COTID
            cotizacionesalta.TextBox21.Text = dr.Item("Subtotal").ToString
            cotizacionesalta.TextBox22.Text = dr.Item("Impuesto").ToString
            cotizacionesalta.TextBox23.Text = dr.Item("Neto").ToString
        Next
        ' The delete must come first. It removes scratch lines under this number from every
        ' terminal, and passarttempCOT then inserts the saved lines, so opening the same quotation
        ' twice does not duplicate them.
        COTdelettempID()
        ' The copied lines keep the Caja stored in t_ventasCOTREG. The pricing, totals, save and
        ' update queries filter on Caja = SERIAL, so they see these lines only when the quotation
        ' belongs to this terminal; cambiomaquinaCOT arranges that before calling this routine.
        passarttempCOT()
        If monfill = "1" Then
            cotizacionesalta.RadioButton1.Checked = False
            cotizacionesalta.RadioButton2.Checked = True
        Else
            cotizacionesalta.RadioButton1.Checked = True
            cotizacionesalta.RadioButton2.Checked = False
        End If
        cotizacionesalta.GroupBox1.Enabled = True
        cotizacionesalta.GroupBox3.Enabled = True
        cotizacionesalta.GroupBox4.Enabled = True
        cotizacionesalta.Button4.Visible = True
        cotizacionesalta.Button3.Visible = False
        cotizacionesalta.Button6.Visible = True
        If SNDEnvioSMTP = "1" Then
            cotizacionesalta.Button8.Visible = True
        Else
            cotizacionesalta.Button8.Visible = False
        End If
        ' The main menu buttons stay disabled while the quotation is open, until saveCOT or
        ' UpdateCOT enables them again.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        cotizaciones.Hide()
        ' COTestruclista clears the grid including its columns, so it has to precede
        ' ventalistaCOT, which only adds rows.
        COTestruclista()
        ventalistaCOT()
        cotizacionesalta.Button5.Visible = True
        cotizacionesalta.MdiParent = MainMenu
        cotizacionesalta.StartPosition = "0,0"
        cotizacionesalta.Left = 0
        cotizacionesalta.Top = 0
        cotizacionesalta.Show()
    End Sub
    ''' <summary>
    ''' Deletes the scratch lines under COTID for all terminals, unlike COTdelettemp and newCOTload,
    ''' which limit their deletes to this terminal.
    ''' </summary>
    Public Sub COTdelettempID()
        If TIPCON = 1 Then
            Dim delete As New OleDb.OleDbCommand
            delete.Connection = DBACC
            delete.CommandText = "DELETE FROM t_ventasCOTTEMP where ID = '" & COTID & "'"
            delete.ExecuteNonQuery()
        Else
            Dim delete As New SqlClient.SqlCommand
            delete.Connection = BDEXP
            delete.CommandText = "DELETE FROM t_ventasCOTTEMP where ID = '" & COTID & "'"
            delete.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Copies the saved lines of COTID from t_ventasCOTREG into t_ventasCOTTEMP with all their
    ''' stored amounts and IDRem, so the edit form can list them without recalculating. If the copy
    ''' fails, it is reported and the scratch table is left without those lines.
    ''' </summary>
    Public Sub passarttempCOT()
        If TIPCON = 1 Then
            Dim traspaso As New OleDb.OleDbCommand
            traspaso.Connection = DBACC
            Try
                traspaso.CommandText = "INSERT INTO t_ventasCOTTEMP(Caja, IDRem, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTREG  where ID = '" & COTID & "'"
                traspaso.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        Else
            Dim traspaso As New SqlClient.SqlCommand
            traspaso.Connection = BDEXP
            Try
                traspaso.CommandText = "INSERT INTO t_ventasCOTTEMP(Caja, IDRem, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTREG  where ID = '" & COTID & "'"
                traspaso.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Hands the open quotation to the facturasalta form. After comboclifact, newfactload and
    ''' factestruclista run, the saved lines in t_ventasCOTREG are stamped with factid and this
    ''' terminal's SERIAL and copied into t_ventasTEMP. They are then priced, summed and listed by
    ''' calcularventafact, calcularnetofact and ventalistafact, in the same order as the quotation
    ''' routines. The currency choice is carried over before the edit form is disposed, and
    ''' facturasalta shows factid in TextBox19.
    ''' </summary>
    Public Sub facturarCOT()
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        comboclifact()
        newfactload()
        factestruclista()
        If TIPCON = 1 Then
            Dim uptadeID As New OleDb.OleDbCommand
            uptadeID.Connection = DBACC
            Try
                ' The UPDATE runs first so that the INSERT … SELECT copies the new IDFact and Caja
                ' into t_ventasTEMP; the quotation's own ID column is not copied. Both statements
                ' filter by ID only, so lines of this quotation stored under any terminal are
                ' moved to this one.
                uptadeID.CommandText = "UPDATE t_ventasCOTREG SET IDFact = '" & factid & "', Caja = '" & SERIAL & "' where ID = '" & COTID & "'"
                uptadeID.ExecuteNonQuery()
                uptadeID.CommandText = "INSERT INTO t_ventasTEMP(Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTREG  where ID = '" & COTID & "'"
                uptadeID.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        Else
            Dim uptadeID As New SqlClient.SqlCommand
            uptadeID.Connection = BDEXP
            Try
                uptadeID.CommandText = "UPDATE t_ventasCOTREG SET IDFact = '" & factid & "', Caja = '" & SERIAL & "' where ID = '" & COTID & "'"
                uptadeID.ExecuteNonQuery()
                uptadeID.CommandText = "INSERT INTO t_ventasTEMP(Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDFact, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTREG  where ID = '" & COTID & "'"
                uptadeID.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        End If
        calcularventafact()
        calcularnetofact()
        ventalistafact()
        ' The radio buttons have to be read before cotizacionesalta.Dispose below. RadioButton1 on
        ' the quotation form selects RadioButton1 on facturasalta, and the other choice selects
        ' RadioButton2.
        If cotizacionesalta.RadioButton1.Checked Then
            facturasalta.RadioButton1.Checked = True
            facturasalta.RadioButton2.Checked = False
        Else
            facturasalta.RadioButton1.Checked = False
            facturasalta.RadioButton2.Checked = True
        End If
        cotizacionesalta.Dispose()
        MainMenu.TextBox1.Text = "facturas"
        facturasalta.TextBox19.Text = factid
        facturasalta.MdiParent = MainMenu
        facturasalta.StartPosition = "0,0"
        facturasalta.Left = 0
        facturasalta.Top = 0
        facturasalta.Show()
    End Sub
    ''' <summary>
    ''' Rewrites an opened quotation from its scratch lines. It refuses an empty grid but, unlike
    ''' saveCOT, does not check the client name. It deletes the saved lines, recomputes the same
    ''' totals as saveCOT, updates the header, copies the scratch lines into t_ventasCOTREG, removes
    ''' them from the scratch table and returns to the list. Every statement filters on Caja =
    ''' SERIAL as well as ID, so it only affects a quotation assigned to this terminal.
    ''' </summary>
    Public Sub UpdateCOT()
        Dim cantidad As Integer = 0
        Dim gramo As Decimal = 0
        Dim descuento As Decimal = 0
        Dim table As New DataTable
        Dim monedainsert As String
        Dim subtot As New Decimal
        Dim sumtot As New Decimal
        Dim subiva As New Decimal
        Dim sumaiva As New Decimal
        Dim neto As New Decimal
        Dim letra As String = ""
        If cotizacionesalta.ListView1.Items.Count = 0 Then
            MsgBox("No existen articulos en la Cotizacion", MsgBoxStyle.Information)
            cotizacionesalta.Enabled = True
            Exit Sub
        End If
        Try
            If TIPCON = 1 Then
                Dim delcotreg As New OleDb.OleDbCommand
                delcotreg.Connection = DBACC
                ' Removing the saved lines first lets the later INSERT … SELECT write the edited
                ' set without duplicates. If this delete fails, the routine stops before anything
                ' else changes.
                delcotreg.CommandText = "DELETE FROM t_ventasCOTREG where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                delcotreg.ExecuteNonQuery()
            Else
                Dim delcotreg As New SqlClient.SqlCommand
                delcotreg.Connection = BDEXP
                delcotreg.CommandText = "DELETE FROM t_ventasCOTREG where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                delcotreg.ExecuteNonQuery()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            cotizacionesalta.Enabled = True
            Exit Sub
        End Try

        Try
            If TIPCON = 1 Then
                Dim select_ As New OleDb.OleDbCommand
                Dim da_ As New OleDb.OleDbDataAdapter
                select_.CommandText = "SELECT * from t_ventasCOTTEMP where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                select_.Connection = DBACC
                da_ = New OleDb.OleDbDataAdapter(select_)
                da_.Fill(table)
            Else
                Dim select_ As New SqlClient.SqlCommand
                Dim da_ As New SqlClient.SqlDataAdapter
                select_.Connection = BDEXP
                select_.CommandText = "SELECT * from t_ventasCOTTEMP where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                da_ = New SqlClient.SqlDataAdapter(select_)
                da_.Fill(table)
            End If


            ' Same accumulation as in saveCOT; keeping the two loops identical means headers
            ' written by either routine use the same formulas.
            For Each dr As DataRow In table.Rows
                If dr.Item("Tipo").ToString = "4" Then
                    gramo = gramo + Val(dr.Item("cantidad").ToString)
                Else
                    cantidad = cantidad + Val(dr.Item("cantidad").ToString)
                End If
                descuento = descuento + Val(dr.Item("subdescuento").ToString)
                sumtot = sumtot + Val(dr.Item("neto").ToString)
                subiva = 0
                sumaiva = 0
                sumaiva = Val(dr.Item("neto").ToString) - Val(dr.Item("subdescuento").ToString)
                neto = neto + sumaiva
                subiva = Val(dr.Item("subtotal").ToString) - Val(dr.Item("subdescuento").ToString)
                subtot = subtot + subiva
            Next
        Catch ex As Exception
            ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
            ERR3 = "COT-VENT - Seccion calculo de variables"
            ERRCAP = ERR3 & vbCrLf & ex.Message
            capturapantalla()
            EnvioError.Show()
            cotizacionesalta.Enabled = True
            MainMenu.Enabled = True
            Exit Sub
        End Try
        If cotizacionesalta.RadioButton1.Checked = True Then
            monedainsert = 0
            letra = Letras(Val(cotizacionesalta.TextBox23.Text))
            letra = "[ " & letra & " ]"
        Else
            monedainsert = 1
            letra = Letras2(Val(cotizacionesalta.TextBox23.Text))
            letra = "[ " & letra & " ]"
        End If
        If TIPCON = 1 Then
            Dim insertfact = New OleDb.OleDbCommand
            insertfact.Connection = DBACC
            Try
                ' The same name-to-column mapping as in saveCOT applies: Descuentos ← subtot,
                ' Subtotal ← descuento, Impuesto ← neto, Neto ← sumtot. Fechaventa is left
                ' unchanged. The positional ? order is amount in words, name, phone, email, guarantee.
                insertfact.CommandText = "UPDATE t_ventasCOTDetalle SET CantArticulos = '" & cantidad & "',Gramos = '" & gramo & "',Descuentos = '" & subtot & "',Subtotal = '" & descuento & "',Impuesto = '" & neto & "',Neto = '" & sumtot & "',Monedapago = '" & monedainsert & "',ventaletra = ?,NombreCli = ?,TelefonoCli = ?,EmailCli = ?,Garantia = ? where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                insertfact.Parameters.AddWithValue("@ventaletra", letra)
                insertfact.Parameters.AddWithValue("@nombre", cotizacionesalta.TextBox1.Text)
                insertfact.Parameters.AddWithValue("@telefono", cotizacionesalta.TextBox2.Text)
                insertfact.Parameters.AddWithValue("@email", cotizacionesalta.TextBox3.Text)
                insertfact.Parameters.AddWithValue("@garantia", cotizacionesalta.TextBox17.Text)
                insertfact.ExecuteNonQuery()
                insertfact.Parameters.Clear()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La Cotizacion " & COTID & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                cotizacionesalta.Enabled = True
                MainMenu.Enabled = True
                Exit Sub
            End Try
            Try
                ' Lines return to t_ventasCOTREG only after the header update has succeeded.
                ' Because the saved lines were deleted at the start, a failure here leaves the
                ' header with no lines.
                insertfact.CommandText = "INSERT INTO t_ventasCOTREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTTEMP where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                insertfact.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                cotizacionesalta.Enabled = True
                MainMenu.Enabled = True
                Exit Sub
            End Try
            Try
                insertfact.CommandText = "DELETE FROM t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                insertfact.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
            End Try
        Else
            ' Same sequence through SqlClient, with the five parameters bound by name instead of
            ' position.
            Dim insertfact = New SqlClient.SqlCommand
            insertfact.Connection = BDEXP
            Try
                insertfact.CommandText = "UPDATE t_ventasCOTDetalle SET CantArticulos = '" & cantidad & "',Gramos = '" & gramo & "',Descuentos = '" & subtot & "',Subtotal = '" & descuento & "',Impuesto = '" & neto & "',Neto = '" & sumtot & "',Monedapago = '" & monedainsert & "',ventaletra = @ventaletra,NombreCli = @nombre,TelefonoCli = @telefono,EmailCli = @email,Garantia = @garantia where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                insertfact.Parameters.AddWithValue("@ventaletra", letra)
                insertfact.Parameters.AddWithValue("@nombre", cotizacionesalta.TextBox1.Text)
                insertfact.Parameters.AddWithValue("@telefono", cotizacionesalta.TextBox2.Text)
                insertfact.Parameters.AddWithValue("@email", cotizacionesalta.TextBox3.Text)
                insertfact.Parameters.AddWithValue("@garantia", cotizacionesalta.TextBox17.Text)
                insertfact.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "El error no produjo registros dañinos para su computadora el registro de ventas esta correcto, favor de contactar a soporte"
                ERR3 = "La Cotizacion " & COTID & ", no se registro en la base de datos"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                cotizacionesalta.Enabled = True
                MainMenu.Enabled = True
                Exit Sub
            End Try
            Try
                insertfact.CommandText = "INSERT INTO t_ventasCOTREG(Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, ID, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTTEMP  where Caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                insertfact.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "La venta aparecera en su sistema mas no tendra articulos enlazados, se puede cancelar la venta y seguir trabajando normalmente, pero reporte este error."
                ERR3 = "Ocurrio un error al pasar los articulos de venta TEMPORAL a la original."
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                cotizacionesalta.Enabled = True
                MainMenu.Enabled = True
                Exit Sub
            End Try
            Try
                insertfact.CommandText = "DELETE FROM t_ventasCOTTEMP where caja = '" & SERIAL & "' and ID = '" & COTID & "'"
                insertfact.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Pongase en contacto con soporte, hubo un error en la base de datos"
                ERR3 = "Ocurrio un error al tratar de eliminar archivos temporales de T_ventasTEMP"
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                cotizacionesalta.Enabled = True
            End Try
        End If
        MainMenu.TextBox1.Text = "cotizaciones"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = True
        MainMenu.Button4.Enabled = True
        MainMenu.Enabled = True
        cotizacionesalta.Enabled = True
        cotizacionesalta.Dispose()
        cotizaciones.MdiParent = MainMenu
        cotizaciones.StartPosition = "0,0"
        cotizaciones.Left = 0
        cotizaciones.Top = 0
        cotizaciones.Show()
        cotizaciones.WindowState = FormWindowState.Maximized
        COTlist()
        SETPRINTCOT()
        acomvariablesventa()
    End Sub
    ''' <summary>
    ''' Moves the selected quotation to this terminal by setting Caja to SERIAL on its header and
    ''' saved lines, then opens it with COTfill. The reassignment is what lets the Caja-filtered
    ''' pricing, save and update routines see its lines. With no selection it only shows a message;
    ''' a database error shows its text and stops before COTfill.
    ''' </summary>
    Public Sub cambiomaquinaCOT()
        COTID = Val(cotizaciones.TextBox1.Text)
        If COTID = 0 Then
            MsgBox("Selecciona una Cotizacion", MsgBoxStyle.Information)
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim update_ As New OleDb.OleDbCommand
            update_.Connection = DBACC
            Try
                update_.CommandText = "UPDATE t_ventasCOTDetalle SET Caja = '" & SERIAL & "' where ID = '" & COTID & "'"
                update_.ExecuteNonQuery()
                ' Both tables are updated in sequence on one command. If the second statement
                ' fails, the header already carries the new Caja while the lines keep the old one.
                update_.CommandText = "UPDATE t_ventasCOTREG SET Caja = '" & SERIAL & "' where ID = '" & COTID & "'"
                update_.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Else
            Dim update_ As New SqlClient.SqlCommand
            update_.Connection = BDEXP
            Try
                Try
                    update_.CommandText = "UPDATE t_ventasCOTDetalle SET Caja = '" & SERIAL & "' where ID = '" & COTID & "'"
                    update_.ExecuteNonQuery()
                    update_.CommandText = "UPDATE t_ventasCOTREG SET Caja = '" & SERIAL & "' where ID = '" & COTID & "'"
                    update_.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End If
        COTfill()
    End Sub

    ''' <summary>
    ''' Hands the open quotation to remisionesalta the same way facturarCOT hands it to
    ''' facturasalta, with remid in place of factid. The saved lines get IDRem and this terminal's
    ''' SERIAL, are copied into t_ventasTEMP, and are then processed by calcularventarem,
    ''' calcularnetorem and ventalistarem.
    ''' </summary>
    Public Sub RemisionarCOT()
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        comboclirem()
        newremload()
        remestruclista()
        If TIPCON = 1 Then
            Dim uptadeID As New OleDb.OleDbCommand
            uptadeID.Connection = DBACC
            Try
                ' IDRem is written before the copy so that t_ventasTEMP receives it; as in
                ' facturarCOT, the filter is by ID only.
                uptadeID.CommandText = "UPDATE t_ventasCOTREG SET IDRem = '" & remid & "', Caja = '" & SERIAL & "' where ID = '" & COTID & "'"
                uptadeID.ExecuteNonQuery()
                uptadeID.CommandText = "INSERT INTO t_ventasTEMP(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTREG  where ID = '" & COTID & "'"
                uptadeID.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        Else
            Dim uptadeID As New SqlClient.SqlCommand
            uptadeID.Connection = BDEXP
            Try
                uptadeID.CommandText = "UPDATE t_ventasCOTREG SET IDRem = '" & remid & "', Caja = '" & SERIAL & "' where ID = '" & COTID & "'"
                uptadeID.ExecuteNonQuery()
                uptadeID.CommandText = "INSERT INTO t_ventasTEMP(Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal) SELECT Caja, IDRem, CorteX, codigoart, Tipo, cantidad, precio, subtotal, descuento, subdescuento, iva, neto, descliente, desglobal FROM t_ventasCOTREG  where ID = '" & COTID & "'"
                uptadeID.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de situar el registro para actualizar."
                ERR3 = "Ocurrio un error al pasar los articulos de venta ORIGINAL a la TEMPORAl."
                ERRCAP = ERR3 & vbCrLf & ex.Message
                capturapantalla()
                EnvioError.Show()
                Exit Sub
            End Try
        End If
        calcularventarem()
        calcularnetorem()
        ventalistarem()
        ' Read before cotizacionesalta.Dispose below, mapping RadioButton1 to RadioButton1 as in
        ' facturarCOT.
        If cotizacionesalta.RadioButton1.Checked Then
            remisionesalta.RadioButton1.Checked = True
            remisionesalta.RadioButton2.Checked = False
        Else
            remisionesalta.RadioButton1.Checked = False
            remisionesalta.RadioButton2.Checked = True
        End If
        cotizacionesalta.Dispose()
        MainMenu.TextBox1.Text = "remisiones"
        remisionesalta.TextBox19.Text = remid
        remisionesalta.MdiParent = MainMenu
        remisionesalta.StartPosition = "0,0"
        remisionesalta.Left = 0
        remisionesalta.Top = 0
        remisionesalta.Show()
    End Sub
    ''' <summary>
    ''' Deletes the quotation selected in the list form, both its header and its saved lines, after
    ''' confirmation, then reloads the list. Both deletes match on ID only, with no Caja condition,
    ''' and any scratch lines in t_ventasCOTTEMP are left as they are.
    ''' </summary>
    Public Sub DELETECOTBOTONERA()
        Dim codigo As String = ""
        codigo = cotizaciones.TextBox1.Text
        If codigo = "" Then
            MsgBox("Selecciona un Registro", MsgBoxStyle.Exclamation)
        Else
            Dim resp As Integer
            resp = MsgBox("Estas seguro de eliminar la cotizacion: " & codigo & "?", vbOKCancel)
            If resp = vbOK Then
                If TIPCON = 1 Then
                    Dim update As New OleDb.OleDbCommand
                    update.Connection = DBACC
                    Try
                        update.CommandText = "DELETE from t_ventasCOTDetalle where ID = ?"
                        update.Parameters.AddWithValue("@codigo", codigo)
                        update.ExecuteNonQuery()
                        ' The second DELETE reuses the parameter added for the first. OleDb binds
                        ' it to the ? by position and SqlClient binds it to @codigo by name, so no
                        ' new parameter is needed.
                        update.CommandText = "DELETE from t_ventasCOTREG where ID = ?"
                        update.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try

                Else
                    Dim update As New SqlClient.SqlCommand
                    update.Connection = BDEXP
                    Try
                        update.CommandText = "DELETE from t_ventasCOTDetalle where ID = @codigo"
                        update.Parameters.AddWithValue("@codigo", codigo)
                        update.ExecuteNonQuery()
                        update.CommandText = "DELETE from t_ventasCOTREG where ID = @codigo"
                        update.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End If
                COTlist()
            End If
        End If
    End Sub
#End Region
#End Region
End Module
