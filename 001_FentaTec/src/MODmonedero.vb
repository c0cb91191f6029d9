''' <summary>
''' Manages customer stored-value cards kept in t_monedero and their top-up records in
''' t_monederoFIJO. Every query branches on TIPCON: when it is 1 the query runs on the OleDb
''' connection DBACC, otherwise on the SqlClient connection BDEXP, with the same SQL apart from the
''' parameter markers. monelist fills the card list on the monedero form from its search box,
''' monefill loads a selected card into monederoalta for editing, and monealta or moneupdate save
''' that form, dispose it and rebuild the list. A top-up takes two calls: locateclientemone checks
''' the card typed on agregasaldomone and locks its code box, then agregasaldomone2 rereads the row,
''' adds the amount to Saldo and SaldoAbo, and logs the movement. recargaslist lists logged top-ups
''' in a date range, and fillmoneDETALLE, after fillmoneSTRU builds its two grids, shows a card's
''' balances with its PuntosRegalo and monedero sale lines from t_ventasDetalle.
''' </summary>
Module MODmonedero
    ''' <summary>
    ''' Lists top-up movements from t_monederoFIJO whose Fecha lies between the two pickers on the
    ''' recargas form, with both ends inclusive and the highest IDMOV first, then rebuilds the grid
    ''' and calls showrecargas.
    ''' </summary>
    Public Sub recargaslist()
        Dim gfd As New DataTable, fechafina As String, fechafinb As String = "", A As Integer
        Dim hed1, hed2, hed3, hed4, hed5, hed6 As System.Windows.Forms.ColumnHeader
        fechafina = ""
        'Coloca las fechas para buscar----------------------------------------------------------
        fechafina = recargas.DateTimePicker2.Text
        fechafinb = recargas.DateTimePicker1.Text
        If TIPCON = 1 Then
            'Box para conectar con la BD y hacer la consulta-------------------------------------------------------------
            Dim commando5 As New OleDb.OleDbCommand
            Dim adaptador5 As New OleDb.OleDbDataAdapter
            commando5.CommandText = "SELECT Caja,Codigo,Nombre,Cajero,Fecha,Monto from t_monederoFIJO WHERE Fecha >= ? AND Fecha <= ? ORDER BY IDMOV DESC"
            ' OleDb parameters bind by position, so the lower bound must be added first to fill
            ' the Fecha >= marker.
            commando5.Parameters.AddWithValue("?", fechafinb)
            commando5.Parameters.AddWithValue("?", fechafina)
            commando5.Connection = DBACC
            adaptador5 = New OleDb.OleDbDataAdapter(commando5)
            adaptador5.Fill(gfd)
            '----------------------------------------------------------------------------------------------------------
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT Caja,Codigo,Nombre,Cajero,Fecha,Monto from t_monederoFIJO WHERE Fecha >= @fechaini AND Fecha <= @fechafin ORDER BY IDMOV DESC"
            cmd.Parameters.AddWithValue("@fechaini", fechafinb)
            cmd.Parameters.AddWithValue("@fechafin", fechafina)
            cmd.Connection = BDEXP
            adp = New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(gfd)
        End If
        ' ListView.Clear drops both the items and the columns, which is why the six headers are
        ' rebuilt on every call.
        recargas.ListView1.Clear()
        ' Example: a 600-pixel form with an 80-pixel GroupBox1 leaves 600 - 80 * 1.5 = 480 pixels
        ' for the list.
        recargas.ListView1.Height = recargas.Height - (recargas.GroupBox1.Height * 1.5)
        hed1 = New ColumnHeader
        hed2 = New ColumnHeader
        hed3 = New ColumnHeader
        hed4 = New ColumnHeader
        hed5 = New ColumnHeader
        hed6 = New ColumnHeader
        ' Widths are fractions of the current list width assigned to Integer properties, so they
        ' are rounded. At 700 pixels, five columns get 100 each and Nombre gets 700 / 3.7 ≈ 189.2
        ' → 189, 689 in all.
        A = recargas.ListView1.Width
        hed1.Text = "Caja"
        hed1.Width = A / 7
        hed2.Text = "Codigo Tarjeta"
        hed2.Width = A / 7
        hed3.Text = "Nombre"
        hed3.Width = A / 3.7
        hed4.Text = "Cajero"
        hed4.Width = A / 7
        hed5.Text = "Fecha"
        hed5.Width = A / 7
        hed6.Text = "Monto"
        hed6.Width = A / 7

        recargas.ListView1.Columns.Clear()
        recargas.ListView1.Columns.Add(hed1)
        recargas.ListView1.Columns.Add(hed2)
        recargas.ListView1.Columns.Add(hed3)
        recargas.ListView1.Columns.Add(hed4)
        recargas.ListView1.Columns.Add(hed5)
        recargas.ListView1.Columns.Add(hed6)
        recargas.ListView1.View = View.Details
        ' Each row becomes one item in column order. Monto is shown through FormatCurrency, so its
        ' text must convert to a number.
        For Each registro As DataRow In gfd.Rows
            recargas.ListView1.Items.Add(New ListViewItem(New String() {registro.Item("Caja").ToString, registro.Item("Codigo").ToString, registro.Item("Nombre").ToString, registro.Item("Cajero").ToString, registro.Item("Fecha").ToString, FormatCurrency(registro.Item("Monto").ToString)}))
        Next

        showrecargas()
    End Sub
    ''' <summary>
    ''' Searches t_monedero by prefix on either Nombre or Codigo using the text in monedero.txtbusq,
    ''' then redraws the seven-column card grid and calls showmonedero.
    ''' </summary>
    Public Sub monelist()
        Dim rss As String, A As Integer
        Dim hed1, hed2, hed3, hed4, hed5, hed6, hed7 As System.Windows.Forms.ColumnHeader
        Dim dats As New DataTable
        Dim Saldoacuml As Decimal
        If TIPCON = 1 Then
            'Box para conectar con la BD y hacer la consulta-------------------------------------------------------------
            Dim commando5 As New OleDb.OleDbCommand
            Dim adaptador5 As New OleDb.OleDbDataAdapter
            ' Typing 'ab' searches for 'ab%', which matches names or codes that start with it. An
            ' empty box yields '%' and lists every row whose Nombre or Codigo is not null.
            commando5.CommandText = "SELECT Codigo,Nombre,Telefono,Saldo,RegistradaPor,Activa,FechaRegistrada from t_monedero where Nombre LIKE ? OR Codigo LIKE ?"
            ' OleDb markers are positional and cannot be shared, so the same pattern is added once
            ' per marker; the SqlClient branch uses a single named @busq for both.
            commando5.Parameters.AddWithValue("?", monedero.txtbusq.Text & "%")
            commando5.Parameters.AddWithValue("?", monedero.txtbusq.Text & "%")
            commando5.Connection = DBACC
            adaptador5 = New OleDb.OleDbDataAdapter(commando5)
            adaptador5.Fill(dats)
            '----------------------------------------------------------------------------------------------------------
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT Codigo,Nombre,Telefono,Saldo,RegistradaPor,Activa,FechaRegistrada from t_monedero where Nombre LIKE @busq OR Codigo LIKE @busq"
            cmd.Parameters.AddWithValue("@busq", monedero.txtbusq.Text & "%")
            cmd.Connection = BDEXP
            adp = New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(dats)
        End If
        monedero.ListView1.Clear()

        hed1 = New ColumnHeader
        hed2 = New ColumnHeader
        hed3 = New ColumnHeader
        hed4 = New ColumnHeader
        hed5 = New ColumnHeader
        hed6 = New ColumnHeader
        hed7 = New ColumnHeader

        ' At 840 pixels the columns come to 70, 240, 108, 120, 93, 120 and 120 after rounding to
        ' Integer.
        A = monedero.ListView1.Width
        hed1.Text = "Codigo"
        hed1.Width = A / 12
        hed2.Text = "Nombre"
        hed2.Width = A / 3.5
        hed3.Text = "Telefono"
        hed3.Width = A / 7.77
        hed4.Text = "Saldo"
        hed4.Width = A / 7
        hed5.Text = "Registrada Por"
        hed5.Width = A / 9
        hed6.Text = "Activa"
        hed6.Width = A / 7
        hed7.Text = "FechaRegistrada"
        hed7.Width = A / 7

        monedero.ListView1.Columns.Clear()
        monedero.ListView1.Columns.Add(hed1)
        monedero.ListView1.Columns.Add(hed2)
        monedero.ListView1.Columns.Add(hed3)
        monedero.ListView1.Columns.Add(hed4)
        monedero.ListView1.Columns.Add(hed5)
        monedero.ListView1.Columns.Add(hed6)
        monedero.ListView1.Columns.Add(hed7)
        monedero.ListView1.View = View.Details
        monedero.ListView1.Items.Clear()

        For Each registro1 As DataRow In dats.Rows
            ' VB converts the Activa text to a number for this comparison: text '1' shows SI, and
            ' other numeric values show NO.
            rss = registro1.Item("Activa").ToString
            If rss = 1 Then
                rss = "SI"
            Else
                rss = "NO"
            End If
            ' Val reads the leading number using a period as the decimal point, and Math.Round
            ' then keeps two places, so '125.456' is shown as 125.46 in currency form.
            Saldoacuml = Val(registro1.Item("Saldo").ToString)
            Saldoacuml = Math.Round(Saldoacuml, 2)
            monedero.ListView1.Items.Add(New ListViewItem(New String() {registro1.Item("Codigo").ToString, registro1.Item("Nombre").ToString, registro1.Item("Telefono").ToString, FormatCurrency(Saldoacuml), registro1.Item("RegistradaPor").ToString, rss, registro1.Item("FechaRegistrada").ToString}))
        Next
        showmonedero()
        ' Height is set after showmonedero. For example, a 700-pixel form with a 100-pixel
        ' GroupBox1 gives 700 - 160 = 540.
        monedero.ListView1.Height = monedero.Height - (monedero.GroupBox1.Height * 1.6)
    End Sub
    ''' <summary>
    ''' Loads the card whose code is in monedero.TextBox1 into the monederoalta form for editing,
    ''' disables the MainMenu buttons and swaps the two forms.
    ''' </summary>
    Public Sub monefill()
        Dim refile As String
        Dim queprod As String = ""
        queprod = monedero.TextBox1.Text
        ' An empty code means no card was picked, so nothing changes.
        If queprod = "" Then
            MsgBox("Selecciona un Monedero a editar", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim prcmon As New DataTable
        If TIPCON = 1 Then
            'Box para conectar con la BD y hacer la consulta-------------------------------------------------------------
            Dim commando43 As New OleDb.OleDbCommand
            Dim adaptador43 As New OleDb.OleDbDataAdapter
            commando43.CommandText = "SELECT * from t_monedero where Codigo = ?"
            commando43.Parameters.AddWithValue("?", queprod)
            commando43.Connection = DBACC
            adaptador43 = New OleDb.OleDbDataAdapter(commando43)
            adaptador43.Fill(prcmon)
            '----------------------------------------------------------------------------------------------------------
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_monedero where Codigo = @codigo"
            cmd.Parameters.AddWithValue("@codigo", queprod)
            cmd.Connection = BDEXP
            adp = New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(prcmon)
        End If
        ' Expects the code to exist: Rows(0) on an empty result raises an exception before any
        ' control is touched.
        monederoalta.TextBox1.Text = prcmon.Rows(0).Item("Codigo").ToString
        monederoalta.TextBox2.Text = prcmon.Rows(0).Item("Nombre").ToString
        monederoalta.TextBox3.Text = prcmon.Rows(0).Item("Telefono").ToString

        refile = prcmon.Rows(0).Item("Activa").ToString
        ' This uses the same numeric comparison as monelist: text '1' ticks the box, and '0'
        ' clears it.
        If refile = 1 Then
            monederoalta.CheckBox1.Checked = True
        Else
            monederoalta.CheckBox1.Checked = False
        End If

        ' Buttons 1 to 4 stay disabled until monealta or moneupdate re-enables 1, 2 and 4, leaving
        ' 3 off.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False

        monederoalta.Button1.Visible = True

        ' The code is the key in moneupdate's WHERE clause, so it is locked to keep the edit
        ' pointed at the loaded card.
        monederoalta.TextBox1.Enabled = False

        monedero.Hide()
        monederoalta.MdiParent = MainMenu
        monederoalta.StartPosition = "0,0"
        monederoalta.Left = 0
        monederoalta.Top = 0
        monederoalta.Show()
        ' Clearing the selection forces a fresh pick before the next edit or detail view, since
        ' monefill and fillmoneDETALLE both read this box.
        monedero.TextBox1.Clear()
    End Sub
    ''' <summary>
    ''' Creates a new card from the monederoalta fields once code, name and phone are filled and the
    ''' code is not yet in t_monedero. It then optionally calls SETPRINTMONE and returns to the
    ''' refreshed card list.
    ''' </summary>
    Public Sub monealta()
        Dim code, de As String, de2 As Integer
        Dim telef, actz As String
        code = monederoalta.TextBox1.Text
        de = monederoalta.TextBox2.Text
        telef = monederoalta.TextBox3.Text
        If monederoalta.CheckBox1.Checked = True Then
            actz = "1"
        Else
            actz = "0"
        End If
        ' Checks run in field order and stop at the first empty box, putting focus on it.
        If code = "" Then
            MsgBox("Favor de escribir el N° de tarjeta del cliente", MsgBoxStyle.Exclamation)
            monederoalta.TextBox1.Focus()
            Exit Sub
        End If
        If de = "" Then
            MsgBox("Favor de escribir el nombre del cliente", MsgBoxStyle.Exclamation)
            monederoalta.TextBox2.Focus()
            Exit Sub
        End If
        If telef = "" Then
            MsgBox("Favor de escribir el telefono del cliente", MsgBoxStyle.Exclamation)
            monederoalta.TextBox3.Focus()
            Exit Sub
        End If

        Dim selprod As New DataTable
        If TIPCON = 1 Then
            'Box para conectar con la BD y hacer la consulta-------------------------------------------------------------
            Dim commando43 As New OleDb.OleDbCommand
            Dim adaptador43 As New OleDb.OleDbDataAdapter
            commando43.CommandText = "SELECT * from t_monedero where Codigo = ?"
            commando43.Parameters.AddWithValue("?", code)
            commando43.Connection = DBACC
            adaptador43 = New OleDb.OleDbDataAdapter(commando43)
            adaptador43.Fill(selprod)
            '----------------------------------------------------------------------------------------------------------
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_monedero where Codigo = @codigo"
            cmd.Parameters.AddWithValue("@codigo", code)
            cmd.Connection = BDEXP
            adp = New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(selprod)
        End If
        ' An existing row with this code blocks the insert, and the code box is cleared so a new
        ' number can be entered.
        If selprod.Rows.Count = 0 Then
        Else
            MsgBox("El numero de tarjeta ya esta registrado, no se puede repetir.", MsgBoxStyle.Exclamation)
            monederoalta.TextBox1.Clear()
            monederoalta.TextBox1.Focus()
            Exit Sub
        End If

        If TIPCON = 1 Then
            Dim cmd11 As New OleDb.OleDbCommand
            cmd11.Connection = DBACC
            ' New cards start with Saldo, SaldoAcu and SaldoAbo at '0'. RegistradaPor takes
            ' Usuario, or an empty string when Usuario is Nothing, and FechaRegistrada is today's
            ' date as yyyy/MM/dd text.
            cmd11.CommandText = " INSERT INTO t_monedero " _
                          & "([Codigo],[Nombre],[Telefono],[Saldo],[SaldoAcu],[SaldoAbo],[RegistradaPor],[Activa]," _
                          & "[FechaRegistrada]) " _
                          & "Values (?,?,?,'0','0','0',?,?,?)"
            ' Parameter order must match the six markers: code, name, phone, user, active flag,
            ' date.
            cmd11.Parameters.AddWithValue("?", code)
            cmd11.Parameters.AddWithValue("?", de)
            cmd11.Parameters.AddWithValue("?", telef)
            cmd11.Parameters.AddWithValue("?", If(Usuario, ""))
            cmd11.Parameters.AddWithValue("?", actz)
            cmd11.Parameters.AddWithValue("?", Date.Now.ToString("yyyy/MM/dd"))
            cmd11.ExecuteNonQuery()
        Else
            Dim cmd2 As New SqlClient.SqlCommand
            cmd2.Connection = BDEXP
            cmd2.CommandText = " INSERT INTO t_monedero " _
                              & "([Codigo],[Nombre],[Telefono],[Saldo],[SaldoAcu],[SaldoAbo],[RegistradaPor],[Activa]," _
                              & "[FechaRegistrada]) " _
                              & "Values (@codigo,@nombre,@telefono,'0','0','0',@usuario,@activa,@fecha)"
            cmd2.Parameters.AddWithValue("@codigo", code)
            cmd2.Parameters.AddWithValue("@nombre", de)
            cmd2.Parameters.AddWithValue("@telefono", telef)
            cmd2.Parameters.AddWithValue("@usuario", If(Usuario, ""))
            cmd2.Parameters.AddWithValue("@activa", actz)
            cmd2.Parameters.AddWithValue("@fecha", Date.Now.ToString("yyyy/MM/dd"))
            cmd2.ExecuteNonQuery()
        End If
        ' Cancel skips the print format.
        de2 = MsgBox("Deseas que se muestre el formato de impresion para esta credencial?", MsgBoxStyle.OkCancel)
        If de2 = MsgBoxResult.Ok Then
            SETPRINTMONE()
        End If
        ' After Dispose, the next use of monederoalta gets a new default instance with empty
        ' fields.
        monederoalta.Dispose()
        salirclick()
        ' MainMenu.TextBox1 is set to 'monedero' and Buttons 1, 2 and 4 are re-enabled with 3 left
        ' off, undoing monefill's lockout.
        MainMenu.TextBox1.Text = "monedero"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        monedero.Hide()
        monedero.MdiParent = MainMenu
        monedero.StartPosition = "0,0"
        monedero.Left = 0
        monedero.Top = 0
        ' The list is shown maximized and then reloaded by monelist with the current search text,
        ' so the new card appears only if it matches that text.
        monedero.Show()
        monedero.WindowState = FormWindowState.Maximized
        monelist()
    End Sub
    ''' <summary>
    ''' Saves edits from monederoalta to an existing card, using the same validation as monealta.
    ''' Only Nombre, Telefono and Activa change; the balance columns are left alone.
    ''' </summary>
    Public Sub moneupdate()
        Dim actz, code, de, telef As String
        code = monederoalta.TextBox1.Text
        de = monederoalta.TextBox2.Text
        telef = monederoalta.TextBox3.Text
        If monederoalta.CheckBox1.Checked = True Then
            actz = "1"
        Else
            actz = "0"
        End If
        If code = "" Then
            MsgBox("Favor de escribir el N° de tarjeta del cliente", MsgBoxStyle.Exclamation)
            monederoalta.TextBox1.Focus()
            Exit Sub
        End If
        If de = "" Then
            MsgBox("Favor de escribir el nombre del cliente", MsgBoxStyle.Exclamation)
            monederoalta.TextBox2.Focus()
            Exit Sub
        End If
        If telef = "" Then
            MsgBox("Favor de escribir el telefono del cliente", MsgBoxStyle.Exclamation)
            monederoalta.TextBox3.Focus()
            Exit Sub
        End If

        If TIPCON = 1 Then

            Dim cmd11 As New OleDb.OleDbCommand
            cmd11.Connection = DBACC
            ' Markers follow the SET order and then the WHERE code. A code with no row updates
            ' nothing and shows no message.
            cmd11.CommandText = "UPDATE t_monedero SET Nombre = ?,Telefono = ?,Activa = ? where codigo = ?"
            cmd11.Parameters.AddWithValue("?", de)
            cmd11.Parameters.AddWithValue("?", telef)
            cmd11.Parameters.AddWithValue("?", actz)
            cmd11.Parameters.AddWithValue("?", code)
            cmd11.ExecuteNonQuery()
        Else

            Dim cmd2 As New SqlClient.SqlCommand
            cmd2.Connection = BDEXP
            cmd2.CommandText = "UPDATE t_monedero SET Nombre = @nombre,Telefono = @telefono,Activa = @activa where codigo = @codigo"
            cmd2.Parameters.AddWithValue("@nombre", de)
            cmd2.Parameters.AddWithValue("@telefono", telef)
            cmd2.Parameters.AddWithValue("@activa", actz)
            cmd2.Parameters.AddWithValue("@codigo", code)
            cmd2.ExecuteNonQuery()
        End If


        ' Follows the same return path as monealta: the form is disposed, the menu restored and
        ' the list reloaded.
        monederoalta.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "monedero"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        monedero.Hide()
        monedero.MdiParent = MainMenu
        monedero.StartPosition = "0,0"
        monedero.Left = 0
        monedero.Top = 0
        monedero.Show()
        monedero.WindowState = FormWindowState.Maximized
        monelist()
    End Sub
    ''' <summary>
    ''' First step of a top-up: looks up the code typed on agregasaldomone, rejects missing or
    ''' inactive cards, shows the balances and unlocks the add controls.
    ''' </summary>
    Public Sub locateclientemone()
        Dim dats As New DataTable, dirlimt, codstat, alldataa, saldacumls, cuanteecte As String
        dirlimt = agregasaldomone.TextBox1.Text
        If dirlimt = "" Then
            MsgBox("Favor de no dejar en blanco", MsgBoxStyle.Information)
            Exit Sub
        End If

        If TIPCON = 1 Then
            'Box para conectar con la BD y hacer la consulta-------------------------------------------------------------
            Dim commando5543 As New OleDb.OleDbCommand
            Dim adaptador54543 As New OleDb.OleDbDataAdapter
            commando5543.Connection = DBACC
            ' The adapter keeps a reference to this command, so the CommandText and parameter set
            ' afterwards still apply when Fill runs.
            adaptador54543 = New OleDb.OleDbDataAdapter(commando5543)
            commando5543.CommandText = "SELECT * from t_monedero where Codigo = ?"
            commando5543.Parameters.AddWithValue("?", dirlimt)
            adaptador54543.Fill(dats)
            '----------------------------------------------------------------------------------------------------------
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_monedero where Codigo = @codigo"
            cmd.Parameters.AddWithValue("@codigo", dirlimt)
            cmd.Connection = BDEXP
            adp = New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(dats)
        End If
        If dats.Rows.Count = 0 Then
            MsgBox("No se encontro el monedero!", MsgBoxStyle.Critical)
            agregasaldomone.TextBox1.Clear()
            agregasaldomone.TextBox1.Focus()
            Exit Sub
        End If
        ' nomcli is set before the Activa check, so it holds the name even when the card is
        ' refused.
        nomcli = dats.Rows(0).Item("Nombre").ToString
        codstat = dats.Rows(0).Item("Activa").ToString
        cuanteecte = dats.Rows(0).Item("SaldoAbo").ToString
        saldacumls = dats.Rows(0).Item("SaldoAcu").ToString
        alldataa = dats.Rows(0).Item("Saldo").ToString

        ' Activa text '0' stops the top-up and clears the box for another card.
        If codstat = 0 Then
            MsgBox("El monedero presentado esta desactivado, Contacte un Supervisor para mas informacion.", MsgBoxStyle.Exclamation)
            agregasaldomone.TextBox1.Clear()
            agregasaldomone.TextBox1.Focus()
            Exit Sub
        End If

        ' The labels show SaldoAcu, SaldoAbo and Saldo, in that order, as currency.
        agregasaldomone.Label4.Text = nomcli
        agregasaldomone.Label6.Text = FormatCurrency(saldacumls)
        agregasaldomone.Label8.Text = FormatCurrency(cuanteecte)
        agregasaldomone.Label10.Text = FormatCurrency(alldataa)

        ' Enabling Button1 and Panel9 opens the add step. Locking TextBox1 keeps agregasaldomone2,
        ' which rereads that box, working on the card that was checked.
        agregasaldomone.Button1.Enabled = True
        agregasaldomone.Panel9.Enabled = True
        agregasaldomone.TextBox1.Enabled = False
    End Sub
    ''' <summary>
    ''' Second step of a top-up: rereads the card and adds the amount from Label12 to both Saldo and
    ''' SaldoAbo with a guarded UPDATE. It then records the movement in t_monederoFIJO, calls
    ''' recargaprint when imppos is set, and closes the form.
    ''' </summary>
    Public Sub agregasaldomone2()
        Dim dats As New DataTable, fechadado As String, cuanto, canti2, cant3, SaldoFINAL As Decimal
        ' Expects locateclientemone to have found the card; Rows(0) below raises an exception if
        ' the code is not in the table.
        If TIPCON = 1 Then
            'Box para conectar con la BD y hacer la consulta-------------------------------------------------------------
            Dim commando5543 As New OleDb.OleDbCommand
            Dim adaptador54543 As New OleDb.OleDbDataAdapter
            commando5543.CommandText = "SELECT * from t_monedero where Codigo = ?"
            commando5543.Parameters.AddWithValue("?", agregasaldomone.TextBox1.Text)
            commando5543.Connection = DBACC
            adaptador54543 = New OleDb.OleDbDataAdapter(commando5543)
            adaptador54543.Fill(dats)
            '----------------------------------------------------------------------------------------------------------
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_monedero where Codigo = @codigo"
            cmd.Parameters.AddWithValue("@codigo", agregasaldomone.TextBox1.Text)
            cmd.Connection = BDEXP
            adp = New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(dats)
        End If
        ' FormatCurrency returns text that VB converts back to Decimal, so a Label12 of '50'
        ' becomes currency text and then 50.
        cant3 = FormatCurrency(agregasaldomone.Label12.Text)
        ' A zero amount stops here, after the lookup but before any write.
        If cant3 = 0 Then
            MsgBox("El valor a agregar no puede ser 0", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Example: Saldo 120.50 and SaldoAbo 300 with 50 added give SaldoFINAL 170.50 and cuanto
        ' 350, while SaldoAcu is not touched.
        canti2 = Val(dats.Rows(0).Item("Saldo").ToString)
        SaldoFINAL = cant3 + canti2
        cuanto = Val(dats.Rows(0).Item("SaldoAbo").ToString) + cant3
        fechadado = Date.Today.ToString("yyyy/MM/dd")

        If TIPCON = 1 Then
            Dim cmd11 As New OleDb.OleDbCommand
            cmd11.Connection = DBACC
            Try
                ' The row is only written if Saldo and SaldoAbo still hold the values read above.
                cmd11.CommandText = "UPDATE t_monedero SET Saldo = ?, SaldoAbo = ? where Codigo = ? AND Saldo = ? AND SaldoAbo = ?"
                ' New values are sent as text from CStr. The old values go back exactly as read,
                ' so the WHERE only matches a row that has not changed since.
                cmd11.Parameters.AddWithValue("?", CStr(SaldoFINAL))
                cmd11.Parameters.AddWithValue("?", CStr(cuanto))
                cmd11.Parameters.AddWithValue("?", agregasaldomone.TextBox1.Text)
                cmd11.Parameters.AddWithValue("?", dats.Rows(0).Item("Saldo"))
                cmd11.Parameters.AddWithValue("?", dats.Rows(0).Item("SaldoAbo"))
                ' Zero rows means Saldo or SaldoAbo changed after the read. The routine leaves
                ' without logging anything, and the user has to retry.
                If cmd11.ExecuteNonQuery() = 0 Then
                    MsgBox("El saldo del monedero cambio mientras se agregaba, intente de nuevo.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Try
                ' The same command is reused for the log, so its parameters are cleared first. The
                ' UPDATE and INSERT are not in a transaction, so a failed INSERT leaves the new
                ' balance without a log row.
                cmd11.Parameters.Clear()
                cmd11.CommandText = " INSERT INTO t_monederoFIJO " _
                                  & "([Caja],[Codigo],[Nombre],[Cajero],[Fecha],[Monto],[CORTEX]) " _
                                  & "Values (?,?,?,?,?,?,?)"
                ' Caja takes SERIAL and Cajero takes UsuarioName, each as an empty string when
                ' Nothing. CORTEX stores CorteXid as text alongside the movement.
                cmd11.Parameters.AddWithValue("?", If(SERIAL, ""))
                cmd11.Parameters.AddWithValue("?", agregasaldomone.TextBox1.Text)
                cmd11.Parameters.AddWithValue("?", dats.Rows(0).Item("Nombre").ToString)
                cmd11.Parameters.AddWithValue("?", If(UsuarioName, ""))
                cmd11.Parameters.AddWithValue("?", fechadado)
                cmd11.Parameters.AddWithValue("?", CStr(cant3))
                cmd11.Parameters.AddWithValue("?", CStr(CorteXid))
                cmd11.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            ' recargaprint runs only when imppos holds text, and the form closes either way once
            ' both writes succeed.
            If imppos <> "" Then
                recargaprint()
            End If
            agregasaldomone.Close()
        Else
            Dim cmd2 As New SqlClient.SqlCommand
            cmd2.Connection = BDEXP
            Try
                ' Mirrors the OleDb branch, using named parameters for the same guarded update and
                ' log insert.
                cmd2.CommandText = "UPDATE t_monedero SET Saldo = @saldo, SaldoAbo = @saldoabo where Codigo = @codigo AND Saldo = @saldoprev AND SaldoAbo = @saldoaboprev"
                cmd2.Parameters.AddWithValue("@saldo", CStr(SaldoFINAL))
                cmd2.Parameters.AddWithValue("@saldoabo", CStr(cuanto))
                cmd2.Parameters.AddWithValue("@codigo", agregasaldomone.TextBox1.Text)
                cmd2.Parameters.AddWithValue("@saldoprev", dats.Rows(0).Item("Saldo"))
                cmd2.Parameters.AddWithValue("@saldoaboprev", dats.Rows(0).Item("SaldoAbo"))
                If cmd2.ExecuteNonQuery() = 0 Then
                    MsgBox("El saldo del monedero cambio mientras se agregaba, intente de nuevo.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Try
                cmd2.Parameters.Clear()
                cmd2.CommandText = " INSERT INTO t_monederoFIJO " _
                                  & "([Caja],[Codigo],[Nombre],[Cajero],[Fecha],[Monto],[CORTEX]) " _
                                  & "Values (@caja,@codigo,@nombre,@cajero,@fecha,@monto,@cortex)"
                cmd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@codigo", agregasaldomone.TextBox1.Text)
                cmd2.Parameters.AddWithValue("@nombre", dats.Rows(0).Item("Nombre").ToString)
                cmd2.Parameters.AddWithValue("@cajero", If(UsuarioName, ""))
                cmd2.Parameters.AddWithValue("@fecha", fechadado)
                cmd2.Parameters.AddWithValue("@monto", CStr(cant3))
                cmd2.Parameters.AddWithValue("@cortex", CStr(CorteXid))
                cmd2.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            If imppos <> "" Then
                recargaprint()
            End If
            agregasaldomone.Close()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the two five-column grids on monederoDetalle (Caja, Ticket, Fecha, Cajero, Monto)
    ''' and empties them; fillmoneDETALLE calls it before adding rows.
    ''' </summary>
    Public Sub fillmoneSTRU()
        monederoDetalle.ListView1.Clear()
        Dim Hed1 As System.Windows.Forms.ColumnHeader, A As Integer
        ' At 920 pixels the widths come to 200, 79, 200, 242 and 184 after rounding.
        A = monederoDetalle.ListView1.Width
        Hed1 = New ColumnHeader
        Hed1.Text = "Caja"
        Hed1.Width = A / 4.6
        Dim Hed21 As New System.Windows.Forms.ColumnHeader
        Hed21.Text = "Ticket"
        Hed21.Width = A / 11.6
        Dim Hed31 As New System.Windows.Forms.ColumnHeader
        Hed31.Text = "Fecha"
        Hed31.Width = A / 4.6
        Dim Hed41 As New System.Windows.Forms.ColumnHeader
        Hed41.Text = "Cajero"
        Hed41.Width = A / 3.8
        Dim Hed51 As New System.Windows.Forms.ColumnHeader
        Hed51.Text = "Monto"
        Hed51.Width = A / 5
        monederoDetalle.ListView1.Columns.Clear()
        monederoDetalle.ListView1.Columns.Add(Hed1)
        monederoDetalle.ListView1.Columns.Add(Hed21)
        monederoDetalle.ListView1.Columns.Add(Hed31)
        monederoDetalle.ListView1.Columns.Add(Hed41)
        monederoDetalle.ListView1.Columns.Add(Hed51)
        monederoDetalle.ListView1.View = View.Details
        monederoDetalle.ListView1.Items.Clear()

        monederoDetalle.ListView2.Clear()
        Dim Hed11 As New System.Windows.Forms.ColumnHeader, Hed22 As New System.Windows.Forms.ColumnHeader, Hed33 As New System.Windows.Forms.ColumnHeader, Hed44 As New System.Windows.Forms.ColumnHeader, Hed55 As New System.Windows.Forms.ColumnHeader
        ' ListView2 uses the same fractions, applied to its own width.
        A = monederoDetalle.ListView2.Width
        Hed11.Text = "Caja"
        Hed11.Width = A / 4.6
        Hed22.Text = "Ticket"
        Hed22.Width = A / 11.6
        Hed33.Text = "Fecha"
        Hed33.Width = A / 4.6
        Hed44.Text = "Cajero"
        Hed44.Width = A / 3.8
        Hed55.Text = "Monto"
        Hed55.Width = A / 5
        monederoDetalle.ListView2.Columns.Clear()
        monederoDetalle.ListView2.Columns.Add(Hed11)
        monederoDetalle.ListView2.Columns.Add(Hed22)
        monederoDetalle.ListView2.Columns.Add(Hed33)
        monederoDetalle.ListView2.Columns.Add(Hed44)
        monederoDetalle.ListView2.Columns.Add(Hed55)
        monederoDetalle.ListView2.View = View.Details
        monederoDetalle.ListView2.Items.Clear()
    End Sub
    ''' <summary>
    ''' Shows a card's balances and two sale histories from t_ventasDetalle on monederoDetalle,
    ''' using the code selected in monedero.TextBox1.
    ''' </summary>
    Public Sub fillmoneDETALLE()
        Dim dats As New DataTable, queprod As String = "", totalparatic1, totalsaldo2, totalmix As Decimal
        queprod = monedero.TextBox1.Text
        If queprod = "" Then
            MsgBox("Selecciona un Monedero", MsgBoxStyle.Information)
            Exit Sub
        End If

        If TIPCON = 1 Then
            'Box para conectar con la BD y hacer la consulta-------------------------------------------------------------
            Dim commando43 As New OleDb.OleDbCommand
            Dim adaptador43 As New OleDb.OleDbDataAdapter
            commando43.CommandText = "SELECT Codigo,Nombre,SaldoAbo,SaldoAcu,Saldo from t_monedero where Codigo = ?"
            commando43.Parameters.AddWithValue("?", queprod)
            commando43.Connection = DBACC
            adaptador43 = New OleDb.OleDbDataAdapter(commando43)
            adaptador43.Fill(dats)
            '----------------------------------------------------------------------------------------------------------
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT Codigo,Nombre,SaldoAbo,SaldoAcu,Saldo from t_monedero where Codigo = @codigo"
            cmd.Parameters.AddWithValue("@codigo", queprod)
            cmd.Connection = BDEXP
            adp = New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(dats)
        End If

        ' Expects a matching card. The five boxes get the code, the name, and the SaldoAbo,
        ' SaldoAcu and Saldo amounts as currency.
        monederoDetalle.TextBox1.Text = dats.Rows(0).Item("Codigo").ToString
        monederoDetalle.TextBox2.Text = dats.Rows(0).Item("Nombre").ToString
        monederoDetalle.TextBox3.Text = FormatCurrency(dats.Rows(0).Item("SaldoAbo").ToString)
        monederoDetalle.TextBox4.Text = FormatCurrency(dats.Rows(0).Item("SaldoAcu").ToString)
        monederoDetalle.TextBox5.Text = FormatCurrency(dats.Rows(0).Item("Saldo").ToString)

        ' Clear removes the rows but keeps the columns, so the next Fill adds its own columns to
        ' the same table and only its new rows are looped over.
        dats.Clear()
        totalparatic1 = 0
        totalsaldo2 = 0
        ' The grids must be rebuilt before rows are added, because ListView.Clear inside
        ' fillmoneSTRU drops items as well.
        fillmoneSTRU()
        If TIPCON = 1 Then
            'Box para conectar con la BD y hacer la consulta-------------------------------------------------------------
            Dim commando5 As New OleDb.OleDbCommand
            Dim adaptador5 As New OleDb.OleDbDataAdapter
            ' Only lines with Cancelada '0' are counted. The card code is matched against
            ' IDPuntosregalo here and against IDMonedero in the second query.
            commando5.CommandText = "SELECT Caja,ID,Cajero,Fechaventa,PuntosRegalo from t_ventasDetalle where IDPuntosregalo = ? AND Cancelada = '0'"
            commando5.Parameters.AddWithValue("?", queprod)
            commando5.Connection = DBACC
            adaptador5 = New OleDb.OleDbDataAdapter(commando5)
            adaptador5.Fill(dats)
            '----------------------------------------------------------------------------------------------------------
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT Caja,ID,Cajero,Fechaventa,PuntosRegalo from t_ventasDetalle where IDPuntosregalo = @codigo AND Cancelada = '0'"
            cmd.Parameters.AddWithValue("@codigo", queprod)
            cmd.Connection = BDEXP
            adp = New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(dats)
        End If
        For Each reg11 As DataRow In dats.Rows
            ' Each PuntosRegalo value goes through FormatCurrency and is converted back to Decimal
            ' when it is added.
            totalparatic1 += FormatCurrency(reg11.Item("PuntosRegalo").ToString)
            monederoDetalle.ListView1.Items.Add(New ListViewItem(New String() {reg11.Item("Caja").ToString, reg11.Item("ID").ToString, reg11.Item("Fechaventa").ToString, reg11.Item("Cajero").ToString, FormatCurrency(reg11.Item("PuntosRegalo").ToString)}))
        Next

        ' Without this second Clear, the PuntosRegalo rows would be looped over again below.
        dats.Clear()

        If TIPCON = 1 Then
            'Box para conectar con la BD y hacer la consulta-------------------------------------------------------------
            Dim commando5 As New OleDb.OleDbCommand
            Dim adaptador5 As New OleDb.OleDbDataAdapter
            commando5.CommandText = "SELECT Caja,ID,Cajero,Fechaventa,monedero from t_ventasDetalle where IDMonedero = ? AND Cancelada = '0'"
            commando5.Parameters.AddWithValue("?", queprod)
            commando5.Connection = DBACC
            adaptador5 = New OleDb.OleDbDataAdapter(commando5)
            adaptador5.Fill(dats)
            '----------------------------------------------------------------------------------------------------------
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adp As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT Caja,ID,Cajero,Fechaventa,monedero from t_ventasDetalle where IDMonedero = @codigo AND Cancelada = '0'"
            cmd.Parameters.AddWithValue("@codigo", queprod)
            cmd.Connection = BDEXP
            adp = New SqlClient.SqlDataAdapter(cmd)
            adp.Fill(dats)
        End If
        For Each reg12 As DataRow In dats.Rows
            totalsaldo2 += FormatCurrency(reg12.Item("monedero").ToString)
            monederoDetalle.ListView2.Items.Add(New ListViewItem(New String() {reg12.Item("Caja").ToString, reg12.Item("ID").ToString, reg12.Item("Fechaventa").ToString, reg12.Item("Cajero").ToString, FormatCurrency(reg12.Item("monedero").ToString)}))
        Next

        ' TextBox8 holds the PuntosRegalo total minus the monedero total: lines of 30 and 20
        ' against one of 15 give 50 - 15 = 35.
        totalmix = totalparatic1 - totalsaldo2
        monederoDetalle.TextBox6.Text = FormatCurrency(totalparatic1)
        monederoDetalle.TextBox7.Text = FormatCurrency(totalsaldo2)
        monederoDetalle.TextBox8.Text = FormatCurrency(totalmix)
        ' Both show routines run before the form itself is shown.
        showmonederoDET1()
        showmonederoDET2()
        monederoDetalle.Show()
    End Sub
End Module
