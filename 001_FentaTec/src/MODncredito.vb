''' <summary>
''' Lists, edits and creates credit notes in table t_notacredito for the current register identified
''' by SERIAL. Each query goes through OLE DB on DBACC when TIPCON is 1, or through SqlClient on
''' BDEXP otherwise, with the same SQL in both branches. ncreditolist fills the ncredito form for a
''' date range. ncreditofill loads one note into the ncreditoalta form, and ncreditoupdate saves
''' only its Estado flag. For new notes, ncreditoidgen proposes the next ID from the counter in
''' t_maquinas and keeps it in ncredid, then ncreditoaltaex validates, inserts, and calls
''' ncreditoidupdate to write ncredid back.
''' </summary>
Module MODncredito
    Public Sub ncreditolist()
        Dim fech As New DataTable()
        Dim Sta As String
        Dim CantC As Integer
        Dim FFechaFin As String = ""
        Dim FFechaIni As String = ""
        FFechaFin = "" : FFechaIni = ""
        ' The range bounds are the pickers' display text, passed as string parameters, so how they
        ' compare with Fecha depends on that text format and on the provider's conversion.
        FFechaFin = ncredito.DateTimePicker2.Text
        FFechaIni = ncredito.DateTimePicker1.Text

        ' OLE DB ignores parameter names and binds by position, so the AddWithValue calls must
        ' stay in the same order as the ? marks: start date, end date, register.
        If TIPCON = 1 Then
            Dim Cmd As New OleDb.OleDbCommand()
            Dim Da As New OleDb.OleDbDataAdapter()
            ' Both bounds are inclusive, and ordering by idauto descending puts the most recently
            ' inserted notes first.
            Cmd.CommandText = "SELECT * from t_notacredito where Fecha >= ? AND Fecha <= ? AND Caja = ? ORDER BY idauto DESC"
            Cmd.Parameters.AddWithValue("@FechaIni", FFechaIni)
            Cmd.Parameters.AddWithValue("@FechaFin", FFechaFin)
            Cmd.Parameters.AddWithValue("@Caja", SERIAL)
            Cmd.Connection = DBACC
            Da = New OleDb.OleDbDataAdapter(Cmd)
            Da.Fill(fech)
        Else
            Dim Cmd As New SqlClient.SqlCommand()
            Dim Da As New SqlClient.SqlDataAdapter()
            Cmd.CommandText = "SELECT * from t_notacredito where Fecha >= @FechaIni AND Fecha <= @FechaFin AND Caja = @Caja ORDER BY idauto DESC"
            Cmd.Parameters.AddWithValue("@FechaIni", FFechaIni)
            Cmd.Parameters.AddWithValue("@FechaFin", FFechaFin)
            Cmd.Parameters.AddWithValue("@Caja", SERIAL)
            Cmd.Connection = BDEXP
            Da = New SqlClient.SqlDataAdapter(Cmd)
            Da.Fill(fech)
        End If

        ' The list height is the form height minus one and a half group box heights, so a form 800
        ' high with a group box 100 high gives a list 650 high.
        ncredito.ListView1.Height = ncredito.Height - (ncredito.GroupBox1.Height * 1.5)
        ncredito.ListView1.Clear()
        Dim columa1 As New ColumnHeader()
        Dim columa2 As New ColumnHeader()
        Dim columa3 As New ColumnHeader()
        Dim columa4 As New ColumnHeader()
        Dim columa5 As New ColumnHeader()
        Dim columa6 As New ColumnHeader()
        Dim columa7 As New ColumnHeader()

        ' Each column gets a fixed fraction of the form width, and assigning to the Integer Width
        ' rounds. For a width of 1520 this gives 100, 300, 140, 140, 140, 300 and 400, which
        ' together fill the 1520.
        Dim ancho As Integer = ncredito.Width

        columa1.Text = "ID"
        columa1.Width = ancho / 15.2

        columa2.Text = "Cliente"
        columa2.Width = ancho / 5.06

        columa3.Text = "Cantidad"
        columa3.Width = ancho / 10.85

        columa4.Text = "Fecha"
        columa4.Width = ancho / 10.85

        columa5.Text = "Estado"
        columa5.Width = ancho / 10.85

        columa6.Text = "Concepto"
        columa6.Width = ancho / 5.06

        columa7.Text = "Observaciones"
        columa7.Width = ancho / 3.8

        ncredito.ListView1.Columns.Clear()
        ncredito.ListView1.Columns.Add(columa1)
        ncredito.ListView1.Columns.Add(columa2)
        ncredito.ListView1.Columns.Add(columa3)
        ncredito.ListView1.Columns.Add(columa4)
        ncredito.ListView1.Columns.Add(columa5)
        ncredito.ListView1.Columns.Add(columa6)
        ncredito.ListView1.Columns.Add(columa7)

        ncredito.ListView1.View = View.Details
        ncredito.ListView1.Items.Clear()

        For Each fechs As DataRow In fech.Rows
            Sta = fechs("Estado").ToString
            ' Only an Estado of exactly "1" is shown as paid; any other value, including an empty
            ' or null column, is shown as pending.
            If Sta = "1" Then
                Sta = "Pagada"
            Else
                Sta = "Vigente"
            End If
            ' The cells follow the header order set above. FormatCurrency needs a numeric Cantidad
            ' and formats it with the current culture.
            ncredito.ListView1.Items.Add(New ListViewItem(New String() {fechs("ID").ToString, fechs("NomCli").ToString, FormatCurrency(fechs("Cantidad").ToString), fechs("Fecha").ToString, Sta, fechs("Concepto").ToString, fechs("Observaciones").ToString}))
        Next
        showncredito()
    End Sub

    ''' <summary>
    ''' Opens the edit form for the note whose ID is typed in ncredito.TextBox1, looked up within
    ''' the current register only.
    ''' </summary>
    Public Sub ncreditofill()
        Dim Ids As String = ""
        Dim Fech As DataTable
        Ids = ncredito.TextBox1.Text
        If Ids = "" Then
            MsgBox("Selecciona una Nota a editar", MsgBoxStyle.Information)
        Else
            Fech = New DataTable()
            If TIPCON = 1 Then
                Dim Cmd As New OleDb.OleDbCommand()
                Dim Da As New OleDb.OleDbDataAdapter()
                Cmd.CommandText = "SELECT * from t_notacredito where Caja = ? and ID = ?"
                Cmd.Parameters.AddWithValue("@Caja", SERIAL)
                Cmd.Parameters.AddWithValue("@ID", Ids)
                Cmd.Connection = DBACC
                Da = New OleDb.OleDbDataAdapter(Cmd)
                Da.Fill(Fech)
            Else
                Dim Cmd As New SqlClient.SqlCommand()
                Dim Da As New SqlClient.SqlDataAdapter()
                Cmd.CommandText = "SELECT * from t_notacredito where Caja = @Caja and ID = @ID"
                Cmd.Parameters.AddWithValue("@Caja", SERIAL)
                Cmd.Parameters.AddWithValue("@ID", Ids)
                Cmd.Connection = BDEXP
                Da = New SqlClient.SqlDataAdapter(Cmd)
                Da.Fill(Fech)
            End If
            ' Only the first row is read, and nothing checks for an empty result first, so an ID
            ' with no matching note raises an exception here.
            ncreditoalta.TextBox1.Text = Fech.Rows(0).Item("ID").ToString()
            ncreditoalta.TextBox2.Text = Fech.Rows(0).Item("NomCli").ToString()
            ncreditoalta.TextBox3.Text = Fech.Rows(0).Item("Cantidad").ToString()
            ncreditoalta.DateTimePicker1.Text = Fech.Rows(0).Item("Fecha").ToString()
            ncreditoalta.TextBox5.Text = Fech.Rows(0).Item("Concepto").ToString()
            ncreditoalta.TextBox6.Text = Fech.Rows(0).Item("Observaciones").ToString()
            Dim Esta As String
            Esta = Fech.Rows(0).Item("Estado").ToString()
            ' Button1 is made visible again first because the same form instance can be filled
            ' again after a paid note hid it.
            ncreditoalta.Button1.Visible = True
            ' A paid note is read-only: the checkbox is locked and Button1 and Button5 are hidden.
            ' A pending note keeps the checkbox active so it can be marked paid. GroupBox1 is
            ' disabled in both cases, so only the status can change.
            If Esta = "1" Then
                ncreditoalta.CheckBox1.Checked = True
                ncreditoalta.CheckBox1.Enabled = False
                ncreditoalta.GroupBox1.Enabled = False
                ncreditoalta.Button1.Visible = False
                ncreditoalta.Button5.Visible = False
            Else
                ncreditoalta.CheckBox1.Checked = False
                ncreditoalta.CheckBox1.Enabled = True
                ncreditoalta.GroupBox1.Enabled = False
            End If

            ' The main menu buttons stay disabled while the edit form is open. Both save paths
            ' re-enable buttons 1, 2 and 4 and leave button 3 disabled.
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            ncredito.Hide()
            ncreditoalta.MdiParent = MainMenu
            ncreditoalta.StartPosition = "0,0"
            ncreditoalta.Left = 0
            ncreditoalta.Top = 0
            ncreditoalta.Show()
            ' Clearing the ID box means the next edit needs a new selection.
            ncredito.TextBox1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Saves only the paid flag of the note whose ID is in ncreditoalta.TextBox1. The confirmation
    ''' appears whether or not the box is checked, and cancelling returns without writing anything.
    ''' </summary>
    Sub ncreditoupdate()
        Dim Estado As String
        If ncreditoalta.CheckBox1.Checked() = True Then
            Estado = "1"
        Else
            Estado = "0"
        End If
        Dim Respuesta As String
        Respuesta = MsgBox("Estas seguro de dar por pagara esta nota de credito?, ya no se puede volver a cambiar el Estado.", MsgBoxStyle.OkCancel)
        If Respuesta = vbOK Then
        Else
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim Cmd As New OleDb.OleDbCommand()
            Cmd.Connection = DBACC
            Cmd.CommandText = "UPDATE t_notacredito SET Estado = ? where Caja = ? and ID = ?"
            Cmd.Parameters.AddWithValue("@Estado", Estado)
            Cmd.Parameters.AddWithValue("@Caja", SERIAL)
            Cmd.Parameters.AddWithValue("@ID", ncreditoalta.TextBox1.Text)
            Cmd.ExecuteNonQuery()
        Else
            Dim Cmd As New SqlClient.SqlCommand()
            Cmd.Connection = BDEXP
            Cmd.CommandText = "UPDATE t_notacredito SET Estado = @Estado where Caja = @Caja and ID = @ID"
            Cmd.Parameters.AddWithValue("@Estado", Estado)
            Cmd.Parameters.AddWithValue("@Caja", SERIAL)
            Cmd.Parameters.AddWithValue("@ID", ncreditoalta.TextBox1.Text)
            Cmd.ExecuteNonQuery()
        End If
        ' Disposing the edit form means the next use of the ncreditoalta default instance gets a
        ' fresh form instead of reusing this one's state.
        ncreditoalta.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "ncredito"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        ncredito.Hide()
        ncredito.MdiParent = MainMenu
        ncredito.StartPosition = "0,0"
        ncredito.Left = 0
        ncredito.Top = 0
        ncredito.Show()
        Dim FechaFinI As String = ""
        Dim FechaFinF As String = ""
        ' The default range runs from one month before today to today. It round-trips through
        ' "yyyy/MM/dd" text, and AddMonths clamps the day, so the 31st becomes the 30th when the
        ' previous month has 30 days.
        FechaFinF = Date.Today.ToString("yyyy/MM/dd")
        Dim FeachFinIb As Date = FechaFinF
        FeachFinIb = FeachFinIb.AddMonths(-1)
        FechaFinI = FeachFinIb.ToString("yyyy/MM/dd")
        ncredito.DateTimePicker1.Text = FechaFinI
        ncredito.DateTimePicker2.Text = FechaFinF
        ncredito.WindowState = FormWindowState.Maximized
        ' Reloading the list shows the changed status within the reset range.
        ncreditolist()
    End Sub

    ''' <summary>
    ''' Validates the edit form in field order. The first empty field gets a message and the focus,
    ''' and the method returns before anything is written.
    ''' </summary>
    Sub ncreditoaltaex()
        Dim Idenc As String = ""
        Dim Cliente As String = ""
        Dim Cantidad As String = ""
        Dim Estado As String = ""
        Dim Fech As DataTable
        Dim FFech As String = ""
        Dim FFFech As String
        Dim Concepto As String = ""
        Dim Observaciones As String = ""
        Dim MSG As Integer
        Idenc = ncreditoalta.TextBox1.Text
        Cliente = ncreditoalta.TextBox2.Text
        Cantidad = ncreditoalta.TextBox3.Text
        FFech = ncreditoalta.DateTimePicker1.Text
        Concepto = ncreditoalta.TextBox5.Text
        Observaciones = ncreditoalta.TextBox6.Text
        If ncreditoalta.CheckBox1.Checked = True Then
            Estado = "1"
        Else
            Estado = "0"
        End If
        Dim FechaFinI As String = ""
        Dim FechaFinF As String = ""

        If Idenc = "" Then
            MsgBox("El id de la nota esta en blanco!", MsgBoxStyle.Exclamation)
            ncreditoalta.TextBox1.Focus()
            Exit Sub
        End If
        If Cliente = "" Then
            MsgBox("Favor de escribir el Nombre del cliente", MsgBoxStyle.Exclamation)
            ncreditoalta.TextBox2.Focus()
            Exit Sub
        End If
        If Cantidad = "" Then
            MsgBox("Favor de escribir la cantidad", MsgBoxStyle.Exclamation)
            ncreditoalta.TextBox3.Focus()
            Exit Sub
        End If
        If FFech = "" Then
            MsgBox("Favor de seleccionar la fecha", MsgBoxStyle.Exclamation)
            ncreditoalta.DateTimePicker1.Focus()
            Exit Sub
        End If
        If Concepto = "" Then
            MsgBox("Favor de escribir el concepto", MsgBoxStyle.Exclamation)
            ncreditoalta.TextBox5.Focus()
            Exit Sub
        End If
        If Observaciones = "" Then
            MsgBox("Favor de escribir las observaciones", MsgBoxStyle.Exclamation)
            ncreditoalta.TextBox6.Focus()
            Exit Sub
        End If
        ' The numeric check runs only after the empty checks; a non-numeric amount clears the box
        ' so it can be typed again.
        If IsNumeric(Cantidad) = True Then
        Else
            MsgBox("Solo valores numericos en la cantidad", MsgBoxStyle.Exclamation)
            ncreditoalta.TextBox3.Clear()
            ncreditoalta.TextBox3.Focus()
            Exit Sub
        End If
        Fech = New DataTable()
        Try
            If TIPCON = 1 Then
                Dim Cmd As New OleDb.OleDbCommand()
                Cmd.Connection = DBACC
                ' The eight values are added in column order, which the positional ? marks rely
                ' on. Estado comes from the checkbox, so a note can be inserted already paid.
                Cmd.CommandText = " INSERT INTO t_notacredito ([Caja],[ID],[NomCli],[Cantidad],[Fecha],[Concepto],[Observaciones],[Estado]) Values (?,?,?,?,?,?,?,?)"
                Cmd.Parameters.AddWithValue("@Caja", SERIAL)
                Cmd.Parameters.AddWithValue("@ID", Idenc)
                Cmd.Parameters.AddWithValue("@NomCli", Cliente)
                Cmd.Parameters.AddWithValue("@Cantidad", Cantidad)
                Cmd.Parameters.AddWithValue("@Fecha", FFech)
                Cmd.Parameters.AddWithValue("@Concepto", Concepto)
                Cmd.Parameters.AddWithValue("@Observaciones", Observaciones)
                Cmd.Parameters.AddWithValue("@Estado", Estado)
                Cmd.ExecuteNonQuery()
            Else
                Dim Cmd As New SqlClient.SqlCommand()
                Cmd.Connection = BDEXP
                Cmd.CommandText = " INSERT INTO t_notacredito ([Caja],[ID],[NomCli],[Cantidad],[Fecha],[Concepto],[Observaciones],[Estado]) Values (@Caja,@ID,@NomCli,@Cantidad,@Fecha,@Concepto,@Observaciones,@Estado)"
                Cmd.Parameters.AddWithValue("@Caja", SERIAL)
                Cmd.Parameters.AddWithValue("@ID", Idenc)
                Cmd.Parameters.AddWithValue("@NomCli", Cliente)
                Cmd.Parameters.AddWithValue("@Cantidad", Cantidad)
                Cmd.Parameters.AddWithValue("@Fecha", FFech)
                Cmd.Parameters.AddWithValue("@Concepto", Concepto)
                Cmd.Parameters.AddWithValue("@Observaciones", Observaciones)
                Cmd.Parameters.AddWithValue("@Estado", Estado)
                Cmd.ExecuteNonQuery()
            End If
            ' The counter in t_maquinas is advanced only after the insert succeeds. Because this
            ' call is inside the Try, a failure in either step shows its message and keeps the
            ' form open.
            ncreditoidupdate()
        Catch ex As Exception
            ' On failure the form stays open with the typed data, and no navigation or relisting
            ' happens.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' After a successful insert this follows the same return sequence as ncreditoupdate: close
        ' the edit form, restore the menu, reset the range to the last month and reload the list.
        ncreditoalta.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "ncredito"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        ncredito.Hide()
        ncredito.MdiParent = MainMenu
        ncredito.StartPosition = "0,0"
        ncredito.Left = 0
        ncredito.Top = 0
        ncredito.Show()

        Dim FeachFinIb As Date
        FechaFinF = Date.Today.ToString("yyyy/MM/dd")
        FeachFinIb = FechaFinF
        FeachFinIb = FeachFinIb.AddMonths(-1)
        FechaFinI = FeachFinIb.ToString("yyyy/MM/dd")
        ncredito.DateTimePicker1.Text = FechaFinI
        ncredito.DateTimePicker2.Text = FechaFinF
        ncredito.WindowState = FormWindowState.Maximized
        ncreditolist()
    End Sub

    ''' <summary>
    ''' Proposes the next note ID from the idnotacredito counter of the t_maquinas row whose Nombre
    ''' equals SERIAL. The method needs that row to exist, because Rows(0) is read without a check.
    ''' </summary>
    Public Sub ncreditoidgen()
        Dim Fech As New DataTable
        If TIPCON = 1 Then
            Dim Cmd As New OleDb.OleDbCommand()
            Dim Da As New OleDb.OleDbDataAdapter()
            Cmd.CommandText = "SELECT * from t_maquinas where Nombre = ?"
            Cmd.Parameters.AddWithValue("@Nombre", SERIAL)
            Cmd.Connection = DBACC
            Da = New OleDb.OleDbDataAdapter(Cmd)
            Da.Fill(Fech)
        Else
            Dim Cmd As New SqlClient.SqlCommand()
            Dim Da As New SqlClient.SqlDataAdapter()
            Cmd.CommandText = "SELECT * from t_maquinas where Nombre = @Nombre"
            Cmd.Parameters.AddWithValue("@Nombre", SERIAL)
            Cmd.Connection = BDEXP
            Da = New SqlClient.SqlDataAdapter(Cmd)
            Da.Fill(Fech)
        End If
        ' Val returns 0 for empty or non-numeric text, so an unset counter yields 1, and a stored
        ' 41 yields 42. The value is kept in ncredid for ncreditoidupdate and also shown in the ID
        ' box.
        ncredid = Val(Fech.Rows(0).Item("idnotacredito").ToString()) + 1
        ncreditoalta.TextBox1.Text = ncredid
    End Sub

    ''' <summary>
    ''' Writes ncredid back as the register's counter. It uses ncredid, not the ID box, so an ID
    ''' edited by hand is not what gets stored, and ncredid must already hold the value set by
    ''' ncreditoidgen.
    ''' </summary>
    Public Sub ncreditoidupdate()
        If TIPCON = 1 Then
            Dim Cmd As New OleDb.OleDbCommand()
            Cmd.Connection = DBACC
            Cmd.CommandText = "UPDATE t_maquinas SET idnotacredito = ? where Nombre = ?"
            Cmd.Parameters.AddWithValue("@idnotacredito", CStr(ncredid))
            Cmd.Parameters.AddWithValue("@Nombre", SERIAL)
            Cmd.ExecuteNonQuery()
        Else
            Dim Cmd As New SqlClient.SqlCommand()
            Cmd.Connection = BDEXP
            Cmd.CommandText = "UPDATE t_maquinas SET idnotacredito = @idnotacredito where Nombre = @Nombre"
            Cmd.Parameters.AddWithValue("@idnotacredito", CStr(ncredid))
            Cmd.Parameters.AddWithValue("@Nombre", SERIAL)
            Cmd.ExecuteNonQuery()
        End If
    End Sub

End Module
