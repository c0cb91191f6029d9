''' <summary>
''' Manages client records in t_clientes: lists them into the clientes form's ListView, loads one
''' into the clientesalta form, validates and inserts or updates it, and maintains the three lookup
''' lists in t_regiones. Each database step branches on TIPCON, using OleDb on DBACC when it is 1
''' and SqlClient on BDEXP otherwise, with identical SQL apart from parameter markers. clientefill
''' must run before clienteupdate, since it stores the ID, name and phone that the update reads back
''' from labels. clientealta calls idclienteadd, which leaves the new ID in cliid. Both save paths
''' end by disposing clientesalta and calling clientelist.
''' </summary>
Module MODclientes
    ''' <summary>
    ''' Holds the next client ID. idclienteadd sets it and clientealta's insert reads it. It keeps
    ''' its old value until idclienteadd runs again, so the two calls must stay paired and in that
    ''' order.
    ''' </summary>
    Dim cliid As Integer
    ''' <summary>
    ''' Rebuilds the clientes ListView from the t_clientes rows whose Nombre starts with the text in
    ''' txtbusq, sorted by name. Columns are recreated on every call, so the layout follows the
    ''' current ListView width. Values are shown as text, with credit and balance as currency and
    ''' the active flag as SI or NO. clientealta and clienteupdate call it to refresh the list after
    ''' a save.
    ''' </summary>
    Public Sub clientelist()
        Dim dt As New DataTable
        Dim desc As String
        Dim widthz As Integer
        Dim cabezera1 As New ColumnHeader
        Dim cabezera2 As New ColumnHeader
        Dim cabezera3 As New ColumnHeader
        Dim cabezera4 As New ColumnHeader
        Dim cabezera5 As New ColumnHeader
        Dim cabezera6 As New ColumnHeader
        Dim cabezera7 As New ColumnHeader
        Dim cabezera8 As New ColumnHeader
        Dim adat As String
        Dim saldzz As Decimal

        ' The ListView stays hidden while its columns and items are rebuilt and is shown again
        ' only at the end, so a half-filled list is never on screen.
        clientes.ListView1.Visible = False

        ' TIPCON = 1 selects the OleDb branch on DBACC, and any other value takes the SqlClient
        ' branch on BDEXP. Both branches fill the same DataTable with the same columns, so the
        ' code after End If works the same whichever one ran.
        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            ' OleDb ignores parameter names and binds by position, so each ? is filled in the
            ' order the parameters are added. Here there is only one.
            oleCmd.CommandText = "SELECT ID,Nombre,Telefono,Email,NDescuento,LimiteCredito,Balance,Activo from t_clientes where Nombre LIKE ? order by Nombre asc"
            ' Appending % makes this a prefix search: "Ga" matches "Garcia" and "Gamez", and an
            ' empty search box matches every client.
            oleCmd.Parameters.AddWithValue("@nombre", clientes.txtbusq.Text & "%")
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT ID,Nombre,Telefono,Email,NDescuento,LimiteCredito,Balance,Activo from t_clientes where Nombre LIKE @nombre order by Nombre asc"
            sqlCmd.Parameters.AddWithValue("@nombre", clientes.txtbusq.Text & "%")
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If

        ' Clear removes both items and columns, so only the headers built below appear in the
        ' view.
        clientes.ListView1.Clear()

        ' Column widths are fixed fractions of the ListView width. For a 1500-pixel view, ID gets
        ' 1500/15 = 100, Nombre 1500/3.75 = 400, E-mail 1500/5 = 300, and each of the other five
        ' columns 1500/10.71 ≈ 140. These add up to the full 1500. The Double results are
        ' converted to Integer when assigned to Width.
        widthz = clientes.ListView1.Width
        cabezera1.Text = "ID"
        cabezera1.Width = widthz / 15
        cabezera2.Text = "Nombre"
        cabezera2.Width = widthz / 3.75
        cabezera3.Text = "Telefono"
        cabezera3.Width = widthz / 10.71
        cabezera4.Text = "E-mail"
        cabezera4.Width = widthz / 5.0
        cabezera5.Text = "Descuento"
        cabezera5.Width = widthz / 10.71
        cabezera6.Text = "Credito"
        cabezera6.Width = widthz / 10.71
        cabezera7.Text = "Debe"
        cabezera7.Width = widthz / 10.71
        cabezera8.Text = "Activo"
        cabezera8.Width = widthz / 10.71

        ' The headers are added in the same order as the eight strings in each ListViewItem below.
        ' Reordering one without the other puts values under the wrong headers.
        clientes.ListView1.Columns.Clear()
        clientes.ListView1.Columns.Add(cabezera1)
        clientes.ListView1.Columns.Add(cabezera2)
        clientes.ListView1.Columns.Add(cabezera3)
        clientes.ListView1.Columns.Add(cabezera4)
        clientes.ListView1.Columns.Add(cabezera5)
        clientes.ListView1.Columns.Add(cabezera6)
        clientes.ListView1.Columns.Add(cabezera7)
        clientes.ListView1.Columns.Add(cabezera8)
        ' Details view is what makes the column headers and subitems appear at all.
        clientes.ListView1.View = View.Details

        For Each Rows As DataRow In dt.Rows

            ' A row whose ID is 0 is never listed. Every other ID produces one item.
            If Rows("ID").ToString() = "0" Then
            Else

                ' Only the exact text "1" counts as active and is shown as SI. Any other value,
                ' including an empty field, is shown as NO.
                adat = Rows("Activo").ToString()
                If adat = "1" Then
                    adat = "SI"
                Else
                    adat = "NO"
                End If

                ' Val reads the leading number from the text and gives 0 for an empty or
                ' non-numeric value, so a bad Balance shows as zero instead of failing.
                ' Decimal.Round then keeps two decimals, e.g. 1234.567 becomes 1234.57, before
                ' FormatCurrency formats it.
                saldzz = CDec(Val(Rows("Balance").ToString))
                saldzz = Decimal.Round(saldzz, 2)

                ' Subitem order is ID, name, phone, e-mail, discount, credit limit, balance,
                ' active, matching the headers. LimiteCredito is formatted straight from its text,
                ' while the balance uses the rounded saldzz value.
                clientes.ListView1.Items.Add(New ListViewItem(New String() {Rows("ID").ToString, _
                                             Rows("Nombre").ToString, _
                                             Rows("Telefono").ToString, _
                                             Rows("Email").ToString, _
                                             Rows("NDescuento").ToString, _
                                             FormatCurrency(Rows("LimiteCredito").ToString), _
                                             FormatCurrency(saldzz), _
                                             adat}))
            End If
        Next
        showclientes()
        ' The list is sized relative to the form. A 600-pixel form with a 100-pixel GroupBox1
        ' gives a list 600 - 150 = 450 pixels high.
        clientes.ListView1.Height = clientes.Height - (clientes.GroupBox1.Height * 1.5)
        clientes.ListView1.Visible = True
    End Sub
    ''' <summary>
    ''' Loads the client whose ID is in clientes.TextBox1 into clientesalta for editing. It keeps
    ''' the original name and phone for clienteupdate, disables four MainMenu buttons, refills the
    ''' region combo lists, and swaps the clientes form for clientesalta inside MainMenu.
    ''' </summary>
    Public Sub clientefill()
        Dim dt As New DataTable
        Dim seluser As String = ""
        Dim st As String

        seluser = clientes.TextBox1.Text
        ' With no ID, nothing is queried and both forms are left as they are.
        If seluser = "" Then
            MsgBox("Selecciona un Cliente a editar", MsgBoxStyle.Information)
            Exit Sub
        End If

        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            ' The ID is passed as the text from the box. Only one row is expected, since the
            ' insert path takes IDs from the single counter in t_ids.
            oleCmd.CommandText = "SELECT * from t_clientes where ID = ?"
            oleCmd.Parameters.AddWithValue("@id", seluser)
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_clientes where ID = @id"
            sqlCmd.Parameters.AddWithValue("@id", seluser)
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If

        ' The code reads dt.Rows(0) directly, so the ID must match an existing row. With no match,
        ' indexing the empty Rows collection raises an exception before any field is filled.
        clientesalta.LabelID.Text = dt.Rows(0)("ID").ToString
        clientesalta.TextBox1.Text = dt.Rows(0)("Nombre").ToString
        clientesalta.TextBox11.Text = dt.Rows(0)("NombreComercial").ToString
        clientesalta.TextBox12.Text = dt.Rows(0)("NoExterior").ToString
        clientesalta.TextBox13.Text = dt.Rows(0)("NoInterior").ToString
        clientesalta.TextBox14.Text = dt.Rows(0)("Referencia").ToString
        clientesalta.TextBox15.Text = dt.Rows(0)("NumCuentaCliente").ToString
        ' Label29 keeps the name as loaded. clienteupdate compares the edited name with it, so
        ' keeping the client's own name does not count as a duplicate.
        clientesalta.Label29.Text = dt.Rows(0)("Nombre").ToString
        clientesalta.TextBox2.Text = dt.Rows(0)("Rfc").ToString
        clientesalta.TextBox3.Text = dt.Rows(0)("Calle").ToString
        clientesalta.TextBox4.Text = dt.Rows(0)("Colonia").ToString
        clientesalta.TextBox5.Text = dt.Rows(0)("Cp").ToString
        clientesalta.ComboBox1.Text = dt.Rows(0)("Ciudad").ToString
        clientesalta.ComboBox2.Text = dt.Rows(0)("Estado").ToString
        clientesalta.ComboBox3.Text = dt.Rows(0)("Pais").ToString
        clientesalta.TextBox6.Text = dt.Rows(0)("Contacto").ToString
        clientesalta.TextBox7.Text = dt.Rows(0)("Telefono").ToString
        ' Label28 likewise keeps the loaded phone for clienteupdate's duplicate-phone check.
        clientesalta.Label28.Text = dt.Rows(0)("Telefono").ToString
        clientesalta.TextBox8.Text = dt.Rows(0)("Email").ToString
        clientesalta.TextBox9.Text = dt.Rows(0)("Fax").ToString
        clientesalta.ComboBox4.Text = dt.Rows(0)("NDescuento").ToString
        clientesalta.TextBox10.Text = dt.Rows(0)("LimiteCredito").ToString
        clientesalta.ComboBox5.Text = dt.Rows(0)("Terminos").ToString

        ' Comparing the text with the number 1 converts it: "1" checks the box and "0" clears it.
        ' An empty or non-numeric value raises a conversion error here.
        st = dt.Rows(0)("Activo").ToString
        If st = 1 Then
            clientesalta.CheckBox1.Checked = True
        Else
            clientesalta.CheckBox1.Checked = False
        End If

        ' The four MainMenu buttons stay disabled while the edit form is open. clientealta and
        ' clienteupdate re-enable buttons 1, 2 and 4 after a successful save.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False

        clientesalta.Button1.Visible = True

        ' The three region lists are reloaded so ComboBox1, ComboBox2 and ComboBox3 offer the
        ' current cities, states and countries. Their Text was already set from the record above.
        cliregion1()
        cliregion2()
        cliregion3()

        ' clientes is hidden rather than closed. clientesalta opens as an MDI child of MainMenu at
        ' its top-left corner.
        clientes.Hide()
        clientesalta.MdiParent = MainMenu
        clientesalta.StartPosition = "0,0"
        clientesalta.Left = 0
        clientesalta.Top = 0
        clientesalta.Show()

        ' The ID box is cleared after loading, so another edit needs a new ID in it.
        clientes.TextBox1.Clear()
    End Sub
    ''' <summary>
    ''' Creates a client from the clientesalta fields. Checks run in a fixed order: required fields,
    ''' default zeros for discount, credit and terms, numeric checks, then unique phone and name.
    ''' The first failure shows a message, focuses the control and returns without writing anything.
    ''' Only after every check passes is a new ID taken and the row inserted. The edit form is then
    ''' closed and the client list shown again.
    ''' </summary>
    Public Sub clientealta()

        Dim ndescuento As String
        Dim terminos As String
        Dim cc As String
        Dim ee As String
        Dim estatus As String
        Dim limitecredito As String
        Dim nid As String
        Dim razo As String
        Dim calle As String
        Dim numex As String
        Dim numin As String
        Dim coll As String
        Dim casp As String
        Dim sstate As String
        Dim pais As String
        Dim refe As String
        Dim nomc As String
        Dim rfcc As String
        Dim cntnm As String
        Dim tele As String
        Dim mail As String
        Dim fax As String
        Dim nacu As String

        nacu = clientesalta.TextBox15.Text
        razo = clientesalta.TextBox1.Text
        nomc = clientesalta.TextBox11.Text
        rfcc = clientesalta.TextBox2.Text
        calle = clientesalta.TextBox3.Text
        numex = clientesalta.TextBox12.Text
        numin = clientesalta.TextBox13.Text
        coll = clientesalta.TextBox4.Text
        casp = clientesalta.TextBox5.Text
        cc = clientesalta.ComboBox1.Text
        sstate = clientesalta.ComboBox2.Text
        pais = clientesalta.ComboBox3.Text
        cntnm = clientesalta.TextBox6.Text
        tele = clientesalta.TextBox7.Text
        mail = clientesalta.TextBox8.Text
        fax = clientesalta.TextBox9.Text
        ndescuento = clientesalta.ComboBox4.Text
        limitecredito = clientesalta.TextBox10.Text
        terminos = clientesalta.ComboBox5.Text
        refe = clientesalta.TextBox14.Text

        ' The check box maps to the text "1" or "0" stored in Activo, the same values clientelist
        ' and clientefill read back.
        If clientesalta.CheckBox1.Checked = True Then
            estatus = "1"
        Else
            estatus = "0"
        End If

        ' Required fields are checked one at a time. Contact, e-mail, fax, interior number,
        ' reference and account number may be left empty.
        If razo = "" Then
            MsgBox("Favor de escribir la Razon Social", MsgBoxStyle.Exclamation)
            clientesalta.TextBox1.Focus()
            Exit Sub
        End If

        If nomc = "" Then
            MsgBox("Favor de escribir el Nombre Comercial", MsgBoxStyle.Exclamation)
            clientesalta.TextBox11.Focus()
            Exit Sub
        End If

        If rfcc = "" Then
            MsgBox("Favor de escribir el RFC del cliente", MsgBoxStyle.Exclamation)
            clientesalta.TextBox2.Focus()
            Exit Sub
        End If

        If calle = "" Then
            MsgBox("Favor de escribir la calle", MsgBoxStyle.Exclamation)
            clientesalta.TextBox3.Focus()
            Exit Sub
        End If

        If numex = "" Then
            MsgBox("Favor de escribir el Numero Exterior", MsgBoxStyle.Exclamation)
            clientesalta.TextBox12.Focus()
            Exit Sub
        End If

        If coll = "" Then
            MsgBox("Favor de escribir la colonia del cliente", MsgBoxStyle.Exclamation)
            clientesalta.TextBox4.Focus()
            Exit Sub
        End If

        If casp = "" Then
            MsgBox("Favor de escribir el CP del cliente", MsgBoxStyle.Exclamation)
            clientesalta.TextBox5.Focus()
            Exit Sub
        End If

        If cc = "" Then
            MsgBox("Favor de seleccionar la Ciudad del cliente", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox1.Focus()
            Exit Sub
        End If

        If sstate = "" Then
            MsgBox("Favor de seleccionar el Estado del cliente", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox2.Focus()
            Exit Sub
        End If

        If pais = "" Then
            MsgBox("Favor de seleccionar el Pais del cliente", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox3.Focus()
            Exit Sub
        End If

        If tele = "" Then
            MsgBox("Favor de escribir el Telefono del cliente", MsgBoxStyle.Exclamation)
            clientesalta.TextBox7.Focus()
            Exit Sub
        End If

        ' A blank discount, credit limit or terms becomes "0" before the numeric checks. Leaving
        ' them empty is accepted, while text such as "abc" is rejected.
        If ndescuento = "" Then
            ndescuento = "0"
        End If
        If limitecredito = "" Then
            limitecredito = "0"
        End If
        If terminos = "" Then
            terminos = "0"
        End If

        ' IsNumeric accepts values such as "64000" or "12.5". On failure the field or combo text
        ' is emptied and focus returns to it.
        If IsNumeric(casp) = True Then
        Else
            MsgBox("Solo valores numericos en el Codigo Postal", MsgBoxStyle.Exclamation)
            clientesalta.TextBox5.Clear()
            clientesalta.TextBox5.Focus()
            Exit Sub
        End If

        If IsNumeric(ndescuento) = True Then
        Else
            MsgBox("Solo valores numericos en DESCUENTO", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox4.Text = ""
            clientesalta.ComboBox4.Focus()
            Exit Sub
        End If

        If IsNumeric(limitecredito) = True Then
        Else
            MsgBox("Solo valores numericos en CREDITO", MsgBoxStyle.Exclamation)
            clientesalta.TextBox10.Clear()
            clientesalta.TextBox10.Focus()
            Exit Sub
        End If

        If IsNumeric(terminos) = True Then
        Else
            MsgBox("Solo valores numericos en TERMINOS", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox5.Text = ""
            clientesalta.ComboBox5.Focus()
            Exit Sub
        End If

        ' A phone number may belong to only one client, so any existing row with the same telefono
        ' stops the insert.
        Dim dt As New DataTable

        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT * from t_clientes where telefono = ?"
            oleCmd.Parameters.AddWithValue("@telefono", tele)
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_clientes where telefono = @telefono"
            sqlCmd.Parameters.AddWithValue("@telefono", tele)
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If

        If dt.Rows.Count = 0 Then
        Else
            MsgBox("El telefono que se esta registrando ya existe, no se puede repetir.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' dt is reused for the name check. Clear drops the phone-check rows but keeps the columns,
        ' which match because both queries read t_clientes.
        dt.Clear()

        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT * from t_clientes where Nombre = ?"
            oleCmd.Parameters.AddWithValue("@nombre", razo)
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_clientes where Nombre = @nombre"
            sqlCmd.Parameters.AddWithValue("@nombre", razo)
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If

        ' The same rule applies to the business name: a row with the same Nombre blocks the
        ' insert.
        If dt.Rows.Count = 0 Then
        Else
            MsgBox("La Razon Social del cliente que se esta registrando ya existe, no se puede repetir.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The ID is taken only after every check has passed, so a rejected entry does not advance
        ' the counter in t_ids. idclienteadd leaves the new value in cliid for the insert below.
        idclienteadd()

        If TIPCON = 1 Then 'Access Sistema General de Sucursales
            Dim oleCmd As New OleDb.OleDbCommand
            oleCmd.Connection = DBACC
            ' Twenty-four columns receive 22 parameters, because Balance starts at the literal '0'
            ' and IDTERMINAL at an empty string. OleDb binds by position, so the AddWithValue
            ' calls must follow the column order, ending with @numcuenta.
            oleCmd.CommandText = " INSERT INTO t_clientes ([ID],[Nombre],[Rfc],[Colonia],[CP],[Ciudad],[Estado],[Pais],[Contacto],[Telefono],[Email],[Fax],[NDescuento],[LimiteCredito],[Balance],[Terminos],[Activo],[NombreComercial],[Calle],[NoExterior],[NoInterior],[Referencia],[NumCuentaCliente],[IDTERMINAL]) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0',?,?,?,?,?,?,?,?,'')"
            oleCmd.Parameters.AddWithValue("@id", CStr(cliid))
            oleCmd.Parameters.AddWithValue("@nombre", razo)
            oleCmd.Parameters.AddWithValue("@rfc", rfcc)
            oleCmd.Parameters.AddWithValue("@colonia", coll)
            oleCmd.Parameters.AddWithValue("@cp", casp)
            oleCmd.Parameters.AddWithValue("@ciudad", cc)
            oleCmd.Parameters.AddWithValue("@estado", sstate)
            oleCmd.Parameters.AddWithValue("@pais", pais)
            oleCmd.Parameters.AddWithValue("@contacto", cntnm)
            oleCmd.Parameters.AddWithValue("@telefono", tele)
            oleCmd.Parameters.AddWithValue("@email", mail)
            oleCmd.Parameters.AddWithValue("@fax", fax)
            oleCmd.Parameters.AddWithValue("@ndescuento", ndescuento)
            oleCmd.Parameters.AddWithValue("@limitecredito", limitecredito)
            oleCmd.Parameters.AddWithValue("@terminos", terminos)
            oleCmd.Parameters.AddWithValue("@activo", estatus)
            oleCmd.Parameters.AddWithValue("@nombrecomercial", nomc)
            oleCmd.Parameters.AddWithValue("@calle", calle)
            oleCmd.Parameters.AddWithValue("@noexterior", numex)
            oleCmd.Parameters.AddWithValue("@nointerior", numin)
            oleCmd.Parameters.AddWithValue("@referencia", refe)
            oleCmd.Parameters.AddWithValue("@numcuenta", nacu)
            ' ExecuteNonQuery, unlike an adapter's Fill, does not open the connection itself, so
            ' DBACC must already be open here.
            oleCmd.ExecuteNonQuery()
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            sqlCmd.Connection = BDEXP
            ' SqlClient binds the @names, so parameter order does not matter in this branch. The
            ' literal '0' balance and empty IDTERMINAL match the OleDb branch.
            sqlCmd.CommandText = " INSERT INTO t_clientes ([ID],[Nombre],[Rfc],[Colonia],[CP],[Ciudad],[Estado],[Pais],[Contacto],[Telefono],[Email],[Fax],[NDescuento],[LimiteCredito],[Balance],[Terminos],[Activo],[NombreComercial],[Calle],[NoExterior],[NoInterior],[Referencia],[NumCuentaCliente],[IDTERMINAL]) Values (@id,@nombre,@rfc,@colonia,@cp,@ciudad,@estado,@pais,@contacto,@telefono,@email,@fax,@ndescuento,@limitecredito,'0',@terminos,@activo,@nombrecomercial,@calle,@noexterior,@nointerior,@referencia,@numcuenta,'')"
            sqlCmd.Parameters.AddWithValue("@id", CStr(cliid))
            sqlCmd.Parameters.AddWithValue("@nombre", razo)
            sqlCmd.Parameters.AddWithValue("@rfc", rfcc)
            sqlCmd.Parameters.AddWithValue("@colonia", coll)
            sqlCmd.Parameters.AddWithValue("@cp", casp)
            sqlCmd.Parameters.AddWithValue("@ciudad", cc)
            sqlCmd.Parameters.AddWithValue("@estado", sstate)
            sqlCmd.Parameters.AddWithValue("@pais", pais)
            sqlCmd.Parameters.AddWithValue("@contacto", cntnm)
            sqlCmd.Parameters.AddWithValue("@telefono", tele)
            sqlCmd.Parameters.AddWithValue("@email", mail)
            sqlCmd.Parameters.AddWithValue("@fax", fax)
            sqlCmd.Parameters.AddWithValue("@ndescuento", ndescuento)
            sqlCmd.Parameters.AddWithValue("@limitecredito", limitecredito)
            sqlCmd.Parameters.AddWithValue("@terminos", terminos)
            sqlCmd.Parameters.AddWithValue("@activo", estatus)
            sqlCmd.Parameters.AddWithValue("@nombrecomercial", nomc)
            sqlCmd.Parameters.AddWithValue("@calle", calle)
            sqlCmd.Parameters.AddWithValue("@noexterior", numex)
            sqlCmd.Parameters.AddWithValue("@nointerior", numin)
            sqlCmd.Parameters.AddWithValue("@referencia", refe)
            sqlCmd.Parameters.AddWithValue("@numcuenta", nacu)
            sqlCmd.ExecuteNonQuery()
        End If

        ' The edit form is disposed before salirclick runs. MainMenu and the clientes form are
        ' then put back into their list state.
        clientesalta.Dispose()
        salirclick()

        ' MainMenu.TextBox1 is set to "clientes", and buttons 1, 2 and 4 are enabled again.
        ' Button3 stays disabled.
        MainMenu.TextBox1.Text = "clientes"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True

        clientes.Hide()
        clientes.MdiParent = MainMenu
        clientes.StartPosition = "0,0"
        clientes.Left = 0
        clientes.Top = 0
        clientes.Show()
        clientes.WindowState = FormWindowState.Maximized
        ' The list is rebuilt with whatever search text is still in txtbusq. The new client
        ' appears only if its name matches that prefix.
        clientelist()

    End Sub
    ''' <summary>
    ''' Reserves the next client ID. It reads the counter in the Num column of the t_ids row, adds
    ''' one, stores the result in cliid and writes it back.
    ''' </summary>
    Sub idclienteadd()
        Dim ol As New DataTable
        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            ' ID is compared as the text '1', the counter row used here for client IDs.
            oleCmd.CommandText = "SELECT * from t_ids where ID = '1'"
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(ol)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_ids where ID = '1'"
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(ol)
        End If

        ' Val turns the stored text into a number. With Num = "57", the new ID is 58 and Num
        ' becomes "58"; an empty Num gives 1. Rows(0) requires the counter row to exist.
        cliid = Val(ol.Rows(0)("Num").ToString) + 1
        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            oleCmd.Connection = DBACC
            ' Writing the new value back means the next call starts from it, so each call hands
            ' out a fresh number even if the insert that follows fails.
            oleCmd.CommandText = "UPDATE t_ids SET Num = ? where id = '1'"
            oleCmd.Parameters.AddWithValue("@num", CStr(cliid))
            oleCmd.ExecuteNonQuery()
        Else
            Dim sqlCmd As New SqlClient.SqlCommand
            sqlCmd.Connection = BDEXP
            sqlCmd.CommandText = "UPDATE t_ids SET Num = @num where id = '1'"
            sqlCmd.Parameters.AddWithValue("@num", CStr(cliid))
            sqlCmd.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Saves edits to the client loaded by clientefill, identified by the ID in
    ''' clientesalta.LabelID. Validation matches clientealta, but the duplicate checks accept the
    ''' client's own original phone and name, which clientefill stored in Label28 and Label29. The
    ''' UPDATE leaves Balance and IDTERMINAL untouched, so the balance survives an edit.
    ''' </summary>
    Public Sub clienteupdate()

        Dim ndescuento As String
        Dim terminos As String
        Dim cc As String
        Dim ee As String
        Dim estatus As String
        Dim limitecredito As String
        Dim nid As String
        Dim razo As String
        Dim calle As String
        Dim numex As String
        Dim numin As String
        Dim coll As String
        Dim casp As String
        Dim sstate As String
        Dim pais As String
        Dim refe As String
        Dim nomc As String
        Dim rfcc As String
        Dim cntnm As String
        Dim tele As String
        Dim mail As String
        Dim fax As String
        Dim nacu As String

        ' LabelID holds the ID that clientefill loaded, and it becomes the WHERE key of the
        ' UPDATE.
        nid = clientesalta.LabelID.Text
        razo = clientesalta.TextBox1.Text
        nomc = clientesalta.TextBox11.Text
        rfcc = clientesalta.TextBox2.Text
        calle = clientesalta.TextBox3.Text
        numex = clientesalta.TextBox12.Text
        numin = clientesalta.TextBox13.Text
        coll = clientesalta.TextBox4.Text
        casp = clientesalta.TextBox5.Text
        cc = clientesalta.ComboBox1.Text
        sstate = clientesalta.ComboBox2.Text
        pais = clientesalta.ComboBox3.Text
        cntnm = clientesalta.TextBox6.Text
        tele = clientesalta.TextBox7.Text
        mail = clientesalta.TextBox8.Text
        fax = clientesalta.TextBox9.Text
        ndescuento = clientesalta.ComboBox4.Text
        limitecredito = clientesalta.TextBox10.Text
        terminos = clientesalta.ComboBox5.Text
        refe = clientesalta.TextBox14.Text
        nacu = clientesalta.TextBox15.Text

        If clientesalta.CheckBox1.Checked = True Then
            estatus = "1"
        Else
            estatus = "0"
        End If

        ' The required-field checks, defaults and numeric checks below repeat clientealta's, in
        ' the same order and with the same messages.
        If razo = "" Then
            MsgBox("Favor de escribir la Razon Social", MsgBoxStyle.Exclamation)
            clientesalta.TextBox1.Focus()
            Exit Sub
        End If

        If nomc = "" Then
            MsgBox("Favor de escribir el Nombre Comercial", MsgBoxStyle.Exclamation)
            clientesalta.TextBox11.Focus()
            Exit Sub
        End If

        If rfcc = "" Then
            MsgBox("Favor de escribir el RFC del cliente", MsgBoxStyle.Exclamation)
            clientesalta.TextBox2.Focus()
            Exit Sub
        End If

        If calle = "" Then
            MsgBox("Favor de escribir la calle", MsgBoxStyle.Exclamation)
            clientesalta.TextBox3.Focus()
            Exit Sub
        End If

        If numex = "" Then
            MsgBox("Favor de escribir el Numero Exterior", MsgBoxStyle.Exclamation)
            clientesalta.TextBox12.Focus()
            Exit Sub
        End If

        If coll = "" Then
            MsgBox("Favor de escribir la colonia del cliente", MsgBoxStyle.Exclamation)
            clientesalta.TextBox4.Focus()
            Exit Sub
        End If

        If casp = "" Then
            MsgBox("Favor de escribir el CP del cliente", MsgBoxStyle.Exclamation)
            clientesalta.TextBox5.Focus()
            Exit Sub
        End If

        If cc = "" Then
            MsgBox("Favor de seleccionar la Ciudad del cliente", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox1.Focus()
            Exit Sub
        End If

        If sstate = "" Then
            MsgBox("Favor de seleccionar el Estado del cliente", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox2.Focus()
            Exit Sub
        End If

        If pais = "" Then
            MsgBox("Favor de seleccionar el Pais del cliente", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox3.Focus()
            Exit Sub
        End If

        If tele = "" Then
            MsgBox("Favor de escribir el Telefono del cliente", MsgBoxStyle.Exclamation)
            clientesalta.TextBox7.Focus()
            Exit Sub
        End If

        If ndescuento = "" Then
            ndescuento = "0"
        End If
        If limitecredito = "" Then
            limitecredito = "0"
        End If
        If terminos = "" Then
            terminos = "0"
        End If

        If IsNumeric(casp) = True Then
        Else
            MsgBox("Solo valores numericos en el Codigo Postal", MsgBoxStyle.Exclamation)
            clientesalta.TextBox5.Clear()
            clientesalta.TextBox5.Focus()
            Exit Sub
        End If

        If IsNumeric(ndescuento) = True Then
        Else
            MsgBox("Solo valores numericos en DESCUENTO", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox4.Text = ""
            clientesalta.ComboBox4.Focus()
            Exit Sub
        End If

        If IsNumeric(limitecredito) = True Then
        Else
            MsgBox("Solo valores numericos en CREDITO", MsgBoxStyle.Exclamation)
            clientesalta.TextBox10.Clear()
            clientesalta.TextBox10.Focus()
            Exit Sub
        End If

        If IsNumeric(terminos) = True Then
        Else
            MsgBox("Solo valores numericos en TERMINOS", MsgBoxStyle.Exclamation)
            clientesalta.ComboBox5.Text = ""
            clientesalta.ComboBox5.Focus()
            Exit Sub
        End If

        Dim dt As New DataTable
        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT * from t_clientes where telefono = ?"
            oleCmd.Parameters.AddWithValue("@telefono", tele)
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_clientes where telefono = @telefono"
            sqlCmd.Parameters.AddWithValue("@telefono", tele)
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If

        ' An existing phone is accepted only if it equals the phone loaded into Label28. A client
        ' keeping phone 123 finds its own row and passes, while switching to a phone held by
        ' another client is refused. A phone not found at all always passes.
        If dt.Rows.Count = 0 Then
        Else
            Dim verifyy As String
            verifyy = clientesalta.Label28.Text
            If verifyy = tele Then
            Else
                MsgBox("El telefono que se esta registrando ya existe, no se puede repetir.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        dt.Clear()

        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT * from t_clientes where nombre = ?"
            oleCmd.Parameters.AddWithValue("@nombre", razo)
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_clientes where nombre = @nombre"
            sqlCmd.Parameters.AddWithValue("@nombre", razo)
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If

        ' The name check follows the same rule against Label29: a client may keep its own name but
        ' not take another client's.
        If dt.Rows.Count = 0 Then
        Else
            Dim verifyy As String
            verifyy = clientesalta.Label29.Text
            If verifyy = razo Then
            Else
                MsgBox("El nombre del cliente que se esta registrando ya existe, no se puede repetir.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If


        If TIPCON = 1 Then 'Access Sistema General de Sucursales
            Dim oleCmd As New OleDb.OleDbCommand
            oleCmd.Connection = DBACC
            ' The SET list starts with NumCuentaCliente and ends with Referencia, and ID is the
            ' last ?. With positional OleDb binding, @numcuenta must be added first and @id last,
            ' 22 parameters in all.
            oleCmd.CommandText = "UPDATE t_clientes SET NumCuentaCliente = ?, Nombre = ?,Rfc = ?,Colonia = ?,Cp = ?,Ciudad = ?,Estado = ?,Pais = ?,Contacto = ?,Telefono = ?,Email = ?,Fax = ?,NDescuento = ?,LimiteCredito = ?,Terminos = ?,Activo = ?,NombreComercial = ?,Calle = ?,NoExterior = ?,NoInterior = ?,Referencia = ? where ID = ?"
            oleCmd.Parameters.AddWithValue("@numcuenta", nacu)
            oleCmd.Parameters.AddWithValue("@nombre", razo)
            oleCmd.Parameters.AddWithValue("@rfc", rfcc)
            oleCmd.Parameters.AddWithValue("@colonia", coll)
            oleCmd.Parameters.AddWithValue("@cp", casp)
            oleCmd.Parameters.AddWithValue("@ciudad", cc)
            oleCmd.Parameters.AddWithValue("@estado", sstate)
            oleCmd.Parameters.AddWithValue("@pais", pais)
            oleCmd.Parameters.AddWithValue("@contacto", cntnm)
            oleCmd.Parameters.AddWithValue("@telefono", tele)
            oleCmd.Parameters.AddWithValue("@email", mail)
            oleCmd.Parameters.AddWithValue("@fax", fax)
            oleCmd.Parameters.AddWithValue("@ndescuento", ndescuento)
            oleCmd.Parameters.AddWithValue("@limitecredito", limitecredito)
            oleCmd.Parameters.AddWithValue("@terminos", terminos)
            oleCmd.Parameters.AddWithValue("@activo", estatus)
            oleCmd.Parameters.AddWithValue("@nombrecomercial", nomc)
            oleCmd.Parameters.AddWithValue("@calle", calle)
            oleCmd.Parameters.AddWithValue("@noexterior", numex)
            oleCmd.Parameters.AddWithValue("@nointerior", numin)
            oleCmd.Parameters.AddWithValue("@referencia", refe)
            oleCmd.Parameters.AddWithValue("@id", nid)
            oleCmd.ExecuteNonQuery()
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            sqlCmd.Connection = BDEXP
            ' Balance is absent from the SET list, so whatever balance the client has is kept.
            sqlCmd.CommandText = "UPDATE t_clientes SET NumCuentaCliente = @numcuenta, Nombre = @nombre,Rfc = @rfc,Colonia = @colonia,Cp = @cp,Ciudad = @ciudad,Estado = @estado,Pais = @pais,Contacto = @contacto,Telefono = @telefono,Email = @email,Fax = @fax,NDescuento = @ndescuento,LimiteCredito = @limitecredito,Terminos = @terminos,Activo = @activo,NombreComercial = @nombrecomercial,Calle = @calle,NoExterior = @noexterior,NoInterior = @nointerior,Referencia = @referencia where ID = @id"
            sqlCmd.Parameters.AddWithValue("@numcuenta", nacu)
            sqlCmd.Parameters.AddWithValue("@nombre", razo)
            sqlCmd.Parameters.AddWithValue("@rfc", rfcc)
            sqlCmd.Parameters.AddWithValue("@colonia", coll)
            sqlCmd.Parameters.AddWithValue("@cp", casp)
            sqlCmd.Parameters.AddWithValue("@ciudad", cc)
            sqlCmd.Parameters.AddWithValue("@estado", sstate)
            sqlCmd.Parameters.AddWithValue("@pais", pais)
            sqlCmd.Parameters.AddWithValue("@contacto", cntnm)
            sqlCmd.Parameters.AddWithValue("@telefono", tele)
            sqlCmd.Parameters.AddWithValue("@email", mail)
            sqlCmd.Parameters.AddWithValue("@fax", fax)
            sqlCmd.Parameters.AddWithValue("@ndescuento", ndescuento)
            sqlCmd.Parameters.AddWithValue("@limitecredito", limitecredito)
            sqlCmd.Parameters.AddWithValue("@terminos", terminos)
            sqlCmd.Parameters.AddWithValue("@activo", estatus)
            sqlCmd.Parameters.AddWithValue("@nombrecomercial", nomc)
            sqlCmd.Parameters.AddWithValue("@calle", calle)
            sqlCmd.Parameters.AddWithValue("@noexterior", numex)
            sqlCmd.Parameters.AddWithValue("@nointerior", numin)
            sqlCmd.Parameters.AddWithValue("@referencia", refe)
            sqlCmd.Parameters.AddWithValue("@id", nid)
            sqlCmd.ExecuteNonQuery()
        End If

        ' On success the form is closed, and the clientes list is shown and refreshed exactly as
        ' after an insert.
        clientesalta.Dispose()
        salirclick()

        MainMenu.TextBox1.Text = "clientes"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True

        clientes.Hide()
        clientes.MdiParent = MainMenu
        clientes.StartPosition = "0,0"
        clientes.Left = 0
        clientes.Top = 0
        clientes.Show()
        clientes.WindowState = FormWindowState.Maximized
        clientelist()
    End Sub

    'regionnnns
    Sub cliregion1()
        ' Refills clientesalta.ComboBox1 with the Region values of the t_regiones rows whose ID is
        ' '1', in alphabetical order. t_regiones holds three lists told apart by ID: '1' feeds
        ' ComboBox1 (city), '2' ComboBox2 (state) and '3' ComboBox3 (country).
        Dim dta As New DataTable


        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT * from t_regiones where ID = '1' Order by Region ASC"
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dta)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_regiones where ID = '1' Order by Region ASC"
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dta)
        End If

        ' Items are cleared first, so repeated calls, such as after altareg1 adds a city, do not
        ' duplicate entries.
        clientesalta.ComboBox1.Items.Clear()
        For Each RowOm As DataRow In dta.Rows
            clientesalta.ComboBox1.Items.Add(RowOm("Region").ToString())
        Next
    End Sub
    Sub cliregion2()
        ' Same as cliregion1 for the ID '2' list, which feeds ComboBox2.
        Dim dta As New DataTable


        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT * from t_regiones where ID = '2' Order by Region ASC"
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dta)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_regiones where ID = '2' Order by Region ASC"
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dta)
        End If

        clientesalta.ComboBox2.Items.Clear()
        For Each RowOm As DataRow In dta.Rows
            clientesalta.ComboBox2.Items.Add(RowOm("Region").ToString())
        Next
    End Sub
    Sub cliregion3()
        ' Same as cliregion1 for the ID '3' list, which feeds ComboBox3.
        Dim dta As New DataTable


        If TIPCON = 1 Then 'Access
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT * from t_regiones where ID = '3' Order by Region ASC"
            oleCmd.Connection = DBACC 'Macro schema
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dta)
        Else 'sql server
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_regiones where ID = '3' Order by Region ASC"
            sqlCmd.Connection = BDEXP 'Macro schema
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dta)
        End If

        clientesalta.ComboBox3.Items.Clear()
        For Each RowOm As DataRow In dta.Rows
            clientesalta.ComboBox3.Items.Add(RowOm("Region").ToString())
        Next
    End Sub
    ''' <summary>
    ''' Asks for a new city name and stores it upper-cased in t_regiones under ID '1', unless that
    ''' list already holds it. It then reloads the lists through cliregion1 and provregion1 and puts
    ''' the new name in proveedoresalta.ComboBox1.
    ''' </summary>
    Public Sub altareg1()

        Dim dttaa As New DataTable
        Dim st As String


        ' InputBox returns an empty string when the user cancels or types nothing. Either way the
        ' method ends below without touching the database.
        st = InputBox("Escribe el nombre de la Ciudad que se desea agregar.")

        ' Upper-casing before the lookup means "monterrey" and "Monterrey" are both stored and
        ' compared as "MONTERREY".
        st = UCase(st)

        If st = "" Then
            Exit Sub
        Else
            If TIPCON = 1 Then 'Access
                Dim oleCmd As New OleDb.OleDbCommand
                Dim oleDA As New OleDb.OleDbDataAdapter
                ' The duplicate check covers only ID '1', so the same text may also exist in the
                ' state or country lists.
                oleCmd.CommandText = "SELECT * from t_regiones where Region = ? AND ID = '1'"
                oleCmd.Parameters.AddWithValue("@region", st)
                oleCmd.Connection = DBACC 'Macro schema
                oleDA = New OleDb.OleDbDataAdapter(oleCmd)
                oleDA.Fill(dttaa)
            Else 'sql server
                Dim sqlCmd As New SqlClient.SqlCommand
                Dim sqlDA As New SqlClient.SqlDataAdapter
                sqlCmd.CommandText = "SELECT * from t_regiones where Region = @region AND ID = '1'"
                sqlCmd.Parameters.AddWithValue("@region", st)
                sqlCmd.Connection = BDEXP 'Macro schema
                sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
                sqlDA.Fill(dttaa)
            End If

            ' No row means the name is new, so it is inserted with ID '1'. Otherwise the user is
            ' told to pick it from the list.
            If dttaa.Rows.Count = 0 Then
                If TIPCON = 1 Then 'Access
                    Dim oleCmd As New OleDb.OleDbCommand
                    oleCmd.Connection = DBACC
                    oleCmd.CommandText = " INSERT INTO t_regiones ([ID],[Region]) Values ('1',?)"
                    oleCmd.Parameters.AddWithValue("@region", st)
                    oleCmd.ExecuteNonQuery()
                Else 'sql server
                    Dim sqlCmd As New SqlClient.SqlCommand
                    sqlCmd.Connection = BDEXP
                    sqlCmd.CommandText = " INSERT INTO t_regiones ([ID],[Region]) Values ('1',@region)"
                    sqlCmd.Parameters.AddWithValue("@region", st)
                    sqlCmd.ExecuteNonQuery()
                End If

                ' cliregion1 reloads clientesalta.ComboBox1 before the new name is placed in
                ' proveedoresalta.ComboBox1.
                cliregion1()
                provregion1()
                proveedoresalta.ComboBox1.Text = st
            Else
                MsgBox("La ciudad que especifico ya existe, la puede seleccionar de la lista.", MsgBoxStyle.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as altareg1 for the ID '2' list. The upper-cased name is checked and inserted
    ''' within that list only, then cliregion2 and provregion2 reload and proveedoresalta.ComboBox2
    ''' receives the new text.
    ''' </summary>
    Public Sub altareg2()

        Dim dttaa As New DataTable
        Dim st As String


        st = InputBox("Escribe el nombre del que se desea agregar.")

        st = UCase(st)


        If st = "" Then
            Exit Sub
        Else
            If TIPCON = 1 Then 'Access
                Dim oleCmd As New OleDb.OleDbCommand
                Dim oleDA As New OleDb.OleDbDataAdapter
                oleCmd.CommandText = "SELECT * from t_regiones where Region = ? AND ID = '2'"
                oleCmd.Parameters.AddWithValue("@region", st)
                oleCmd.Connection = DBACC 'Macro schema
                oleDA = New OleDb.OleDbDataAdapter(oleCmd)
                oleDA.Fill(dttaa)
            Else 'sql server
                Dim sqlCmd As New SqlClient.SqlCommand
                Dim sqlDA As New SqlClient.SqlDataAdapter
                sqlCmd.CommandText = "SELECT * from t_regiones where Region = @region AND ID = '2'"
                sqlCmd.Parameters.AddWithValue("@region", st)
                sqlCmd.Connection = BDEXP 'Macro schema
                sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
                sqlDA.Fill(dttaa)
            End If

            ' An existing ID '2' entry with this text stops the insert and shows a message
            ' instead.
            If dttaa.Rows.Count = 0 Then
                If TIPCON = 1 Then 'Access
                    Dim oleCmd As New OleDb.OleDbCommand
                    oleCmd.Connection = DBACC
                    oleCmd.CommandText = " INSERT INTO t_regiones ([ID],[Region]) Values ('2',?)"
                    oleCmd.Parameters.AddWithValue("@region", st)
                    oleCmd.ExecuteNonQuery()
                Else 'sql server
                    Dim sqlCmd As New SqlClient.SqlCommand
                    sqlCmd.Connection = BDEXP
                    sqlCmd.CommandText = " INSERT INTO t_regiones ([ID],[Region]) Values ('2',@region)"
                    sqlCmd.Parameters.AddWithValue("@region", st)
                    sqlCmd.ExecuteNonQuery()
                End If
                cliregion2()
                provregion2()
                proveedoresalta.ComboBox2.Text = st
            Else
                MsgBox("El ESTADO que especifico ya existe, la puede seleccionar de la lista.", MsgBoxStyle.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as altareg1 for the country list under ID '3', refreshing through cliregion3 and
    ''' provregion3 and setting proveedoresalta.ComboBox3.
    ''' </summary>
    Public Sub altareg3()

        Dim dttaa As New DataTable
        Dim st As String


        st = InputBox("Escribe el nombre del PAIS que se desea agregar.")

        st = UCase(st)

        If st = "" Then
            Exit Sub
        Else
            If TIPCON = 1 Then 'Access
                Dim oleCmd As New OleDb.OleDbCommand
                Dim oleDA As New OleDb.OleDbDataAdapter
                oleCmd.CommandText = "SELECT * from t_regiones where Region = ? AND ID = '3'"
                oleCmd.Parameters.AddWithValue("@region", st)
                oleCmd.Connection = DBACC 'Macro schema
                oleDA = New OleDb.OleDbDataAdapter(oleCmd)
                oleDA.Fill(dttaa)
            Else 'sql server
                Dim sqlCmd As New SqlClient.SqlCommand
                Dim sqlDA As New SqlClient.SqlDataAdapter
                sqlCmd.CommandText = "SELECT * from t_regiones where Region = @region AND ID = '3'"
                sqlCmd.Parameters.AddWithValue("@region", st)
                sqlCmd.Connection = BDEXP 'Macro schema
                sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
                sqlDA.Fill(dttaa)
            End If

            ' Only a name missing from the ID '3' list is inserted. A repeat shows a message and
            ' changes nothing.
            If dttaa.Rows.Count = 0 Then


                If TIPCON = 1 Then 'Access
                    Dim oleCmd As New OleDb.OleDbCommand
                    oleCmd.Connection = DBACC
                    oleCmd.CommandText = " INSERT INTO t_regiones ([ID],[Region]) Values ('3',?)"
                    oleCmd.Parameters.AddWithValue("@region", st)
                    oleCmd.ExecuteNonQuery()
                Else 'sql server
                    Dim sqlCmd As New SqlClient.SqlCommand
                    sqlCmd.Connection = BDEXP
                    sqlCmd.CommandText = " INSERT INTO t_regiones ([ID],[Region]) Values ('3',@region)"
                    sqlCmd.Parameters.AddWithValue("@region", st)
                    sqlCmd.ExecuteNonQuery()
                End If

                cliregion3()
                provregion3()
                proveedoresalta.ComboBox3.Text = st
            Else
                MsgBox("El PAIS que especifico ya existe, la puede seleccionar de la lista.", MsgBoxStyle.Information)
            End If
        End If
    End Sub
End Module
