' Manages the t_bancos table behind the bancos list form and the bancosalta entry form. Each query
' runs one of two ways: through OleDb on DBACC with positional ? parameters when TIPCON is 1, or
' otherwise through SqlClient on BDEXP with named parameters. bancolist fills bancos.ListView1
' from a name-prefix search. bancosfill loads one bank into bancosalta for editing, and
' banconewsave or bancoedit write it back, reopen bancos and relist. New IDs come from CHid1,
' which turns the Num counter in t_ids row '8' into idCH; banconewsave then stores that value back
' as the counter.
Imports System.Data.OleDb


Imports System.Data.SqlClient
Module MODBancos
    ''' <summary>
    ''' Holds the next bank ID computed by CHid1. banconewsave reads it right after calling CHid1,
    ''' for both the counter update and the insert.
    ''' </summary>
    Public idCH As Integer
    Public Sub bancolist()
        Dim dt As New DataTable
        Dim activo As String
        ' OleDb binds parameters by position, so the "@Banco" name given to AddWithValue is not
        ' what matches the ?; only the order of Add calls counts.
        If TIPCON = 1 Then

            Dim cancelcotect As New OleDbCommand
            Dim items As OleDbDataAdapter = New OleDbDataAdapter
            cancelcotect.CommandText = "SELECT * from t_bancos where Banco LIKE ?"
            ' The trailing % makes this a prefix search: typing BAN matches every bank whose name
            ' starts with BAN, and an empty box matches all rows.
            cancelcotect.Parameters.AddWithValue("@Banco", bancos.txtbusq.Text & "%")
            cancelcotect.Connection = DBACC
            items = New OleDbDataAdapter(cancelcotect)
            items.Fill(dt)
        Else

            ' SqlClient binds by name, so each @ name here must match the one added with
            ' AddWithValue.
            Dim cancelcotect As New SqlCommand
            Dim items As SqlDataAdapter = New SqlDataAdapter
            cancelcotect.CommandText = "SELECT * from t_bancos where Banco LIKE @Banco"
            cancelcotect.Parameters.AddWithValue("@Banco", bancos.txtbusq.Text & "%")

            cancelcotect.Connection = BDEXP
            items = New SqlDataAdapter(cancelcotect)
            items.Fill(dt)

        End If

        Dim Moneda As String
        Dim anchototal As Integer

        ' Clear removes both the items and the columns, so the headers below are rebuilt on every
        ' listing.
        bancos.ListView1.Clear()

        Dim NColID As System.Windows.Forms.ColumnHeader
        Dim NColnombre As System.Windows.Forms.ColumnHeader
        Dim NColharina As System.Windows.Forms.ColumnHeader
        Dim NColt As System.Windows.Forms.ColumnHeader
        NColID = New System.Windows.Forms.ColumnHeader
        NColnombre = New System.Windows.Forms.ColumnHeader
        NColharina = New System.Windows.Forms.ColumnHeader
        NColt = New System.Windows.Forms.ColumnHeader
        ' Column widths are fractions of the list width. For 700 pixels, ID gets 700/7 = 100,
        ' Banco about 136, Moneda about 273 and Activo about 191, which together roughly fill the
        ' width.
        anchototal = bancos.ListView1.Width

        NColID.Text = "ID"
        NColID.Width = anchototal / 7
        NColnombre.Text = "Banco"
        NColnombre.Width = anchototal / 5.13
        NColharina.Text = "Moneda"
        NColharina.Width = anchototal / 2.56
        NColt.Text = "Activo"
        NColt.Width = anchototal / 3.66

        bancos.ListView1.Columns.Clear()

        bancos.ListView1.Columns.Add(NColID)
        bancos.ListView1.Columns.Add(NColnombre)
        bancos.ListView1.Columns.Add(NColharina)
        bancos.ListView1.Columns.Add(NColt)
        bancos.ListView1.View = View.Details
        For Each row As DataRow In dt.Rows
            activo = row.Item("Activo").ToString

            Moneda = row.Item("Moneda").ToString
            ' Moneda code "1" shows as DOLLAR, and any other stored value shows as PESOS.
            If Moneda = "1" Then
                Moneda = "DOLLAR"
            Else : Moneda = "PESOS"
            End If

            ' Activo "1" shows as SI and anything else as NO, matching the "1"/"0" that
            ' banconewsave and bancoedit write.
            If activo = "1" Then
                activo = "SI"
            Else
                activo = "NO"
            End If
            bancos.ListView1.Items.Add(New ListViewItem(New String() {row.Item("ID").ToString, row.Item("Banco").ToString, Moneda, activo}))
        Next

        showbancos()

        ' The list height is the form height minus one and a half times the height of GroupBox1.
        bancos.ListView1.Height = bancos.Height - (bancos.GroupBox1.Height * 1.5)
    End Sub


    ''' <summary>
    ''' Checks the bancosalta entry in order: name, consecutive, currency, numeric consecutive and
    ''' unique name. It stops with a message at the first failure, then takes a new ID and inserts
    ''' the bank.
    ''' </summary>
    Public Sub banconewsave()
        Dim activo As String
        Dim nombrenewbanco As String = bancosalta.TextBox1.Text
        Dim idnewbanco As String = bancosalta.TextBox2.Text
        Dim MonedaNew As String = bancosalta.Label3.Text
        If bancosalta.CheckBox1.Checked = True Then
            activo = "1"
        Else
            activo = "0"
        End If
        If nombrenewbanco = "" Then
            MsgBox("Favor de Escribir el Nombre del Banco", MsgBoxStyle.Critical)
            bancosalta.TextBox1.Focus()
        Else

            If idnewbanco = "" Then
                MsgBox("Favor de Escribir el Consecutivo", MsgBoxStyle.Critical)
                bancosalta.TextBox2.Focus()

            Else
                If MonedaNew = "-" Then
                    MsgBox("Selecciona el tipo de moneda", MsgBoxStyle.Critical)
                    bancosalta.ComboBox1.Focus()
                Else

                    ' The consecutive is stored one less than typed, so entering 101 saves
                    ' IDCheque 100. bancosfill adds the 1 back, so the edit form shows the number
                    ' that was typed.
                    If IsNumeric(idnewbanco) Then
                        idnewbanco = Val(idnewbanco) - 1
                    Else
                        MsgBox("Solo valores numericos en el consecutivo", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    Dim dt As New DataTable
                    If TIPCON = 1 Then
                        Dim cancelcotect As New OleDbCommand
                        Dim items As OleDbDataAdapter = New OleDbDataAdapter
                        cancelcotect.CommandText = "SELECT * from t_bancos where Banco = ?"
                        cancelcotect.Parameters.AddWithValue("@Banco", nombrenewbanco)
                        cancelcotect.Connection = DBACC
                        items = New OleDbDataAdapter(cancelcotect)
                        items.Fill(dt)

                    Else

                        Dim cancelcotect As New SqlCommand
                        Dim items As SqlDataAdapter = New SqlDataAdapter
                        cancelcotect.CommandText = "SELECT * from t_bancos where Banco = @Banco"
                        cancelcotect.Parameters.AddWithValue("@Banco", nombrenewbanco)
                        cancelcotect.Connection = BDEXP
                        items = New SqlDataAdapter(cancelcotect)
                        items.Fill(dt)
                    End If
                    ' Uniqueness is an exact name match, and any returned row rejects the save.
                    If dt.Rows.Count = 0 Then
                    Else
                        MsgBox("El Nombre del banco ya existe, favor de escoger otro.", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    ' CHid1 must run before the next commands, because both the counter update and
                    ' the insert use the idCH it sets; the counter row is written before the bank
                    ' row.
                    CHid1()
                    If TIPCON = 1 Then
                        Dim upid1 As New OleDbCommand

                        upid1.Connection = DBACC
                        upid1.CommandText = "UPDATE t_ids SET Num = ? where ID = '8'"
                        ' The ID is passed as text, both for the counter and for the new bank's ID
                        ' column.
                        upid1.Parameters.AddWithValue("@Num", CStr(idCH))
                        upid1.ExecuteNonQuery()
                        Dim cm As OleDbCommand = New OleDbCommand
                        cm.Connection = DBACC
                        cm.CommandText = " INSERT INTO t_bancos ([ID],[Banco], [IDCheque], [Moneda], [Activo]) Values (?,?,?,?,?)"
                        cm.Parameters.AddWithValue("@ID", CStr(idCH))
                        cm.Parameters.AddWithValue("@Banco", nombrenewbanco)
                        cm.Parameters.AddWithValue("@IDCheque", idnewbanco)
                        cm.Parameters.AddWithValue("@Moneda", MonedaNew)
                        cm.Parameters.AddWithValue("@Activo", activo)
                        cm.ExecuteNonQuery()
                    Else
                        Dim upid1 As New SqlCommand

                        upid1.Connection = BDEXP
                        upid1.CommandText = "UPDATE t_ids SET Num = @Num where ID = '8'"
                        upid1.Parameters.AddWithValue("@Num", CStr(idCH))
                        upid1.ExecuteNonQuery()
                        Dim cm As SqlCommand = New SqlCommand
                        cm.Connection = BDEXP
                        cm.CommandText = " INSERT INTO t_bancos ([ID],[Banco], [IDCheque], [Moneda], [Activo]) Values (@ID,@Banco,@IDCheque,@Moneda,@Activo)"
                        cm.Parameters.AddWithValue("@ID", CStr(idCH))
                        cm.Parameters.AddWithValue("@Banco", nombrenewbanco)
                        cm.Parameters.AddWithValue("@IDCheque", idnewbanco)
                        cm.Parameters.AddWithValue("@Moneda", MonedaNew)
                        cm.Parameters.AddWithValue("@Activo", activo)
                        cm.ExecuteNonQuery()
                    End If

                    MsgBox("Registro Guardado Correctamente", MsgBoxStyle.Information)

                    ' After saving, bancosalta is disposed and bancos reopens maximized inside
                    ' MainMenu with its two text boxes emptied, then relisted; Button3 stays
                    ' disabled.
                    MainMenu.Button1.Enabled = True
                    MainMenu.Button2.Enabled = True
                    MainMenu.Button3.Enabled = False
                    MainMenu.Button4.Enabled = True
                    bancosalta.Dispose()
                    MainMenu.TextBox1.Text = "bancos"
                    bancos.TextBox1.Text = ""
                    bancos.TextBox2.Text = ""
                    bancos.MdiParent = MainMenu
                    bancos.StartPosition = "0,0"
                    bancos.Left = 0
                    bancos.Top = 0
                    bancos.Show()
                    bancos.WindowState = FormWindowState.Maximized
                    bancolist()

                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' Writes only IDCheque and Activo back; the bank name is left as it is. Label5, filled by
    ''' bancosfill, holds the row's ID and is used as the key.
    ''' </summary>
    Public Sub bancoedit()
        Dim activo As String
        Dim nombrebanco As String = bancosalta.Label5.Text
        Dim idbanco As String = bancosalta.TextBox2.Text

        If bancosalta.CheckBox1.Checked = True Then
            activo = "1"
        Else
            activo = "0"
        End If
        If IsNumeric(idbanco) Then
            ' This applies the same minus-one storage as banconewsave: 101 typed becomes 100
            ' stored.
            idbanco = Val(idbanco) - 1
        Else
            MsgBox("Solo valores numericos en el consecutivo", MsgBoxStyle.Information)
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim upid1 As New OleDbCommand

            upid1.Connection = DBACC
            upid1.CommandText = "UPDATE t_bancos SET IDCheque = ?, Activo = ? where ID = ?"
            upid1.Parameters.AddWithValue("@IDCheque", idbanco)
            upid1.Parameters.AddWithValue("@Activo", activo)
            upid1.Parameters.AddWithValue("@ID", nombrebanco)
            upid1.ExecuteNonQuery()

        Else
            Dim upid1 As New SqlCommand

            upid1.Connection = BDEXP
            upid1.CommandText = "UPDATE t_bancos SET IDCheque = @IDCheque, Activo = @Activo where ID = @ID"
            upid1.Parameters.AddWithValue("@IDCheque", idbanco)
            upid1.Parameters.AddWithValue("@Activo", activo)
            upid1.Parameters.AddWithValue("@ID", nombrebanco)
            upid1.ExecuteNonQuery()

        End If
        MsgBox("Registro Actualizado Correctamente", MsgBoxStyle.Information)

        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        bancosalta.Dispose()
        MainMenu.TextBox1.Text = "bancos"
        bancos.TextBox1.Text = ""
        bancos.TextBox2.Text = ""
        bancos.MdiParent = MainMenu
        bancos.StartPosition = "0,0"
        bancos.Left = 0
        bancos.Top = 0
        bancos.Show()
        bancos.WindowState = FormWindowState.Maximized
        bancolist()
    End Sub


    ''' <summary>
    ''' Loads the bank whose ID is in bancos.TextBox1 into bancosalta for editing. It expects that
    ''' ID to match a row, since Rows(0) is read without checking the count.
    ''' </summary>
    Public Sub bancosfill()
        Dim tid1 As String = ""
        tid1 = bancos.TextBox1.Text

        If (tid1 = "") Then
            MsgBox("Selecciona un Banco a editar", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim dt1 As New DataTable
        If TIPCON = 1 Then

            Dim cancelcotect As New OleDbCommand
            Dim items As OleDbDataAdapter = New OleDbDataAdapter
            cancelcotect.CommandText = "SELECT * from t_bancos where ID = ?"
            cancelcotect.Parameters.AddWithValue("@ID", tid1)
            cancelcotect.Connection = DBACC
            items = New OleDbDataAdapter(cancelcotect)
            items.Fill(dt1)
        Else

            Dim cancelcotect As New SqlCommand
            Dim items As SqlDataAdapter = New SqlDataAdapter
            cancelcotect.CommandText = "SELECT * from t_bancos where ID = @ID"
            cancelcotect.Parameters.AddWithValue("@ID", tid1)

            cancelcotect.Connection = BDEXP
            items = New SqlDataAdapter(cancelcotect)
            items.Fill(dt1)
        End If

        bancosalta.Label5.Text = dt1.Rows(0).Item("ID").ToString

        bancosalta.TextBox1.Text = dt1.Rows(0).Item("Banco").ToString

        ' The consecutive is shown one higher than stored, undoing the minus one applied on save:
        ' stored 100 shows as 101.
        bancosalta.TextBox2.Text = Val(dt1.Rows(0).Item("IDCheque").ToString) + 1

        If dt1.Rows(0).Item("Activo").ToString = "1" Then
            bancosalta.CheckBox1.Checked = True
        Else
            bancosalta.CheckBox1.Checked = False
        End If
        bancosalta.CheckBox1.Enabled = True
        ' The name box is locked and the currency label and combo are hidden, because bancoedit
        ' writes only the consecutive and Activo.
        bancosalta.TextBox1.Enabled = False

        bancosalta.Label2.Visible = False
        bancosalta.ComboBox1.Visible = False


        bancosalta.Button1.Visible = True

        ' bancos is disposed and all four MainMenu buttons are disabled while editing.
        ' banconewsave and bancoedit re-enable buttons 1, 2 and 4 when they finish.
        bancos.Dispose()
        bancosalta.MdiParent = MainMenu
        bancosalta.StartPosition = "0,0"
        bancosalta.Left = 0
        bancosalta.Top = 0


        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        bancosalta.Show()
    End Sub


    ''' <summary>
    ''' Reads Num from the t_ids row with ID '8' and sets idCH one higher, so Num 14 gives idCH 15.
    ''' Nothing is written here, so two calls without a save in between give the same value. Num
    ''' must hold a whole number, or CInt throws.
    ''' </summary>
    Public Sub CHid1()
        Dim dt As New DataTable
        Dim idnum As Integer
        If TIPCON = 1 Then
            Dim cancelcotect As New OleDbCommand
            Dim items As OleDbDataAdapter = New OleDbDataAdapter
            cancelcotect.CommandText = "SELECT * FROM t_ids Where ID='8'"
            cancelcotect.Connection = DBACC
            items = New OleDbDataAdapter(cancelcotect)
            items.Fill(dt)
            idnum = CInt(dt.Rows(0).Item("Num").ToString)
            idnum = idnum + 1
            idCH = idnum
        Else
            Dim cancelcotect As New SqlCommand
            Dim items As SqlDataAdapter = New SqlDataAdapter
            cancelcotect.CommandText = "SELECT * FROM t_ids Where ID='8'"
            cancelcotect.Connection = BDEXP
            items = New SqlDataAdapter(cancelcotect)
            items.Fill(dt)
            idnum = CInt(dt.Rows(0).Item("Num").ToString)
            idnum = idnum + 1
            idCH = idnum
        End If
    End Sub


End Module
