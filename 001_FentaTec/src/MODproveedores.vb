' Manages supplier records in the t_proveedores table: it lists and searches suppliers on the
' proveedores form, loads one supplier into the proveedoresalta form for editing, and validates
' that form before inserting or updating a row. Every query branches on TIPCON: when it is 1 the
' OLE DB connection DBACC is used with positional ? parameters, otherwise the SQL Server
' connection BDEXP is used with named parameters. A typical edit flow is provlist to show rows,
' provfill to open one, then provupdate to save it. New rows go through provnew, which calls
' idprovadd to take the next ID from the t_ids counter. After either save, provlist runs again to
' refresh the list.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Module MODproveedores

    ''' <summary>
    ''' Holds the ID produced by idprovadd so that provnew can use it in its INSERT. It keeps its
    ''' value between calls, so idprovadd must run immediately before each insert.
    ''' </summary>
    Dim provid As String

    ''' <summary>
    ''' Rebuilds the supplier ListView from the rows whose Nombre starts with the search text. It
    ''' recreates the seven columns, sizes them against the form width and adds one item per row
    ''' with formatted money and a SI/NO active flag.
    ''' </summary>
    Public Sub provlist()
        Dim estado As String
        Dim dtproveedor As DataTable = New DataTable
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim cmd2 As SqlCommand
        Dim da2 As SqlDataAdapter
        Dim dr As DataRow
        Dim itmx As String()
        Dim bal As Decimal
        Dim cred As Decimal
        ' Each branch fills the same DataTable, so the code after the If does not depend on which
        ' provider was used.
        If TIPCON = 1 Then
            cmd = New OleDbCommand
            da = New OleDbDataAdapter
            ' OLE DB binds parameters by position, not by name, so the "@busq" name is ignored
            ' here and only the order in which parameters are added matters.
            cmd.CommandText = "SELECT ID,Nombre,Contacto,Telefono,Credito,Balance,Activo from t_proveedores where Nombre LIKE ? order by nombre asc"
            ' Appending "%" makes this a prefix search: "Ac" becomes "Ac%" and matches names that
            ' start with Ac, and an empty search box gives "%", which lists every supplier.
            cmd.Parameters.AddWithValue("@busq", proveedores.txtbusq.Text & "%")
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dtproveedor)
        Else
            cmd2 = New SqlCommand
            da2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT ID,Nombre,Contacto,Telefono,Credito,Balance,Activo from t_proveedores where Nombre LIKE @busq order by nombre asc"
            cmd2.Parameters.AddWithValue("@busq", proveedores.txtbusq.Text & "%")
            cmd2.Connection = BDEXP
            da2 = New SqlDataAdapter(cmd2)
            da2.Fill(dtproveedor)
        End If

        ' Clear removes both the items and the columns, so every call starts from an empty view
        ' and a repeated search never duplicates rows.
        proveedores.ListView1.Clear()
        Dim cl1 As ColumnHeader = New ColumnHeader
        Dim cl2 As ColumnHeader = New ColumnHeader
        Dim cl3 As ColumnHeader = New ColumnHeader
        Dim cl4 As ColumnHeader = New ColumnHeader
        Dim cl5 As ColumnHeader = New ColumnHeader
        Dim cl6 As ColumnHeader = New ColumnHeader
        Dim cl7 As ColumnHeader = New ColumnHeader
        Dim AnchoPanel As Integer
        ' Widths are fractions of the form width, rounded to whole pixels when assigned. For a
        ' width of 1000 this gives ID 132, Nombre 298 and 122 for each of the other five columns.
        AnchoPanel = proveedores.Width


        cl1.Text = "ID"
        cl1.Width = AnchoPanel / 7.57

        cl2.Text = "Nombre"
        cl2.Width = AnchoPanel / 3.36

        cl3.Text = "Contacto"
        cl3.Width = AnchoPanel / 8.22

        cl4.Text = "Telefono"
        cl4.Width = AnchoPanel / 8.22

        cl5.Text = "Credito"
        cl5.Width = AnchoPanel / 8.22

        cl6.Text = "Balance"
        cl6.Width = AnchoPanel / 8.22

        cl7.Text = "Activo"
        cl7.Width = AnchoPanel / 8.22

        ' The columns are added in the same order as the values in the itmx array built below.
        ' Both must change together or the values will appear under the wrong headers.
        proveedores.ListView1.Columns.Clear()
        proveedores.ListView1.Columns.Add(cl1)
        proveedores.ListView1.Columns.Add(cl2)
        proveedores.ListView1.Columns.Add(cl3)
        proveedores.ListView1.Columns.Add(cl4)
        proveedores.ListView1.Columns.Add(cl5)
        proveedores.ListView1.Columns.Add(cl6)
        proveedores.ListView1.Columns.Add(cl7)
        proveedores.ListView1.View = View.Details
        For Each dr In dtproveedor.Rows
            ' Rows whose ID text is exactly "0" are left out of the list.
            If dr("ID").ToString() = "0" Then

            Else

                estado = dr("Activo").ToString()
                ' The Activo text is compared numerically with 1: a value equal to 1 shows "SI"
                ' and any other value shows "NO".
                If estado = 1 Then
                    estado = "SI"
                Else
                    estado = "NO"
                End If
                ' Val reads the leading number using "." as the decimal separator, whatever the
                ' regional settings, and a null column gives 0. For example "1234.567" becomes
                ' 1234.57 after rounding, and FormatCurrency then shows it in the current regional
                ' currency format.
                bal = Val(dr("Balance").ToString())
                bal = Math.Round(bal, 2)
                cred = Val(dr("Credito").ToString())
                cred = Math.Round(cred, 2)


                With proveedores.ListView1.Items
                    itmx = New String() {dr("ID").ToString(), dr("Nombre").ToString(), dr("Contacto").ToString(), dr("Telefono").ToString(), FormatCurrency(cred), FormatCurrency(bal), estado}
                    .Add(New ListViewItem(itmx))
                End With
            End If
        Next
        showproveedores()
        ' The list is sized to leave room for the group box. For a form height of 800 and a
        ' GroupBox1 height of 100, the list becomes 650 pixels tall.
        proveedores.ListView1.Height = proveedores.Height - proveedores.GroupBox1.Height * 1.5
    End Sub

    ''' <summary>
    ''' Loads the supplier whose ID is in proveedores.TextBox1 into the proveedoresalta form, fills
    ''' its region combos, hides the list and opens the edit form inside MainMenu. Saving from that
    ''' form is handled by provupdate.
    ''' </summary>
    Public Sub provfill()
        Dim activo As String
        Dim id As String = ""
        id = proveedores.TextBox1.Text

        ' An empty ID means no supplier has been chosen, so the routine warns and stops before any
        ' query runs.
        If id = "" Then
            MsgBox("Selecciona un Proveedor a editar", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim dtproveedores As DataTable = New DataTable
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim cmd2 As SqlCommand
        Dim da2 As SqlDataAdapter
        If TIPCON = 1 Then
            cmd = New OleDbCommand
            da = New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_proveedores where ID = ?"
            cmd.Parameters.AddWithValue("@id", id)
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dtproveedores)
        Else
            cmd2 = New SqlCommand
            da2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_proveedores where ID = @id"
            cmd2.Parameters.AddWithValue("@id", id)
            cmd2.Connection = BDEXP
            da2 = New SqlDataAdapter(cmd2)
            da2.Fill(dtproveedores)
        End If

        ' This expects the ID to match a row, because Rows(0) on an empty table raises an
        ' exception.
        proveedoresalta.LabelID.Text = dtproveedores.Rows(0)("ID").ToString
        ' Label27 keeps the name as loaded. provupdate compares it with TextBox1 and runs the
        ' duplicate-name check only when the name has been changed.
        proveedoresalta.Label27.Text = dtproveedores.Rows(0)("Nombre").ToString
        proveedoresalta.TextBox1.Text = dtproveedores.Rows(0)("Nombre").ToString
        proveedoresalta.TextBox2.Text = dtproveedores.Rows(0)("Rfc").ToString
        ' label28 keeps the RFC as loaded, so provupdate can accept a duplicate-RFC match that is
        ' this supplier's own unchanged RFC.
        proveedoresalta.label28.Text = dtproveedores.Rows(0)("Rfc").ToString
        proveedoresalta.TextBox3.Text = dtproveedores.Rows(0)("Direccion").ToString
        proveedoresalta.TextBox10.Text = dtproveedores.Rows(0)("Colonia").ToString
        proveedoresalta.TextBox4.Text = dtproveedores.Rows(0)("Cp").ToString
        proveedoresalta.ComboBox1.Text = dtproveedores.Rows(0)("Ciudad").ToString
        proveedoresalta.ComboBox2.Text = dtproveedores.Rows(0)("Estado").ToString
        proveedoresalta.ComboBox3.Text = dtproveedores.Rows(0)("Pais").ToString
        proveedoresalta.TextBox5.Text = dtproveedores.Rows(0)("Contacto").ToString
        proveedoresalta.TextBox6.Text = dtproveedores.Rows(0)("Telefono").ToString
        proveedoresalta.TextBox7.Text = dtproveedores.Rows(0)("Email").ToString
        proveedoresalta.TextBox8.Text = dtproveedores.Rows(0)("Fax").ToString
        proveedoresalta.TextBox9.Text = dtproveedores.Rows(0)("Credito").ToString
        proveedoresalta.ComboBox5.Text = dtproveedores.Rows(0)("Terminos").ToString
        activo = dtproveedores.Rows(0)("Activo").ToString
        ' Any Activo value that compares equal to 1 checks the box, and any other value clears it.
        ' This mirrors the "1"/"0" that provupdate writes back.
        If activo = 1 Then
            proveedoresalta.CheckBox1.Checked = True
        Else
            proveedoresalta.CheckBox1.Checked = False
        End If

        ' The four MainMenu buttons stay disabled while the edit form is open. provupdate and
        ' provnew enable Button1, Button2 and Button4 again after a save.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        proveedoresalta.Button1.Visible = True
        ' These calls reload the Ciudad, Estado and Pais combo lists from t_regiones after their
        ' Text values were set above.
        provregion1()
        provregion2()
        provregion3()

        proveedores.Hide()
        proveedoresalta.MdiParent = MainMenu
        ' Left and Top of 0 place the edit form at the top-left corner of the MainMenu MDI area.
        proveedoresalta.StartPosition = "0,0"
        proveedoresalta.Left = 0
        proveedoresalta.Top = 0
        proveedoresalta.Show()

        ' Clearing the selected ID means the next call to provfill needs a new selection, or it
        ' shows the warning again.
        proveedores.TextBox1.Clear()


    End Sub

    ''' <summary>
    ''' Saves the edited supplier shown in proveedoresalta. It reads every field, checks required
    ''' and numeric fields, rejects an RFC or a changed name that another row already has, runs the
    ''' UPDATE by the ID in LabelID, and then returns to a refreshed, maximized supplier list.
    ''' </summary>
    Public Sub provupdate()
        Dim id As String = proveedoresalta.LabelID.Text
        Dim activo As String
        ' TextBox10 holds the Colonia field. This variable is written to the Colonia column and
        ' checked with the "colonia" message.
        Dim actividad As String = proveedoresalta.TextBox10.Text
        Dim add As String
        Dim cmd As OleDbCommand
        Dim cmd2 As SqlCommand
        Dim ZipCode As String = proveedoresalta.TextBox4.Text
        Dim ciudad As String = proveedoresalta.ComboBox1.Text
        Dim nombre As String = proveedoresalta.TextBox1.Text
        Dim rfc As String = proveedoresalta.TextBox2.Text
        Dim direccion As String = proveedoresalta.TextBox3.Text
        Dim estado As String = proveedoresalta.ComboBox2.Text
        Dim pais As String = proveedoresalta.ComboBox3.Text

        Dim contacto As String = proveedoresalta.TextBox5.Text
        Dim telefono As String = proveedoresalta.TextBox6.Text
        Dim email As String = proveedoresalta.TextBox7.Text
        Dim fax As String = proveedoresalta.TextBox8.Text
        Dim credito As String = proveedoresalta.TextBox9.Text
        Dim terminos As String = proveedoresalta.ComboBox5.Text

        ' The check box is stored as the text "1" or "0", which is the form that provfill and
        ' provlist read back.
        If proveedoresalta.CheckBox1.Checked = True Then
            activo = "1"
        Else
            activo = "0"
        End If

        ' Validation stops at the first failing field, shows a message and puts the focus on that
        ' control, so the user fixes one field per attempt. The order of these checks sets which
        ' message appears first.
        If nombre = "" Then
            MsgBox("Favor de escribir el nombre del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox1.Focus()
            Exit Sub
        End If

        If rfc = "" Then
            MsgBox("Favor de escribir el RFC del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox2.Focus()
            Exit Sub
        End If

        If direccion = "" Then
            MsgBox("Favor de escribir la direccion del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox3.Focus()
            Exit Sub
        End If

        If actividad = "" Then
            MsgBox("Favor de escribir la colonia del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox10.Focus()
            Exit Sub
        End If

        If ZipCode = "" Then
            MsgBox("Favor de escribir el CP del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox4.Focus()
            Exit Sub
        End If

        If ciudad = "" Then
            MsgBox("Favor de seleccionar la Ciudad del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.ComboBox1.Focus()
            Exit Sub
        End If

        If estado = "" Then
            MsgBox("Favor de seleccionar el Estado del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.ComboBox2.Focus()
            Exit Sub
        End If

        If pais = "" Then
            MsgBox("Favor de seleccionar el Pais del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.ComboBox3.Focus()
            Exit Sub
        End If

        ' Empty Credito and Terminos default to "0" before the numeric checks, so leaving them
        ' blank is accepted while text such as "abc" is rejected.
        If credito = "" Then
            credito = "0"
        End If

        If terminos = "" Then
            terminos = "0"
        End If

        ' IsNumeric accepts values like "01234" or "12.5". The value is still sent as the typed
        ' text, so leading zeros reach the database unchanged.
        If Not IsNumeric(ZipCode) Then
            MsgBox("Solo valores numericos en el Codigo Postal", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox4.Clear()
            proveedoresalta.TextBox4.Focus()
            Exit Sub
        End If

        If Not IsNumeric(credito) Then
            MsgBox("Solo valores numericos en CREDITO", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox9.Clear()
            proveedoresalta.TextBox9.Focus()
            Exit Sub
        End If

        If Not IsNumeric(terminos) Then
            MsgBox("Solo valores numericos en TERMINOS", MsgBoxStyle.Exclamation)
            proveedoresalta.ComboBox5.Text = ""
            proveedoresalta.ComboBox5.Focus()
            Exit Sub
        End If


        ' This looks up every row with the typed RFC to check that no other supplier already has
        ' it.
        Dim dtvalproveedores As DataTable = New DataTable
        If TIPCON = 1 Then
            Dim cmd5 As OleDbCommand
            Dim da5 As OleDbDataAdapter
            cmd5 = New OleDbCommand
            da5 = New OleDbDataAdapter
            cmd5.CommandText = "SELECT * from t_proveedores where Rfc = ?"
            cmd5.Parameters.AddWithValue("@rfc", rfc)
            cmd5.Connection = DBACC
            da5 = New OleDbDataAdapter(cmd5)
            da5.Fill(dtvalproveedores)
        Else
            Dim cmd5 As SqlCommand
            Dim da5 As SqlDataAdapter
            cmd5 = New SqlCommand
            da5 = New SqlDataAdapter
            cmd5.CommandText = "SELECT * from t_proveedores where Rfc = @rfc"
            cmd5.Parameters.AddWithValue("@rfc", rfc)
            cmd5.Connection = BDEXP
            da5 = New SqlDataAdapter(cmd5)
            da5.Fill(dtvalproveedores)
        End If

        If dtvalproveedores.Rows.Count = 0 Then

        Else
            ' A match is allowed only when the typed RFC equals the RFC loaded into label28. For
            ' example, loaded "ABC" and typed "ABC" passes, but typed "XYZ" that belongs to
            ' another row is rejected.
            add = proveedoresalta.label28.Text
            If add = rfc Then
            Else
                MsgBox("El RFC que se esta registrando ya existe, no se puede repetir.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        ' The name check runs only when TextBox1 differs from the name loaded into Label27, so
        ' saving with an unchanged name never conflicts with the supplier's own row.
        If proveedoresalta.Label27.Text = proveedoresalta.TextBox1.Text Then
        Else
            ' The table is reused for the name lookup, so the RFC rows are cleared first.
            ' Otherwise they would count as name matches.
            dtvalproveedores.Clear()

            If TIPCON = 1 Then
                Dim cmd5 As OleDbCommand
                Dim da5 As OleDbDataAdapter
                cmd5 = New OleDbCommand
                da5 = New OleDbDataAdapter
                cmd5.CommandText = "SELECT * from t_proveedores where Nombre = ?"
                cmd5.Parameters.AddWithValue("@nombre", nombre)
                cmd5.Connection = DBACC
                da5 = New OleDbDataAdapter(cmd5)
                da5.Fill(dtvalproveedores)
            Else
                Dim cmd5 As SqlCommand
                Dim da5 As SqlDataAdapter
                cmd5 = New SqlCommand
                da5 = New SqlDataAdapter
                cmd5.CommandText = "SELECT * from t_proveedores where Nombre = @nombre"
                cmd5.Parameters.AddWithValue("@nombre", nombre)
                cmd5.Connection = BDEXP
                da5 = New SqlDataAdapter(cmd5)
                da5.Fill(dtvalproveedores)
            End If

            If dtvalproveedores.Rows.Count = 0 Then

            Else
                MsgBox("El Nombre que se esta registrando ya existe, no se puede repetir.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If


        ' With OLE DB the sixteen parameters must be added in exactly the order of the ? marks:
        ' fifteen SET values and then the ID for the WHERE clause.
        If TIPCON = 1 Then
            cmd = New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_proveedores SET Nombre = ?,Rfc = ?,Direccion = ?,Colonia = ?,Cp = ?,Ciudad = ?,Estado = ?,Pais = ?,Contacto = ?,Telefono = ?,Email = ?,Fax = ?,Credito = ?,Terminos = ?,Activo = ? where ID = ?"
            cmd.Parameters.AddWithValue("@nombre", nombre)
            cmd.Parameters.AddWithValue("@rfc", rfc)
            cmd.Parameters.AddWithValue("@direccion", direccion)
            cmd.Parameters.AddWithValue("@colonia", actividad)
            cmd.Parameters.AddWithValue("@cp", ZipCode)
            cmd.Parameters.AddWithValue("@ciudad", ciudad)
            cmd.Parameters.AddWithValue("@estado", estado)
            cmd.Parameters.AddWithValue("@pais", pais)
            cmd.Parameters.AddWithValue("@contacto", contacto)
            cmd.Parameters.AddWithValue("@telefono", telefono)
            cmd.Parameters.AddWithValue("@email", email)
            cmd.Parameters.AddWithValue("@fax", fax)
            cmd.Parameters.AddWithValue("@credito", credito)
            cmd.Parameters.AddWithValue("@terminos", terminos)
            cmd.Parameters.AddWithValue("@activo", activo)
            cmd.Parameters.AddWithValue("@id", id)
            cmd.ExecuteNonQuery()
        Else
            cmd2 = New SqlCommand
            cmd2.Connection = BDEXP
            cmd2.CommandText = "UPDATE t_proveedores SET Nombre = @nombre,Rfc = @rfc,Direccion = @direccion,Colonia = @colonia,Cp = @cp,Ciudad = @ciudad,Estado = @estado,Pais = @pais,Contacto = @contacto,Telefono = @telefono,Email = @email,Fax = @fax,Credito = @credito,Terminos = @terminos,Activo = @activo where ID = @id"
            cmd2.Parameters.AddWithValue("@nombre", nombre)
            cmd2.Parameters.AddWithValue("@rfc", rfc)
            cmd2.Parameters.AddWithValue("@direccion", direccion)
            cmd2.Parameters.AddWithValue("@colonia", actividad)
            cmd2.Parameters.AddWithValue("@cp", ZipCode)
            cmd2.Parameters.AddWithValue("@ciudad", ciudad)
            cmd2.Parameters.AddWithValue("@estado", estado)
            cmd2.Parameters.AddWithValue("@pais", pais)
            cmd2.Parameters.AddWithValue("@contacto", contacto)
            cmd2.Parameters.AddWithValue("@telefono", telefono)
            cmd2.Parameters.AddWithValue("@email", email)
            cmd2.Parameters.AddWithValue("@fax", fax)
            cmd2.Parameters.AddWithValue("@credito", credito)
            cmd2.Parameters.AddWithValue("@terminos", terminos)
            cmd2.Parameters.AddWithValue("@activo", activo)
            cmd2.Parameters.AddWithValue("@id", id)
            cmd2.ExecuteNonQuery()
        End If
        ' After a successful save the edit form is disposed, MainMenu is set back to the supplier
        ' context, and the list form is shown maximized.
        proveedoresalta.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "proveedores"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        proveedores.Hide()
        proveedores.MdiParent = MainMenu
        proveedores.StartPosition = "0,0"
        proveedores.Left = 0
        proveedores.Top = 0
        proveedores.Show()
        ' The form is maximized before provlist runs because provlist sizes its columns and list
        ' height from the form's current width and height.
        proveedores.WindowState = FormWindowState.Maximized
        provlist()

    End Sub


    ''' <summary>
    ''' Creates a supplier from the proveedoresalta form. It uses the same field checks as
    ''' provupdate, but any existing row with the same RFC or name blocks the save. It then reserves
    ''' a new ID through idprovadd, inserts the row with Balance and NDescuento set to '0', and
    ''' refreshes the list.
    ''' </summary>
    Public Sub provnew()
        Dim activo As String
        Dim actividad As String = proveedoresalta.TextBox10.Text
        Dim cmd As OleDbCommand
        Dim cmd2 As SqlCommand
        Dim ZipCode As String = proveedoresalta.TextBox4.Text
        Dim ciudad As String = proveedoresalta.ComboBox1.Text
        Dim nombre As String = proveedoresalta.TextBox1.Text
        Dim rfc As String = proveedoresalta.TextBox2.Text
        Dim direccion As String = proveedoresalta.TextBox3.Text
        Dim estado As String = proveedoresalta.ComboBox2.Text
        Dim pais As String = proveedoresalta.ComboBox3.Text

        Dim contacto As String = proveedoresalta.TextBox5.Text
        Dim telefono As String = proveedoresalta.TextBox6.Text
        Dim email As String = proveedoresalta.TextBox7.Text
        Dim fax As String = proveedoresalta.TextBox8.Text
        Dim credito As String = proveedoresalta.TextBox9.Text
        Dim terminos As String = proveedoresalta.ComboBox5.Text

        If proveedoresalta.CheckBox1.Checked = True Then
            activo = "1"
        Else
            activo = "0"
        End If

        If nombre = "" Then
            MsgBox("Favor de escribir el nombre del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox1.Focus()
            Exit Sub
        End If

        If rfc = "" Then
            MsgBox("Favor de escribir el RFC del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox2.Focus()
            Exit Sub
        End If

        If direccion = "" Then
            MsgBox("Favor de escribir la direccion del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox3.Focus()
            Exit Sub
        End If

        If actividad = "" Then
            MsgBox("Favor de escribir la colonia del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox10.Focus()
            Exit Sub
        End If

        If ZipCode = "" Then
            MsgBox("Favor de escribir el CP del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox4.Focus()
            Exit Sub
        End If

        If ciudad = "" Then
            MsgBox("Favor de seleccionar la Ciudad del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.ComboBox1.Focus()
            Exit Sub
        End If

        If estado = "" Then
            MsgBox("Favor de seleccionar el Estado del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.ComboBox2.Focus()
            Exit Sub
        End If

        If pais = "" Then
            MsgBox("Favor de seleccionar el Pais del proveedor", MsgBoxStyle.Exclamation)
            proveedoresalta.ComboBox3.Focus()
            Exit Sub
        End If

        If credito = "" Then
            credito = "0"
        End If

        If terminos = "" Then
            terminos = "0"
        End If

        If Not IsNumeric(ZipCode) Then
            MsgBox("Solo valores numericos en el Codigo Postal", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox4.Clear()
            proveedoresalta.TextBox4.Focus()
            Exit Sub
        End If

        If Not IsNumeric(credito) Then
            MsgBox("Solo valores numericos en CREDITO", MsgBoxStyle.Exclamation)
            proveedoresalta.TextBox9.Clear()
            proveedoresalta.TextBox9.Focus()
            Exit Sub
        End If

        If Not IsNumeric(terminos) Then
            MsgBox("Solo valores numericos en TERMINOS", MsgBoxStyle.Exclamation)
            proveedoresalta.ComboBox5.Text = ""
            proveedoresalta.ComboBox5.Focus()
            Exit Sub
        End If

        Dim dtvalproveedores As DataTable = New DataTable
        If TIPCON = 1 Then
            Dim cmd5 As OleDbCommand
            Dim da5 As OleDbDataAdapter
            cmd5 = New OleDbCommand
            da5 = New OleDbDataAdapter
            cmd5.CommandText = "SELECT * from t_proveedores where Rfc = ?"
            cmd5.Parameters.AddWithValue("@rfc", rfc)
            cmd5.Connection = DBACC
            da5 = New OleDbDataAdapter(cmd5)
            da5.Fill(dtvalproveedores)
        Else
            Dim cmd5 As SqlCommand
            Dim da5 As SqlDataAdapter
            cmd5 = New SqlCommand
            da5 = New SqlDataAdapter
            cmd5.CommandText = "SELECT * from t_proveedores where Rfc = @rfc"
            cmd5.Parameters.AddWithValue("@rfc", rfc)
            cmd5.Connection = BDEXP
            da5 = New SqlDataAdapter(cmd5)
            da5.Fill(dtvalproveedores)
        End If

        ' Unlike provupdate, there is no own-row exception here: any existing row with this RFC
        ' stops the insert.
        If dtvalproveedores.Rows.Count = 0 Then

        Else
            MsgBox("El RFC que se esta registrando ya existe, no se puede repetir.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The same table is reused for the name lookup, so the RFC results must be cleared first.
        dtvalproveedores.Clear()

        If TIPCON = 1 Then
            Dim cmd5 As OleDbCommand
            Dim da5 As OleDbDataAdapter
            cmd5 = New OleDbCommand
            da5 = New OleDbDataAdapter
            cmd5.CommandText = "SELECT * from t_proveedores where Nombre = ?"
            cmd5.Parameters.AddWithValue("@nombre", nombre)
            cmd5.Connection = DBACC
            da5 = New OleDbDataAdapter(cmd5)
            da5.Fill(dtvalproveedores)
        Else
            Dim cmd5 As SqlCommand
            Dim da5 As SqlDataAdapter
            cmd5 = New SqlCommand
            da5 = New SqlDataAdapter
            cmd5.CommandText = "SELECT * from t_proveedores where Nombre = @nombre"
            cmd5.Parameters.AddWithValue("@nombre", nombre)
            cmd5.Connection = BDEXP
            da5 = New SqlDataAdapter(cmd5)
            da5.Fill(dtvalproveedores)
        End If

        If dtvalproveedores.Rows.Count = 0 Then

        Else
            MsgBox("El Nombre que se esta registrando ya existe, no se puede repetir.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' This sets the module field provid, which supplies the @id parameter below. It must run
        ' after every check has passed so that a rejected form does not advance the counter.
        idprovadd()

        If TIPCON = 1 Then
            cmd = New OleDbCommand
            cmd.Connection = DBACC
            ' The literal '0' values start Balance and NDescuento at zero, so those columns take
            ' no parameters. The positional ? list has sixteen values and the parameters below
            ' follow that order.
            cmd.CommandText = " INSERT INTO t_proveedores ([ID],[Nombre],[Rfc],[Direccion],[Colonia],[CP],[Ciudad],[Estado],[Pais],[Contacto],[Telefono],[Email],[Fax],[Credito],[Balance],[Terminos],[NDescuento],[Activo]) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0',?,'0',?)"
            cmd.Parameters.AddWithValue("@id", provid)
            cmd.Parameters.AddWithValue("@nombre", nombre)
            cmd.Parameters.AddWithValue("@rfc", rfc)
            cmd.Parameters.AddWithValue("@direccion", direccion)
            cmd.Parameters.AddWithValue("@colonia", actividad)
            cmd.Parameters.AddWithValue("@cp", ZipCode)
            cmd.Parameters.AddWithValue("@ciudad", ciudad)
            cmd.Parameters.AddWithValue("@estado", estado)
            cmd.Parameters.AddWithValue("@pais", pais)
            cmd.Parameters.AddWithValue("@contacto", contacto)
            cmd.Parameters.AddWithValue("@telefono", telefono)
            cmd.Parameters.AddWithValue("@email", email)
            cmd.Parameters.AddWithValue("@fax", fax)
            cmd.Parameters.AddWithValue("@credito", credito)
            cmd.Parameters.AddWithValue("@terminos", terminos)
            cmd.Parameters.AddWithValue("@activo", activo)
            cmd.ExecuteNonQuery()
        Else
            cmd2 = New SqlCommand
            cmd2.Connection = BDEXP
            cmd2.CommandText = " INSERT INTO t_proveedores ([ID],[Nombre],[Rfc],[Direccion],[Colonia],[CP],[Ciudad],[Estado],[Pais],[Contacto],[Telefono],[Email],[Fax],[Credito],[Balance],[Terminos],[NDescuento],[Activo]) Values (@id,@nombre,@rfc,@direccion,@colonia,@cp,@ciudad,@estado,@pais,@contacto,@telefono,@email,@fax,@credito,'0',@terminos,'0',@activo)"
            cmd2.Parameters.AddWithValue("@id", provid)
            cmd2.Parameters.AddWithValue("@nombre", nombre)
            cmd2.Parameters.AddWithValue("@rfc", rfc)
            cmd2.Parameters.AddWithValue("@direccion", direccion)
            cmd2.Parameters.AddWithValue("@colonia", actividad)
            cmd2.Parameters.AddWithValue("@cp", ZipCode)
            cmd2.Parameters.AddWithValue("@ciudad", ciudad)
            cmd2.Parameters.AddWithValue("@estado", estado)
            cmd2.Parameters.AddWithValue("@pais", pais)
            cmd2.Parameters.AddWithValue("@contacto", contacto)
            cmd2.Parameters.AddWithValue("@telefono", telefono)
            cmd2.Parameters.AddWithValue("@email", email)
            cmd2.Parameters.AddWithValue("@fax", fax)
            cmd2.Parameters.AddWithValue("@credito", credito)
            cmd2.Parameters.AddWithValue("@terminos", terminos)
            cmd2.Parameters.AddWithValue("@activo", activo)
            cmd2.ExecuteNonQuery()
        End If
        ' This uses the same return sequence as provupdate, so the list is shown maximized and
        ' reloaded to include the new supplier.
        proveedoresalta.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "proveedores"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        proveedores.Hide()
        proveedores.MdiParent = MainMenu
        proveedores.StartPosition = "0,0"
        proveedores.Left = 0
        proveedores.Top = 0
        proveedores.Show()
        proveedores.WindowState = FormWindowState.Maximized
        provlist()


    End Sub

    ''' <summary>
    ''' Reserves the next supplier ID. It reads Num from the t_ids row whose ID is '2', adds one,
    ''' stores the result in provid and writes it back, so each call moves the counter forward by
    ''' one.
    ''' </summary>
    Public Sub idprovadd()
        Dim cmd As OleDbCommand
        Dim cmd2 As SqlCommand
        Dim da As OleDbDataAdapter
        Dim da2 As SqlDataAdapter
        Dim dt As DataTable = New DataTable

        If TIPCON = 1 Then
            cmd = New OleDbCommand
            da = New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_ids where ID = '2'"
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            cmd2 = New SqlCommand
            da2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_ids where ID = '2'"
            cmd2.Connection = BDEXP
            da2 = New SqlDataAdapter(cmd2)
            da2.Fill(dt)
        End If

        ' Expects the counter row to exist. Val turns Num into a number: "57" gives 58, which is
        ' stored in provid as the text "58", and a null Num gives 1.
        provid = Val(dt.Rows(0)("Num").ToString) + 1

        If TIPCON = 1 Then
            cmd = New OleDbCommand
            cmd.Connection = DBACC
            ' The new value is written back as text in the same row that was read, so the next
            ' call continues from it.
            cmd.CommandText = "UPDATE t_ids SET Num = '" & provid & "' where id = '2'"
            cmd.ExecuteNonQuery()
        Else
            cmd2 = New SqlCommand
            cmd2.Connection = BDEXP
            cmd2.CommandText = "UPDATE t_ids SET Num = '" & provid & "' where id = '2'"
            cmd2.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Fills ComboBox1, the Ciudad list on proveedoresalta, with the t_regiones rows whose ID is
    ''' '1', sorted by Region.
    ''' </summary>
    Public Sub provregion1()
        Dim cmd As OleDbCommand
        Dim cmd2 As SqlCommand
        Dim da As OleDbDataAdapter
        Dim da2 As SqlDataAdapter
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow
        If TIPCON = 1 Then
            cmd = New OleDbCommand
            da = New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_regiones where ID = '1' Order by Region ASC"
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            cmd2 = New SqlCommand
            da2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_regiones where ID = '1' Order by Region ASC"
            cmd2.Connection = BDEXP
            da2 = New SqlDataAdapter(cmd2)
            da2.Fill(dt)
        End If
        ' The items are cleared first so that calling this again, as provfill does on each edit,
        ' does not duplicate entries.
        proveedoresalta.ComboBox1.Items.Clear()
        For Each dr In dt.Rows
            proveedoresalta.ComboBox1.Items.Add(dr("Region").ToString())
        Next

    End Sub

    ''' <summary>
    ''' Fills ComboBox2, the Estado list, with the t_regiones rows whose ID is '2', clearing the old
    ''' items first and sorting by Region.
    ''' </summary>
    Public Sub provregion2()
        Dim cmd As OleDbCommand
        Dim cmd2 As SqlCommand
        Dim da As OleDbDataAdapter
        Dim da2 As SqlDataAdapter
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow
        If TIPCON = 1 Then
            cmd = New OleDbCommand
            da = New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_regiones where ID = '2' Order by Region ASC"
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            cmd2 = New SqlCommand
            da2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_regiones where ID = '2' Order by Region ASC"
            cmd2.Connection = BDEXP
            da2 = New SqlDataAdapter(cmd2)
            da2.Fill(dt)
        End If
        proveedoresalta.ComboBox2.Items.Clear()
        For Each dr In dt.Rows
            proveedoresalta.ComboBox2.Items.Add(dr("Region").ToString())
        Next

    End Sub

    ''' <summary>
    ''' Fills ComboBox3, the Pais list, with the t_regiones rows whose ID is '3', clearing the old
    ''' items first and sorting by Region.
    ''' </summary>
    Public Sub provregion3()
        Dim cmd As OleDbCommand
        Dim cmd2 As SqlCommand
        Dim da As OleDbDataAdapter
        Dim da2 As SqlDataAdapter
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow
        If TIPCON = 1 Then
            cmd = New OleDbCommand
            da = New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_regiones where ID = '3' Order by Region ASC"
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            da.Fill(dt)
        Else
            cmd2 = New SqlCommand
            da2 = New SqlDataAdapter
            cmd2.CommandText = "SELECT * from t_regiones where ID = '3' Order by Region ASC"
            cmd2.Connection = BDEXP
            da2 = New SqlDataAdapter(cmd2)
            da2.Fill(dt)
        End If
        proveedoresalta.ComboBox3.Items.Clear()
        For Each dr In dt.Rows
            proveedoresalta.ComboBox3.Items.Add(dr("Region").ToString())
        Next

    End Sub

End Module
