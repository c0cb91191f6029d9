''' <summary>
''' Users of the system (t_user), keyed by Usuario as login reads them. c1..c7 are the main menu
''' groups and c8..c15 the point-of-sale permissions; each holds "1" or "0".
''' </summary>
Module MODusuarios
    ''' <summary>
    ''' Fills usuarios.ListView1 with the users whose name starts with the search text.
    ''' </summary>
    Public Sub userlist()
        ' Both provider branches fill dt with the same columns, so the code after the branch does
        ' not depend on TIPCON.
        Dim dt As New DataTable
        Dim secciones As String
        ' Entry i labels column c(i+1), so this order must stay c1..c7. For example, a row with c2
        ' and c5 at "1" and the others at "0" shows "Ventas, Configuración".
        Dim nombres() As String = {"Compañía", "Ventas", "Proveedores", "Artículos", "Configuración", "Ayuda", "Reportes"}

        ' TIPCON 1 runs the query through OleDb on DBACC; any other value runs it through
        ' SqlClient on BDEXP. The query text differs only in its placeholder.
        If TIPCON = 1 Then
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT Usuario,Nombre,Email,c1,c2,c3,c4,c5,c6,c7 from t_user where Usuario LIKE ? order by Usuario asc"
            ' OleDb binds "?" by position and ignores the parameter name. The appended "%" turns
            ' LIKE into a prefix match: "ad" finds "admin" and "adrian", and an empty search box
            ' gives "%", which lists every user.
            oleCmd.Parameters.AddWithValue("@usuario", usuarios.txtbusq.Text & "%")
            oleCmd.Connection = DBACC
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT Usuario,Nombre,Email,c1,c2,c3,c4,c5,c6,c7 from t_user where Usuario LIKE @usuario order by Usuario asc"
            sqlCmd.Parameters.AddWithValue("@usuario", usuarios.txtbusq.Text & "%")
            sqlCmd.Connection = BDEXP
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If

        ' Clear removes both the items and the columns, so the headers are rebuilt on every call.
        usuarios.ListView1.Clear()
        ' Each width is a fraction of the list width: 1/6 + 1/3.5 + 1/5 + 1/3 is about 0.99, so
        ' the four columns nearly fill the list. With a width of 700 they come to about 117, 200,
        ' 140 and 233.
        Dim widthz As Integer = usuarios.ListView1.Width
        Dim cabezera1 As New ColumnHeader
        Dim cabezera2 As New ColumnHeader
        Dim cabezera3 As New ColumnHeader
        Dim cabezera4 As New ColumnHeader
        cabezera1.Text = "Usuario"
        cabezera1.Width = widthz / 6
        cabezera2.Text = "Nombre"
        cabezera2.Width = widthz / 3.5
        cabezera3.Text = "E-mail"
        cabezera3.Width = widthz / 5
        cabezera4.Text = "Secciones"
        cabezera4.Width = widthz / 3
        usuarios.ListView1.Columns.Clear()
        usuarios.ListView1.Columns.Add(cabezera1)
        usuarios.ListView1.Columns.Add(cabezera2)
        usuarios.ListView1.Columns.Add(cabezera3)
        usuarios.ListView1.Columns.Add(cabezera4)
        usuarios.ListView1.View = View.Details

        For Each row As DataRow In dt.Rows
            ' Reset for each row; otherwise one user's sections would carry into the next.
            secciones = ""
            For i As Integer = 0 To 6
                If row("c" & (i + 1)).ToString = "1" Then
                    ' The separator goes in only before the second and later names, so the text
                    ' never starts with a comma.
                    If secciones <> "" Then secciones = secciones & ", "
                    secciones = secciones & nombres(i)
                End If
            Next
            usuarios.ListView1.Items.Add(New ListViewItem(New String() {row("Usuario").ToString, row("Nombre").ToString, row("Email").ToString, secciones}))
        Next
        showusuarios()
        ' The list height follows the form. A form 600 high with GroupBox1 80 high gives 600 - 120
        ' = 480.
        usuarios.ListView1.Height = usuarios.Height - (usuarios.GroupBox1.Height * 1.5)
    End Sub

    ''' <summary>
    ''' The fifteen permission boxes of usuariosalta, in column order c1..c15.
    ''' </summary>
    Private Function permisos() As CheckBox()
        ' Index i stands for column c(i+1). userfill, usernew and userupdate all walk this array
        ' by that index, so reordering it would swap permissions between columns.
        Return New CheckBox() {usuariosalta.CheckBox1, usuariosalta.CheckBox2, usuariosalta.CheckBox3, usuariosalta.CheckBox4, usuariosalta.CheckBox5, _
                               usuariosalta.CheckBox6, usuariosalta.CheckBox7, usuariosalta.CheckBox8, usuariosalta.CheckBox9, usuariosalta.CheckBox10, _
                               usuariosalta.CheckBox11, usuariosalta.CheckBox12, usuariosalta.CheckBox13, usuariosalta.CheckBox14, usuariosalta.CheckBox15}
    End Function

    ''' <summary>
    ''' Opens the user selected in usuarios.TextBox1 for editing.
    ''' </summary>
    Public Sub userfill()
        Dim dt As New DataTable
        Dim seluser As String = usuarios.TextBox1.Text
        ' An empty selection stops here before any query runs.
        If seluser = "" Then
            MsgBox("Selecciona un Usuario a editar", MsgBoxStyle.Information)
            Exit Sub
        End If

        If TIPCON = 1 Then
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT * from t_user where Usuario = ?"
            ' Matches the exact stored name, the same way userupdate's WHERE and deluser do.
            oleCmd.Parameters.AddWithValue("@usuario", seluser)
            oleCmd.Connection = DBACC
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT * from t_user where Usuario = @usuario"
            sqlCmd.Parameters.AddWithValue("@usuario", seluser)
            sqlCmd.Connection = BDEXP
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If

        ' TextBox1 keeps the name the row had, so userupdate finds it even if the name changes.
        usuariosalta.TextBox1.Text = dt.Rows(0)("Usuario").ToString
        usuariosalta.TextBox2.Text = dt.Rows(0)("Usuario").ToString
        usuariosalta.TextBox3.Text = dt.Rows(0)("Nombre").ToString
        ' The password goes into both fields, so userdatosok's match check passes unless one of
        ' them is edited.
        usuariosalta.TextBox4.Text = dt.Rows(0)("Contra").ToString
        usuariosalta.TextBox5.Text = dt.Rows(0)("Contra").ToString
        usuariosalta.TextBox6.Text = dt.Rows(0)("Email").ToString
        Dim casillas() As CheckBox = permisos()
        ' A box is checked only when its column reads "1"; any other value, empty included, leaves
        ' it unchecked.
        For i As Integer = 0 To 14
            casillas(i).Checked = (dt.Rows(0)("c" & (i + 1)).ToString = "1")
        Next

        usuariosalta.Button1.Visible = True
        usuariosalta.Button2.Visible = False
        ' The main toolbar stays disabled while the form is open; userlistshow enables all four
        ' buttons again.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        ' The list form is disposed rather than hidden. userlistshow shows it again and rebuilds
        ' its contents through userlist.
        usuarios.Dispose()
        usuariosalta.MdiParent = MainMenu
        usuariosalta.StartPosition = "0,0"
        usuariosalta.Left = 0
        usuariosalta.Top = 0
        usuariosalta.Show()
    End Sub

    ''' <summary>
    ''' Checks the form: user, name and password are required and the password must be typed twice
    ''' alike.
    ''' </summary>
    Private Function userdatosok() As Boolean
        ' The checks run in order. The first one that fails shows its message, moves focus to the
        ' field concerned and returns False, and the later checks do not run.
        If usuariosalta.TextBox2.Text = "" Then
            MsgBox("Favor de escribir el Usuario", MsgBoxStyle.Exclamation)
            usuariosalta.TextBox2.Focus()
            Return False
        End If
        If usuariosalta.TextBox3.Text = "" Then
            MsgBox("Favor de escribir el Nombre", MsgBoxStyle.Exclamation)
            usuariosalta.TextBox3.Focus()
            Return False
        End If
        If usuariosalta.TextBox4.Text = "" Then
            MsgBox("Favor de escribir la Contraseña", MsgBoxStyle.Exclamation)
            usuariosalta.TextBox4.Focus()
            Return False
        End If
        ' This is a plain string comparison, so case and spaces must match exactly.
        If usuariosalta.TextBox4.Text <> usuariosalta.TextBox5.Text Then
            MsgBox("Las contraseñas no coinciden", MsgBoxStyle.Exclamation)
            usuariosalta.TextBox5.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' True when another row already has this user name.
    ''' </summary>
    Private Function userexiste(ByVal nombreusuario As String) As Boolean
        ' Looks up the name exactly as given. userupdate calls this only when the name changed, so
        ' the row being edited is not counted as a clash with itself.
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim oleCmd As New OleDb.OleDbCommand
            Dim oleDA As New OleDb.OleDbDataAdapter
            oleCmd.CommandText = "SELECT Usuario from t_user where Usuario = ?"
            oleCmd.Parameters.AddWithValue("@usuario", nombreusuario)
            oleCmd.Connection = DBACC
            oleDA = New OleDb.OleDbDataAdapter(oleCmd)
            oleDA.Fill(dt)
        Else
            Dim sqlCmd As New SqlClient.SqlCommand
            Dim sqlDA As New SqlClient.SqlDataAdapter
            sqlCmd.CommandText = "SELECT Usuario from t_user where Usuario = @usuario"
            sqlCmd.Parameters.AddWithValue("@usuario", nombreusuario)
            sqlCmd.Connection = BDEXP
            sqlDA = New SqlClient.SqlDataAdapter(sqlCmd)
            sqlDA.Fill(dt)
        End If
        ' True when one or more rows are found.
        Return dt.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Saves a new user with its permissions and goes back to the list.
    ''' </summary>
    Public Sub usernew()
        ' Validation runs before the duplicate lookup, and nothing is written unless both pass.
        If Not userdatosok() Then Exit Sub
        If userexiste(usuariosalta.TextBox2.Text) Then
            MsgBox("El usuario ya existe, favor de escoger otro.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim casillas() As CheckBox = permisos()

        If TIPCON = 1 Then
            Dim cm As New OleDb.OleDbCommand
            cm.Connection = DBACC
            ' OleDb binds "?" by position: the values go in the order of this column list.
            cm.CommandText = " INSERT INTO t_user ([Usuario],[Nombre],[Contra],[Email],[c1],[c2],[c3],[c4],[c5],[c6],[c7],[c8],[c9],[c10],[c11],[c12],[c13],[c14],[c15]) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            cm.Parameters.AddWithValue("@Usuario", usuariosalta.TextBox2.Text)
            cm.Parameters.AddWithValue("@Nombre", usuariosalta.TextBox3.Text)
            cm.Parameters.AddWithValue("@Contra", usuariosalta.TextBox4.Text)
            cm.Parameters.AddWithValue("@Email", usuariosalta.TextBox6.Text)
            ' Box i is written to c(i+1) as "1" or "0", the values userfill and userlist test for.
            For i As Integer = 0 To 14
                cm.Parameters.AddWithValue("@c" & (i + 1), If(casillas(i).Checked, "1", "0"))
            Next
            cm.ExecuteNonQuery()
        Else
            Dim cm As New SqlClient.SqlCommand
            cm.Connection = BDEXP
            ' SqlClient binds by parameter name, so the order of the Add calls here does not
            ' matter.
            cm.CommandText = " INSERT INTO t_user ([Usuario],[Nombre],[Contra],[Email],[c1],[c2],[c3],[c4],[c5],[c6],[c7],[c8],[c9],[c10],[c11],[c12],[c13],[c14],[c15]) Values (@Usuario,@Nombre,@Contra,@Email,@c1,@c2,@c3,@c4,@c5,@c6,@c7,@c8,@c9,@c10,@c11,@c12,@c13,@c14,@c15)"
            cm.Parameters.AddWithValue("@Usuario", usuariosalta.TextBox2.Text)
            cm.Parameters.AddWithValue("@Nombre", usuariosalta.TextBox3.Text)
            cm.Parameters.AddWithValue("@Contra", usuariosalta.TextBox4.Text)
            cm.Parameters.AddWithValue("@Email", usuariosalta.TextBox6.Text)
            For i As Integer = 0 To 14
                cm.Parameters.AddWithValue("@c" & (i + 1), If(casillas(i).Checked, "1", "0"))
            Next
            cm.ExecuteNonQuery()
        End If

        MsgBox("Registro Guardado Correctamente", MsgBoxStyle.Information)
        userlistshow()
    End Sub

    ''' <summary>
    ''' Saves the user opened by userfill (its former name is in TextBox1). The new permissions
    ''' apply from that user's next login.
    ''' </summary>
    Public Sub userupdate()
        ' The former name is read first; it is the key the UPDATE's WHERE matches and the value
        ' the session name is compared against.
        Dim anterior As String = usuariosalta.TextBox1.Text
        If Not userdatosok() Then Exit Sub
        ' With AndAlso, the lookup runs only when the name changed. Keeping the same name
        ' therefore never counts as a duplicate.
        If usuariosalta.TextBox2.Text <> anterior AndAlso userexiste(usuariosalta.TextBox2.Text) Then
            MsgBox("El usuario ya existe, favor de escoger otro.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim casillas() As CheckBox = permisos()

        If TIPCON = 1 Then
            Dim cm As New OleDb.OleDbCommand
            cm.Connection = DBACC
            ' Positional parameters: the SET values in order, then the former name.
            cm.CommandText = "UPDATE t_user SET Usuario = ?, Nombre = ?, Contra = ?, Email = ?, c1 = ?, c2 = ?, c3 = ?, c4 = ?, c5 = ?, c6 = ?, c7 = ?, c8 = ?, c9 = ?, c10 = ?, c11 = ?, c12 = ?, c13 = ?, c14 = ?, c15 = ? where Usuario = ?"
            cm.Parameters.AddWithValue("@Usuario", usuariosalta.TextBox2.Text)
            cm.Parameters.AddWithValue("@Nombre", usuariosalta.TextBox3.Text)
            cm.Parameters.AddWithValue("@Contra", usuariosalta.TextBox4.Text)
            cm.Parameters.AddWithValue("@Email", usuariosalta.TextBox6.Text)
            For i As Integer = 0 To 14
                cm.Parameters.AddWithValue("@c" & (i + 1), If(casillas(i).Checked, "1", "0"))
            Next
            ' This must be the last parameter added. The WHERE placeholder comes after the
            ' nineteen SET placeholders, and OleDb binds them in order.
            cm.Parameters.AddWithValue("@anterior", anterior)
            cm.ExecuteNonQuery()
        Else
            Dim cm As New SqlClient.SqlCommand
            cm.Connection = BDEXP
            cm.CommandText = "UPDATE t_user SET Usuario = @Usuario, Nombre = @Nombre, Contra = @Contra, Email = @Email, c1 = @c1, c2 = @c2, c3 = @c3, c4 = @c4, c5 = @c5, c6 = @c6, c7 = @c7, c8 = @c8, c9 = @c9, c10 = @c10, c11 = @c11, c12 = @c12, c13 = @c13, c14 = @c14, c15 = @c15 where Usuario = @anterior"
            cm.Parameters.AddWithValue("@Usuario", usuariosalta.TextBox2.Text)
            cm.Parameters.AddWithValue("@Nombre", usuariosalta.TextBox3.Text)
            cm.Parameters.AddWithValue("@Contra", usuariosalta.TextBox4.Text)
            cm.Parameters.AddWithValue("@Email", usuariosalta.TextBox6.Text)
            For i As Integer = 0 To 14
                cm.Parameters.AddWithValue("@c" & (i + 1), If(casillas(i).Checked, "1", "0"))
            Next
            ' The name binds to the WHERE placeholder under SqlClient, wherever it is added.
            cm.Parameters.AddWithValue("@anterior", anterior)
            cm.ExecuteNonQuery()
        End If

        ' The session keeps following its user if that user was renamed.
        If Usuario = anterior Then Usuario = usuariosalta.TextBox2.Text
        MsgBox("Registro Actualizado Correctamente", MsgBoxStyle.Information)
        userlistshow()
    End Sub

    ''' <summary>
    ''' Deletes the user selected in usuarios.TextBox1 after confirmation.
    ''' </summary>
    Public Sub deluser()
        Dim seluser As String = usuarios.TextBox1.Text
        If seluser = "" Then
            MsgBox("Selecciona un Usuario", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Cancel keeps the user.
        If MsgBox("Estas seguro de eliminar el usuario " & seluser & "?", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        ' Every row with this exact name is removed.
        If TIPCON = 1 Then
            Dim cm As New OleDb.OleDbCommand
            cm.Connection = DBACC
            cm.CommandText = "DELETE FROM t_user WHERE Usuario = ?"
            cm.Parameters.AddWithValue("@usuario", seluser)
            cm.ExecuteNonQuery()
        Else
            Dim cm As New SqlClient.SqlCommand
            cm.Connection = BDEXP
            cm.CommandText = "DELETE FROM t_user WHERE Usuario = @usuario"
            cm.Parameters.AddWithValue("@usuario", seluser)
            cm.ExecuteNonQuery()
        End If

        ' Clearing the selection makes a following delete or edit ask for a user again, and the
        ' list is reloaded without the deleted row.
        usuarios.TextBox1.Clear()
        userlist()
        MsgBox("Eliminado Correctamente.", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Closes the user form and shows the list again with the toolbar of the "usuarios" screen.
    ''' </summary>
    Public Sub userlistshow()
        ' The edit form is disposed, so the next edit or new user starts from fresh fields.
        usuariosalta.Dispose()
        MainMenu.TextBox1.Text = "usuarios"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = True
        MainMenu.Button4.Enabled = True
        usuarios.MdiParent = MainMenu
        usuarios.StartPosition = "0,0"
        usuarios.Left = 0
        usuarios.Top = 0
        usuarios.Show()
        ' The form is maximized before userlist runs, because userlist sizes its columns from
        ' ListView1.Width and the list height from the form height.
        usuarios.WindowState = FormWindowState.Maximized
        userlist()
    End Sub
End Module
