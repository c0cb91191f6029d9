''' <summary>
''' Registers, lists, shows and updates software licence records in the t_LICENCIAS table, working
''' directly on the AltaLicencias and Licencias forms and the MainMenu buttons. Every database step
''' is written twice. When the shared TIPCON flag is 1 it goes through OleDb on DBACC with
''' positional ? parameters; any other value sends it through SqlClient on BDEXP with named
''' parameters. Licenciaslist rebuilds the grid and is called again after an insert or a
''' release-code change. Licenciafill loads the row whose ID is in Licencias.TextBox1 and stores
''' that ID in AltaLicencias.Label7, which checkLICENCIAGARANTIA reads, so that update depends on a
''' prior fill.
''' </summary>
Module MODLICENCIAS
    ''' <summary>
    ''' Validates the AltaLicencias fields in form order and stops at the first empty one, showing a
    ''' message and focusing that control. The release code in TextBox4 is the only text field that
    ''' may stay empty.
    ''' </summary>
    Public Sub altalicencia()
        Dim SOFTWARE As String = AltaLicencias.ComboBox1.Text
        Dim referencia As String = AltaLicencias.TextBox1.Text
        Dim contacto As String = AltaLicencias.TextBox2.Text
        Dim codsist As String = AltaLicencias.TextBox3.Text
        Dim codliberacion As String = AltaLicencias.TextBox4.Text
        Dim email As String = AltaLicencias.TextBox5.Text
        ' The date is stored as the picker's displayed text, so its format follows the control's
        ' format and culture settings.
        Dim fecha As String = AltaLicencias.DateTimePicker1.Text
        ' A new licence always starts with the guarantee flag at "0", which Licenciaslist shows as
        ' DISPONIBLE.
        Dim garantia As String = "0"

        If SOFTWARE = "" Then
            MsgBox("Favor de Seleccionar el Software", MsgBoxStyle.Exclamation)
            AltaLicencias.ComboBox1.Focus()
        ElseIf referencia = "" Then
            MsgBox("Favor de escribir la Referencia", MsgBoxStyle.Exclamation)
            AltaLicencias.TextBox1.Focus()
        ElseIf contacto = "" Then
            MsgBox("Favor de escribir el NombreContacto", MsgBoxStyle.Exclamation)
            AltaLicencias.TextBox2.Focus()
        ElseIf codsist = "" Then
            MsgBox("Favor de escribir el CodigoSistema", MsgBoxStyle.Exclamation)
            AltaLicencias.TextBox3.Focus()
        ElseIf email = "" Then
            MsgBox("Favor de escribir el Email", MsgBoxStyle.Exclamation)
            AltaLicencias.TextBox5.Focus()
        Else
            '--------------------LICENCIAS--------------------

            If TIPCON = 1 Then

                ' TIPCON = 1 selects the OleDb connection DBACC. The else branch below inserts the
                ' same eight columns through SqlClient on BDEXP.
                Dim SHOW1 As New OleDb.OleDbCommand

                SHOW1.Connection = DBACC
                SHOW1.CommandText = " INSERT INTO t_LICENCIAS ([Fecha],[Software],[Referencia],[Contacto],[CodigoSistema],[CodigoLiberacion],[LicenciaGarantia],[Email]) Values (?,?,?,?,?,?,?,?)"
                ' OleDb ignores parameter names and binds by position, so these eight values must
                ' stay in the same order as the columns listed in the INSERT.
                SHOW1.Parameters.AddWithValue("?", fecha)
                SHOW1.Parameters.AddWithValue("?", SOFTWARE)
                SHOW1.Parameters.AddWithValue("?", referencia)
                SHOW1.Parameters.AddWithValue("?", contacto)
                SHOW1.Parameters.AddWithValue("?", codsist)
                SHOW1.Parameters.AddWithValue("?", codliberacion)
                SHOW1.Parameters.AddWithValue("?", garantia)
                SHOW1.Parameters.AddWithValue("?", email)

                SHOW1.ExecuteNonQuery()
            Else

                Dim SHOW1 As New SqlClient.SqlCommand

                SHOW1.Connection = BDEXP
                SHOW1.CommandText = " INSERT INTO t_LICENCIAS ([Fecha],[Software],[Referencia],[Contacto],[CodigoSistema],[CodigoLiberacion],[LicenciaGarantia],[Email]) Values (@fecha,@software,@referencia,@contacto,@codsist,@codlib,@garantia,@email)"
                SHOW1.Parameters.AddWithValue("@fecha", fecha)
                SHOW1.Parameters.AddWithValue("@software", SOFTWARE)
                SHOW1.Parameters.AddWithValue("@referencia", referencia)
                SHOW1.Parameters.AddWithValue("@contacto", contacto)
                SHOW1.Parameters.AddWithValue("@codsist", codsist)
                SHOW1.Parameters.AddWithValue("@codlib", codliberacion)
                SHOW1.Parameters.AddWithValue("@garantia", garantia)
                SHOW1.Parameters.AddWithValue("@email", email)

                SHOW1.ExecuteNonQuery()
            End If


            ' Once the row is inserted, the entry form is closed and the main menu buttons are set
            ' for the licence view, with Button3 the only one disabled.
            AltaLicencias.Dispose()
            salirclick()
            MainMenu.TextBox1.Text = "Licencias"
            MainMenu.Button1.Enabled = True
            MainMenu.Button2.Enabled = True
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = True
            ' Disposing the Licencias default instance and then touching it again makes Visual
            ' Basic create a fresh form, so the list screen is rebuilt from scratch as a maximized
            ' MDI child of MainMenu.
            Licencias.Dispose()

            Licencias.MdiParent = MainMenu
            Licencias.StartPosition = "0,0"
            Licencias.Left = 0
            Licencias.Top = 0
            Licencias.Show()
            Licencias.WindowState = FormWindowState.Maximized
            ' Refills the grid so the new row appears in it.
            Licenciaslist()
        End If


    End Sub


    ''' <summary>
    ''' Reloads t_LICENCIAS into Licencias.ListView1 ordered by ID. An empty search box loads every
    ''' row. Otherwise the text is matched anywhere inside Referencia when RadioButton1 is checked,
    ''' or inside CodigoSistema when it is not.
    ''' </summary>
    Public Sub Licenciaslist()

        Dim TABLAS As New DataTable

        Dim codsist As String = Licencias.txtbusq.Text

        ' The list stays hidden while it is cleared and refilled, and is made visible again at the
        ' end.
        Licencias.ListView1.Visible = False


        If TIPCON = 1 Then

            Dim SHOW1 As New OleDb.OleDbCommand

            Dim selectda As New OleDb.OleDbDataAdapter


            If codsist = "" Then
                SHOW1.CommandText = "SELECT * from t_LICENCIAS order by ID asc"
            Else
                If Licencias.RadioButton1.Checked = True Then
                    SHOW1.CommandText = "SELECT * from t_LICENCIAS where Referencia LIKE ? order by ID asc"
                Else
                    SHOW1.CommandText = "SELECT * from t_LICENCIAS where CodigoSistema LIKE ? order by ID asc"
                End If
                ' The search text is wrapped in % so that, for example, "12" matches "A123" as
                ' well as "12".
                SHOW1.Parameters.AddWithValue("?", "%" & codsist & "%")

            End If

            SHOW1.Connection = DBACC


            selectda = New OleDb.OleDbDataAdapter(SHOW1)

            selectda.Fill(TABLAS)

        Else

            Dim SHOW1 As New SqlClient.SqlCommand

            Dim selectda As New SqlClient.SqlDataAdapter


            If codsist = "" Then
                SHOW1.CommandText = "SELECT * from t_LICENCIAS order by ID asc"
            Else
                If Licencias.RadioButton1.Checked = True Then
                    SHOW1.CommandText = "SELECT * from t_LICENCIAS where Referencia LIKE @busq order by ID asc"
                Else
                    SHOW1.CommandText = "SELECT * from t_LICENCIAS where CodigoSistema LIKE @busq order by ID asc"
                End If
                SHOW1.Parameters.AddWithValue("@busq", "%" & codsist & "%")

            End If

            SHOW1.Connection = BDEXP


            selectda = New SqlClient.SqlDataAdapter(SHOW1)

            ' Only the SqlClient fill is guarded; on an error the method returns without a message
            ' and before the list is rebuilt.
            Try
                selectda.Fill(TABLAS)
            Catch ex As Exception
                Exit Sub
            End Try

        End If


        ' Clear removes both items and columns, so each call starts from an empty list with no
        ' stacked headers.
        Licencias.ListView1.Clear()

        Dim ColumnHeader1 As ColumnHeader = New ColumnHeader()  'Columns for the listview
        Dim ColumnHeader2 As ColumnHeader = New ColumnHeader()
        Dim ColumnHeader3 As ColumnHeader = New ColumnHeader()
        Dim ColumnHeader4 As ColumnHeader = New ColumnHeader()
        Dim ColumnHeader5 As ColumnHeader = New ColumnHeader()  'Columns for the listview
        Dim ColumnHeader6 As ColumnHeader = New ColumnHeader()
        Dim ColumnHeader7 As ColumnHeader = New ColumnHeader()
        Dim ColumnHeader8 As ColumnHeader = New ColumnHeader()
        ' Column widths are fractions of this width, and each Double result is rounded to an
        ' Integer. For a 924 px list, 924/15 gives 62 for ID, 924/10.71 gives 86 for each of the
        ' five narrow columns, 924/3.75 gives 246 for Software and 924/5 gives 185 for the system
        ' code, 923 px in total.
        Dim tamano As Integer = Licencias.ListView1.Width 'Width of the listview

        ColumnHeader1.Text = "ID"
        ColumnHeader1.Width = tamano / 15
        'ancho de la columna-: Si la tabla mide 924 px se toma el 
        'numero y se divide en el numero segun las columnas que desean tener.


        ColumnHeader2.Text = "Fecha"
        ColumnHeader2.Width = tamano / 10.71  'ancho de la columna-:

        ColumnHeader3.Text = "Software"
        ColumnHeader3.Width = tamano / 3.75  'ancho de la columna-: 

        ColumnHeader4.Text = "Referencia"
        ColumnHeader4.Width = tamano / 10.71  'ancho de la columna-: 

        ColumnHeader5.Text = "Contacto"
        ColumnHeader5.Width = tamano / 10.71  'ancho de la columna-: 

        ColumnHeader6.Text = "Codigo de Sistema"
        ColumnHeader6.Width = tamano / 5  'ancho de la columna-: 

        ColumnHeader7.Text = "Codigo de Liberacion"
        ColumnHeader7.Width = tamano / 10.71  'ancho de la columna-:

        ColumnHeader8.Text = "Licencia de Garantia"
        ColumnHeader8.Width = tamano / 10.71

        Licencias.ListView1.Columns.Clear() 'Clears the listview
        Licencias.ListView1.Columns.Add(ColumnHeader1)  'Adds the header columns to the listview
        Licencias.ListView1.Columns.Add(ColumnHeader2)
        Licencias.ListView1.Columns.Add(ColumnHeader3)
        Licencias.ListView1.Columns.Add(ColumnHeader4)  'Adds the header columns to the listview
        Licencias.ListView1.Columns.Add(ColumnHeader5)
        Licencias.ListView1.Columns.Add(ColumnHeader6)
        Licencias.ListView1.Columns.Add(ColumnHeader7)
        Licencias.ListView1.Columns.Add(ColumnHeader8)

        Licencias.ListView1.View = View.Details

        Dim ERROR1 As String
        ' The stored guarantee flag is shown as text: "1" becomes ENTREGADA, and any other value,
        ' including an empty one, becomes DISPONIBLE. Email is loaded but not shown.
        For Each row As DataRow In TABLAS.Rows
            ERROR1 = row("LicenciaGarantia").ToString


            If ERROR1 = "1" Then
                ERROR1 = "ENTREGADA"

            Else
                ERROR1 = "DISPONIBLE"
            End If

            ' The string order here must match the order of the eight headers added above.
            Licencias.ListView1.Items.Add(New ListViewItem( _
                     New String() {row("ID").ToString, row("Fecha").ToString,
                                   row("Software").ToString, row("Referencia").ToString, _
                                    row("Contacto").ToString, row("CodigoSistema").ToString, _
                                    row("CodigoLiberacion").ToString, ERROR1}))

        Next

        showLicencias()

        ' The list takes the form height minus one and a half times the group box height; a 600 px
        ' form with an 80 px group box leaves 480 px.
        Licencias.ListView1.Height = (Licencias.Height - (Licencias.GroupBox1.Height * 1.5))

        Licencias.ListView1.Visible = True

    End Sub
    ''' <summary>
    ''' Loads the licence whose ID is in Licencias.TextBox1 into AltaLicencias as a read-only view.
    ''' Every text field and the software combo are disabled, Button1 is hidden, Button2 is enabled,
    ''' and all four main menu buttons are disabled while it is open.
    ''' </summary>
    Public Sub Licenciafill()

        Dim numid As String = ""

        numid = Licencias.TextBox1.Text

        If numid = "" Then
            MsgBox("Selecciona un Registro", MsgBoxStyle.Information)
        Else
            Dim tabla2 As DataTable
            tabla2 = New DataTable


            If TIPCON = 1 Then

                Dim SHOW1 As New OleDb.OleDbCommand

                Dim selectda As New OleDb.OleDbDataAdapter


                SHOW1.CommandText = "SELECT * from t_LICENCIAS where ID = ?"
                SHOW1.Parameters.AddWithValue("?", numid)


                SHOW1.Connection = DBACC


                selectda = New OleDb.OleDbDataAdapter(SHOW1)

                selectda.Fill(tabla2)


            Else

                Dim SHOW1 As New SqlClient.SqlCommand

                Dim selectda As New SqlClient.SqlDataAdapter


                SHOW1.CommandText = "SELECT * from t_LICENCIAS where ID = @id"
                SHOW1.Parameters.AddWithValue("@id", numid)

                SHOW1.Connection = BDEXP


                selectda = New SqlClient.SqlDataAdapter(SHOW1)

                selectda.Fill(tabla2)

            End If


            ' Label7 keeps the ID so that checkLICENCIAGARANTIA can read it back from there.
            AltaLicencias.Label7.Text = tabla2.Rows(0).Item("ID").ToString
            AltaLicencias.TextBox1.Text = tabla2.Rows(0).Item("Referencia").ToString
            AltaLicencias.TextBox2.Text = tabla2.Rows(0).Item("Contacto").ToString
            AltaLicencias.TextBox3.Text = tabla2.Rows(0).Item("CodigoSistema").ToString
            AltaLicencias.TextBox4.Text = tabla2.Rows(0).Item("CodigoLiberacion").ToString
            AltaLicencias.TextBox5.Text = tabla2.Rows(0).Item("Email").ToString
            AltaLicencias.ComboBox1.Text = tabla2.Rows(0).Item("Software").ToString
            AltaLicencias.DateTimePicker1.Text = tabla2.Rows(0).Item("Fecha").ToString
            ' DropDown style lets the combo show the stored software text even when that text is
            ' not one of its list entries.
            AltaLicencias.ComboBox1.DropDownStyle = ComboBoxStyle.DropDown
            AltaLicencias.ComboBox1.Enabled = False
            AltaLicencias.Button2.Enabled = True

            AltaLicencias.TextBox1.Enabled = False
            AltaLicencias.TextBox2.Enabled = False
            AltaLicencias.TextBox3.Enabled = False
            AltaLicencias.TextBox4.Enabled = False
            AltaLicencias.TextBox5.Enabled = False

            Dim ERROR1 As String = tabla2.Rows(0).Item("LicenciaGarantia").ToString
            ' A delivered guarantee is shown checked. Otherwise the box is unchecked and enabled
            ' so the user can mark it.
            If ERROR1 = 1 Then
                AltaLicencias.CheckBox1.Checked = True
            Else
                AltaLicencias.CheckBox1.Checked = False
                AltaLicencias.CheckBox1.Enabled = True
            End If


            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False

            AltaLicencias.Button1.Visible = False


            AltaLicencias.Show()
        End If

    End Sub


    ''' <summary>
    ''' Asks for confirmation, then sets LicenciaGarantia to '1' for the ID held in
    ''' AltaLicencias.Label7. The checkbox ends checked and locked only when the update succeeds; it
    ''' is unchecked on cancel or on a database error.
    ''' </summary>
    Public Sub checkLICENCIAGARANTIA()

        Dim numid As String = AltaLicencias.Label7.Text

        Dim resp As String


        resp = MsgBox("Deseas situar como Entregada la licencia de Garantia?", MsgBoxStyle.OkCancel)

        ' A MsgBoxResult converted to a string is its numeric value, and OK is 1, so this branch
        ' runs only when OK was pressed.
        If resp = "1" Then
            '-------
            Try
                If TIPCON = 1 Then
                    Dim updatefam As New OleDb.OleDbCommand


                    updatefam.Connection = DBACC

                    updatefam.CommandText = "UPDATE t_LICENCIAS SET LicenciaGarantia = '1' where ID = ?"
                    updatefam.Parameters.AddWithValue("?", numid)


                    updatefam.ExecuteNonQuery()

                Else
                    Dim updatefam As New SqlClient.SqlCommand


                    updatefam.Connection = BDEXP

                    updatefam.CommandText = "UPDATE t_LICENCIAS SET LicenciaGarantia = '1' where ID = @id"
                    updatefam.Parameters.AddWithValue("@id", numid)


                    updatefam.ExecuteNonQuery()
                End If

                ' Locking the box stops the flag from being marked again; the list screen is not
                ' refreshed here.
                AltaLicencias.CheckBox1.Checked = True
                AltaLicencias.CheckBox1.Enabled = False

                MsgBox("Se actualizo correctamente", MsgBoxStyle.Information)

            Catch ex As Exception

                MsgBox("No se pudo actualizar", MsgBoxStyle.Exclamation)
                AltaLicencias.CheckBox1.Checked = False

            End Try


        Else

            AltaLicencias.CheckBox1.Checked = False

        End If


    End Sub

    ''' <summary>
    ''' Sets the release code of the licence selected in Licencias.TextBox1 after a password prompt,
    ''' then reloads the list so the new code shows.
    ''' </summary>
    Public Sub PONERCODIGOLIB()

        Dim numid As String = Licencias.TextBox1.Text

        Dim codlib As String
        Dim pass As String

        If numid = "" Then
            MsgBox("Selecciona un Registro", MsgBoxStyle.Exclamation)
            Exit Sub

        End If

        pass = InputBox("PASSWORD:", "Password")

        ' Any other text, including the empty string that Cancel returns, ends in the WRONG
        ' message.
        If pass = "PASSWORD_PLACEHOLDER" Then

            codlib = InputBox("Codigo de Liberacion:", "Codigo de Liberacion")
            ' An empty entry, which is also what Cancel returns, leaves the record unchanged.
            If codlib = "" Then Exit Sub

            ' All spaces are removed, so "AB 12 CD" is stored as "AB12CD".
            codlib = codlib.Replace(" ", "")

            Try
                If TIPCON = 1 Then
                    Dim updatefam As New OleDb.OleDbCommand


                    updatefam.Connection = DBACC

                    updatefam.CommandText = "UPDATE t_LICENCIAS SET CodigoLiberacion = ? where ID = ?"
                    ' Binding is positional here too, so the code must be added before the ID to
                    ' match the order of the ? marks.
                    updatefam.Parameters.AddWithValue("?", codlib)
                    updatefam.Parameters.AddWithValue("?", numid)


                    updatefam.ExecuteNonQuery()

                Else
                    Dim updatefam As New SqlClient.SqlCommand


                    updatefam.Connection = BDEXP

                    updatefam.CommandText = "UPDATE t_LICENCIAS SET CodigoLiberacion = @codlib where ID = @id"
                    updatefam.Parameters.AddWithValue("@codlib", codlib)
                    updatefam.Parameters.AddWithValue("@id", numid)


                    updatefam.ExecuteNonQuery()
                End If


                ' The grid is rebuilt inside the Try, before the success message is shown.
                Licenciaslist()

                MsgBox("Se actualizo correctamente", MsgBoxStyle.Information)

            Catch ex As Exception

                MsgBox("No se pudo actualizar", MsgBoxStyle.Exclamation)

            End Try

        Else
            MsgBox("WRONG", MsgBoxStyle.Critical)
        End If


    End Sub

End Module
