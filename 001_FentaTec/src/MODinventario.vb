Imports System.Data.OleDb
Imports System.Data.SqlClient

Module MODinventario
    ''' <summary>
    ''' Scanned product code from inventario.TextBox5, with every apostrophe turned into '-'.
    ''' subinv, subinvmas and subinvalta set it. subinv2 and subinvmas2 read it without reading the
    ''' text box again, so they must run right after one of those.
    ''' </summary>
    Public Codinv As String
    ''' <summary>
    ''' Number of the count being worked on. generaidinv sets it to the branch's next number, and
    ''' invcarg sets it to the ID of the open header. carglist, carglistLIST, insertdataartlist, the
    ''' inserts in subinv2 and subinvmas2, and endid all filter or write with it.
    ''' </summary>
    Public ultimoID As Integer
    ''' <summary>
    ''' Branch name. Only generaidinv fills it, so nuevoid and nuevoid2 can copy it into the header
    ''' they insert.
    ''' </summary>
    Dim sucursalname As String
   
    ''' <summary>
    ''' Saves list-mode counts. In the layout from listesctrucinvLIST, subitem 0 is the Conteo text
    ''' the user edited in place and subitem 2 is the product code. Each numeric count updates the
    ''' temp row for that code and branch, and each non-numeric one is skipped and tallied. For
    ''' counts '5', 'x' and '2', two rows are updated and the message reports 1 skipped record.
    ''' </summary>
    Public Sub actualizalistainv()
        Dim co As String
        Dim articulo As String
        ' Declared as String, but VB's implicit conversion makes the +1 and the = 0 test numeric,
        ' so it behaves as a counter.
        Dim sumando As String = 0

        For Each itm As ListViewItem In inventario.ListView1.Items
            co = itm.SubItems(0).Text
            articulo = itm.SubItems(2).Text
            If IsNumeric(co) Then


                If TIPCON = 1 Then

                    Dim cmd As New OleDbCommand
                    cmd.Connection = DBACC
                    ' OleDb binds ? markers by position, so the parameters must be added in the
                    ' order count, then code. The names passed to AddWithValue play no part in the
                    ' binding.
                    cmd.CommandText = ("Update t_invFisicoREGTEMP SET Cantidad = ? where Codigo = ? and IDSucursal=  '" & idsucursal & "'")
                    cmd.Parameters.AddWithValue("@cant", co)
                    cmd.Parameters.AddWithValue("@cod", articulo)
                    cmd.ExecuteNonQuery()

                Else

                    Dim cmd As New SqlCommand
                    cmd.Connection = BDEXP
                    ' SqlClient binds by name, so the @cant and @cod names added below must match
                    ' the ones in this text.
                    cmd.CommandText = ("Update t_invFisicoREGTEMP SET Cantidad = @cant where Codigo = @cod and IDSucursal=  '" & idsucursal & "'")
                    cmd.Parameters.AddWithValue("@cant", co)
                    cmd.Parameters.AddWithValue("@cod", articulo)
                    cmd.ExecuteNonQuery()

                End If

            Else
                sumando = sumando + 1
            End If
        Next
        If sumando = 0 Then
            MsgBox("Se guardo correctamente la informacion, Ahora esta listo para cerrar el inventario.")
        Else
            MsgBox(sumando.ToString & " Registros no se actualizaron ya que sus valores no eran numericos, favor de revisar su lista.")
        End If
        ' Reverses the lock that invcarg puts on list-mode counts: GroupBox2 becomes usable again
        ' and Button4 is switched off.
        inventario.Button4.Enabled = False
        inventario.GroupBox2.Enabled = True
    End Sub

    ''' <summary>
    ''' Finds the branch's headers that are neither verified nor cancelled and acts on how many
    ''' there are. With none it offers to start a count, with several it refuses, and with exactly
    ''' one it loads that count into the inventario form.
    ''' </summary>
    Public Sub invcarg()
        Dim tbl As New DataTable
        Dim numorigin As String = "N/E"
        Dim desorigin As String = "N/E"

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where Verificado = '0' and IDSucursal=  '" & idsucursal & "' and Cancelado=  '0'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where Verificado = '0' and IDSucursal=  '" & idsucursal & "' and Cancelado=  '0'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If

        
        If tbl.Rows.Count = 0 Then
            Dim x As String
            ' MsgBox returns 1 for OK, and the String x is compared numerically. Only OK reaches
            ' GroupBox1; Cancel leaves without opening anything.
            x = MsgBox("Deseas iniciar un nuevo inventario?", vbOKCancel)
            If x = 1 Then
                invlist.GroupBox1.Visible = True

            Else

                Exit Sub
            End If
        ElseIf tbl.Rows.Count > 1 Then

            ' Only one open count per branch can be loaded into ultimoID, so with two or more
            ' nothing is loaded and the user is sent to support.
            MsgBox("Se ha encontrado que existen dos o mas inventarios no verificados, esto puede realizar errores en la base de datos, Comuniquese con Soporte", MsgBoxStyle.Exclamation)
            Exit Sub

        Else
            ' The ID text is converted implicitly to the Integer ultimoID, which every later query
            ' of this count filters on.
            ultimoID = tbl.Rows(0)("ID").ToString
            invlist.Dispose()
            ' The main menu buttons stay disabled while a count is open. endid turns Button1,
            ' Button3 and Button4 back on.
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            inventario.TextBox1.Text = ultimoID
            inventario.TextBox2.Text = tbl.Rows(0)("Usuario").ToString
            inventario.TextBox3.Text = tbl.Rows(0)("FechaInicio").ToString
            inventario.TextBox4.Text = tbl.Rows(0)("NombreSucursal").ToString
            inventario.Label6.Text = tbl.Rows(0)("IDsucursal").ToString
            inventario.Show()
            inventario.WindowState = FormWindowState.Maximized
            ' TipoInv '0' is what nuevoid writes, and it selects the scanning layout. Any other
            ' value, such as the '1' from nuevoid2, selects the list layout. There the scan box,
            ' TextBox9 and both group boxes are disabled, and in-place editing of Conteo plus
            ' Button4 is used instead.
            If tbl.Rows(0)("TipoInv").ToString = "0" Then
                listesctrucinv()
                carglist()
                inventario.TextBox5.Focus()
            Else
                listesctrucinvLIST()
                carglistLIST()
                inventario.Button4.Visible = True
                inventario.Button2.Visible = False
                inventario.Button3.Visible = False
                inventario.TextBox9.Text = "Levantamiento de Inventario con Lista, Seleccione un articulo y modifique su cantidad al finalizar haga click en Guardar."
                inventario.TextBox5.Enabled = False
                inventario.TextBox9.Enabled = False
                inventario.GroupBox2.Enabled = False
                inventario.GroupBox4.Enabled = False
            End If
            
        End If
    End Sub

    ''' <summary>
    ''' Starts a scanning count. generaidinv must run first because it fills ultimoID and
    ''' sucursalname, which the insert uses. The header starts with an empty Fechatermino,
    ''' Actualizado, Verificado and Cancelado at '0', and TipoInv '0'. invcarg then opens it if it
    ''' is the branch's only open header.
    ''' </summary>
    Public Sub nuevoid()
        ' In a .NET custom format the '/' stands for the culture's date separator, so the stored
        ' text follows the current culture.
        Dim FECHAHO As String = System.DateTime.Today.ToString("yyyy/MM/dd")

        generaidinv()

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = (" INSERT INTO t_invFisicoDetalle ([ID],[IDsucursal], [NombreSucursal], [Fechainicio], [Fechatermino], [Usuario], [Actualizado], [Verificado], [Cancelado], [TipoInv]) Values ('" & ultimoID & "','" & idsucursal & "','" & sucursalname & "','" & FECHAHO & "','','" & UsuarioName & "','0','0','0','0')")
            cmd.ExecuteNonQuery()
            invcarg()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = (" INSERT INTO t_invFisicoDetalle ([ID],[IDsucursal], [NombreSucursal], [Fechainicio], [Fechatermino], [Usuario], [Actualizado], [Verificado], [Cancelado], [TipoInv]) Values ('" & ultimoID & "','" & idsucursal & "','" & sucursalname & "','" & FECHAHO & "','','" & UsuarioName & "','0','0','0','0')")
            cmd.ExecuteNonQuery()
            invcarg()
        End If

    End Sub

    ''' <summary>
    ''' Inserts the same header as nuevoid but with TipoInv '1'. insertdataartlist runs between the
    ''' insert and invcarg, so the view that carglistLIST loads already holds one row per product at
    ''' a zero count.
    ''' </summary>
    Public Sub nuevoid2()
        '' tipo inventario 1=LsitaRapida
        Dim FECHAHO As String = System.DateTime.Today.ToString("yyyy/MM/dd")

        generaidinv()

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = (" INSERT INTO t_invFisicoDetalle ([ID],[IDsucursal], [NombreSucursal], [Fechainicio], [Fechatermino], [Usuario], [Actualizado], [Verificado], [Cancelado], [TipoInv]) Values ('" & ultimoID & "','" & idsucursal & "','" & sucursalname & "','" & FECHAHO & "','','" & UsuarioName & "','0','0','0','1')")
            cmd.ExecuteNonQuery()
            insertdataartlist()
            invcarg()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = (" INSERT INTO t_invFisicoDetalle ([ID],[IDsucursal], [NombreSucursal], [Fechainicio], [Fechatermino], [Usuario], [Actualizado], [Verificado], [Cancelado], [TipoInv]) Values ('" & ultimoID & "','" & idsucursal & "','" & sucursalname & "','" & FECHAHO & "','','" & UsuarioName & "','0','0','0','1')")
            cmd.ExecuteNonQuery()
            insertdataartlist()
            invcarg()
        End If

    End Sub

    ''' <summary>
    ''' Seeds the temp table with every product whose tipo is '2'. Each row gets Cantidad '0' and a
    ''' StockActual copied from the branch's stock column, named 'suc' plus idsucursal (idsucursal 3
    ''' reads suc3). With no such product it only shows a message, and nuevoid2 still goes on to
    ''' invcarg with an empty list.
    ''' </summary>
    Public Sub insertdataartlist()
        Dim codigo As String
        Dim val As String
        Dim tbl As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from t_productos where tipo = '2'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from t_productos where tipo = '2'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If
        If tbl.Rows.Count = 0 Then
            MsgBox("No existen articulos para hacer un inventario.", MsgBoxStyle.Information)
            Exit Sub
        End If

        For Each fila As DataRow In tbl.Rows

            codigo = fila("Codigo").ToString
            ' The column name is built from idsucursal, so t_productos needs a suc column for
            ' every branch ID used here.
            val = fila("suc" & idsucursal & "").ToString
            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                cmd.Connection = DBACC
                ' The ID and branch are written into the text, while code and stock go as ?
                ' parameters bound in the order they are added.
                cmd.CommandText = (" INSERT INTO t_invFisicoREGTEMP ([ID],[IDsucursal], [Codigo], [Cantidad], [StockActual]) Values ('" & ultimoID & "','" & idsucursal & "',?,'0',?)")
                cmd.Parameters.AddWithValue("@cod", codigo)
                cmd.Parameters.AddWithValue("@val", val)
                cmd.ExecuteNonQuery()

            Else
                Dim cmd As New SqlCommand
                cmd.Connection = BDEXP
                cmd.CommandText = (" INSERT INTO t_invFisicoREGTEMP ([ID],[IDsucursal], [Codigo], [Cantidad], [StockActual]) Values ('" & ultimoID & "','" & idsucursal & "',@cod,'0',@val)")
                cmd.Parameters.AddWithValue("@cod", codigo)
                cmd.Parameters.AddWithValue("@val", val)
                cmd.ExecuteNonQuery()
            End If

        Next
    End Sub

    ''' <summary>
    ''' Reserves the next count number for the branch. It reads the branch's t_sucursales row, adds
    ''' one to Idinventario and writes the new value back, so the next call gets a higher number.
    ''' Val turns an empty or non-numeric Idinventario into 0, so the first count is 1; Idinventario
    ''' '41' gives 42. If no row matches idsucursal, Rows(0) throws before anything is written.
    ''' </summary>
    Public Sub generaidinv()

        Dim tbl As New DataTable

        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from t_sucursales where ID = '" & idsucursal & "'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from t_sucursales where ID = '" & idsucursal & "'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If

        ultimoID = Val(tbl.Rows(0)("Idinventario").ToString) + 1
        ' Also keeps the branch name for the header insert in nuevoid and nuevoid2.
        sucursalname = tbl.Rows(0)("Nombre").ToString
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = ("UPDATE t_sucursales SET Idinventario = '" & ultimoID & "' where id = '" & idsucursal & "'")
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = ("UPDATE t_sucursales SET Idinventario = '" & ultimoID & "' where id = '" & idsucursal & "'")
            cmd.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Cancels the count selected on invlist, reading its ID from TextBox1 and two SI/other texts
    ''' from TextBox2 and TextBox3. A count marked cancelled, or whose TextBox2 reads SI, is refused
    ''' with a message. Otherwise, after confirmation, the header is flagged Cancelado '1' and its
    ''' temp rows are deleted. The header row itself is kept, so invilist still lists it with
    ''' Cancelado SI.
    ''' </summary>
    Public Sub cancelainv()
        Dim x As Integer
        Dim invid As String = invlist.TextBox1.Text
        Dim active As String = invlist.TextBox2.Text
        Dim cancel As String = invlist.TextBox3.Text
        ' An empty ID means nothing was selected on invlist.
        If invid = "" Then
            MsgBox("Selecciona un inventario para realizar la accion")
            Exit Sub
        End If

        If cancel = "SI" Then
            MsgBox("El inventario se encuentra cancelado", MsgBoxStyle.Information)
            Exit Sub
        ElseIf active = "SI" Then
            MsgBox("No se puede cancelar el inventario ya que se encuentra actualizado.", MsgBoxStyle.Information)
            Exit Sub

        Else
            x = (MsgBox("Estas seguro de cancelar este inventario?", vbOKCancel))
            If x = MsgBoxResult.Ok Then

            Else
                Exit Sub
            End If

            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                cmd.Connection = DBACC
                cmd.CommandText = ("Update t_invFisicoDetalle SET Cancelado = '1' where ID = ? and IDSucursal=  '" & idsucursal & "'")
                cmd.Parameters.AddWithValue("@id", invid)
                cmd.ExecuteNonQuery()
            Else
                Dim cmd As New SqlCommand
                cmd.Connection = BDEXP
                cmd.CommandText = ("Update t_invFisicoDetalle SET Cancelado = '1' where ID = @id and IDSucursal=  '" & idsucursal & "'")
                cmd.Parameters.AddWithValue("@id", invid)
                cmd.ExecuteNonQuery()
            End If

            ' Only this ID's rows in t_invFisicoREGTEMP are removed; rows that endid already moved
            ' into t_invFisicoREG are not touched.
            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                cmd.Connection = DBACC
                cmd.CommandText = ("DELETE FROM t_invFisicoREGTEMP where ID = ? and IDSucursal=  '" & idsucursal & "'")
                cmd.Parameters.AddWithValue("@id", invid)
                cmd.ExecuteNonQuery()
            Else
                Dim cmd As New SqlCommand
                cmd.Connection = BDEXP
                cmd.CommandText = ("DELETE FROM t_invFisicoREGTEMP where ID = @id and IDSucursal=  '" & idsucursal & "'")
                cmd.Parameters.AddWithValue("@id", invid)
                cmd.ExecuteNonQuery()
            End If

            ' Rebuilds the invlist view so the count shows as cancelled, then clears the ID so the
            ' next action needs a new selection.
            invilist()
            invlist.TextBox1.Text = ""
            MsgBox("Inventario Cancelado Correctamente")
        End If

    End Sub

    ''' <summary>
    ''' Builds the scanning layout of inventario.ListView1: Conteo, Codigo, Descripcion and Medida,
    ''' the order carglist fills. In this layout subitem 1 is the code that deliteminv and
    ''' modicantinv read. Widths are fractions of the list width: for 956 pixels they round to 100,
    ''' 187, 469 and 100, leaving about a tenth of the width free.
    ''' </summary>
    Public Sub listesctrucinv()
        inventario.ListView1.Clear()
        Dim wt As Integer = inventario.ListView1.Width
        Dim c1 As New System.Windows.Forms.ColumnHeader
        Dim c2 As New System.Windows.Forms.ColumnHeader
        Dim c3 As New System.Windows.Forms.ColumnHeader
        Dim c4 As New System.Windows.Forms.ColumnHeader
        Dim c5 As New System.Windows.Forms.ColumnHeader
        Dim c6 As New System.Windows.Forms.ColumnHeader
        c1.Text = "Conteo"
        c1.Width = wt / 9.56
        c2.Text = "Codigo"
        c2.Width = wt / 5.1
        c3.Text = "Descripcion"
        c3.Width = wt / 2.04
        c5.Text = "Medida"
        c5.Width = wt / 9.56

        inventario.ListView1.Columns.Clear()
        inventario.ListView1.Columns.Add(c1)
        inventario.ListView1.Columns.Add(c2)
        inventario.ListView1.Columns.Add(c3)
        inventario.ListView1.Columns.Add(c5)
        inventario.ListView1.View = System.Windows.Forms.View.Details
        ' The list fills the form below GroupBox1, and Button5 sits 2 pixels in from GroupBox1's
        ' bottom-right corner.
        inventario.ListView1.Height = inventario.Height - inventario.GroupBox1.Height
        inventario.Button5.Left = inventario.GroupBox1.Width - inventario.Button5.Width - 2
        inventario.Button5.Top = inventario.GroupBox1.Height - inventario.Button5.Height - 2

        ' In-place editing of the first column is off in this layout, so counts change through the
        ' scan and quantity paths and modicantinv.
        inventario.ListView1.LabelEdit = False
    End Sub

    ''' <summary>
    ''' Builds the list-mode layout: Conteo, Stock Actual, Codigo, Descripcion and Medida, matching
    ''' carglistLIST's order. Here subitem 1 holds the stock and subitem 2 the code, which is the
    ''' index actualizalistainv reads.
    ''' </summary>
    Public Sub listesctrucinvLIST()
        inventario.ListView1.Clear()
        Dim wt As Integer = inventario.ListView1.Width
        Dim c1 As New System.Windows.Forms.ColumnHeader
        Dim c2 As New System.Windows.Forms.ColumnHeader
        Dim c3 As New System.Windows.Forms.ColumnHeader
        Dim c7 As New System.Windows.Forms.ColumnHeader
        Dim c4 As New System.Windows.Forms.ColumnHeader
        Dim c6 As New System.Windows.Forms.ColumnHeader
        c1.Text = "Conteo"
        c1.Width = wt / 9.56
        c4.Text = "Stock Actual"
        c4.Width = wt / 9.56
        c2.Text = "Codigo"
        c2.Width = wt / 5.1
        c3.Text = "Descripcion"
        c3.Width = wt / 2.04
        c6.Text = "Medida"
        c6.Width = wt / 9.56

        inventario.ListView1.Columns.Clear()
        inventario.ListView1.Columns.Add(c1)
        inventario.ListView1.Columns.Add(c4)
        inventario.ListView1.Columns.Add(c2)
        inventario.ListView1.Columns.Add(c3)
        inventario.ListView1.Columns.Add(c6)
        inventario.ListView1.View = System.Windows.Forms.View.Details
        inventario.ListView1.Height = inventario.Height - inventario.GroupBox1.Height
        inventario.Button5.Left = inventario.GroupBox1.Width - inventario.Button5.Width - 2
        inventario.Button5.Top = inventario.GroupBox1.Height - inventario.Button5.Height - 2

        ' LabelEdit lets the user edit an item's own text, which is the Conteo column.
        ' actualizalistainv later reads those edited values from subitem 0.
        inventario.ListView1.LabelEdit = True
    End Sub

    ''' <summary>
    ''' Reloads inventario.ListView1 with the q_inv rows of the current count for this branch. It
    ''' clears the items first, so calling it again after each scan or edit does not duplicate them.
    ''' The array order must match listesctrucinv's headers.
    ''' </summary>
    Public Sub carglist()
        Dim tbl As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where ID= '" & ultimoID & "' and IDSucursal= '" & idsucursal & "'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where ID= '" & ultimoID & "' and IDSucursal= '" & idsucursal & "'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If
        inventario.ListView1.Items.Clear()
        For Each fila As DataRow In tbl.Rows
            inventario.ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {fila.Item("Cantidad").ToString, fila.Item("Codigo").ToString, fila.Item("descripcion").ToString, fila.Item("Medida").ToString}))

        Next


    End Sub

    ''' <summary>
    ''' Runs the same query as carglist but adds the branch's suc column as the second value,
    ''' filling the Stock Actual header. q_inv must therefore expose that column for the current
    ''' idsucursal.
    ''' </summary>
    Public Sub carglistLIST()
        Dim tbl As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where ID= '" & ultimoID & "' and IDSucursal= '" & idsucursal & "'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where ID= '" & ultimoID & "' and IDSucursal= '" & idsucursal & "'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If
        inventario.ListView1.Items.Clear()
        For Each fila As DataRow In tbl.Rows
            inventario.ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {fila.Item("Cantidad").ToString, fila.Item("suc" & idsucursal & "").ToString, fila.Item("Codigo").ToString, fila.Item("descripcion").ToString, fila.Item("Medida").ToString}))

        Next


    End Sub

    ''' <summary>
    ''' Counts one unit of the scanned code. If q_inv already has the code for this branch, its
    ''' Cantidad is read, incremented and written back, so 4 becomes 5. Otherwise subinv2 checks the
    ''' product table and adds a row at 1. Either way the scan box is cleared and refocused and the
    ''' list is reloaded.
    ''' </summary>
    Public Sub subinv()
        Dim dato As Integer
        Dim tbl As New DataTable
        Dim valiemp As String = ""
        Codinv = inventario.TextBox5.Text
        ' Turning apostrophes into '-' keeps the code from closing the quoted literal in the
        ' concatenated SQL. A code typed with an apostrophe is therefore looked up with a dash
        ' instead.
        Codinv = Codinv.Replace("'", "-")
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)

            If tbl.Rows.Count = 0 Then
                subinv2()
            Else
                valiemp = tbl.Rows(0)("Descripcion").ToString
                ' Cantidad arrives as text and is converted implicitly to the Integer dato before
                ' the increment.
                dato = tbl.Rows(0)("Cantidad").ToString
                dato = dato + 1
                ' Reuses the command the adapter ran, which already carries the connection. The
                ' row to update is matched by code and branch.
                cmd.CommandText = ("UPDATE t_invFisicoREGTEMP SET Cantidad= '" & dato & "' where codigo= '" & Codinv & "' and IDSucursal= '" & idsucursal & "' ")
                cmd.ExecuteNonQuery()

            End If
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)

            If tbl.Rows.Count = 0 Then
                subinv2()
            Else
                valiemp = tbl.Rows(0)("Descripcion").ToString
                dato = tbl.Rows(0)("Cantidad").ToString
                dato = dato + 1
                cmd.CommandText = ("UPDATE t_invFisicoREGTEMP SET Cantidad= '" & dato & "' where codigo= '" & Codinv & "' and IDSucursal= '" & idsucursal & "' ")
                cmd.ExecuteNonQuery()

            End If
        End If

        ' Only the found path fills the description and count boxes here; subinv2 writes them
        ' itself for a new row.
        If tbl.Rows.Count > 0 Then
            inventario.TextBox9.Text = valiemp
            inventario.TextBox7.Text = dato
        End If
        inventario.TextBox5.Text = ""
        inventario.TextBox5.Focus()
        ' Reloads the view so the new count appears. This also runs after subinv2 rejected an
        ' unknown code.
        carglist()
    End Sub

    ''' <summary>
    ''' Handles a scanned code not yet in the count. If t_productos has no such code, TextBox8
    ''' reports it and nothing is written. Otherwise a temp row is inserted for ultimoID with
    ''' Cantidad '1' and StockActual '0'. q_inv is then read again so the boxes show the description
    ''' and the count of 1.
    ''' </summary>
    Public Sub subinv2()
        Dim codigos As Integer
        Dim tbl As New DataTable
        Dim siz As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from t_productos where codigo = '" & Codinv & "'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)

            If tbl.Rows.Count = 0 Then
                inventario.TextBox8.Text = "El codigo no existe en la Base de Datos"
                inventario.TextBox5.Text = ""
                inventario.TextBox5.Focus()
                Exit Sub
            Else
                ' Reuses cmd, which already holds the connection from the product lookup.
                cmd.CommandText = (" INSERT INTO t_invFisicoREGTEMP ([ID],[IDSucursal], [Codigo], [Cantidad], [StockActual]) Values ('" & ultimoID & "','" & idsucursal & "','" & Codinv & "','1','0')")
                cmd.ExecuteNonQuery()
                Dim cmd2 As New OleDbCommand
                Dim dta2 As New OleDbDataAdapter
                cmd2.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
                cmd2.Connection = DBACC
                dta2 = New OleDbDataAdapter(cmd2)
                dta2.Fill(siz)
                ' Rows(0) relies on q_inv returning the row just inserted.
                inventario.TextBox9.Text = siz.Rows(0)("Descripcion").ToString
                codigos = siz.Rows(0)("Cantidad").ToString
                inventario.TextBox7.Text = codigos
                inventario.TextBox5.Text = ""
                inventario.TextBox5.Focus()
            End If
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from t_productos where codigo = '" & Codinv & "'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)

            If tbl.Rows.Count = 0 Then
                inventario.TextBox8.Text = "El codigo no existe en la Base de Datos"
                inventario.TextBox5.Text = ""
                inventario.TextBox5.Focus()
                Exit Sub
            Else
                cmd.CommandText = (" INSERT INTO t_invFisicoREGTEMP ([ID],[IDSucursal], [Codigo], [Cantidad], [StockActual]) Values ('" & ultimoID & "','" & idsucursal & "','" & Codinv & "','1','0')")
                cmd.ExecuteNonQuery()
                Dim cmd2 As New SqlCommand
                Dim dta2 As New SqlDataAdapter
                cmd2.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
                cmd2.Connection = BDEXP
                dta2 = New SqlDataAdapter(cmd2)
                dta2.Fill(siz)
                inventario.TextBox9.Text = siz.Rows(0)("Descripcion").ToString
                codigos = siz.Rows(0)("Cantidad").ToString
                inventario.TextBox7.Text = codigos
                inventario.TextBox5.Text = ""
                inventario.TextBox5.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' First step of entering a quantity instead of single scans. It looks the code up and shows
    ''' its current count without changing it. It then locks GroupBox4 and the scan box and opens
    ''' TextBox6 and Button6, so subinvalta can add the amount later. Codes not yet counted go to
    ''' subinvmas2.
    ''' </summary>
    Public Sub subinvmas()
        Dim codigos As Integer
        Dim tbl As New DataTable
        Codinv = inventario.TextBox5.Text
        Codinv = Codinv.Replace("'", "-")
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If

        If tbl.Rows.Count = 0 Then
            subinvmas2()
        Else
            Dim descrip = tbl.Rows(0)("Descripcion").ToString

            codigos = tbl.Rows(0)("Cantidad").ToString
            inventario.TextBox9.Text = descrip
            inventario.TextBox7.Text = codigos
            inventario.GroupBox4.Enabled = False
            ' TextBox5 keeps its text while disabled, and subinvalta reads it again to rebuild
            ' Codinv.
            inventario.TextBox5.Enabled = False
            inventario.Button6.Enabled = True
            inventario.TextBox6.Enabled = True
            inventario.TextBox6.Text = ""
            inventario.TextBox6.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Works like subinv2, but the new temp row starts at Cantidad '0' because subinvalta will add
    ''' the typed amount to it. An unknown code gets a critical message box instead of the TextBox8
    ''' note, and the controls stay unlocked.
    ''' </summary>
    Public Sub subinvmas2()
        Dim codigos As Integer
        Dim tbl As New DataTable
        Dim siz As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.Connection = DBACC
            ' The adapter keeps a reference to cmd, so setting CommandText after building it still
            ' takes effect at Fill.
            dta = New OleDbDataAdapter(cmd)
            cmd.CommandText = ("SELECT * from t_productos where codigo = '" & Codinv & "'")
            dta.Fill(tbl)

            If tbl.Rows.Count = 0 Then
                MsgBox("El codigo no existe en la Base de Datos", MsgBoxStyle.Critical, "Alerta")
                inventario.TextBox5.Text = ""
                inventario.TextBox5.Focus()
                Exit Sub
            Else
                cmd.CommandText = (" INSERT INTO t_invFisicoREGTEMP ([ID],[IDSucursal], [Codigo], [Cantidad], [StockActual]) Values ('" & ultimoID & "','" & idsucursal & "','" & Codinv & "','0','0')")
                cmd.ExecuteNonQuery()
                Dim cmd2 As New OleDbCommand
                Dim dta2 As New OleDbDataAdapter
                cmd2.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
                cmd2.Connection = DBACC
                dta2 = New OleDbDataAdapter(cmd2)
                dta2.Fill(siz)
                Dim descrip = siz.Rows(0)("Descripcion").ToString

                codigos = siz.Rows(0)("Cantidad").ToString
                inventario.TextBox9.Text = descrip
                inventario.TextBox7.Text = codigos
                inventario.GroupBox4.Enabled = False
                inventario.TextBox5.Enabled = False
                inventario.Button6.Enabled = True
                inventario.TextBox6.Enabled = True
                inventario.TextBox6.Text = ""
                inventario.TextBox6.Focus()

            End If
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from t_productos where codigo = '" & Codinv & "'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)

            If tbl.Rows.Count = 0 Then
                MsgBox("El codigo no existe en la Base de Datos", MsgBoxStyle.Critical, "Alerta")
                inventario.TextBox5.Text = ""
                inventario.TextBox5.Focus()
                Exit Sub
            Else
                cmd.CommandText = (" INSERT INTO t_invFisicoREGTEMP ([ID],[IDSucursal], [Codigo], [Cantidad], [StockActual]) Values ('" & ultimoID & "','" & idsucursal & "','" & Codinv & "','0','0')")
                cmd.ExecuteNonQuery()
                Dim cmd2 As New SqlCommand
                Dim dta2 As New SqlDataAdapter
                cmd2.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
                cmd2.Connection = BDEXP
                dta2 = New SqlDataAdapter(cmd2)
                dta2.Fill(siz)
                Dim descrip = siz.Rows(0)("Descripcion").ToString

                codigos = siz.Rows(0)("Cantidad").ToString
                inventario.TextBox9.Text = descrip
                inventario.TextBox7.Text = codigos
                inventario.GroupBox4.Enabled = False
                inventario.TextBox5.Enabled = False
                inventario.Button6.Enabled = True
                inventario.TextBox6.Enabled = True
                inventario.TextBox6.Text = ""
                inventario.TextBox6.Focus()

            End If
        End If


    End Sub

    ''' <summary>
    ''' Second step after subinvmas: adds the amount typed in TextBox6 to the stored count and
    ''' writes the sum back. Val reads the leading number, so '12' adds 12, '3abc' adds 3 and an
    ''' empty box adds 0. With 5 already counted and 12 typed, the row becomes 17. Afterwards it
    ''' restores the controls subinvmas locked and reloads the list.
    ''' </summary>
    Public Sub subinvalta()
        Dim datins As Integer
        Dim datori As Integer
        Dim suma As Integer
        Dim tbl As New DataTable
        Dim items As String
        Codinv = inventario.TextBox5.Text
        Codinv = Codinv.Replace("'", "-")
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)

            datins = Val(inventario.TextBox6.Text)
            ' Rows(0) depends on subinvmas or subinvmas2 having found or inserted this code first.
            items = tbl.Rows(0)("Descripcion").ToString
            datori = tbl.Rows(0)("Cantidad").ToString
            suma = Val(datori) + Val(datins)
            cmd.CommandText = ("UPDATE t_invFisicoREGTEMP SET Cantidad= '" & suma & "' where codigo= '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.ExecuteNonQuery()
            inventario.TextBox7.Text = suma
            inventario.TextBox9.Text = items

        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from q_inv where codigo = '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)

            datins = Val(inventario.TextBox6.Text)
            items = tbl.Rows(0)("Descripcion").ToString
            datori = tbl.Rows(0)("Cantidad").ToString
            suma = Val(datori) + Val(datins)
            cmd.CommandText = ("UPDATE t_invFisicoREGTEMP SET Cantidad= '" & suma & "' where codigo= '" & Codinv & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.ExecuteNonQuery()
            inventario.TextBox7.Text = suma
            inventario.TextBox9.Text = items
        End If
        
        ' Undoes the lock from subinvmas: the scan box and GroupBox4 come back on, and the
        ' quantity box and Button6 go off and are emptied.
        inventario.GroupBox4.Enabled = True
        inventario.Button6.Enabled = False
        inventario.TextBox6.Enabled = False
        inventario.TextBox6.Text = ""
        inventario.TextBox5.Text = ""
        inventario.TextBox5.Enabled = True
        inventario.TextBox5.Focus()
        carglist()
    End Sub

    ''' <summary>
    ''' Removes the focused item's product from the count after confirmation, matching its temp row
    ''' by code and branch, then reloads the view.
    ''' </summary>
    Public Sub deliteminv()
        ' A disabled list view blocks both deleting here and editing in modicantinv.
        If inventario.ListView1.Enabled = False Then
            MsgBox("No se Puede Realizar esta Accion.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim x As Integer
        Dim art As String
        Try
            ' With no focused item, FocusedItem is Nothing and .Index throws; the Catch turns that
            ' into the 'select a record' message. Subitem 1 is the code in the listesctrucinv
            ' layout.
            art = inventario.ListView1.Items.Item(inventario.ListView1.FocusedItem.Index).SubItems(1).Text
        Catch ex As Exception
            MsgBox("Selecciona Un Registro Primero", MsgBoxStyle.Information)
            Exit Sub
        End Try


        x = (MsgBox("Estas Seguro de Eliminar este Articulo del Inventario?", vbOKCancel))
        If x = MsgBoxResult.Ok Then

            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                cmd.Connection = DBACC
                cmd.CommandText = ("DELETE FROM t_invFisicoREGTEMP where Codigo = ? and IDSucursal=  '" & idsucursal & "'")
                cmd.Parameters.AddWithValue("@cod", art)
                cmd.ExecuteNonQuery()
            Else
                Dim cmd As New SqlCommand
                cmd.Connection = BDEXP
                cmd.CommandText = ("DELETE FROM t_invFisicoREGTEMP where Codigo = @cod and IDSucursal=  '" & idsucursal & "'")
                cmd.Parameters.AddWithValue("@cod", art)
                cmd.ExecuteNonQuery()
            End If

            MsgBox("Registro Eliminado Correctamente")
            carglist()
        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Replaces, rather than adds to, the focused item's count with the number typed into an
    ''' InputBox. Unlike subinvalta it discards the old value, so typing 3 over a count of 10 leaves
    ''' 3.
    ''' </summary>
    Public Sub modicantinv()
        If inventario.ListView1.Enabled = False Then
            MsgBox("No se Puede Realizar esta Accion.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim art As String
        Dim can As String
        Try
            art = inventario.ListView1.Items.Item(inventario.ListView1.FocusedItem.Index).SubItems(1).Text
        Catch ex As Exception
            MsgBox("Selecciona Un Registro Primero", MsgBoxStyle.Information)
            Exit Sub
        End Try
        can = InputBox("Escribe la cantidad...", , "")
        ' InputBox returns an empty string both on Cancel and on a blank entry, so both simply
        ' leave.
        If can = "" Then
            Exit Sub
        End If
        ' IsNumeric also accepts values such as '2.5' or ' 7 ', which are passed to the update as
        ' text.
        If IsNumeric(can) Then
            If TIPCON = 1 Then
                Dim cmd As New OleDbCommand
                cmd.Connection = DBACC
                ' The parameter order, count then code, matches the two ? markers.
                cmd.CommandText = ("UPDATE t_invFisicoREGTEMP SET Cantidad = ? where Codigo = ? and IDSucursal=  '" & idsucursal & "'")
                cmd.Parameters.AddWithValue("@cant", can)
                cmd.Parameters.AddWithValue("@cod", art)
                cmd.ExecuteNonQuery()
            Else
                Dim cmd As New SqlCommand
                cmd.Connection = BDEXP
                cmd.CommandText = ("UPDATE t_invFisicoREGTEMP SET Cantidad = @cant where Codigo = @cod and IDSucursal=  '" & idsucursal & "'")
                cmd.Parameters.AddWithValue("@cant", can)
                cmd.Parameters.AddWithValue("@cod", art)
                cmd.ExecuteNonQuery()
            End If

            MsgBox("Registro Modificado Correctamente")
            carglist()
        Else
            MsgBox("Solo Se Admiten Valores Numericos", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Closes the current count after confirmation. It looks up the header for ultimoID; a missing
    ''' or already verified header only produces a message. Otherwise it archives the counts into
    ''' t_invFisicoREG and clears the temp rows. It then marks the header Verificado '1' with
    ''' today's Fechatermino and disposes the inventario form.
    ''' </summary>
    Public Sub endid()
        Dim x As Integer
        x = MsgBox("Estas Seguro De Cerrar este Inventario?", vbOKCancel)
        If x = MsgBoxResult.Ok Then

        Else
            Exit Sub
        End If
        Dim fechafin As String
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            Dim cki As New DataTable

            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where ID = '" & ultimoID & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(cki)
            If cki.Rows.Count = 0 Then
                MsgBox("No Existen Inventarios Abiertos")
            ElseIf cki.Rows(0)("Verificado").ToString = "1" Then
                MsgBox("No hay Inventarios Abiertos por el Momento", MsgBoxStyle.Exclamation)
            Else
                ' StockActual in the archive comes from the product's suc column at closing time,
                ' not from the StockActual held in the temp row. This must run before the delete
                ' below, because q_inv returns the temp rows, as subinv2 relies on.
                cmd.CommandText = ("INSERT INTO t_invFisicoREG(ID, IDsucursal, Codigo, Cantidad, StockActual) SELECT ID, IDSucursal, Codigo, Cantidad, suc" & idsucursal & " FROM q_inv where ID = '" & ultimoID & "' and IDSucursal=  '" & idsucursal & "'")
                cmd.ExecuteNonQuery()
                cmd.CommandText = ("DELETE FROM t_invFisicoREGTEMP where ID = '" & ultimoID & "' and IDSucursal=  '" & idsucursal & "'")
                cmd.ExecuteNonQuery()
                Dim hoy As Date
                hoy = DateTime.Today
                fechafin = hoy.ToString("yyyy/MM/dd")
                ' Setting Verificado to '1' stops invcarg from finding this count as open again
                ' and lets invilistcombo offer it.
                cmd.CommandText = ("UPDATE t_invFisicoDetalle SET Verificado= '1', Fechatermino = '" & fechafin & "' where ID = '" & ultimoID & "' and IDSucursal=  '" & idsucursal & "'")
                cmd.ExecuteNonQuery()
                MsgBox("Inventario Cerrado Correctamente", MsgBoxStyle.Information, "inventario Cerrado")
                inventario.Dispose()
            End If

        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            Dim cki As New DataTable

            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where ID = '" & ultimoID & "' and IDSucursal=  '" & idsucursal & "'")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(cki)
            If cki.Rows.Count = 0 Then
                MsgBox("No Existen Inventarios Abiertos")
            ElseIf cki.Rows(0)("Verificado").ToString = "1" Then
                MsgBox("No hay Inventarios Abiertos por el Momento", MsgBoxStyle.Exclamation)
            Else
                cmd.CommandText = ("INSERT INTO t_invFisicoREG(ID, IDsucursal, Codigo, Cantidad, StockActual) SELECT ID, IDSucursal, Codigo, Cantidad, suc" & idsucursal & " FROM q_inv where ID = '" & ultimoID & "' and IDSucursal=  '" & idsucursal & "'")
                cmd.ExecuteNonQuery()
                cmd.CommandText = ("DELETE FROM t_invFisicoREGTEMP where ID = '" & ultimoID & "' and IDSucursal=  '" & idsucursal & "'")
                cmd.ExecuteNonQuery()
                Dim hoy As Date
                hoy = DateTime.Today
                fechafin = hoy.ToString("yyyy/MM/dd")
                cmd.CommandText = ("UPDATE t_invFisicoDetalle SET Verificado= '1', Fechatermino = '" & fechafin & "' where ID = '" & ultimoID & "' and IDSucursal=  '" & idsucursal & "'")
                cmd.ExecuteNonQuery()
                MsgBox("Inventario Cerrado Correctamente", MsgBoxStyle.Information, "inventario Cerrado")
                inventario.Dispose()

            End If

        End If

        ' This block sits outside the checks above, so the menu and invlist are restored even when
        ' no open count was found.
        salirclick()
        MainMenu.TextBox1.Text = "inventarios"
        MainMenu.Button1.Enabled = True
        ' Button2 stays disabled, unlike the other three buttons invcarg turned off.
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = True
        MainMenu.Button4.Enabled = True
        invlist.Hide()
        ' invlist is reattached as an MDI child of MainMenu and placed at its top-left corner
        ' before it is shown.
        invlist.MdiParent = MainMenu
        invlist.StartPosition = CInt("0,0")
        invlist.Left = 0
        invlist.Top = 0
        invlist.Show()
        invlist.WindowState = FormWindowState.Maximized

        ' Refreshes the list so the closed count shows Verificado SI.
        invilist()
    End Sub

    ''' <summary>
    ''' Fills invlist.ListView1 with the branch's count headers whose ID starts with the search
    ''' text, newest IDMAT first. A '%' is appended to the text, so an empty box lists all headers
    ''' and '12' matches IDs such as 12, 120 or 125. Each flag shows SI only when it is exactly '1';
    ''' any other value, including a null, shows NO.
    ''' </summary>
    Public Sub invilist()

        Dim tbl As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where IDSucursal=  '" & idsucursal & "' and ID LIKE ? order by IDMAT DESC")
            cmd.Parameters.AddWithValue("@busq", invlist.txtbusq.Text & "%")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where IDSucursal=  '" & idsucursal & "' and ID LIKE @busq order by IDMAT DESC")
            cmd.Parameters.AddWithValue("@busq", invlist.txtbusq.Text & "%")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If
        invlist.ListView1.Clear()
        Dim ch As New System.Windows.Forms.ColumnHeader
        Dim ch1 As New System.Windows.Forms.ColumnHeader
        Dim ch2 As New System.Windows.Forms.ColumnHeader
        Dim ch3 As New System.Windows.Forms.ColumnHeader
        Dim ch4 As New System.Windows.Forms.ColumnHeader
        Dim ch5 As New System.Windows.Forms.ColumnHeader
        Dim ch6 As New System.Windows.Forms.ColumnHeader
        ' All seven columns are equal, each taking a seventh of the list width.
        Dim wt As Integer = invlist.ListView1.Width
        ch.Text = "ID"
        ch.Width = wt / 7
        ch1.Text = "FechaInicio"
        ch1.Width = wt / 7
        ch2.Text = "FechaFin"
        ch2.Width = wt / 7
        ch3.Text = "Usuario"
        ch3.Width = wt / 7
        ch4.Text = "Actualizado"
        ch4.Width = wt / 7
        ch5.Text = "Vefirificado"
        ch5.Width = wt / 7
        ch6.Text = "Cancelado"
        ch6.Width = wt / 7
        invlist.ListView1.Columns.Clear()
        invlist.ListView1.Columns.Add(ch)
        invlist.ListView1.Columns.Add(ch1)
        invlist.ListView1.Columns.Add(ch2)
        invlist.ListView1.Columns.Add(ch3)
        invlist.ListView1.Columns.Add(ch4)
        invlist.ListView1.Columns.Add(ch5)
        invlist.ListView1.Columns.Add(ch6)
        invlist.ListView1.View = System.Windows.Forms.View.Details
        Dim a As String
        Dim b As String
        Dim c As String

        For Each fila As DataRow In tbl.Rows
            c = fila("Cancelado").ToString
            If c = "1" Then
                c = "SI"
            Else
                c = "NO"
            End If
            b = fila("Verificado").ToString
            If b = "1" Then
                b = "SI"
            Else
                b = "NO"
            End If
            a = fila("Actualizado").ToString
            If a = "1" Then
                a = "SI"
            Else
                a = "NO"

            End If
            invlist.ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {fila.Item("ID").ToString, fila.Item("FechaInicio").ToString, fila.Item("Fechatermino").ToString, fila.Item("Usuario").ToString, a, b, c}))

        Next
        Call showinvlist()

        invlist.ListView1.Height = invlist.Height - invlist.GroupBox1.Height
    End Sub

    ''' <summary>
    ''' Lays out the verification view as Codigo, Descripcion, Conteo and Stock en ese momento. The
    ''' headers are added in that order, not in declaration order, to match the values carglistVERI
    ''' adds. The list takes two thirds of the form height and GroupBox1 takes 0.8 of a third: for a
    ''' 600-pixel form, 400 and 160.
    ''' </summary>
    Public Sub listesctrucinvVERI()
        veriinv.ListView1.Clear()
        Dim wt As Integer = veriinv.ListView1.Width
        Dim c1 As New System.Windows.Forms.ColumnHeader
        Dim c2 As New System.Windows.Forms.ColumnHeader
        Dim c3 As New System.Windows.Forms.ColumnHeader
        Dim c4 As New System.Windows.Forms.ColumnHeader
        Dim c5 As New System.Windows.Forms.ColumnHeader
        Dim c6 As New System.Windows.Forms.ColumnHeader
        c1.Text = "Conteo"
        c1.Width = wt / 9.56
        c2.Text = "Codigo"
        c2.Width = wt / 5.1
        c3.Text = "Descripcion"
        c3.Width = wt / 2.04
        c5.Text = "Stock en ese momento"
        c5.Width = wt / 9.56

        veriinv.ListView1.Columns.Clear()
        veriinv.ListView1.Columns.Add(c2)
        veriinv.ListView1.Columns.Add(c3)
        veriinv.ListView1.Columns.Add(c1)
        veriinv.ListView1.Columns.Add(c5)
        veriinv.ListView1.View = System.Windows.Forms.View.Details
        veriinv.ListView1.Height = veriinv.Height / 3 * 2
        veriinv.GroupBox1.Height = veriinv.Height / 3 * 0.8
        ' Button2 goes to GroupBox1's bottom-right corner, and Button1 sits on the same row,
        ' shifted left by Button2's width plus 2 pixels.
        veriinv.Button2.Left = veriinv.GroupBox1.Width - veriinv.Button2.Width - 2
        veriinv.Button2.Top = veriinv.GroupBox1.Height - veriinv.Button2.Height - 2
        veriinv.Button1.Top = veriinv.Button2.Top
        veriinv.Button1.Left = veriinv.Button2.Left - veriinv.Button2.Width - 2
    End Sub

    ''' <summary>
    ''' Loads veriinv.ComboBox1 with the IDs of the branch's counts that are verified and not
    ''' cancelled, newest IDMAT first. Counts already applied stay in the list; invilistcombosele
    ''' shows that state in CheckBox1.
    ''' </summary>
    Public Sub invilistcombo()

        Dim tbl As New DataTable
        Dim valcampo As String
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where IDSucursal=  '" & idsucursal & "' and Cancelado=  '0' and verificado=  '1' order by IDMAT DESC")
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else

            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where IDSucursal=  '" & idsucursal & "' and Cancelado=  '0' and verificado=  '1' order by IDMAT DESC")
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If

        ' Cleared first so repeated loads do not duplicate IDs.
        veriinv.ComboBox1.Items.Clear()



        For Each fila As DataRow In tbl.Rows
            valcampo = fila("ID").ToString
            veriinv.ComboBox1.Items.Add(valcampo)
        Next

    End Sub

    ''' <summary>
    ''' Shows the header of the count chosen in ComboBox1 and loads its archived rows. Two or more
    ''' headers with that ID and branch are refused. No match leaves the form unchanged, because the
    ''' loop body never runs.
    ''' </summary>
    Public Sub invilistcombosele()
        Dim valaga As String
        Dim tbl As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where IDSucursal=  '" & idsucursal & "' and ID=  ?")
            cmd.Parameters.AddWithValue("@id", veriinv.ComboBox1.Text)
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from t_invFisicoDetalle where IDSucursal=  '" & idsucursal & "' and ID=  @id")
            cmd.Parameters.AddWithValue("@id", veriinv.ComboBox1.Text)
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If

        If tbl.Rows.Count > 1 Then
            MsgBox("Ocurrio un problema el inventario aparece en dos ocaciones.. Comuniquese con soporte.", MsgBoxStyle.Information)
            Exit Sub
        Else

            For Each fila As DataRow In tbl.Rows
                valaga = fila("Actualizado").ToString
                veriinv.TextBox1.Text = fila("IDSucursal").ToString
                veriinv.TextBox2.Text = fila("NombreSucursal").ToString
                veriinv.TextBox3.Text = fila("Usuario").ToString
                veriinv.TextBox4.Text = fila("FechaInicio").ToString
                veriinv.TextBox5.Text = fila("FechaTermino").ToString
                veriinv.TextBox6.Text = fila("FechaActualizado").ToString
                ' Actualizado '1' ticks CheckBox1, the same flag actualizainvVERI sets when it
                ' applies the count to stock.
                If valaga = "1" Then
                    veriinv.CheckBox1.Checked = True

                Else
                    veriinv.CheckBox1.Checked = False
                End If
                ' Called inside the loop, but since more than one row is refused above, it runs at
                ' most once.
                carglistVERI()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reloads veriinv.ListView1 from q_invREG for the ID chosen in ComboBox1 and this branch, in
    ''' the column order set by listesctrucinvVERI. StockActual fills the Stock en ese momento
    ''' column.
    ''' </summary>
    Public Sub carglistVERI()
        Dim tbl As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from q_invREG where ID= ? and IDSucursal= '" & idsucursal & "'")
            cmd.Parameters.AddWithValue("@id", veriinv.ComboBox1.Text)
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
        Else
            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from q_invREG where ID= @id and IDSucursal= '" & idsucursal & "'")
            cmd.Parameters.AddWithValue("@id", veriinv.ComboBox1.Text)
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
        End If

        veriinv.ListView1.Items.Clear()
        For Each fila As DataRow In tbl.Rows
            veriinv.ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {fila.Item("Codigo").ToString, fila.Item("descripcion").ToString, fila.Item("Cantidad").ToString, fila.Item("StockActual").ToString}))

        Next
        Call showveriinv()
    End Sub

    ''' <summary>
    ''' Applies a verified count to stock. After confirmation, for each q_invREG row of the chosen
    ''' ID, it sets the product's suc column for this branch to the counted Cantidad. It then marks
    ''' the header Actualizado '1' with today's FechaActualizado. With idsucursal 2 and code A100
    ''' counted at 7, t_productos.suc2 for A100 becomes 7.
    ''' </summary>
    Public Sub actualizainvVERI()
        Dim actual As Integer
        Dim art As String
        Dim fecha As String
        Dim x As String
        x = MsgBox("Deseas Actualizar el inventario de la Sucursal: (" & veriinv.TextBox2.Text & "). Esto es irreversible.", vbOKCancel)
        ' x holds MsgBox's result as text, and OK converts to '1'.
        If x = "1" Then
        Else
            Exit Sub
        End If
        Dim tbl As New DataTable
        fecha = DateTime.Today.ToString("yyyy/MM/dd")
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim dta As New OleDbDataAdapter
            cmd.CommandText = ("SELECT * from q_invREG where ID = ? and IDSucursal = '" & idsucursal & "'")
            cmd.Parameters.AddWithValue("@id", veriinv.ComboBox1.Text)
            cmd.Connection = DBACC
            dta = New OleDbDataAdapter(cmd)
            dta.Fill(tbl)
            ' The same command is reused for every update. Because AddWithValue appends, clearing
            ' after the select and after each row keeps only the current parameters bound to the
            ' markers.
            cmd.Parameters.Clear()
            For Each fila As DataRow In tbl.Rows
                ' Cantidad passes through the Integer actual, so a fractional count is rounded
                ' before it is stored: '2.5' becomes 2 under VB's banker's rounding.
                actual = fila("Cantidad").ToString
                art = fila("Codigo").ToString
                cmd.CommandText = ("UPDATE t_productos SET suc" & idsucursal & " = ? WHERE Codigo = ?")
                cmd.Parameters.AddWithValue("@cant", actual.ToString)
                cmd.Parameters.AddWithValue("@cod", art)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            Next
            ' Runs after the loop, so the header is flagged only once every product update has
            ' executed without throwing.
            cmd.CommandText = ("UPDATE t_invFisicoDetalle SET Actualizado = '1', FechaActualizado = '" & fecha & "' where ID = ? and IDSucursal = '" & idsucursal & "'")
            cmd.Parameters.AddWithValue("@id", veriinv.ComboBox1.Text)
            cmd.ExecuteNonQuery()
        Else

            Dim cmd As New SqlCommand
            Dim dta As New SqlDataAdapter
            cmd.CommandText = ("SELECT * from q_invREG where ID = @id and IDSucursal = '" & idsucursal & "'")
            cmd.Parameters.AddWithValue("@id", veriinv.ComboBox1.Text)
            cmd.Connection = BDEXP
            dta = New SqlDataAdapter(cmd)
            dta.Fill(tbl)
            cmd.Parameters.Clear()
            For Each fila As DataRow In tbl.Rows
                actual = fila("Cantidad").ToString
                art = fila("Codigo").ToString
                cmd.CommandText = ("UPDATE t_productos SET suc" & idsucursal & " = @cant WHERE Codigo = @cod")
                cmd.Parameters.AddWithValue("@cant", actual.ToString)
                cmd.Parameters.AddWithValue("@cod", art)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            Next
            cmd.CommandText = ("UPDATE t_invFisicoDetalle SET Actualizado = '1', FechaActualizado = '" & fecha & "' where ID = @id and IDSucursal = '" & idsucursal & "'")
            cmd.Parameters.AddWithValue("@id", veriinv.ComboBox1.Text)
            cmd.ExecuteNonQuery()
        End If

        MsgBox("Se ha Actualizado Correctamente el Inventario", MsgBoxStyle.Information)
        ' The form is updated from the local values instead of reading the header again.
        veriinv.TextBox6.Text = fecha
        veriinv.CheckBox1.Checked = True
    End Sub

End Module
