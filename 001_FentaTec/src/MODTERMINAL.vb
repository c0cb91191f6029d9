' Manages portable terminal machines and the clients tied to them, reading and writing the
' t_maquinas, t_sucursales, t_clientes and t_ids tables and pushing the results straight into
' controls on the TerminalCONFI and TERCLIENTES forms. Every routine carries each query twice:
' when TIPCON is 1 it goes through OleDb on the shared DBACC connection with positional ?
' parameters, otherwise through SqlClient on BDEXP with named parameters. Selecting a machine in
' the combo fills its number, link state and branch, then rebuilds its client list. Linking and
' unlinking clients rewrite IDTERMINAL and refresh that list. A client counts as unlinked when its
' IDTERMINAL is the empty string, which is what the picker list searches for.
Imports FentaTec.MODvariables
Imports FentaTec.MODconsutasBD
Imports FentaTec.MODvalidadores
Imports FentaTec.MODgenerales
Imports System.Data.SqlClient

''' <summary>
''' State passes between routines through controls rather than arguments: TextBox1 holds the
''' selected machine number, TextBox3 is read as the selected client ID and Label9 as the chosen
''' branch ID, so those controls must be filled before the routines that read them run.
''' </summary>
Module MODTERMINAL

    ''' <summary>
    ''' Lists the name of each machine flagged Terminal = '1' in TerminalCONFI.ComboBox1, in
    ''' ascending order. Old items are cleared first, so repeated calls don't duplicate entries.
    ''' Only names are stored, so comboSELETERMINAL has to look the machine up again by its text.
    ''' </summary>
    Public Sub comboterminal()

        Dim dtt As New DataTable
        Dim CMD As OleDb.OleDbCommand
        Dim DS As OleDb.OleDbDataAdapter
        Dim CMD2 As SqlCommand
        Dim DS2 As SqlDataAdapter

        If TIPCON = 1 Then

            CMD = New OleDb.OleDbCommand
            DS = New OleDb.OleDbDataAdapter
            CMD.CommandText = "SELECT * from t_maquinas where Terminal = '1' Order by nombre ASC"
            CMD.Connection = DBACC
            DS = New OleDb.OleDbDataAdapter(CMD)

            DS.Fill(dtt)

        Else

            CMD2 = New SqlCommand
            DS2 = New SqlDataAdapter
            CMD2.CommandText = "SELECT * from t_maquinas where Terminal = '1' Order by nombre ASC"
            CMD2.Connection = BDEXP
            DS2 = New SqlDataAdapter(CMD2)

            DS2.Fill(dtt)

        End If
        TerminalCONFI.ComboBox1.Items.Clear()
        For Each ROW As DataRow In dtt.Rows
            TerminalCONFI.ComboBox1.Items.Add("" & ROW("nombre").ToString & "")

        Next

    End Sub
    ''' <summary>
    ''' Loads the machine whose name is shown in ComboBox1 into the detail controls, then always
    ''' ends by rebuilding the client list through CLienteslistTer. If no machine matches, the
    ''' textboxes keep their previous values and the list is rebuilt for whatever number TextBox1
    ''' still holds. If several machines share the name, the last row's number wins.
    ''' </summary>
    Public Sub comboSELETERMINAL()

        Dim d_t As New DataTable
        Dim d_s As New DataTable
        Dim NAME As String = TerminalCONFI.ComboBox1.Text
        Dim CMD2 As OleDb.OleDbCommand
        Dim DS2 As OleDb.OleDbDataAdapter
        Dim CMD As SqlCommand
        Dim DS As SqlDataAdapter
        If TIPCON = 1 Then

            CMD2 = New OleDb.OleDbCommand
            DS2 = New OleDb.OleDbDataAdapter
            CMD2.CommandText = "SELECT * from t_maquinas where Nombre = ?"
            CMD2.Parameters.AddWithValue("?", NAME)
            CMD2.Connection = DBACC
            DS2 = New OleDb.OleDbDataAdapter(CMD2)

            DS2.Fill(d_t)

        Else

            CMD = New SqlCommand
            DS = New SqlDataAdapter
            CMD.CommandText = "SELECT * from t_maquinas where Nombre = @nombre"
            CMD.Parameters.AddWithValue("@nombre", NAME)
            CMD.Connection = BDEXP
            DS = New SqlDataAdapter(CMD)

            DS.Fill(d_t)

        End If
        For Each row As DataRow In d_t.Rows
            ' TextBox1 receives the machine number, which CLienteslistTer, addclienteter and
            ' liberaterminalTER all use as the key.
            TerminalCONFI.TextBox1.Text = row("NumMaquina").ToString
            ' The check box is inverted against the stored flag: Ligada "1" clears it, and any
            ' other value, such as the '0' written by agregaterminalMOD and liberaterminalTER,
            ' checks it.
            If row("ligada").ToString = "1" Then
                TerminalCONFI.CheckBox1.Checked = False
            Else

                TerminalCONFI.CheckBox1.Checked = True
            End If


            If TIPCON = 1 Then

                CMD2 = New OleDb.OleDbCommand
                DS2 = New OleDb.OleDbDataAdapter
                CMD2.CommandText = "SELECT * from t_sucursales where ID = ?"
                ' The machine's Sucursal column is used as the t_sucursales ID, passed as text.
                CMD2.Parameters.AddWithValue("?", row("Sucursal").ToString)
                CMD2.Connection = DBACC
                DS2 = New OleDb.OleDbDataAdapter(CMD2)

                DS2.Fill(d_s)

            Else

                CMD = New SqlCommand
                DS = New SqlDataAdapter
                CMD.CommandText = "SELECT * from t_sucursales where ID = @id"
                CMD.Parameters.AddWithValue("@id", row("Sucursal").ToString)
                CMD.Connection = BDEXP
                DS = New SqlDataAdapter(CMD)
                DS.Fill(d_s)

            End If

            ' d_s keeps rows from earlier iterations, so Rows(0) is always the branch of the first
            ' matching machine. With no branch row for that ID, the branch name is left empty.
            If d_s.Rows.Count > 0 Then
                TerminalCONFI.TextBox2.Text = d_s.Rows(0)("Nombre").ToString
            Else
                TerminalCONFI.TextBox2.Clear()
            End If
            ' Clearing TextBox3 makes deleteclientter ask for a new pick instead of acting on a
            ' client chosen under the previous machine.
            TerminalCONFI.TextBox3.Clear()

        Next
        CLienteslistTer()
    End Sub
    ''' <summary>
    ''' Shows in ListView1 the clients whose IDTERMINAL equals the machine number in TextBox1,
    ''' sorted by name, and then calls showCLITER. With TextBox1 empty the query matches IDTERMINAL
    ''' = '', so the unlinked clients are listed instead.
    ''' </summary>
    Public Sub CLienteslistTer()

        Dim dt As New DataTable
        Dim ID As String = TerminalCONFI.TextBox1.Text
        Dim CMD2 As OleDb.OleDbCommand
        Dim DS2 As OleDb.OleDbDataAdapter
        Dim CMD As SqlCommand
        Dim DS As SqlDataAdapter
        If TIPCON = 1 Then

            CMD2 = New OleDb.OleDbCommand
            DS2 = New OleDb.OleDbDataAdapter
            CMD2.CommandText = "SELECT * from t_clientes where IDTERMINAL = ? order by Nombre asc"
            CMD2.Parameters.AddWithValue("?", ID)
            CMD2.Connection = DBACC
            DS2 = New OleDb.OleDbDataAdapter(CMD2)

            DS2.Fill(dt)

        Else

            CMD = New SqlCommand
            DS = New SqlDataAdapter
            CMD.CommandText = "SELECT * from t_clientes where IDTERMINAL = @idterminal order by Nombre asc"
            CMD.Parameters.AddWithValue("@idterminal", ID)
            CMD.Connection = BDEXP
            DS = New SqlDataAdapter(CMD)

            DS.Fill(dt)

        End If

        ' Clear removes both items and columns, so the headers are rebuilt on every call.
        TerminalCONFI.ListView1.Clear()

        Dim itm As ColumnHeader
        itm = New ColumnHeader()

        Dim itm2 As ColumnHeader
        itm2 = New ColumnHeader()

        Dim itm3 As ColumnHeader
        itm3 = New ColumnHeader()

        Dim totalswidth As Integer
        totalswidth = TerminalCONFI.ListView1.Width

        ' Column widths are fractions of the list width, and the Double results are rounded into
        ' the Integer widths. For a 700-pixel list, ID and Contacto each get 700/7 = 100, and
        ' Nombre gets 700/1.5 ≈ 466.67, stored as 467.
        itm.Text = "ID"
        itm.Width = totalswidth / 7

        itm2.Text = "Nombre"
        itm2.Width = totalswidth / 1.5

        itm3.Text = "Contacto"
        itm3.Width = totalswidth / 7

        TerminalCONFI.ListView1.Columns.Clear()

        TerminalCONFI.ListView1.Columns.Add(itm)
        TerminalCONFI.ListView1.Columns.Add(itm2)
        TerminalCONFI.ListView1.Columns.Add(itm3)
        TerminalCONFI.ListView1.View = View.Details


        For Each row As DataRow In dt.Rows
            ' The subitem order ID, Nombre, Contacto matches the headers. The picker list built by
            ' CLienteslistTerSHOW uses the same order, and addclienteter reads its subitem 0 as
            ' the client ID.
            TerminalCONFI.ListView1.Items.Add(New ListViewItem(New String() {row("ID").ToString, row("Nombre").ToString, row("Contacto").ToString}))
        Next


        showCLITER()
    End Sub

    ''' <summary>
    ''' Links every checked client in TERCLIENTES.ListView3 to the machine number in
    ''' TerminalCONFI.TextBox1, one UPDATE per client. It then closes the picker form and reloads
    ''' the machine's client list. With nothing checked it only shows a message and writes nothing.
    ''' </summary>
    Public Sub addclienteter()
        Dim ID_CLI As String
        Dim ID As String = TerminalCONFI.TextBox1.Text
        If TERCLIENTES.ListView3.CheckedItems.Count = 0 Then
            MsgBox("No se ha seleccionado ningun cliente. Seleccione las casillas para poder agregarlos", MsgBoxStyle.Information, Nothing)
        Else
            Dim CMD2 As OleDb.OleDbCommand
            Dim CMD As SqlCommand

            For Each item As ListViewItem In TERCLIENTES.ListView3.Items
                If item.Checked Then

                    ' Val keeps the leading numeric part of the ID cell, and the resulting Double
                    ' is turned back into text. For example, "42" stays "42", while a non-numeric
                    ' cell becomes "0".
                    ID_CLI = Val(item.SubItems(0).Text)
                    If TIPCON = 1 Then

                        CMD2 = New OleDb.OleDbCommand
                        CMD2.Connection = DBACC
                        CMD2.CommandText = "UPDATE t_clientes SET IDTERMINAL = ? where ID = ?"
                        CMD2.Parameters.AddWithValue("?", ID)
                        CMD2.Parameters.AddWithValue("?", ID_CLI)
                        ' Unlike the adapter Fill calls, which open a closed connection
                        ' themselves, ExecuteNonQuery needs the shared connection to be open
                        ' already.
                        CMD2.ExecuteNonQuery()

                    Else

                        CMD = New SqlCommand

                        CMD.Connection = BDEXP
                        CMD.CommandText = "UPDATE t_clientes SET IDTERMINAL = @idterminal where ID = @id"
                        CMD.Parameters.AddWithValue("@idterminal", ID)
                        CMD.Parameters.AddWithValue("@id", ID_CLI)
                        CMD.ExecuteNonQuery()

                    End If

                End If
            Next

            ' The picker is disposed before the refresh, so the next use of TERCLIENTES gets a
            ' fresh default form.
            TERCLIENTES.Dispose()

            CLienteslistTer()
        End If
    End Sub

    ''' <summary>
    ''' Unlinks the client whose ID is in TerminalCONFI.TextBox3 by writing an empty IDTERMINAL,
    ''' which puts it back into the pool that CLienteslistTerSHOW searches. An empty TextBox3 stops
    ''' with a prompt before any confirmation is asked.
    ''' </summary>
    Public Sub deleteclientter()
        Dim IDCLI As String = TerminalCONFI.TextBox3.Text
        Dim respuesta As Integer
        Dim CMD2 As OleDb.OleDbCommand

        Dim CMD As SqlCommand

        If IDCLI = "" Then
            MsgBox("Selecciona Un Cliente Primero", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        respuesta = MsgBox("Estas seguro de desligar el cliente de la terminal?", MsgBoxStyle.OkCancel, Nothing)
        ' Cancel or closing the box leaves the client linked.
        If respuesta = MsgBoxResult.Ok Then

            If TIPCON = 1 Then

                CMD2 = New OleDb.OleDbCommand
                CMD2.Connection = DBACC
                CMD2.CommandText = "UPDATE t_clientes SET IDTERMINAL = '' where ID = ?"
                CMD2.Parameters.AddWithValue("?", IDCLI)
                CMD2.ExecuteNonQuery()

            Else

                CMD = New SqlCommand

                CMD.Connection = BDEXP
                CMD.CommandText = "UPDATE t_clientes SET IDTERMINAL = '' where ID = @id"
                CMD.Parameters.AddWithValue("@id", IDCLI)
                CMD.ExecuteNonQuery()

            End If

            ' Clearing the ID before the reload means a second click asks for a new selection
            ' rather than repeating the update.
            TerminalCONFI.TextBox3.Clear()
            CLienteslistTer()
            MsgBox("Cliente Desligado Correctamente", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Fills the picker list ListView3 with unlinked clients (IDTERMINAL = '') whose name starts
    ''' with the text typed in TextBox22, sorted by name, then calls showCLITER2.
    ''' </summary>
    Public Sub CLienteslistTerSHOW()

        Dim dt As New DataTable
        Dim ID As String = TERCLIENTES.TextBox22.Text
        Dim CMD2 As OleDb.OleDbCommand
        Dim DS2 As OleDb.OleDbDataAdapter
        Dim CMD As SqlCommand
        Dim DS As SqlDataAdapter

        If TIPCON = 1 Then

            CMD2 = New OleDb.OleDbCommand
            DS2 = New OleDb.OleDbDataAdapter
            CMD2.CommandText = "SELECT * from t_clientes where IDTERMINAL = '' and Nombre LIKE ? order by Nombre asc"
            ' The typed text becomes a prefix pattern: "Ga" searches Nombre LIKE 'Ga%', and an
            ' empty box gives '%', which lists every unlinked client. Any % or _ the user types
            ' also acts as a wildcard.
            CMD2.Parameters.AddWithValue("?", ID & "%")
            CMD2.Connection = DBACC
            DS2 = New OleDb.OleDbDataAdapter(CMD2)

            DS2.Fill(dt)

        Else

            CMD = New SqlCommand
            DS = New SqlDataAdapter
            CMD.CommandText = "SELECT * from t_clientes where IDTERMINAL = '' and Nombre LIKE @nombre order by Nombre asc"
            CMD.Parameters.AddWithValue("@nombre", ID & "%")
            CMD.Connection = BDEXP
            DS = New SqlDataAdapter(CMD)

            DS.Fill(dt)

        End If

        TERCLIENTES.ListView3.Clear()

        Dim itm As ColumnHeader
        itm = New ColumnHeader()

        Dim itm2 As ColumnHeader
        itm2 = New ColumnHeader()

        Dim itm3 As ColumnHeader
        itm3 = New ColumnHeader()

        Dim totalswidth As Integer
        totalswidth = TERCLIENTES.ListView3.Width

        itm.Text = "ID"
        itm.Width = totalswidth / 7

        itm2.Text = "Nombre"
        itm2.Width = totalswidth / 1.5

        itm3.Text = "Contacto"
        itm3.Width = totalswidth / 7

        TERCLIENTES.ListView3.Columns.Clear()

        TERCLIENTES.ListView3.Columns.Add(itm)
        TERCLIENTES.ListView3.Columns.Add(itm2)
        TERCLIENTES.ListView3.Columns.Add(itm3)
        TERCLIENTES.ListView3.View = View.Details


        For Each row As DataRow In dt.Rows
            TERCLIENTES.ListView3.Items.Add(New ListViewItem(New String() {row("ID").ToString, row("Nombre").ToString, row("Contacto").ToString}))
        Next

        showCLITER2()
    End Sub

    ''' <summary>
    ''' Registers a new terminal with the name from TextBox4 and the branch ID from Label9. It
    ''' rejects a name already in t_maquinas, takes the next value of the counter row ID '11' in
    ''' t_ids and saves it. It then inserts the machine with a generated number of "Portatil" plus
    ''' that counter. The name check and both counter errors exit before anything is written.
    ''' </summary>
    Public Sub agregaterminalMOD()

        Dim NOMBREMAQUINA As String
        Dim d_m As New DataTable
        Dim TOT As Integer
        Dim d_NMAQ As String
        ' Label9 holds the branch ID set by combosucfillIDTER, so a branch must be picked in
        ' ComboBox2 before this runs.
        Dim Sucursal As String = TerminalCONFI.Label9.Text
        NOMBREMAQUINA = TerminalCONFI.TextBox4.Text
        Dim CMD2 As OleDb.OleDbCommand
        Dim DS2 As OleDb.OleDbDataAdapter
        Dim CMD As SqlCommand
        Dim DS As SqlDataAdapter

        If TIPCON = 1 Then

            CMD2 = New OleDb.OleDbCommand
            DS2 = New OleDb.OleDbDataAdapter
            CMD2.CommandText = "SELECT * from t_maquinas where Nombre = ?"
            CMD2.Parameters.AddWithValue("?", NOMBREMAQUINA)
            CMD2.Connection = DBACC
            DS2 = New OleDb.OleDbDataAdapter(CMD2)

            DS2.Fill(d_m)

        Else

            CMD = New SqlCommand
            DS = New SqlDataAdapter
            CMD.CommandText = "SELECT * from t_maquinas where Nombre = @nombre"
            CMD.Parameters.AddWithValue("@nombre", NOMBREMAQUINA)
            CMD.Connection = BDEXP
            DS = New SqlDataAdapter(CMD)

            DS.Fill(d_m)

        End If
        ' Any existing row with the same name blocks the insert, whether or not it is flagged as a
        ' terminal.
        If d_m.Rows.Count = 0 Then
        Else

            MsgBox("El nombre que se especifico actualmente existe, Selecciona otro", MsgBoxStyle.Exclamation, Nothing)
            Exit Sub
        End If
        ' Clear empties the rows so the same table can be reused for the t_ids lookup without the
        ' name-check rows.
        d_m.Clear()
        If TIPCON = 1 Then

            CMD2 = New OleDb.OleDbCommand
            DS2 = New OleDb.OleDbDataAdapter
            CMD2.CommandText = "SELECT * from t_ids where ID = '11'"
            CMD2.Connection = DBACC
            DS2 = New OleDb.OleDbDataAdapter(CMD2)

            DS2.Fill(d_m)

        Else

            CMD = New SqlCommand
            DS = New SqlDataAdapter
            CMD.CommandText = "SELECT * from t_ids where ID = '11'"
            CMD.Connection = BDEXP
            DS = New SqlDataAdapter(CMD)

            DS.Fill(d_m)

        End If

        ' A missing counter row stops here with ERR1 before anything is written.
        If d_m.Rows.Count = 0 Then
            MsgBox("Contacte a soporte no se puede generar el ID de la maquina, ERR1", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        Else

            ' Val reads the stored counter as a number and adds one. Num "5" gives TOT 6 and
            ' machine number "Portatil6"; an empty or non-numeric Num gives TOT 1.
            TOT = Val(d_m.Rows(0)("Num").ToString) + 1
            d_NMAQ = "Portatil" & TOT
            ' TOT is 0 only when Num reads as -1, which triggers ERR2 before the counter is
            ' touched.
            If TOT = 0 Then

                MsgBox("Contacte a soporte no se puede generar el ID de la maquina, ERR2", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
                Exit Sub
            End If
            ' The counter is saved before the INSERT and outside the Try. If the insert then
            ' fails, the number stays consumed and the next call moves on to the following value.
            If TIPCON = 1 Then

                CMD2 = New OleDb.OleDbCommand
                CMD2.Connection = DBACC
                CMD2.CommandText = "UPDATE t_ids SET Num = '" & TOT & "' where ID = '11'"
                CMD2.ExecuteNonQuery()

            Else

                CMD = New SqlCommand
                CMD.Connection = BDEXP
                CMD.CommandText = "UPDATE t_ids SET Num = '" & TOT & "' where ID = '11'"
                CMD.ExecuteNonQuery()

            End If
        End If

        '***** SE INSERTA NOMBRE DE USUARIO *****
        Try
            If TIPCON = 1 Then

                CMD2 = New OleDb.OleDbCommand
                CMD2.Connection = DBACC
                ' New machines start as terminals (Terminal '1') with Ligada and idticket '0', so
                ' selecting one later shows CheckBox1 checked.
                CMD2.CommandText = " INSERT INTO t_maquinas ([NumMaquina],[Sucursal],[Nombre], [Terminal], [Ligada], [idticket]) Values (?,?,?,'1','0','0')"
                CMD2.Parameters.AddWithValue("?", d_NMAQ)
                CMD2.Parameters.AddWithValue("?", Sucursal)
                CMD2.Parameters.AddWithValue("?", NOMBREMAQUINA)
                CMD2.ExecuteNonQuery()

            Else

                CMD = New SqlCommand
                CMD.Connection = BDEXP
                CMD.CommandText = " INSERT INTO t_maquinas ([NumMaquina],[Sucursal],[Nombre], [Terminal], [Ligada], [idticket]) Values (@nummaquina,@sucursal,@nombre,'1','0','0')"
                CMD.Parameters.AddWithValue("@nummaquina", d_NMAQ)
                CMD.Parameters.AddWithValue("@sucursal", Sucursal)
                CMD.Parameters.AddWithValue("@nombre", NOMBREMAQUINA)
                CMD.ExecuteNonQuery()

            End If

            ' Disposing and then showing TerminalCONFI replaces the form with a fresh default
            ' instance, which is why both combos are refilled right after.
            TerminalCONFI.Dispose()
            TerminalCONFI.Show()
            comboterminal()
            combosucfillTER()
            MsgBox("Registro Guardado Correctamente, puede pasar a configurarla en Terminales", MsgBoxStyle.Information, Nothing)
        Catch ex As Exception
            ' The insert and the form refresh share this Try, so a failure in either shows the
            ' same message. A failure after the insert still leaves the row saved.
            MsgBox("Ocurrio un error al tratar de guardar la maquina favor de comunicarse a soporte.", MsgBoxStyle.Critical, Nothing)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the names of active branches (Activo = '1') in ComboBox2, sorted by name. Old items
    ''' are cleared first.
    ''' </summary>
    Public Sub combosucfillTER()

        Dim dtt As New DataTable
        Dim CMD As OleDb.OleDbCommand
        Dim DS As OleDb.OleDbDataAdapter
        Dim CMD2 As SqlCommand
        Dim DS2 As SqlDataAdapter

        If TIPCON = 1 Then

            CMD = New OleDb.OleDbCommand
            DS = New OleDb.OleDbDataAdapter
            CMD.CommandText = "SELECT * from t_sucursales where Activo = '1' Order by nombre ASC"
            CMD.Connection = DBACC
            DS = New OleDb.OleDbDataAdapter(CMD)

            DS.Fill(dtt)

        Else

            CMD2 = New SqlCommand
            DS2 = New SqlDataAdapter
            CMD2.CommandText = "SELECT * from t_sucursales where Activo = '1' Order by nombre ASC"
            CMD2.Connection = BDEXP
            DS2 = New SqlDataAdapter(CMD2)

            DS2.Fill(dtt)

        End If
        TerminalCONFI.ComboBox2.Items.Clear()
        For Each ROW As DataRow In dtt.Rows
            TerminalCONFI.ComboBox2.Items.Add("" & ROW("Nombre").ToString & "")

        Next

    End Sub

    ''' <summary>
    ''' Turns the branch name chosen in ComboBox2 into its ID in Label9, which agregaterminalMOD
    ''' reads as the new machine's Sucursal. No match leaves Label9 as it was, and several matches
    ''' leave the last row's ID.
    ''' </summary>
    Public Sub combosucfillIDTER()

        Dim G As New DataTable
        Dim CMD As OleDb.OleDbCommand
        Dim DS As OleDb.OleDbDataAdapter
        Dim CMD2 As SqlCommand
        Dim DS2 As SqlDataAdapter
        If TIPCON = 1 Then

            CMD = New OleDb.OleDbCommand
            DS = New OleDb.OleDbDataAdapter
            CMD.CommandText = "SELECT * from t_sucursales where Nombre = ?"
            CMD.Parameters.AddWithValue("?", TerminalCONFI.ComboBox2.Text)
            CMD.Connection = DBACC
            DS = New OleDb.OleDbDataAdapter(CMD)

            DS.Fill(G)

        Else

            CMD2 = New SqlCommand
            DS2 = New SqlDataAdapter
            CMD2.CommandText = "SELECT * from t_sucursales where Nombre = @nombre"
            CMD2.Parameters.AddWithValue("@nombre", TerminalCONFI.ComboBox2.Text)
            CMD2.Connection = BDEXP
            DS2 = New SqlDataAdapter(CMD2)

            DS2.Fill(G)

        End If
        For Each rowz As DataRow In G.Rows
            TerminalCONFI.Label9.Text = rowz("ID").ToString

        Next
    End Sub
    ''' <summary>
    ''' Marks the machine whose number is in TextBox1 as not linked by setting Ligada to '0', then
    ''' checks CheckBox1 to match the display rule in comboSELETERMINAL.
    ''' </summary>
    Public Sub liberaterminalTER()
        Try
            Dim cmd As OleDb.OleDbCommand
            Dim cmd2 As SqlCommand
            If MODvariables.TIPCON = 1 Then

                cmd = New OleDb.OleDbCommand
                cmd.Connection = DBACC
                cmd.CommandText = "UPDATE t_maquinas SET Ligada = '0' where NumMaquina = ?"
                cmd.Parameters.AddWithValue("?", TerminalCONFI.TextBox1.Text)
                cmd.ExecuteNonQuery()
                ' The box is checked only after ExecuteNonQuery returns. A failed update leaves it
                ' as it was and shows the exception text instead.
                TerminalCONFI.CheckBox1.Checked = True
            Else
                cmd2 = New SqlCommand
                cmd2.Connection = BDEXP
                cmd2.CommandText = "UPDATE t_maquinas SET Ligada = '0' where NumMaquina = @nummaquina"
                cmd2.Parameters.AddWithValue("@nummaquina", TerminalCONFI.TextBox1.Text)
                cmd2.ExecuteNonQuery()
                TerminalCONFI.CheckBox1.Checked = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)


        End Try
    End Sub
End Module
