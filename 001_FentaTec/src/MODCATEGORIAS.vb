''' <summary>
''' Manages product categories on two levels: principal rows with TipoCat 1, and secondary rows with
''' TipoCat 2 that point to a principal through IDMaster. The data lives behind either an OleDb
''' connection (DBACC, when TIPCON is 1) or a SQL Server connection through SqlClient (BDEXP, any
''' other TIPCON). Every routine repeats its query once per provider, with positional ? markers for
''' OleDb and named @ markers for SqlClient, and reads or writes the Categoriasalta edit form, the
''' Categoriaslist browse form and some MainMenu and articulosalta controls. Selection state travels
''' through form controls rather than arguments: the combo search routines leave an ID in Label5 or
''' Label2, CATFILLSELE fills Categoriasalta from the ID in Categoriaslist.TextBox1, and addcatLOAD
''' and updatecat read those controls back. Categorylist and CategorySUBlist share the field
''' catprinsit so that each principal row is followed by its secondary rows.
''' </summary>
Module MODCategorias
    ''' <summary>
    ''' ID of the principal category whose row Categorylist has just added; CategorySUBlist reads it
    ''' as its IDMaster filter, so it must be set immediately before each call.
    ''' </summary>
    Dim catprinsit As String

    ''' <summary>
    ''' Rebuilds Categoriasalta.ComboBox1 with the fixed first entry CATEGORIA PRINCIPAL, followed
    ''' by the names of every TipoCat 1 row in name order; secondary rows are never listed, so the
    ''' combo only offers principal categories as parents.
    ''' </summary>
    Public Sub combocatmasterLOAD()
        Dim GETCATSINCRO As New DataTable
        ' TIPCON 1 selects the OleDb connection DBACC and any other value selects the SqlClient
        ' connection BDEXP; the same split recurs in every routine below, and a change to a query
        ' must be made in both branches.
        If TIPCON = 1 Then
            Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
            Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where TipoCat = 1 Order by nombre ASC"
            dbexpressmysqlCMD.Connection = DBACC
            dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
            ' Fill opens a closed connection itself and closes it again afterwards, so the reads
            ' work whether or not the connection is already open.
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        Else
            Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
            Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where TipoCat = 1 Order by nombre ASC"
            dbexpressmysqlCMD.Connection = BDEXP
            dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        End If
        ' Clearing first keeps repeated loads from duplicating entries in the combo.
        Categoriasalta.ComboBox1.Items.Clear()
        Categoriasalta.ComboBox1.Items.Add("CATEGORIA PRINCIPAL")
        For Each row As DataRow In GETCATSINCRO.Rows
            Categoriasalta.ComboBox1.Items.Add("" & row.Item("nombre").ToString & "")
        Next
    End Sub
    ''' <summary>
    ''' Maps the name chosen in Categoriasalta.ComboBox1 back to its principal ID and leaves it in
    ''' Categoriasalta.Label5, which addcatLOAD and updatecat use as IDMaster. If no principal has
    ''' that name, for example when CATEGORIA PRINCIPAL itself is picked, Label5 keeps whatever text
    ''' it had before.
    ''' </summary>
    Public Sub combocatmasterSEARCHLOAD()
        Dim GETCATSINCRO As New DataTable
        If TIPCON = 1 Then
            Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
            Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where nombre = ? and TipoCat = 1 Order by nombre ASC"
            ' OleDb binds parameters by position, so the name given here is ignored; only its
            ' place, matching the single ? marker, matters.
            dbexpressmysqlCMD.Parameters.AddWithValue("@nombre", Categoriasalta.ComboBox1.Text)
            dbexpressmysqlCMD.Connection = DBACC
            dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        Else
            Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
            Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where nombre = @nombre and TipoCat = 1 Order by nombre ASC"
            dbexpressmysqlCMD.Parameters.AddWithValue("@nombre", Categoriasalta.ComboBox1.Text)
            dbexpressmysqlCMD.Connection = BDEXP
            dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        End If
        ' With several matching rows the last row's ID wins; with none the loop body never runs
        ' and Label5 is left as it was.
        For Each row As DataRow In GETCATSINCRO.Rows
            Categoriasalta.Label5.Text = row.Item("ID").ToString
        Next
    End Sub
    ''' <summary>
    ''' Creates a category from the Categoriasalta fields. It rejects an empty or already used name,
    ''' takes the next ID from the t_ids counter, and inserts the row with or without an image. It
    ''' then closes the form and resets the category pickers on articulosalta.
    ''' </summary>
    Public Sub addcatLOAD()
        Dim GETCATSINCRO As New DataTable
        Dim activemb As Integer
        ' The checkbox becomes 1 or 0; only the SqlClient inserts store it, in CatActivoWeb.
        If Categoriasalta.CheckBox1.Checked = True Then
            activemb = 1
        Else
            activemb = 0
        End If
        Dim descripcionmb As String
        Dim img As String
        Dim tipocatmb As String
        ' The name is stored in upper case, so the duplicate check below also compares the
        ' upper-cased text.
        Dim namemb As String = UCase(Categoriasalta.TextBox1.Text)
        Dim idmb As String
        Dim workmb As String = Categoriasalta.TextBox2.Text
        descripcionmb = Categoriasalta.TextBox3.Text
        img = Categoriasalta.TextBox4.Text
        idmb = Categoriasalta.Label5.Text
        If namemb = "" Then
            MsgBox("Escribe el Nombre de la Categoria.", vbExclamation)
            Exit Sub
        End If
        ' The type is derived from Label5: exactly the text PRINCIPAL gives TipoCat 1, and
        ' anything else, including a numeric parent ID such as 7, gives TipoCat 2.
        If Categoriasalta.Label5.Text = "PRINCIPAL" Then
            tipocatmb = "1"
        Else
            tipocatmb = "2"
        End If
        ' When Label5 still shows its placeholder text ID, IDMaster is stored as 2.
        If idmb = "ID" Then
            idmb = "2"
        End If
        If TIPCON = 1 Then
            Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
            Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where nombre = ?"
            dbexpressmysqlCMD.Parameters.AddWithValue("@nombre", namemb)
            dbexpressmysqlCMD.Connection = DBACC
            dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        Else
            Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
            Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where nombre = @nombre"
            dbexpressmysqlCMD.Parameters.AddWithValue("@nombre", namemb)
            dbexpressmysqlCMD.Connection = BDEXP
            dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        End If
        ' Only a name that matches no existing row, principal or secondary, proceeds to the
        ' insert.
        If GETCATSINCRO.Rows.Count = 0 Then
            ' The empty table is reused for the t_ids read; Clear removes rows only, so the
            ' t_categorias columns stay next to the ones Fill adds.
            GETCATSINCRO.Clear()
            Dim IDARTESTO As String
            ' Any failure reading or writing the counter shows a message and aborts before
            ' anything is inserted. This includes a missing t_ids row with ID 10, which makes
            ' Rows(0) throw.
            Try
                If TIPCON = 1 Then
                    Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
                    Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
                    dbexpressmysqlCMD.CommandText = "SELECT * from t_ids where ID = '10'"
                    dbexpressmysqlCMD.Connection = DBACC
                    dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
                    dbexpressmysqlDA.Fill(GETCATSINCRO)
                Else
                    Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
                    Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
                    dbexpressmysqlCMD.CommandText = "SELECT * from t_ids where ID = '10'"
                    dbexpressmysqlCMD.Connection = BDEXP
                    dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
                    dbexpressmysqlDA.Fill(GETCATSINCRO)
                End If
                ' The next category ID is computed here. Num is read as text, Val turns it into a
                ' number and 1 is added, so a Num of 41 gives 42. An empty or non-numeric Num
                ' gives Val 0, and therefore 1. The result is kept as text in the String variable.
                IDARTESTO = GETCATSINCRO.Rows(0).Item("Num").ToString
                IDARTESTO = Val(IDARTESTO) + 1
                ' The counter is written back before the category insert. An insert that later
                ' fails still leaves this number used, and the next category gets the one after
                ' it.
                If TIPCON = 1 Then
                    Dim dbexpressmysqlUPD As New OleDb.OleDbCommand

                    dbexpressmysqlUPD.Connection = DBACC
                    dbexpressmysqlUPD.CommandText = "Update t_ids SET Num = ? where ID = '10'"
                    dbexpressmysqlUPD.Parameters.AddWithValue("@num", IDARTESTO)
                    ' ExecuteNonQuery needs the connection already open, unlike Fill, which opens
                    ' a closed connection on its own.
                    dbexpressmysqlUPD.ExecuteNonQuery()
                Else
                    Dim dbexpressmysqlUPD As New SqlClient.SqlCommand

                    dbexpressmysqlUPD.Connection = BDEXP
                    dbexpressmysqlUPD.CommandText = "Update t_ids SET Num = @num where ID = '10'"
                    dbexpressmysqlUPD.Parameters.AddWithValue("@num", IDARTESTO)
                    dbexpressmysqlUPD.ExecuteNonQuery()
                End If
            Catch ex As Exception
                MsgBox("Ocurrio un problema con el id de categoria", MsgBoxStyle.Critical)
                Exit Sub
            End Try


            ' Label18 holds the chosen image file path; empty text or a dash means no image, and
            ' the row is inserted without ImagenCat.
            If TIPCON = 1 Then
                If Categoriasalta.Label18.Text = "" Or Categoriasalta.Label18.Text = "-" Then
                    Dim dbexpressmysqlINSERT As New OleDb.OleDbCommand
                    dbexpressmysqlINSERT.Connection = DBACC
                    ' This OleDb insert has no CatActivoWeb column, so the checkbox value is not
                    ' saved on this provider; the seven values bind in the order of the ? markers.
                    dbexpressmysqlINSERT.CommandText = "INSERT INTO t_categorias ([ID],[nombre],[ImagenWeb],[IDMaster],[WorkingName],[DescripcionCat],[TipoCat]) Values (?,?,?,?,?,?,?)"
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@ID", IDARTESTO)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@nombre", namemb)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@ImagenWeb", img)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@IDMaster", idmb)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@WorkingName", workmb)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@DescripcionCat", descripcionmb)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@TipoCat", tipocatmb)
                    dbexpressmysqlINSERT.ExecuteNonQuery()
                Else
                    ' On error only the message is shown; control still reaches the form reset
                    ' below, so the window closes even when the row was not written.
                    Try
                        'insertando imagen desde archivo
                        'creamos el flujo, apuntando a nuestra imagen:
                        Dim fs As New IO.FileStream(Categoriasalta.Label18.Text, IO.FileMode.Open, IO.FileAccess.Read)
                        '...y lo leemos con un contenedor binario
                        Dim br As New IO.BinaryReader(fs)
                        '...y pasamos todos los bytes leidos a nuestro arreglo de bytes
                        Dim bytes() As Byte = New Byte(fs.Length - 1) {}
                        ' The array was sized to exactly fs.Length items, because New Byte(n - 1)
                        ' holds n bytes (a 2048-byte file gives indices 0 to 2047); one Read fills
                        ' it from offset 0.
                        br.Read(bytes, 0, fs.Length)
                        br.Close()
                        fs.Close()
                        'creamos el comando
                        Dim cmd = New OleDb.OleDbCommand("INSERT INTO t_categorias ([ID],[nombre],[ImagenWeb],[IDMaster],[WorkingName],[DescripcionCat],[TipoCat],[ImagenCat]) Values (?,?,?,?,?,?,?,(?))", DBACC)
                        cmd.Parameters.AddWithValue("@ID", IDARTESTO)
                        cmd.Parameters.AddWithValue("@nombre", namemb)
                        cmd.Parameters.AddWithValue("@ImagenWeb", img)
                        cmd.Parameters.AddWithValue("@IDMaster", idmb)
                        cmd.Parameters.AddWithValue("@WorkingName", workmb)
                        cmd.Parameters.AddWithValue("@DescripcionCat", descripcionmb)
                        cmd.Parameters.AddWithValue("@TipoCat", tipocatmb)
                        'definimos el parametro con el que guardara el campo imagen, siempre debe definirse
                        'exactamente en ese orden como tipo son Binary, tamaño, largo del arreglo de bytes
                        Dim imagen = New OleDb.OleDbParameter("@imagen", OleDb.OleDbType.VarBinary, bytes.Length)
                        'rellenamos en el parametro @imagen con los valores del arreglo que obtuvimos más arriba
                        imagen.Value = bytes
                        'agregamos el parámetro al command
                        cmd.Parameters.Add(imagen)
                        'ejecutamos
                        Dim res As Integer = cmd.ExecuteNonQuery
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            Else
                ' SqlClient binds by name, so the order of AddWithValue calls does not have to
                ' follow the column list; CatActivoWeb is sent as the text 1 or 0.
                If Categoriasalta.Label18.Text = "" Or Categoriasalta.Label18.Text = "-" Then
                    Dim dbexpressmysqlINSERT As New SqlClient.SqlCommand
                    dbexpressmysqlINSERT.Connection = BDEXP
                    dbexpressmysqlINSERT.CommandText = "INSERT INTO t_categorias ([ID],[nombre],[ImagenWeb],[IDMaster],[WorkingName],[DescripcionCat],[CatActivoWeb],[TipoCat]) Values (@ID,@nombre,@ImagenWeb,@IDMaster,@WorkingName,@DescripcionCat,@CatActivoWeb,@TipoCat)"
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@ID", IDARTESTO)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@nombre", namemb)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@ImagenWeb", img)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@IDMaster", idmb)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@WorkingName", workmb)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@DescripcionCat", descripcionmb)
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@CatActivoWeb", CStr(activemb))
                    dbexpressmysqlINSERT.Parameters.AddWithValue("@TipoCat", tipocatmb)
                    dbexpressmysqlINSERT.ExecuteNonQuery()
                Else
                    Try
                        ' This provider does not read the file at Label18; it re-encodes the image
                        ' already shown in PictureBox1 in its RawFormat, so here Label18 only
                        ' signals that an image was chosen.
                        Dim ms As New System.IO.MemoryStream()
                        Categoriasalta.PictureBox1.BackgroundImage.Save(ms, Categoriasalta.PictureBox1.BackgroundImage.RawFormat)
                        Dim data As Byte() = ms.ToArray()
                        Dim cmd = New SqlClient.SqlCommand("INSERT INTO t_categorias ([ID],[nombre],[ImagenWeb],[IDMaster],[WorkingName],[DescripcionCat],[CatActivoWeb],[TipoCat],[ImagenCat]) Values (@ID,@nombre,@ImagenWeb,@IDMaster,@WorkingName,@DescripcionCat,@CatActivoWeb,@TipoCat,@IMAGEN)", BDEXP)
                        With cmd
                            .Parameters.AddWithValue("@ID", IDARTESTO)
                            .Parameters.AddWithValue("@nombre", namemb)
                            .Parameters.AddWithValue("@ImagenWeb", img)
                            .Parameters.AddWithValue("@IDMaster", idmb)
                            .Parameters.AddWithValue("@WorkingName", workmb)
                            .Parameters.AddWithValue("@DescripcionCat", descripcionmb)
                            .Parameters.AddWithValue("@CatActivoWeb", CStr(activemb))
                            .Parameters.AddWithValue("@TipoCat", tipocatmb)
                            ' Add returns the new parameter, so its Value is set to the encoded
                            ' bytes in the same statement.
                            .Parameters.Add(New SqlClient.SqlParameter("@IMAGEN", SqlDbType.Image)).Value = data
                        End With
                        'ejecutamos
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
            ' On the success path, articulosalta is re-enabled and the edit form is closed. The
            ' two category combos on articulosalta are emptied and their ID labels reset to 0
            ' before combocatmaster is called.
            articulosalta.Enabled = True
            Categoriasalta.Close()
            articulosalta.ComboBox6.Text = ""
            articulosalta.ComboBox2.Text = ""
            articulosalta.ComboBox6.Items.Clear()
            articulosalta.ComboBox2.Items.Clear()
            articulosalta.Label14.Text = "0"
            articulosalta.Label29.Text = "0"
            combocatmaster()
        Else
            ' A duplicate name stops here: nothing is written and the t_ids counter is untouched.
            MsgBox("El nombre de la categoria escrito ya existe favor de seleccionar otro.", vbInformation)
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' Fills Categoriaslist.ListView1 with principal categories, either all of them or only the one
    ''' whose ID combocatmasterSEARCHCAT left in Label2. Right after each principal, CategorySUBlist
    ''' inserts its secondary rows. The list stays hidden while it is rebuilt and is shown again
    ''' after showcatelist runs.
    ''' </summary>
    Public Sub Categorylist()
        Categoriaslist.ListView1.Visible = False
        Dim acti As String
        Dim FILLSTEP As Integer
        Dim FILTIPCAT As String = Categoriaslist.Label2.Text
        Dim TIPCATT As String
        Dim GETCATSINCRO As New DataTable
        If TIPCON = 1 Then
            Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
            Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
            If Categoriaslist.ComboBox1.Text = "" Or Categoriaslist.ComboBox1.Text = "Mostrar Todos" Then
                ' The OleDb query does not select CatActivoWeb, which is why the row loop shows
                ' N/A on this provider.
                dbexpressmysqlCMD.CommandText = "SELECT ID,DescripcionCat,nombre,TipoCAT from t_categorias where TipoCat = 1 order by nombre asc"
            Else
                dbexpressmysqlCMD.CommandText = "SELECT ID,DescripcionCat,nombre,TipoCAT from t_categorias where TipoCat = 1 AND ID = ? order by nombre asc"
                dbexpressmysqlCMD.Parameters.AddWithValue("@ID", FILTIPCAT)
            End If
            dbexpressmysqlCMD.Connection = DBACC
            dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        Else
            Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
            Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
            If Categoriaslist.ComboBox1.Text = "" Or Categoriaslist.ComboBox1.Text = "Mostrar Todos" Then
                dbexpressmysqlCMD.CommandText = "SELECT ID,descripcionCat,nombre,TipoCAT,CatActivoWeb from t_categorias where TipoCat = 1 order by nombre asc"
            Else
                dbexpressmysqlCMD.CommandText = "SELECT ID,descripcionCat,nombre,TipoCAT,CatActivoWeb from t_categorias where TipoCat = 1 AND ID = @ID order by nombre asc"
                dbexpressmysqlCMD.Parameters.AddWithValue("@ID", FILTIPCAT)
            End If
            dbexpressmysqlCMD.Connection = BDEXP
            dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        End If
        ' Clear on a ListView removes both items and columns, so the headers are recreated on
        ' every call.
        Categoriaslist.ListView1.Clear()
        Dim Id As New ColumnHeader
        Dim Nombre As New ColumnHeader
        Dim Descripcion As New ColumnHeader
        Dim TipoCat As New ColumnHeader
        Dim ActivoWeb As New ColumnHeader
        ' Column widths are fractions of the current list width. At 875 pixels, ID, TipoCAT and
        ' ActivoWEB get 875/8.75 = 100 each, Nombre gets 875/4.7 ≈ 186 and Descripcion gets
        ' 875/2.4 ≈ 365. That totals about 851 and leaves a small margin. The Double results are
        ' converted to the Integer Width property.
        FILLSTEP = Categoriaslist.ListView1.Width
        Id.Text = "ID"
        Id.Width = FILLSTEP / 8.75
        Nombre.Text = "Nombre"
        Nombre.Width = FILLSTEP / 4.7
        Descripcion.Text = "Descripcion"
        Descripcion.Width = FILLSTEP / 2.4
        TipoCat.Text = "TipoCAT"
        TipoCat.Width = FILLSTEP / 8.75
        ActivoWeb.Text = "ActivoWEB"
        ActivoWeb.Width = FILLSTEP / 8.75
        Categoriaslist.ListView1.Columns.Clear()
        Categoriaslist.ListView1.Columns.Add(Id)
        Categoriaslist.ListView1.Columns.Add(Nombre)
        Categoriaslist.ListView1.Columns.Add(Descripcion)
        Categoriaslist.ListView1.Columns.Add(TipoCat)
        Categoriaslist.ListView1.Columns.Add(ActivoWeb)
        ' The list fills the form height minus 1.3 times the group box height, so a 600-pixel form
        ' with a 100-pixel group box gives 470.
        Categoriaslist.ListView1.Height = Categoriaslist.Height - (Categoriaslist.GroupBox1.Height * 1.3)
        Categoriaslist.ListView1.View = View.Details
        For Each row As DataRow In GETCATSINCRO.Rows

            ' A CatActivoWeb of 1 shows as SI, and any other value, including an empty one, shows
            ' as NO.
            If TIPCON = 1 Then
                acti = "N/A"
            Else
                acti = row.Item("CatActivoWeb").ToString
                If acti = "1" Then
                    acti = "SI"
                Else
                    acti = "NO"
                End If
            End If
            ' TipoCAT 1 shows as PRINCIPAL and anything else as SECUNDARIA; deletecatPRIV compares
            ' Categoriaslist.TextBox3 against these same two words.
            TIPCATT = row.Item("TipoCAT").ToString
            If TIPCATT = "1" Then
                TIPCATT = "PRINCIPAL"
            Else
                TIPCATT = "SECUNDARIA"
            End If

            Categoriaslist.ListView1.Items.Add(New ListViewItem(New String() {row.Item("ID").ToString, row.Item("nombre").ToString, row.Item("descripcionCat").ToString, TIPCATT, acti}))
            ' catprinsit must be set before CategorySUBlist runs, because that routine reads it
            ' instead of taking an argument; this is what places the child rows directly under
            ' their parent.
            catprinsit = row.Item("ID").ToString
            CategorySUBlist()
        Next
        showcatelist()
        Categoriaslist.ListView1.Visible = True


    End Sub

    ''' <summary>
    ''' Appends the TipoCat 2 rows whose IDMaster equals catprinsit, sorted by name, or a single
    ''' placeholder line Sin SubCategorias when there are none. It adds to the list without clearing
    ''' it, so it is meant to be called inside the Categorylist loop.
    ''' </summary>
    Public Sub CategorySUBlist()
        Dim GETCATSINCRO As New DataTable
        Dim TIPCATT As String
        Dim acti As String
        If TIPCON = 1 Then
            Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
            Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT ID,descripcionCat,nombre,TipoCAT from t_categorias where TipoCat = 2 AND IDMaster = ? order by nombre asc"
            dbexpressmysqlCMD.Parameters.AddWithValue("@IDMaster", catprinsit)
            dbexpressmysqlCMD.Connection = DBACC
            dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        Else
            Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
            Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT ID,descripcionCat,nombre,TipoCAT,CatActivoWeb from t_categorias where TipoCat = 2 AND IDMaster = @IDMaster order by nombre asc"
            dbexpressmysqlCMD.Parameters.AddWithValue("@IDMaster", catprinsit)
            dbexpressmysqlCMD.Connection = BDEXP
            dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        End If
        If GETCATSINCRO.Rows.Count = 0 Then
            ' The placeholder line has an empty ID column and dashes in the other detail columns.
            Categoriaslist.ListView1.Items.Add(New ListViewItem(New String() {"", "Sin SubCategorias", "- -", "- -", "- -"}))
        End If
        For Each row As DataRow In GETCATSINCRO.Rows
            TIPCATT = row.Item("TipoCAT").ToString
            If TIPCON = 1 Then
                acti = "N/A"
            Else
                acti = row.Item("CatActivoWeb").ToString
                If acti = "1" Then
                    acti = "SI"
                Else
                    acti = "NO"
                End If
            End If
            If TIPCATT = "1" Then
                TIPCATT = "PRINCIPAL"
            Else
                TIPCATT = "SECUNDARIA"
            End If
            Categoriaslist.ListView1.Items.Add(New ListViewItem(New String() {row.Item("ID").ToString, row.Item("nombre").ToString, row.Item("descripcionCat").ToString, TIPCATT, acti}))
        Next

    End Sub
    ''' <summary>
    ''' Opens the edit form for the category whose ID is in Categoriaslist.TextBox1. It copies the
    ''' row's fields and stored image into Categoriasalta and looks up the parent name for the
    ''' combo. It then locks four MainMenu buttons and swaps the list form for the edit form. Label8
    ''' keeps the ID and Label9 the original name; updatecat uses them for its WHERE clause and its
    ''' duplicate check.
    ''' </summary>
    Public Sub CATFILLSELE()
        If Categoriaslist.TextBox1.Text = "" Then
            MsgBox("Selecciona un Registro a modificar.", vbInformation)
            Exit Sub
        End If
        Dim ACTCATD As String
        Dim GETCATSINCRO As New DataTable
        If TIPCON = 1 Then
            Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
            Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where ID = ?"
            dbexpressmysqlCMD.Parameters.AddWithValue("@ID", Categoriaslist.TextBox1.Text)
            dbexpressmysqlCMD.Connection = DBACC
            dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        Else
            Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
            Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where ID = @ID"
            dbexpressmysqlCMD.Parameters.AddWithValue("@ID", Categoriaslist.TextBox1.Text)
            dbexpressmysqlCMD.Connection = BDEXP
            dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        End If
        ' The lookup is by ID, so the loop normally runs once; the image is taken from Rows(0)
        ' either way.
        For Each row As DataRow In GETCATSINCRO.Rows
            Try
                ' A null ImagenCat gives an empty string and no picture is loaded; any error
                ' converting or decoding the bytes is ignored and the picture box keeps its
                ' previous image.
                If GETCATSINCRO.Rows(0).Item("ImagenCat").ToString = "" Then
                Else
                    Dim data As Byte() = GETCATSINCRO.Rows(0).Item("ImagenCat")
                    Dim ms As System.IO.MemoryStream
                    ms = New System.IO.MemoryStream(data)
                    Categoriasalta.PictureBox1.BackgroundImage = Image.FromStream(ms)
                End If

            Catch ex As Exception

            End Try

            ' Principal rows hide the parent picker and its labels. Label5 is not set here, so for
            ' a principal it keeps the text it had before this call.
            If Val(row.Item("TipoCAT").ToString) = 1 Then
                Categoriasalta.Label4.Visible = False
                Categoriasalta.ComboBox1.Visible = False
                Categoriasalta.Label6.Visible = False
                Categoriasalta.Label8.Text = row.Item("ID").ToString
                Categoriasalta.TextBox1.Text = row.Item("nombre").ToString
                Categoriasalta.Label9.Text = row.Item("nombre").ToString
                Categoriasalta.TextBox2.Text = row.Item("WorkingName").ToString
                Categoriasalta.TextBox3.Text = row.Item("DescripcionCat").ToString
                Categoriasalta.TextBox4.Text = row.Item("ImagenWeb").ToString
                ' On the OleDb connection the checkbox is left unchanged; only the SqlClient
                ' branch reads a CatActivoWeb value into it.
                If TIPCON = "1" Then
                Else
                    If row.Item("CatActivoWeb").ToString = "1" Then
                        Categoriasalta.CheckBox1.Checked = True
                    Else
                        Categoriasalta.CheckBox1.Checked = False
                    End If
                End If
            Else
                ' Secondary rows copy IDMaster into Label5, which both the parent lookup below and
                ' updatecat rely on.
                Categoriasalta.Label6.Visible = False
                Categoriasalta.Label5.Text = row.Item("IDMaster").ToString
                Categoriasalta.Label8.Text = row.Item("ID").ToString
                Categoriasalta.Label9.Text = row.Item("nombre").ToString
                Categoriasalta.TextBox1.Text = row.Item("nombre").ToString
                Categoriasalta.TextBox2.Text = row.Item("WorkingName").ToString
                Categoriasalta.TextBox3.Text = row.Item("DescripcionCat").ToString
                Categoriasalta.TextBox4.Text = row.Item("ImagenWeb").ToString
                If TIPCON = "1" Then
                Else
                    If row.Item("CatActivoWeb").ToString = "1" Then
                        Categoriasalta.CheckBox1.Checked = True
                    Else
                        Categoriasalta.CheckBox1.Checked = False
                    End If
                End If
            End If

        Next
        ' In a second lookup, the row whose ID equals Label5 is found and its name is shown in
        ' ComboBox1, which gives a secondary row its parent's name. When Label5 matches nothing,
        ' the combo text is left as it was.
        GETCATSINCRO.Clear()
        ACTCATD = Categoriasalta.Label5.Text
        If TIPCON = 1 Then
            Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
            Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where ID = ?"
            dbexpressmysqlCMD.Parameters.AddWithValue("@ID", ACTCATD)
            dbexpressmysqlCMD.Connection = DBACC
            dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        Else
            Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
            Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where ID = @ID"
            dbexpressmysqlCMD.Parameters.AddWithValue("@ID", ACTCATD)
            dbexpressmysqlCMD.Connection = BDEXP
            dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        End If
        Dim catname As String
        For Each row As DataRow In GETCATSINCRO.Rows
            catname = row.Item("nombre").ToString
            Categoriasalta.ComboBox1.Text = catname
        Next
        ' The four main menu buttons stay disabled until updatecat finishes and enables them
        ' again.
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        Categoriasalta.Button1.Visible = True
        Categoriasalta.Button2.Visible = True
        Categoriaslist.Hide()
        Categoriasalta.Show()
    End Sub

    ''' <summary>
    ''' Writes the Categoriasalta fields back to the row whose ID is in Label8, then writes the
    ''' image if one was chosen. Afterwards it returns to a refreshed, maximized Categoriaslist
    ''' inside MainMenu.
    ''' </summary>
    Public Sub updatecat()
        Dim activemb As Integer
        If Categoriasalta.CheckBox1.Checked = True Then
            activemb = 1
        Else
            activemb = 0
        End If
        Dim descripcionmb As String
        Dim img As String
        Dim dataaux As String
        Dim namemb As String = UCase(Categoriasalta.TextBox1.Text)
        Dim idmb As String
        Dim workmb As String = Categoriasalta.TextBox2.Text
        descripcionmb = Categoriasalta.TextBox3.Text
        img = Categoriasalta.TextBox4.Text
        idmb = Categoriasalta.Label5.Text
        dataaux = Categoriasalta.Label8.Text

        If namemb = "" Then
            MsgBox("Escribe el Nombre de la Categoria.", vbExclamation)
            Exit Sub
        End If
        Dim GETCATSINCRO As New DataTable
        ' The duplicate-name query runs only when the upper-cased name differs from the original
        ' name in Label9, so saving a category under its own name is allowed.
        If UCase(Categoriasalta.Label9.Text) = namemb Then
        Else
            If TIPCON = 1 Then
                Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
                Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
                dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where nombre = ?"
                dbexpressmysqlCMD.Parameters.AddWithValue("@nombre", namemb)
                dbexpressmysqlCMD.Connection = DBACC
                dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
                dbexpressmysqlDA.Fill(GETCATSINCRO)
            Else
                Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
                Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
                dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where nombre = @nombre"
                dbexpressmysqlCMD.Parameters.AddWithValue("@nombre", namemb)
                dbexpressmysqlCMD.Connection = BDEXP
                dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
                dbexpressmysqlDA.Fill(GETCATSINCRO)
            End If
            ' Any existing row with the new name, principal or secondary, blocks the update before
            ' anything is written.
            If GETCATSINCRO.Rows.Count = 0 Then
            Else
                MsgBox("El nombre de la categoria escrito ya existe favor de seleccionar otro.", vbInformation)
                Exit Sub
            End If
        End If

        If TIPCON = 1 Then

            Dim dbexpressmysqlUPD As New OleDb.OleDbCommand

            dbexpressmysqlUPD.Connection = DBACC
            ' The statement is built piece by piece; each ? is appended together with its
            ' parameter, so that the positional OleDb parameters stay in the same order as the
            ' markers.
            Dim updsql As String = "UPDATE t_categorias SET nombre = ?, ImagenWeb = ?"
            dbexpressmysqlUPD.Parameters.AddWithValue("@nombre", namemb)
            dbexpressmysqlUPD.Parameters.AddWithValue("@ImagenWeb", img)
            ' IDMaster is only changed when Label5 holds a number, so a category whose Label5
            ' shows non-numeric text keeps its stored IDMaster.
            If IsNumeric(idmb) Then
                updsql = updsql & ", IDMaster = ?"
                dbexpressmysqlUPD.Parameters.AddWithValue("@IDMaster", idmb)
            End If
            updsql = updsql & ", WorkingName = ?, DescripcionCat = ? WHERE ID = ?"
            dbexpressmysqlUPD.Parameters.AddWithValue("@WorkingName", workmb)
            dbexpressmysqlUPD.Parameters.AddWithValue("@DescripcionCat", descripcionmb)
            ' The WHERE value is added last to match the final ? marker; this OleDb branch does
            ' not update CatActivoWeb.
            dbexpressmysqlUPD.Parameters.AddWithValue("@ID", dataaux)
            dbexpressmysqlUPD.CommandText = updsql
            dbexpressmysqlUPD.ExecuteNonQuery()
            ' The image is written by a second command after the field update, so an image error
            ' still leaves the other fields saved.
            If Categoriasalta.Label18.Text = "" Or Categoriasalta.Label18.Text = "-" Then
            Else
                Try
                    'insertando imagen desde archivo
                    'creamos el flujo, apuntando a nuestra imagen:
                    Dim fs As New IO.FileStream(Categoriasalta.Label18.Text, IO.FileMode.Open, IO.FileAccess.Read)
                    '...y lo leemos con un contenedor binario
                    Dim br As New IO.BinaryReader(fs)
                    '...y pasamos todos los bytes leidos a nuestro arreglo de bytes
                    Dim bytes() As Byte = New Byte(fs.Length - 1) {}
                    br.Read(bytes, 0, fs.Length)
                    br.Close()
                    fs.Close()
                    'creamos el comando
                    Dim cmd = New OleDb.OleDbCommand("UPDATE t_categorias SET ImagenCat = (?) where ID = ?", DBACC)
                    'definimos el parametro con el que guardara el campo imagen, siempre debe definirse
                    'exactamente en ese orden como tipo son Binary, tamaño, largo del arreglo de bytes
                    Dim imagen = New OleDb.OleDbParameter("@imagen", OleDb.OleDbType.VarBinary, bytes.Length)
                    'rellenamos en el parametro @imagen con los valores del arreglo que obtuvimos más arriba
                    imagen.Value = bytes
                    'agregamos el parámetro al command
                    cmd.Parameters.Add(imagen)
                    ' Added after the image parameter because the markers read ImagenCat first and
                    ' ID second.
                    cmd.Parameters.AddWithValue("@ID", dataaux)
                    'ejecutamos
                    Dim res As Integer = cmd.ExecuteNonQuery
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        Else

            Dim dbexpressmysqlUPD As New SqlClient.SqlCommand

            dbexpressmysqlUPD.Connection = BDEXP
            Dim updsql As String = "UPDATE t_categorias SET nombre = @nombre, ImagenWeb = @ImagenWeb"
            dbexpressmysqlUPD.Parameters.AddWithValue("@nombre", namemb)
            dbexpressmysqlUPD.Parameters.AddWithValue("@ImagenWeb", img)
            If IsNumeric(idmb) Then
                updsql = updsql & ", IDMaster = @IDMaster"
                dbexpressmysqlUPD.Parameters.AddWithValue("@IDMaster", idmb)
            End If
            ' Here CatActivoWeb is updated too, with the integer 1 or 0 from the checkbox.
            updsql = updsql & ", WorkingName = @WorkingName, CatActivoWeb = @CatActivoWeb, DescripcionCat = @DescripcionCat WHERE ID = @ID"
            dbexpressmysqlUPD.Parameters.AddWithValue("@WorkingName", workmb)
            dbexpressmysqlUPD.Parameters.AddWithValue("@CatActivoWeb", activemb)
            dbexpressmysqlUPD.Parameters.AddWithValue("@DescripcionCat", descripcionmb)
            dbexpressmysqlUPD.Parameters.AddWithValue("@ID", dataaux)
            dbexpressmysqlUPD.CommandText = updsql
            dbexpressmysqlUPD.ExecuteNonQuery()
            If Categoriasalta.Label18.Text = "" Or Categoriasalta.Label18.Text = "-" Then
            Else
                Try
                    Dim ms As New System.IO.MemoryStream()
                    ' As in the insert, the picture box image is re-encoded in its RawFormat
                    ' rather than read from the path in Label18.
                    Categoriasalta.PictureBox1.BackgroundImage.Save(ms, Categoriasalta.PictureBox1.BackgroundImage.RawFormat)
                    Dim data As Byte() = ms.ToArray()
                    Dim cmd = New SqlClient.SqlCommand("UPDATE t_categorias SET ImagenCat = @IMAGEN where ID = @ID", BDEXP)
                    With cmd
                        .Parameters.Add(New SqlClient.SqlParameter("@IMAGEN", SqlDbType.Image)).Value = data
                        .Parameters.AddWithValue("@ID", dataaux)
                    End With
                    'ejecutamos
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        End If

        ' The success message and the navigation run after both branches, including when an image
        ' error was reported above.
        MsgBox("Actualizacion Correcta.", vbInformation)
        Categoriasalta.Close()
        MainMenu.TextBox1.Text = "category"
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = True
        MainMenu.Button4.Enabled = True
        Categoriaslist.Hide()
        ' The list form is re-parented to MainMenu, placed at the top-left corner, maximized and
        ' then refilled by Categorylist.
        Categoriaslist.MdiParent = MainMenu
        Categoriaslist.StartPosition = "0,0"
        Categoriaslist.Left = 0
        Categoriaslist.Top = 0
        Categoriaslist.Show()
        Categoriaslist.WindowState = FormWindowState.Maximized
        Categorylist()
        Exit Sub


    End Sub


    Public Sub combocatmasterCAT()
        Dim GETCATSINCRO As New DataTable
        If TIPCON = 1 Then
            Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
            Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where TipoCat = 1 Order by nombre ASC"
            dbexpressmysqlCMD.Connection = DBACC
            dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        Else
            Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
            Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where TipoCat = 1 Order by nombre ASC"
            dbexpressmysqlCMD.Connection = BDEXP
            dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        End If
        Categoriaslist.ComboBox1.Items.Clear()
        Categoriaslist.ComboBox1.Items.Add("Mostrar Todos")

        For Each row As DataRow In GETCATSINCRO.Rows
            Categoriaslist.ComboBox1.Items.Add("" & row.Item("nombre").ToString & "")
        Next
    End Sub
    Public Sub combocatmasterSEARCHCAT()
        Dim GETCATSINCRO As New DataTable
        If TIPCON = 1 Then
            Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
            Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where nombre = ? and TipoCat = 1 Order by nombre ASC"
            dbexpressmysqlCMD.Parameters.AddWithValue("@nombre", Categoriaslist.ComboBox1.Text)
            dbexpressmysqlCMD.Connection = DBACC
            dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        Else
            Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
            Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
            dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where nombre = @nombre and TipoCat = 1 Order by nombre ASC"
            dbexpressmysqlCMD.Parameters.AddWithValue("@nombre", Categoriaslist.ComboBox1.Text)
            dbexpressmysqlCMD.Connection = BDEXP
            dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
            dbexpressmysqlDA.Fill(GETCATSINCRO)
        End If

        For Each row As DataRow In GETCATSINCRO.Rows
            Categoriaslist.Label2.Text = row.Item("ID").ToString
        Next
    End Sub
    ''' <summary>
    ''' After confirmation, deletes the category selected in Categoriaslist, whose ID is in
    ''' TextBox1, name in TextBox2 and type word in TextBox3. It does so only when nothing depends
    ''' on it: a principal must have no rows pointing at it through IDMaster, and a secondary must
    ''' have no t_productos rows whose categoria equals its ID.
    ''' </summary>
    Public Sub deletecatPRIV()
        Dim catidee As String = Categoriaslist.TextBox1.Text
        Dim namee As String = Categoriaslist.TextBox2.Text
        If catidee = "" Then
            MsgBox("Selecciona una Categoria o Subcategoria para eliminar.", vbInformation)
            Exit Sub
        End If
        ' IDs 1 and 2 are refused outright; the message treats them as system categories.
        If catidee = "1" Or catidee = "2" Then
            MsgBox("No se Permite Borrar Las Categorias de Sistema, Intente Editarlo...", vbInformation)
            Exit Sub
        End If
        Dim confirm As Integer = MsgBox("Estas seguro de eliminar: " & namee & "?", MsgBoxStyle.OkCancel)
        ' Cancel or closing the box deletes nothing.
        If confirm = MsgBoxResult.Ok Then
            Dim GETCATINFO As New DataTable
            ' TextBox3 must hold exactly PRINCIPAL or SECUNDARIA, the words Categorylist writes;
            ' any other text skips both branches and nothing is deleted.
            If Categoriaslist.TextBox3.Text = "PRINCIPAL" Then
                If TIPCON = 1 Then
                    Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
                    Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
                    ' Dependants are found by IDMaster alone, without a TipoCat filter.
                    dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where IDMaster = ?"
                    dbexpressmysqlCMD.Parameters.AddWithValue("@IDMaster", catidee)
                    dbexpressmysqlCMD.Connection = DBACC
                    dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
                    dbexpressmysqlDA.Fill(GETCATINFO)
                Else
                    Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
                    Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
                    dbexpressmysqlCMD.CommandText = "SELECT * from t_categorias where IDMaster = @IDMaster"
                    dbexpressmysqlCMD.Parameters.AddWithValue("@IDMaster", catidee)
                    dbexpressmysqlCMD.Connection = BDEXP
                    dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
                    dbexpressmysqlDA.Fill(GETCATINFO)
                End If
                If GETCATINFO.Rows.Count = 0 Then
                    If TIPCON = 1 Then
                        Dim dbexpressmysqlDEL As New OleDb.OleDbCommand
                        dbexpressmysqlDEL.Connection = DBACC
                        dbexpressmysqlDEL.CommandText = "DELETE FROM t_categorias where ID = ?"
                        dbexpressmysqlDEL.Parameters.AddWithValue("@ID", catidee)
                        dbexpressmysqlDEL.ExecuteNonQuery()
                    Else
                        Dim dbexpressmysqlDEL As New SqlClient.SqlCommand
                        dbexpressmysqlDEL.Connection = BDEXP
                        dbexpressmysqlDEL.CommandText = "DELETE FROM t_categorias where ID = @ID"
                        dbexpressmysqlDEL.Parameters.AddWithValue("@ID", catidee)
                        dbexpressmysqlDEL.ExecuteNonQuery()
                    End If
                    ' The list is rebuilt before the success message, so the deleted row is
                    ' already gone when the message appears.
                    Categorylist()
                    MsgBox("Categoria Eliminada Correctamente", vbInformation)
                Else
                    ' A blocked deletion lists the dependant names joined by a comma and a space,
                    ' with a trailing separator, e.g. A, B, .
                    Dim ARTNAMEDEL As String = ""
                    MsgBox("La Categoria actualmente esta siendo utilizada por " & GETCATINFO.Rows.Count & " Subcategorias" & vbCrLf & "A continuacion se mandara una lista con los Subcategorias correspondientes." & vbCrLf & "Podra ser eliminada hasta que no se utilize por ninguna.", vbExclamation)
                    For Each row As DataRow In GETCATINFO.Rows
                        ARTNAMEDEL = ARTNAMEDEL & row.Item("Nombre").ToString & ", "
                    Next
                    MsgBox(ARTNAMEDEL)
                    Exit Sub
                End If
            ElseIf Categoriaslist.TextBox3.Text = "SECUNDARIA" Then
                If TIPCON = 1 Then
                    Dim dbexpressmysqlCMD As New OleDb.OleDbCommand
                    Dim dbexpressmysqlDA As New OleDb.OleDbDataAdapter
                    ' Products refer to a secondary category through the categoria column holding
                    ' its ID.
                    dbexpressmysqlCMD.CommandText = "SELECT * from t_productos where categoria = ?"
                    dbexpressmysqlCMD.Parameters.AddWithValue("@categoria", catidee)
                    dbexpressmysqlCMD.Connection = DBACC
                    dbexpressmysqlDA = New OleDb.OleDbDataAdapter(dbexpressmysqlCMD)
                    dbexpressmysqlDA.Fill(GETCATINFO)
                Else
                    Dim dbexpressmysqlCMD As New SqlClient.SqlCommand
                    Dim dbexpressmysqlDA As New SqlClient.SqlDataAdapter
                    dbexpressmysqlCMD.CommandText = "SELECT * from t_productos where categoria = @categoria"
                    dbexpressmysqlCMD.Parameters.AddWithValue("@categoria", catidee)
                    dbexpressmysqlCMD.Connection = BDEXP
                    dbexpressmysqlDA = New SqlClient.SqlDataAdapter(dbexpressmysqlCMD)
                    dbexpressmysqlDA.Fill(GETCATINFO)
                End If
                If GETCATINFO.Rows.Count = 0 Then
                    If TIPCON = 1 Then
                        Dim dbexpressmysqlDEL As New OleDb.OleDbCommand
                        dbexpressmysqlDEL.Connection = DBACC
                        dbexpressmysqlDEL.CommandText = "DELETE FROM t_categorias where ID = ?"
                        dbexpressmysqlDEL.Parameters.AddWithValue("@ID", catidee)
                        dbexpressmysqlDEL.ExecuteNonQuery()
                    Else
                        Dim dbexpressmysqlDEL As New SqlClient.SqlCommand
                        dbexpressmysqlDEL.Connection = BDEXP
                        dbexpressmysqlDEL.CommandText = "DELETE FROM t_categorias where ID = @ID"
                        dbexpressmysqlDEL.Parameters.AddWithValue("@ID", catidee)
                        dbexpressmysqlDEL.ExecuteNonQuery()
                    End If
                    Categorylist()
                    MsgBox("SubCategoria Eliminada Correctamente", vbInformation)
                Else
                    Dim ARTNAMEDEL As String = ""
                    MsgBox("La Subcategoria actualmente esta siendo utilizada por " & GETCATINFO.Rows.Count & " Articulos" & vbCrLf & "A continuacion se mandara una lista con los articulos correspondientes." & vbCrLf & "Podra ser eliminada hasta que no se utilize por ningun articulo.", vbExclamation)
                    For Each row As DataRow In GETCATINFO.Rows
                        ' Here the blocking list shows the product codes rather than their names,
                        ' in the same comma-separated form.
                        ARTNAMEDEL = ARTNAMEDEL & row.Item("codigo").ToString & ", "
                    Next
                    MsgBox(ARTNAMEDEL)
                    Exit Sub
                End If
            End If
        End If


    End Sub
End Module
