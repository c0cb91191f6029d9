''' <summary>
''' Keeps three lookup catalogs shown on the CatyReg form: units of measure in t_medidas, tax
''' percentages in t_impuestos, and regions in t_regiones. Each catalog has a routine that lists it,
''' one that adds to it, one that edits it and one that deletes from it. TIPCON chooses the provider
''' every time: 1 sends the query through OleDb on DBACC, and any other value sends the same query
''' through SqlClient on BDEXP. Edit and delete read the selected row's IDMOV from a form textbox,
''' so that textbox must be filled first. After each successful write, the catalog's list routine
''' runs again so the grid shows the new state.
''' </summary>
Module MODcatyReg

    ''' <summary>
    ''' Reads every measure sorted by name and rebuilds ListView2 from nothing. The add, edit and
    ''' delete routines for measures call it to refresh the grid.
    ''' </summary>
    Public Sub medilist()
        Dim h As Integer
        Dim medidas As New DataTable
        Dim sqlcomand As OleDb.OleDbCommand
        Dim dbsqlcomand As SqlClient.SqlCommand
        Dim sqldataadap As OleDb.OleDbDataAdapter
        Dim dbsqldataadap As SqlClient.SqlDataAdapter

        ' Both branches run the same SQL text and differ only in provider and connection. Fill
        ' opens a closed connection by itself and closes it again afterwards.
        If TIPCON = 1 Then
            sqlcomand = New OleDb.OleDbCommand
            sqldataadap = New OleDb.OleDbDataAdapter
            sqlcomand.CommandText = "SELECT * from t_medidas order by Medida asc"
            sqlcomand.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(sqlcomand)
            sqldataadap.Fill(medidas)
        Else
            dbsqlcomand = New SqlClient.SqlCommand
            dbsqldataadap = New SqlClient.SqlDataAdapter
            dbsqlcomand.CommandText = "SELECT * from t_medidas order by Medida asc"
            dbsqlcomand.Connection = BDEXP
            dbsqldataadap = New SqlClient.SqlDataAdapter(dbsqlcomand)
            dbsqldataadap.Fill(medidas)
        End If

        ' Clear on a ListView removes the columns as well as the items, so the two headers below
        ' are created again on every call.
        CatyReg.ListView2.Clear()

        Dim Hd1, hd2 As ColumnHeader
        Hd1 = New ColumnHeader
        hd2 = New ColumnHeader
        Dim width As Integer

        width = CatyReg.ListView2.Width

        Hd1.Text = "ID"
        ' Integer divided by a Double gives a Double, which is rounded when assigned to Width. For
        ' a 700-pixel grid the ID column is 100 wide and the name column is 583 wide (700 / 1.2 =
        ' 583.33).
        Hd1.Width = width / 7

        hd2.Text = "Nombre"
        hd2.Width = width / 1.2

        ' Sizes the grid from the form height minus one and a half panel heights. A 600-pixel form
        ' with a 100-pixel panel gives a 450-pixel grid.
        CatyReg.ListView2.Height = CatyReg.Height - (CatyReg.Panel2.Height * 1.5)

        CatyReg.ListView2.Columns.Clear()
        CatyReg.ListView2.Columns.Add(Hd1)
        CatyReg.ListView2.Columns.Add(hd2)
        CatyReg.ListView2.View = View.Details

        ' h alternates and w tracks the index of the row just added, so every second row is
        ' tinted. Row 0 leaves h at 0 and w at 1. Row 1 then tints Items(1), sets h back to 1 and
        ' w to 2, and so the tint falls on indexes 1, 3, 5 and so on.
        h = 1
        Dim w As Integer = 0
        For Each reg As DataRow In medidas.Rows
            ' The result set must have IDMOV and Medida columns. A DBNull value turns into an
            ' empty string through ToString.
            CatyReg.ListView2.Items.Add(New ListViewItem(New String() {reg.Item("IDMOV").ToString, reg.Item("Medida").ToString}))
            If h = 1 Then
                h = 0
                w = w + 1
            Else
                CatyReg.ListView2.Items(w).BackColor = Color.LightSteelBlue
                h = 1
                w = w + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Asks for a new measure name and inserts it only if no row already has exactly that
    ''' normalized name. It then refreshes the grid.
    ''' </summary>
    Public Sub medialta()

        Dim Medida As String = ""
        Dim MEDID As New DataTable

        ' InputBox returns an empty string when the user cancels, so a cancel ends the routine at
        ' the empty check. The name is uppercased and its apostrophes are removed, so "kg's" is
        ' stored as "KGS".
        Medida = InputBox("Escribe el nombre de la Medida que se desea agregar.")
        Medida = UCase(Medida)
        Medida = Medida.Replace("'", "")

        If Medida = "" Then Exit Sub
        ' OleDb binds ? placeholders by position, so the parameter name has no effect there.
        ' SqlClient matches @Medida by name.
        If TIPCON = 1 Then
            Dim SQLCOMAND As New OleDb.OleDbCommand
            Dim sqldataadap As New OleDb.OleDbDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_medidas where Medida = ?"
            SQLCOMAND.Parameters.AddWithValue("@Medida", Medida)
            SQLCOMAND.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        Else
            Dim SQLCOMAND As New SqlClient.SqlCommand
            Dim sqldataadap As New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_medidas where Medida = @Medida"
            SQLCOMAND.Parameters.AddWithValue("@Medida", Medida)
            SQLCOMAND.Connection = BDEXP
            sqldataadap = New SqlClient.SqlDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        End If

        ' An empty result means the name is free, and only then is the insert run.
        If MEDID.Rows.Count = 0 Then
            MEDID.Clear()

            If TIPCON = 1 Then
                Dim SQLCOMAND As New OleDb.OleDbCommand
                SQLCOMAND.Connection = DBACC
                SQLCOMAND.CommandText = " INSERT INTO t_medidas ([Medida]) Values (?)"
                SQLCOMAND.Parameters.AddWithValue("@Medida", Medida)
                ' ExecuteNonQuery does not open the connection as Fill does, so DBACC or BDEXP
                ' must already be open.
                SQLCOMAND.ExecuteNonQuery()
            Else
                Dim SQLCOMAND As New SqlClient.SqlCommand
                SQLCOMAND.Connection = BDEXP
                SQLCOMAND.CommandText = " INSERT INTO t_medidas ([Medida]) Values (@Medida)"
                SQLCOMAND.Parameters.AddWithValue("@Medida", Medida)
                SQLCOMAND.ExecuteNonQuery()
            End If

            ' The grid is reloaded before the message box, so the new row is visible when the user
            ' dismisses it. TextBox2 is cleared so no earlier selection remains for edit or
            ' delete.
            medilist()
            MsgBox("Guardado Correctamente.", MsgBoxStyle.Information)
            'reseteamos el form'
            CatyReg.TextBox2.Clear()
        Else
            MsgBox("La Medida ya se encuentra registrada", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Renames the measure whose IDMOV is in TextBox2. Without a selection it stops and asks for
    ''' one.
    ''' </summary>
    Public Sub mediedita()
        If CatyReg.TextBox2.Text = "" Then
            MsgBox("Selecciona una Medida.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Medida As String = ""
        Dim MEDID As New DataTable

        ' The new name goes through the same cancel, uppercase and apostrophe handling as in
        ' medialta.
        Medida = InputBox("Escribe el nombre para editar la medida. Esto no afecta los articulos que estan dados de alta.")
        Medida = UCase(Medida)
        Medida = Medida.Replace("'", "")
        If Medida = "" Then Exit Sub
        If TIPCON = 1 Then
            Dim SQLCOMAND As New OleDb.OleDbCommand
            Dim sqldataadap As New OleDb.OleDbDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_medidas where Medida = ?"
            SQLCOMAND.Parameters.AddWithValue("@Medida", Medida)
            SQLCOMAND.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        Else
            Dim SQLCOMAND As New SqlClient.SqlCommand
            Dim sqldataadap As New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_medidas where Medida = @Medida"
            SQLCOMAND.Parameters.AddWithValue("@Medida", Medida)
            SQLCOMAND.Connection = BDEXP
            sqldataadap = New SqlClient.SqlDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        End If

        ' The rename runs only if no measure at all has the new name, the selected one included.
        ' Typing the current name again therefore ends at the "already exists or is the same"
        ' message.
        If MEDID.Rows.Count = 0 Then
            If TIPCON = 1 Then
                Dim SQLCOMAND As New OleDb.OleDbCommand
                SQLCOMAND.Connection = DBACC
                SQLCOMAND.CommandText = "UPDATE t_medidas SET Medida = ? where IDMOV = ?"
                SQLCOMAND.Parameters.AddWithValue("@Medida", Medida)
                ' The IDMOV is passed as the textbox's text, so the provider converts it to the
                ' key column's type.
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox2.Text)
                SQLCOMAND.ExecuteNonQuery()
            Else
                Dim SQLCOMAND As New SqlClient.SqlCommand
                SQLCOMAND.Connection = BDEXP
                SQLCOMAND.CommandText = "UPDATE t_medidas SET Medida = @Medida where IDMOV = @IDMOV"
                SQLCOMAND.Parameters.AddWithValue("@Medida", Medida)
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox2.Text)
                SQLCOMAND.ExecuteNonQuery()
            End If

            ' Refreshing and clearing TextBox2 keeps the next edit from aiming at a row the user
            ' did not pick again.
            medilist()
            MsgBox("Actualizado Correctamente.", MsgBoxStyle.Information)
            CatyReg.TextBox2.Clear()
        Else
            MsgBox("No se efectuaron cambios, el nombre indicado ya existe en las medidas o es el mismo.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected measure only when no product in t_productos refers to it by name.
    ''' </summary>
    Public Sub medidelete()

        If CatyReg.TextBox2.Text = "" Then
            MsgBox("Selecciona una Medida.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim PROD As New DataTable

        If TIPCON = 1 Then
            Dim SQLCOMAND As New OleDb.OleDbCommand
            Dim sqldataadap As New OleDb.OleDbDataAdapter
            ' Products store the measure by name, so TextBox3 must hold the selected measure's
            ' name while TextBox2 holds its IDMOV.
            SQLCOMAND.CommandText = "SELECT * from t_productos where Medida = ?"
            SQLCOMAND.Parameters.AddWithValue("@Medida", CatyReg.TextBox3.Text)
            SQLCOMAND.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(SQLCOMAND)
            sqldataadap.Fill(PROD)
        Else
            Dim SQLCOMAND As New SqlClient.SqlCommand
            Dim sqldataadap As New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_productos where Medida = @Medida"
            SQLCOMAND.Parameters.AddWithValue("@Medida", CatyReg.TextBox3.Text)
            SQLCOMAND.Connection = BDEXP
            sqldataadap = New SqlClient.SqlDataAdapter(SQLCOMAND)
            sqldataadap.Fill(PROD)
        End If

        ' With 3 matching products the delete is skipped and the message shows "( 3 )".
        If PROD.Rows.Count = 0 Then
            If TIPCON = 1 Then
                Dim SQLCOMAND As New OleDb.OleDbCommand
                SQLCOMAND.Connection = DBACC
                ' The row is removed by IDMOV and not by name, so only the selected record goes.
                SQLCOMAND.CommandText = "DELETE FROM t_medidas WHERE IDMOV = ?"
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox2.Text)
                SQLCOMAND.ExecuteNonQuery()
            Else
                Dim SQLCOMAND As New SqlClient.SqlCommand
                SQLCOMAND.Connection = BDEXP
                SQLCOMAND.CommandText = "DELETE FROM t_medidas WHERE IDMOV = @IDMOV"
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox2.Text)
                SQLCOMAND.ExecuteNonQuery()
            End If

            medilist()
            MsgBox("Eliminado Correctamente.", MsgBoxStyle.Information)
            ' Both the ID and the name textboxes are cleared because the record they described no
            ' longer exists.
            CatyReg.TextBox2.Clear()
            CatyReg.TextBox3.Clear()
        Else
            MsgBox("No se puede eliminar esta medida. Existen ( " & PROD.Rows.Count & " ) productos que estan dentro de esta Medida, para eliminarla cambie los articulos primero.", MsgBoxStyle.Information)
        End If
    End Sub


    ''' <summary>
    ''' Follows the same steps as medilist, but for t_impuestos. It fills ListView3, sizes the grid
    ''' from Panel3 and puts the Impuesto value in the "Porcentaje" column.
    ''' </summary>
    Public Sub IMPUlist()
        Dim h As Integer
        Dim medidas As New DataTable
        Dim sqlcomand As OleDb.OleDbCommand
        Dim dbsqlcomand As SqlClient.SqlCommand
        Dim sqldataadap As OleDb.OleDbDataAdapter
        Dim dbsqldataadap As SqlClient.SqlDataAdapter

        If TIPCON = 1 Then
            sqlcomand = New OleDb.OleDbCommand
            sqldataadap = New OleDb.OleDbDataAdapter
            sqlcomand.CommandText = "SELECT * from t_impuestos order by Impuesto asc"
            sqlcomand.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(sqlcomand)
            sqldataadap.Fill(medidas)
        Else
            dbsqlcomand = New SqlClient.SqlCommand
            dbsqldataadap = New SqlClient.SqlDataAdapter
            dbsqlcomand.CommandText = "SELECT * from t_impuestos order by Impuesto asc"
            dbsqlcomand.Connection = BDEXP
            dbsqldataadap = New SqlClient.SqlDataAdapter(dbsqlcomand)
            dbsqldataadap.Fill(medidas)
        End If

        CatyReg.ListView3.Clear()

        Dim Hd1, hd2 As ColumnHeader
        Hd1 = New ColumnHeader
        hd2 = New ColumnHeader
        Dim width As Integer

        width = CatyReg.ListView3.Width

        Hd1.Text = "ID"
        Hd1.Width = width / 7

        hd2.Text = "Porcentaje"
        hd2.Width = width / 1.2

        ' With a 600-pixel form and a 100-pixel Panel3, ListView3 becomes 450 pixels high.
        CatyReg.ListView3.Height = CatyReg.Height - (CatyReg.Panel3.Height * 1.5)

        CatyReg.ListView3.Columns.Clear()
        CatyReg.ListView3.Columns.Add(Hd1)
        CatyReg.ListView3.Columns.Add(hd2)
        CatyReg.ListView3.View = View.Details

        h = 1
        Dim w As Integer = 0
        For Each reg As DataRow In medidas.Rows
            ' The tint falls on odd indexes, traced the same way as in medilist.
            CatyReg.ListView3.Items.Add(New ListViewItem(New String() {reg.Item("IDMOV").ToString, reg.Item("Impuesto").ToString}))
            If h = 1 Then
                h = 0
                w = w + 1
            Else
                CatyReg.ListView3.Items(w).BackColor = Color.LightSteelBlue
                h = 1
                w = w + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Asks for a tax percentage and inserts it if that value is not already stored.
    ''' </summary>
    Public Sub IMPUalta()

        Dim Medida As Integer = 0

        Dim MEDID As New DataTable

        ' Val reads the leading number and stops at the first character it cannot use, so "16%"
        ' gives 16 and "abc" or a cancel gives 0. Storing the result in an Integer rounds it, so
        ' "7.6" becomes 8.
        Medida = Val(InputBox("Escribe el porcentaje de impuesto que se desea agregar."))
        If IsNumeric(Medida) Then
        Else
            MsgBox("Solo Valores Numericos", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Zero stands for a cancel, empty input or input that is not a number, so this routine
        ' never adds a 0 rate.
        If Medida = 0 Then Exit Sub
        If TIPCON = 1 Then
            Dim SQLCOMAND As New OleDb.OleDbCommand
            Dim sqldataadap As New OleDb.OleDbDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_impuestos where Impuesto = ?"
            ' The whole number is sent as its text, so 16 is sent as "16", both for the lookup and
            ' for the insert.
            SQLCOMAND.Parameters.AddWithValue("@Impuesto", CStr(Medida))
            SQLCOMAND.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        Else
            Dim SQLCOMAND As New SqlClient.SqlCommand
            Dim sqldataadap As New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_impuestos where Impuesto = @Impuesto"
            SQLCOMAND.Parameters.AddWithValue("@Impuesto", CStr(Medida))
            SQLCOMAND.Connection = BDEXP
            sqldataadap = New SqlClient.SqlDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        End If

        ' The insert happens only when no row has that Impuesto value.
        If MEDID.Rows.Count = 0 Then
            MEDID.Clear()

            If TIPCON = 1 Then
                Dim SQLCOMAND As New OleDb.OleDbCommand
                SQLCOMAND.Connection = DBACC
                SQLCOMAND.CommandText = " INSERT INTO t_impuestos ([Impuesto]) Values (?)"
                SQLCOMAND.Parameters.AddWithValue("@Impuesto", CStr(Medida))
                SQLCOMAND.ExecuteNonQuery()
            Else
                Dim SQLCOMAND As New SqlClient.SqlCommand
                SQLCOMAND.Connection = BDEXP
                SQLCOMAND.CommandText = " INSERT INTO t_impuestos ([Impuesto]) Values (@Impuesto)"
                SQLCOMAND.Parameters.AddWithValue("@Impuesto", CStr(Medida))
                SQLCOMAND.ExecuteNonQuery()
            End If

            ' The list is reloaded, then the message is shown, then the ID and percentage
            ' textboxes (4 and 5) are cleared.
            IMPUlist()
            MsgBox("Guardado Correctamente.", MsgBoxStyle.Information)
            'reseteamos el form'
            CatyReg.TextBox4.Clear()
            CatyReg.TextBox5.Clear()
        Else
            MsgBox("El Impuesto ya se encuentra registrado", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Changes the percentage of the tax whose IDMOV is in TextBox4.
    ''' </summary>
    Public Sub IMPUedita()
        If CatyReg.TextBox4.Text = "" Then
            MsgBox("Selecciona un Impuesto.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Medida As Integer = 0

        Dim MEDID As New DataTable

        ' The prompt asks for a name, but the reply is read as a number with Val. "10.5" becomes
        ' 10, and text becomes 0.
        Medida = Val(InputBox("Escribe el nombre para editar el Impuesto. Esto no afecta los articulos que estan dados de alta."))

        If IsNumeric(Medida) Then
        Else
            MsgBox("Solo Valores Numericos", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' As in IMPUalta, a 0 result ends the routine without a change.
        If Medida = 0 Then Exit Sub
        If TIPCON = 1 Then
            Dim SQLCOMAND As New OleDb.OleDbCommand
            Dim sqldataadap As New OleDb.OleDbDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_impuestos where Impuesto = ?"
            SQLCOMAND.Parameters.AddWithValue("@Impuesto", CStr(Medida))
            SQLCOMAND.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        Else
            Dim SQLCOMAND As New SqlClient.SqlCommand
            Dim sqldataadap As New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_impuestos where Impuesto = @Impuesto"
            SQLCOMAND.Parameters.AddWithValue("@Impuesto", CStr(Medida))
            SQLCOMAND.Connection = BDEXP
            sqldataadap = New SqlClient.SqlDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        End If

        ' The update is refused when any tax row already has the new percentage, including the
        ' selected one.
        If MEDID.Rows.Count = 0 Then
            If TIPCON = 1 Then
                Dim SQLCOMAND As New OleDb.OleDbCommand
                SQLCOMAND.Connection = DBACC
                SQLCOMAND.CommandText = "UPDATE t_impuestos SET Impuesto = ? where IDMOV = ?"
                SQLCOMAND.Parameters.AddWithValue("@Impuesto", CStr(Medida))
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox4.Text)
                SQLCOMAND.ExecuteNonQuery()
            Else
                Dim SQLCOMAND As New SqlClient.SqlCommand
                SQLCOMAND.Connection = BDEXP
                SQLCOMAND.CommandText = "UPDATE t_impuestos SET Impuesto = @Impuesto where IDMOV = @IDMOV"
                SQLCOMAND.Parameters.AddWithValue("@Impuesto", CStr(Medida))
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox4.Text)
                SQLCOMAND.ExecuteNonQuery()
            End If

            ' Refreshing ListView3 and clearing both textboxes forces a new selection before the
            ' next edit or delete.
            IMPUlist()
            MsgBox("Actualizado Correctamente.", MsgBoxStyle.Information)
            CatyReg.TextBox4.Clear()
            CatyReg.TextBox5.Clear()
        Else
            MsgBox("No se efectuaron cambios, el nombre indicado ya existe en las medidas o es el mismo.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected tax when no product uses its percentage.
    ''' </summary>
    Public Sub IMPUdelete()
        If CatyReg.TextBox4.Text = "" Then
            MsgBox("Selecciona un Impuesto.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A selected IDMOV whose text is exactly "0" is never deleted.
        If CatyReg.TextBox4.Text = "0" Then
            MsgBox("No se puede borrar este valor.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim PROD As New DataTable

        If TIPCON = 1 Then
            Dim SQLCOMAND As New OleDb.OleDbCommand
            Dim sqldataadap As New OleDb.OleDbDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_productos where Impuesto = ?"
            ' Products store the percentage value and not the tax IDMOV, so the lookup uses
            ' TextBox5, which holds the percentage.
            SQLCOMAND.Parameters.AddWithValue("@Impuesto", CatyReg.TextBox5.Text)
            SQLCOMAND.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(SQLCOMAND)
            sqldataadap.Fill(PROD)
        Else
            Dim SQLCOMAND As New SqlClient.SqlCommand
            Dim sqldataadap As New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_productos where Impuesto = @Impuesto"
            SQLCOMAND.Parameters.AddWithValue("@Impuesto", CatyReg.TextBox5.Text)
            SQLCOMAND.Connection = BDEXP
            sqldataadap = New SqlClient.SqlDataAdapter(SQLCOMAND)
            sqldataadap.Fill(PROD)
        End If

        ' Any matching product blocks the delete, and the message reports how many there are.
        If PROD.Rows.Count = 0 Then
            If TIPCON = 1 Then
                Dim SQLCOMAND As New OleDb.OleDbCommand
                SQLCOMAND.Connection = DBACC
                SQLCOMAND.CommandText = "DELETE FROM t_impuestos WHERE IDMOV = ?"
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox4.Text)
                SQLCOMAND.ExecuteNonQuery()
            Else
                Dim SQLCOMAND As New SqlClient.SqlCommand
                SQLCOMAND.Connection = BDEXP
                SQLCOMAND.CommandText = "DELETE FROM t_impuestos WHERE IDMOV = @IDMOV"
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox4.Text)
                SQLCOMAND.ExecuteNonQuery()
            End If

            IMPUlist()
            MsgBox("Eliminado Correctamente.", MsgBoxStyle.Information)
            CatyReg.TextBox4.Clear()
            CatyReg.TextBox5.Clear()
        Else
            MsgBox("No se puede eliminar esta Impuesto. Existen ( " & PROD.Rows.Count & " ) productos que estan dentro de esta Impuesto, para eliminarla cambie los articulos primero.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Lists the regions of one category, chosen by the radio buttons, in ListView4 sorted by
    ''' Region.
    ''' </summary>
    Public Sub REGIlist()
        Dim h As Integer
        Dim medidas As New DataTable
        Dim sqlcomand As OleDb.OleDbCommand
        Dim dbsqlcomand As SqlClient.SqlCommand
        Dim sqldataadap As OleDb.OleDbDataAdapter
        Dim dbsqldataadap As SqlClient.SqlDataAdapter

        If TIPCON = 1 Then
            sqlcomand = New OleDb.OleDbCommand
            sqldataadap = New OleDb.OleDbDataAdapter
            ' In t_regiones the ID column holds a category code, not a row key. RadioButton1 maps
            ' to '1', RadioButton2 to '2' and RadioButton3 to '3', and IDMOV is the key shown in
            ' the grid.
            If CatyReg.RadioButton1.Checked = True Then
                sqlcomand.CommandText = "SELECT * from t_regiones where ID = '1' order by Region asc"
            Else
                If CatyReg.RadioButton2.Checked = True Then
                    sqlcomand.CommandText = "SELECT * from t_regiones where ID = '2' order by Region asc"
                Else
                    If CatyReg.RadioButton3.Checked = True Then
                        sqlcomand.CommandText = "SELECT * from t_regiones where ID = '3' order by Region asc"
                    End If
                End If
            End If
            sqlcomand.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(sqlcomand)
            sqldataadap.Fill(medidas)
        Else
            dbsqlcomand = New SqlClient.SqlCommand
            dbsqldataadap = New SqlClient.SqlDataAdapter
            If CatyReg.RadioButton1.Checked = True Then
                dbsqlcomand.CommandText = "SELECT * from t_regiones where ID = '1' order by Region asc"
            Else
                If CatyReg.RadioButton2.Checked = True Then
                    dbsqlcomand.CommandText = "SELECT * from t_regiones where ID = '2' order by Region asc"
                Else
                    If CatyReg.RadioButton3.Checked = True Then
                        dbsqlcomand.CommandText = "SELECT * from t_regiones where ID = '3' order by Region asc"
                    End If
                End If
            End If
            dbsqlcomand.Connection = BDEXP
            dbsqldataadap = New SqlClient.SqlDataAdapter(dbsqlcomand)
            dbsqldataadap.Fill(medidas)
        End If

        CatyReg.ListView4.Clear()

        Dim Hd1, hd2 As ColumnHeader
        Hd1 = New ColumnHeader
        hd2 = New ColumnHeader
        Dim width As Integer

        width = CatyReg.ListView4.Width

        Hd1.Text = "ID"
        Hd1.Width = width / 7

        hd2.Text = "Nombre"
        hd2.Width = width / 1.2

        ' With a 600-pixel form and a 100-pixel Panel4, ListView4 becomes 450 pixels high.
        CatyReg.ListView4.Height = CatyReg.Height - (CatyReg.Panel4.Height * 1.5)

        CatyReg.ListView4.Columns.Clear()
        CatyReg.ListView4.Columns.Add(Hd1)
        CatyReg.ListView4.Columns.Add(hd2)
        CatyReg.ListView4.View = View.Details

        h = 1
        Dim w As Integer = 0
        For Each reg As DataRow In medidas.Rows
            ' Every row shows IDMOV and Region, with the same stripes as the other lists.
            CatyReg.ListView4.Items.Add(New ListViewItem(New String() {reg.Item("IDMOV").ToString, reg.Item("Region").ToString}))
            If h = 1 Then
                h = 0
                w = w + 1
            Else
                CatyReg.ListView4.Items(w).BackColor = Color.LightSteelBlue
                h = 1
                w = w + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds a city, state or country under the category code of the checked radio button.
    ''' </summary>
    Public Sub REGIalta()

        Dim Medida As String = ""
        Dim MEDID As New DataTable
        Dim Tipo As String = ""
        Dim NUM As String = ""
        ' Each radio button sets its own prompt and its code in NUM. RadioButton1 asks for a city
        ' and gives "1", and RadioButton3 asks for a country and gives "3".
        If CatyReg.RadioButton1.Checked = True Then
            Medida = InputBox("Escribe el nombre de la Ciudad que se desea agregar.")
            NUM = "1"
        Else
            If CatyReg.RadioButton2.Checked = True Then
                Medida = InputBox("Escribe el nombre del Estado que se desea agregar.")
                NUM = "2"
            Else
                If CatyReg.RadioButton3.Checked = True Then
                    Medida = InputBox("Escribe el nombre del Pais que se desea agregar.")
                    NUM = "3"
                End If
            End If
        End If
        ' NUM stays empty when no radio button is checked, and then nothing is asked of the
        ' database.
        If NUM = "" Then
            MsgBox("Ocurrio un problema", MsgBoxStyle.Information)
            Exit Sub
        End If
        Medida = UCase(Medida)
        Medida = Medida.Replace("'", "")
        If Medida = "" Then Exit Sub
        If TIPCON = 1 Then
            Dim SQLCOMAND As New OleDb.OleDbCommand
            Dim sqldataadap As New OleDb.OleDbDataAdapter
            ' The duplicate check looks only inside the chosen category. The same name can
            ' therefore be stored once as a city and again as a state.
            If CatyReg.RadioButton1.Checked = True Then
                SQLCOMAND.CommandText = "SELECT * from t_regiones where Region = ? and ID = '1'"
            Else
                If CatyReg.RadioButton2.Checked = True Then
                    SQLCOMAND.CommandText = "SELECT * from t_regiones where Region = ? and ID = '2'"
                Else
                    If CatyReg.RadioButton3.Checked = True Then
                        SQLCOMAND.CommandText = "SELECT * from t_regiones where Region = ? and ID = '3'"
                    End If
                End If
            End If
            SQLCOMAND.Parameters.AddWithValue("@Region", Medida)
            SQLCOMAND.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        Else
            Dim SQLCOMAND As New SqlClient.SqlCommand
            Dim sqldataadap As New SqlClient.SqlDataAdapter
            If CatyReg.RadioButton1.Checked = True Then
                SQLCOMAND.CommandText = "SELECT * from t_regiones where Region = @Region and ID = '1'"
            Else
                If CatyReg.RadioButton2.Checked = True Then
                    SQLCOMAND.CommandText = "SELECT * from t_regiones where Region = @Region and ID = '2'"
                Else
                    If CatyReg.RadioButton3.Checked = True Then
                        SQLCOMAND.CommandText = "SELECT * from t_regiones where Region = @Region and ID = '3'"
                    End If
                End If
            End If
            SQLCOMAND.Parameters.AddWithValue("@Region", Medida)
            SQLCOMAND.Connection = BDEXP
            sqldataadap = New SqlClient.SqlDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        End If

        If MEDID.Rows.Count = 0 Then
            MEDID.Clear()

            If TIPCON = 1 Then
                Dim SQLCOMAND As New OleDb.OleDbCommand
                SQLCOMAND.Connection = DBACC
                ' The insert writes the category code and the name and does not supply IDMOV.
                SQLCOMAND.CommandText = " INSERT INTO t_regiones ([ID],[Region]) Values (?, ?)"
                SQLCOMAND.Parameters.AddWithValue("@ID", NUM)
                SQLCOMAND.Parameters.AddWithValue("@Region", Medida)
                SQLCOMAND.ExecuteNonQuery()
            Else
                Dim SQLCOMAND As New SqlClient.SqlCommand
                SQLCOMAND.Connection = BDEXP
                SQLCOMAND.CommandText = " INSERT INTO t_regiones ([ID],[Region]) Values (@ID, @Region)"
                SQLCOMAND.Parameters.AddWithValue("@ID", NUM)
                SQLCOMAND.Parameters.AddWithValue("@Region", Medida)
                SQLCOMAND.ExecuteNonQuery()
            End If

            ' The refresh reads the radio buttons again, so it shows the category the new row was
            ' added to.
            REGIlist()
            MsgBox("Guardado Correctamente.", MsgBoxStyle.Information)
            'reseteamos el form'
            CatyReg.TextBox6.Clear()
            CatyReg.TextBox7.Clear()
        Else
            MsgBox("La Region ya se encuentra registrada", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Renames the region whose IDMOV is in TextBox6, whatever its category.
    ''' </summary>
    Public Sub REGIedita()
        If CatyReg.TextBox6.Text = "" Then
            MsgBox("Selecciona una Region.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Medida As String = ""
        Dim MEDID As New DataTable

        Medida = InputBox("Escribe el nombre para editar. Esto no afecta los Clientes, Proveedores que estan dados de alta.")
        Medida = UCase(Medida)
        Medida = Medida.Replace("'", "")
        If Medida = "" Then Exit Sub
        ' This lookup has no category filter, unlike REGIalta. A rename is refused if the name
        ' exists in any category.
        If TIPCON = 1 Then
            Dim SQLCOMAND As New OleDb.OleDbCommand
            Dim sqldataadap As New OleDb.OleDbDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_regiones where Region = ?"
            SQLCOMAND.Parameters.AddWithValue("@Region", Medida)
            SQLCOMAND.Connection = DBACC
            sqldataadap = New OleDb.OleDbDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        Else
            Dim SQLCOMAND As New SqlClient.SqlCommand
            Dim sqldataadap As New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = "SELECT * from t_regiones where Region = @Region"
            SQLCOMAND.Parameters.AddWithValue("@Region", Medida)
            SQLCOMAND.Connection = BDEXP
            sqldataadap = New SqlClient.SqlDataAdapter(SQLCOMAND)
            sqldataadap.Fill(MEDID)
        End If

        ' Only the Region text changes, and the row keeps its category code.
        If MEDID.Rows.Count = 0 Then
            If TIPCON = 1 Then
                Dim SQLCOMAND As New OleDb.OleDbCommand
                SQLCOMAND.Connection = DBACC
                SQLCOMAND.CommandText = "UPDATE t_regiones SET Region = ? where IDMOV = ?"
                SQLCOMAND.Parameters.AddWithValue("@Region", Medida)
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox6.Text)
                SQLCOMAND.ExecuteNonQuery()
            Else
                Dim SQLCOMAND As New SqlClient.SqlCommand
                SQLCOMAND.Connection = BDEXP
                SQLCOMAND.CommandText = "UPDATE t_regiones SET Region = @Region where IDMOV = @IDMOV"
                SQLCOMAND.Parameters.AddWithValue("@Region", Medida)
                SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox6.Text)
                SQLCOMAND.ExecuteNonQuery()
            End If

            ' The reloaded list is the one for the currently checked category.
            REGIlist()
            MsgBox("Actualizado Correctamente.", MsgBoxStyle.Information)
            CatyReg.TextBox6.Clear()
            CatyReg.TextBox7.Clear()
        Else
            MsgBox("No se efectuaron cambios, el nombre indicado ya existe en las regiones o es el mismo.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected region by IDMOV.
    ''' </summary>
    Public Sub REGIdelete()

        If CatyReg.TextBox6.Text = "" Then
            MsgBox("Selecciona una Region.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The row is deleted at once, and no other table is queried first, unlike the measure and
        ' tax deletes.
        If TIPCON = 1 Then
            Dim SQLCOMAND As New OleDb.OleDbCommand
            SQLCOMAND.Connection = DBACC
            SQLCOMAND.CommandText = "DELETE FROM t_regiones WHERE IDMOV = ?"
            SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox6.Text)
            SQLCOMAND.ExecuteNonQuery()
        Else
            Dim SQLCOMAND As New SqlClient.SqlCommand
            SQLCOMAND.Connection = BDEXP
            SQLCOMAND.CommandText = "DELETE FROM t_regiones WHERE IDMOV = @IDMOV"
            SQLCOMAND.Parameters.AddWithValue("@IDMOV", CatyReg.TextBox6.Text)
            SQLCOMAND.ExecuteNonQuery()
        End If

        ' The list is reloaded, then both region textboxes are cleared, so the deleted IDMOV
        ' cannot be sent again.
        REGIlist()
        MsgBox("Eliminado Correctamente.", MsgBoxStyle.Information)
        CatyReg.TextBox6.Clear()
        CatyReg.TextBox7.Clear()
    End Sub


End Module
