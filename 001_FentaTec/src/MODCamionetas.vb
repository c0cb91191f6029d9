' Maintains the truck records in table t_camionetasVR through a list form, an edit form and the
' main MDI menu. Every query is sent either to the OleDb connection or to the SQL Server
' connection, depending on TIPCON. Camionetaslist loads all rows into the list form's ListView.
' Camionetasfill copies the row whose id is in the list form's TextBox1 into the edit form and
' swaps the list for the edit form while locking four main-menu buttons. Camionetasupdate and
' CamionetasNew validate the edit form, write the row, unlock the buttons and return to the list.
' New rows take their id from makeidCamionetas, which advances a counter in t_ids and leaves the
' value in the shared Camionetaid field, so it must run before the insert reads that field.
#Region "Imports"
Imports FentaTec.MODvariables
Imports System.Data.OleDb
Imports System.Data.SqlClient
#End Region
Module MODCamionetas

    ''' <summary>
    ''' Last id produced by makeidCamionetas; CamionetasNew reads it straight after that call, both
    ''' for the edit form's id box and for the INSERT text.
    ''' </summary>
    Private Camionetaid As Integer

    ''' <summary>
    ''' Reloads the whole table on each call and rebuilds the ListView from scratch; the update and
    ''' insert paths call it so the list shows their changes.
    ''' </summary>
    Public Sub Camionetaslist()

        Dim dtCAM As New DataTable
        ' TIPCON equal to 1 selects the OleDb connection DBACC; any other value uses SqlClient on
        ' BDEXP. Every method here repeats the same query in both branches.
        If TIPCON = 1 Then '__________________________________________________PARA ACCES 

            Dim dbautodeallerCMD As New OleDbCommand
            Dim dbautodeallerDA As New OleDbDataAdapter
            dbautodeallerCMD.CommandText = "SELECT * from t_camionetasVR order by IDCamioneta asc"
            dbautodeallerCMD.Connection = DBACC
            dbautodeallerDA = New OleDbDataAdapter(dbautodeallerCMD)
            dbautodeallerDA.Fill(dtCAM)

        Else '_______________________________________________________________PARA SQL


            Dim dbautodeallerCMD As New SqlCommand
            Dim dbautodeallerDA As New SqlDataAdapter
            dbautodeallerCMD.CommandText = "SELECT * from t_camionetasVR order by IDCamioneta asc"
            dbautodeallerCMD.Connection = BDEXP
            dbautodeallerDA = New SqlDataAdapter(dbautodeallerCMD)
            dbautodeallerDA.Fill(dtCAM)

        End If

        ' Clear removes items and columns alike, which is why the four headers are recreated below
        ' on every call.
        CamionetasLista.ListView1.Clear()                                    ' DISEÑO DE VISTA DEL LISTVIEW
        Dim ID As New ColumnHeader
        Dim Nombre As New ColumnHeader
        Dim Nombreencargado As New ColumnHeader
        Dim contacto As New ColumnHeader
        Dim Ancho As Integer : Ancho = CamionetasLista.ListView1.Width

        ' Each of the four columns gets a sixth of the current ListView width; the / gives a
        ' Double that is rounded when assigned to Width, so a 500-pixel list gives 83 per column
        ' and the columns fill about two thirds of it.
        ID.Text = "ID" : ID.Width = Ancho / 6
        Nombre.Text = "Nombre" : Nombre.Width = Ancho / 6
        Nombreencargado.Text = "Conductor" : Nombreencargado.Width = Ancho / 6
        contacto.Text = "Placa" : contacto.Width = Ancho / 6

        CamionetasLista.ListView1.Columns.Clear()
        CamionetasLista.ListView1.Columns.Add(ID)
        CamionetasLista.ListView1.Columns.Add(Nombre)
        CamionetasLista.ListView1.Columns.Add(Nombreencargado)
        CamionetasLista.ListView1.Columns.Add(contacto)


        CamionetasLista.ListView1.View = View.Details
        ' The string order must match the headers: id, name, driver, plate. ToString turns a
        ' DBNull field into an empty cell.
        For Each Row As DataRow In dtCAM.Rows
            CamionetasLista.ListView1.Items.Add(New ListViewItem(New String() {Row("IDCamioneta").ToString, Row("NombreCamioneta").ToString, Row("ConductorCamioneta").ToString, Row("PlacaCamioneta").ToString}))
        Next

    End Sub

    Public Sub Camionetasfill()
        Dim id As String = ""
        id = CamionetasLista.TextBox1.Text

        ' Only an exactly empty text is rejected; any other text goes to the query and may simply
        ' match no row.
        If id = "" Then
            MsgBox("Selecciona una Camioneta a editar", MsgBoxStyle.Information)

        Else
            Dim dtCAM As New DataTable

            If TIPCON = 1 Then '__________________________________________________PARA ACCES 

                Dim dbautodeallerCMD As New OleDbCommand
                Dim dbautodeallerDA As New OleDbDataAdapter
                ' OleDb binds ? placeholders by position, so the name passed here is irrelevant;
                ' the SqlClient branch binds @id by name.
                dbautodeallerCMD.CommandText = "SELECT * from t_camionetasVR where IDCamioneta = ?"
                dbautodeallerCMD.Parameters.AddWithValue("?", id)
                dbautodeallerCMD.Connection = DBACC
                dbautodeallerDA = New OleDbDataAdapter(dbautodeallerCMD)
                dbautodeallerDA.Fill(dtCAM)

            Else '_______________________________________________________________PARA SQL
                Dim dbautodeallerCMD As New SqlCommand
                Dim dbautodeallerDA As New SqlDataAdapter
                dbautodeallerCMD.CommandText = "SELECT * from t_camionetasVR where IDCamioneta = @id"
                dbautodeallerCMD.Parameters.AddWithValue("@id", id)
                dbautodeallerCMD.Connection = BDEXP
                dbautodeallerDA = New SqlDataAdapter(dbautodeallerCMD)
                dbautodeallerDA.Fill(dtCAM)

            End If


            ' When no row matches, Rows.Item(0) throws and the empty Catch leaves the edit form's
            ' boxes as they were, and the code below still opens the form.
            Try
                CamionetasAlta.TextBox1.Text = dtCAM.Rows.Item(0).Item("IDCamioneta").ToString
                CamionetasAlta.TextBox2.Text = dtCAM.Rows.Item(0).Item("NombreCamioneta").ToString
                CamionetasAlta.TextBox3.Text = dtCAM.Rows.Item(0).Item("ConductorCamioneta").ToString
                CamionetasAlta.TextBox4.Text = dtCAM.Rows.Item(0).Item("PlacaCamioneta").ToString


            Catch ex As Exception

            End Try
            ' These buttons stay disabled while the edit form is open; Camionetasupdate and
            ' CamionetasNew enable them again.
            MainMenu.Button1.Enabled = False : MainMenu.Button2.Enabled = False : MainMenu.Button3.Enabled = False : MainMenu.Button4.Enabled = False
            ' Camionetasupdate hides this button again when it returns to the list.
            CamionetasAlta.Button1.Visible = True
            ' The list form is disposed rather than hidden; the update path shows it again
            ' afterwards.
            CamionetasLista.Dispose()
            CamionetasAlta.MdiParent = MainMenu
            CamionetasAlta.StartPosition = "0,0"
            CamionetasAlta.Left = 0
            CamionetasAlta.Top = 0
            CamionetasAlta.Show()

        End If

    End Sub

    Public Sub Camionetasupdate()
        Dim Cam_id As String = CamionetasAlta.TextBox1.Text
        Dim Cam_name As String = CamionetasAlta.TextBox2.Text
        Dim Cam_nameE As String = CamionetasAlta.TextBox3.Text
        Dim Cam_placa As String = CamionetasAlta.TextBox4.Text

        ' Checks run in the order name, driver, plate; the first empty field gets the focus and
        ' the method exits before touching the database.
        If Cam_name = "" Then
            MsgBox("Favor de Escribir el Nombre de la Camioneta", MsgBoxStyle.Critical)
            CamionetasAlta.TextBox2.Focus()
            Exit Sub
        End If
        If Cam_nameE = "" Then
            MsgBox("Favor de escribir el nombre del encargado de la camioneta", MsgBoxStyle.Critical)
            CamionetasAlta.TextBox3.Focus()
            Exit Sub
        End If
        If Cam_placa = "" Then
            MsgBox("Favor de Escribir la Placa de la Camioneta", MsgBoxStyle.Critical)
            CamionetasAlta.TextBox4.Focus()
            Exit Sub
        End If

        ' Apostrophes become hyphens before saving, e.g. "Ram 'A'" is stored as "Ram -A-", so
        ' saved text never holds a single quote.
        Cam_name = Cam_name.Replace("'", "-")
        Cam_nameE = Cam_nameE.Replace("'", "-")
        Cam_placa = Cam_placa.Replace("'", "-")


        If TIPCON = 1 Then ' PARA ACCES 

            Dim dbautodeallerCMD As New OleDbCommand
            ' Access fills the ? placeholders in the order the parameters are added, so the four
            ' AddWithValue calls must stay in name, driver, plate, id order.
            dbautodeallerCMD.CommandText = "UPDATE t_camionetasVR SET NombreCamioneta = ?, ConductorCamioneta = ?, PlacaCamioneta = ? where IDCamioneta = ?"
            dbautodeallerCMD.Parameters.AddWithValue("?", Cam_name)
            dbautodeallerCMD.Parameters.AddWithValue("?", Cam_nameE)
            dbautodeallerCMD.Parameters.AddWithValue("?", Cam_placa)
            dbautodeallerCMD.Parameters.AddWithValue("?", Cam_id)
            dbautodeallerCMD.Connection = DBACC
            dbautodeallerCMD.ExecuteNonQuery()
        Else 'PARA SQL

            Dim dbautodeallerCMD As New SqlCommand
            dbautodeallerCMD.CommandText = "UPDATE t_camionetasVR SET NombreCamioneta = @nombre, ConductorCamioneta = @conductor, PlacaCamioneta = @placa where IDCamioneta = @id"
            dbautodeallerCMD.Parameters.AddWithValue("@nombre", Cam_name)
            dbautodeallerCMD.Parameters.AddWithValue("@conductor", Cam_nameE)
            dbautodeallerCMD.Parameters.AddWithValue("@placa", Cam_placa)
            dbautodeallerCMD.Parameters.AddWithValue("@id", Cam_id)
            dbautodeallerCMD.Connection = BDEXP
            dbautodeallerCMD.ExecuteNonQuery()

        End If


        ' Return path: unlock the menu, hide the edit button, dispose the edit form and show the
        ' list with its two text boxes emptied.
        MainMenu.Button1.Enabled = True : MainMenu.Button2.Enabled = True : MainMenu.Button3.Enabled = True : MainMenu.Button4.Enabled = True
        MsgBox("La camioneta fue Actualizada Correctamente", MsgBoxStyle.Information)
        CamionetasAlta.Button1.Visible = False
        CamionetasAlta.Dispose()
        CamionetasLista.MdiParent = MainMenu
        CamionetasLista.StartPosition = "0,0"
        CamionetasLista.Left = 0
        CamionetasLista.Top = 0
        CamionetasLista.TextBox1.Text = ""
        CamionetasLista.TextBox2.Text = ""
        CamionetasLista.Show()

        ' The list is maximized and reloaded so the edited row appears with its new values.
        CamionetasLista.WindowState = FormWindowState.Maximized
        Camionetaslist()
    End Sub

    ''' <summary>
    ''' Inserts a truck from the edit form fields; the id comes from makeidCamionetas, not from
    ''' TextBox1.
    ''' </summary>
    Public Sub CamionetasNew()

        Dim CA_id As String = CamionetasAlta.TextBox1.Text
        Dim Cam_name As String = CamionetasAlta.TextBox2.Text
        Dim Cam_nameE As String = CamionetasAlta.TextBox3.Text
        Dim Cam_placa As String = CamionetasAlta.TextBox4.Text

        If Cam_name = "" Then
            MsgBox("Favor de Escribir el Nombre de la Camioneta", MsgBoxStyle.Critical)
            CamionetasAlta.TextBox2.Focus()
            Exit Sub
        End If
        If Cam_nameE = "" Then
            MsgBox("Favor de escribir el nombre del encargado de la camioneta", MsgBoxStyle.Critical)
            CamionetasAlta.TextBox3.Focus()
            Exit Sub
        End If

        If Cam_placa = "" Then
            MsgBox("Favor de Escribir la Placa de la Camioneta", MsgBoxStyle.Critical)
            CamionetasAlta.TextBox4.Focus()
            Exit Sub
        End If

        Cam_name = Cam_name.Replace("'", "-")
        Cam_nameE = Cam_nameE.Replace("'", "-")
        Cam_placa = Cam_placa.Replace("'", "-")


        ' Must run before the next lines, which read Camionetaid; an exception from it stops the
        ' method before any insert.
        makeidCamionetas()

        ' Shows the newly reserved id in the edit form until the fields are cleared below.
        CamionetasAlta.TextBox1.Text = Camionetaid

        If TIPCON = 1 Then

            Dim dbautodeallerCMD As New OleDbCommand
            dbautodeallerCMD.Connection = DBACC
            ' The id is joined into the SQL text as a number literal, while the three text values
            ' go as parameters bound by position to the three ?.
            dbautodeallerCMD.CommandText = " INSERT INTO t_camionetasVR ([IDCamioneta],[NombreCamioneta],[ConductorCamioneta],[PlacaCamioneta]) Values (" & Camionetaid & ",?,?,?)"
            dbautodeallerCMD.Parameters.AddWithValue("?", Cam_name)
            dbautodeallerCMD.Parameters.AddWithValue("?", Cam_nameE)
            dbautodeallerCMD.Parameters.AddWithValue("?", Cam_placa)
            dbautodeallerCMD.ExecuteNonQuery()
        Else

            Dim dbautodeallerCMD As New SqlCommand
            dbautodeallerCMD.Connection = BDEXP
            dbautodeallerCMD.CommandText = " INSERT INTO t_camionetasVR ([IDCamioneta],[NombreCamioneta], [ConductorCamioneta], [PlacaCamioneta]) Values (" & Camionetaid & ",@nombre,@conductor,@placa)"
            dbautodeallerCMD.Parameters.AddWithValue("@nombre", Cam_name)
            dbautodeallerCMD.Parameters.AddWithValue("@conductor", Cam_nameE)
            dbautodeallerCMD.Parameters.AddWithValue("@placa", Cam_placa)
            dbautodeallerCMD.ExecuteNonQuery()

        End If

        ' After saving, the list is reloaded, the edit fields are emptied and the menu buttons are
        ' enabled again.
        MsgBox("Registro Guardado Correctamente", MsgBoxStyle.MsgBoxRight)
        Camionetaslist()
        CamionetasAlta.TextBox1.Text = "" : CamionetasAlta.TextBox2.Text = "" : CamionetasAlta.TextBox3.Text = "" : CamionetasAlta.TextBox4.Text = ""

        MainMenu.Button1.Enabled = True : MainMenu.Button2.Enabled = True : MainMenu.Button3.Enabled = True : MainMenu.Button4.Enabled = True
        ' The edit form is only hidden here, unlike the update path, which disposes it.
        CamionetasAlta.Hide()
        MainMenu.TextBox1.Text = "Camionetas"
        CamionetasLista.MdiParent = MainMenu
        CamionetasLista.StartPosition = "0,0"
        CamionetasLista.Left = 0
        CamionetasLista.Top = 0
        CamionetasLista.Show()
    End Sub

    ''' <summary>
    ''' Fills the edit form's ComboBox1 with the names of t_maquinas rows whose Terminal equals 1,
    ''' in name order; clearing first keeps repeated calls from adding duplicates.
    ''' </summary>
    Public Sub comboTerminalLoad()                                                                                      'Carga terminal en el combo 
        Dim DTDES As New DataTable

        If TIPCON = 1 Then

            Dim dbautodeallerCMD As New OleDbCommand
            Dim dbautodeallerDA As New OleDbDataAdapter
            dbautodeallerCMD.CommandText = "SELECT Nombre,Terminal from t_maquinas where Terminal = 1 Order by nombre ASC"
            dbautodeallerCMD.Connection = DBACC
            dbautodeallerDA = New OleDbDataAdapter(dbautodeallerCMD)
            dbautodeallerDA.Fill(DTDES)

        Else

            Dim dbautodeallerCMD As New SqlCommand
            Dim dbautodeallerDA As New SqlDataAdapter
            dbautodeallerCMD.CommandText = "SELECT Nombre,Terminal from t_maquinas where Terminal = 1 Order by nombre ASC"
            dbautodeallerCMD.Connection = BDEXP
            dbautodeallerDA = New SqlDataAdapter(dbautodeallerCMD)
            dbautodeallerDA.Fill(DTDES)

        End If
        CamionetasAlta.ComboBox1.Items.Clear()
        For Each Row As DataRow In DTDES.Rows
            CamionetasAlta.ComboBox1.Items.Add("" + (Row("nombre").ToString) + "")
        Next

    End Sub

    Public Sub CamionetasFIND()

    End Sub

    ''' <summary>
    ''' Reserves the next truck id: reads Num from the t_ids row with ID '11', adds one, writes the
    ''' sum back and leaves it in Camionetaid. For example, a stored Num of "41" gives 42, which is
    ''' written back as '42' and used by the insert.
    ''' </summary>
    Public Sub makeidCamionetas()
        Dim dtUID As New DataTable

        If TIPCON = 1 Then

            Dim dbautodeallerCMD As New OleDbCommand
            Dim dbautodeallerDA As New OleDbDataAdapter
            dbautodeallerCMD.CommandText = "SELECT * FROM t_ids Where ID='11'"
            dbautodeallerCMD.Connection = DBACC
            dbautodeallerDA = New OleDbDataAdapter(dbautodeallerCMD)
            dbautodeallerDA.Fill(dtUID)
            ' Num is read as text and converted implicitly to Integer; a missing row makes
            ' Rows.Item(0) throw, and non-numeric text fails the conversion, in both cases before
            ' the counter is written.
            Camionetaid = dtUID.Rows.Item(0).Item("Num").ToString
            Camionetaid = Camionetaid + 1

            ' The same command object is reused for the write, after the adapter has already
            ' filled the table with it.
            dbautodeallerCMD.CommandText = "UPDATE t_ids SET Num = '" & Camionetaid & "' where ID = '11'"
            dbautodeallerCMD.Connection = DBACC
            dbautodeallerCMD.ExecuteNonQuery()
        Else

            ' Same read, increment and write as the OleDb branch, run on the SQL Server
            ' connection.
            Dim dbautodeallerCMD As New SqlCommand
            Dim dbautodeallerDA As New SqlDataAdapter
            dbautodeallerCMD.CommandText = "SELECT * FROM t_ids Where ID='11'"
            dbautodeallerCMD.Connection = BDEXP
            dbautodeallerDA = New SqlDataAdapter(dbautodeallerCMD)
            dbautodeallerDA.Fill(dtUID)
            Camionetaid = dtUID.Rows.Item(0).Item("Num").ToString
            Camionetaid = Camionetaid + 1

            dbautodeallerCMD.CommandText = "UPDATE t_ids SET Num = '" & Camionetaid & "' where ID = '11'"
            dbautodeallerCMD.Connection = BDEXP
            dbautodeallerCMD.ExecuteNonQuery()
        End If

    End Sub


End Module
