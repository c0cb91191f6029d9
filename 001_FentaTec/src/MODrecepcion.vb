' Records how the products on a van's shipment are received, switching every database call on
' TIPCON: when it is 1 the OleDb connection DBACC is used with positional ? markers, otherwise the
' SqlClient connection BDEXP is used with named @ parameters. busprovrec or busprovfiltro lists
' the unverified vans in ListView2, and setprovrec copies the focused van into the form's text
' boxes and into Caja1. It then zeroes the received counts and draws the load in ListView1.
' addlistrec (one scanned code) and modicantrec (a typed amount) change Cantidad_Recibida and
' redraw the list, and RecepcionClose marks the van verified and can print it. The text box
' TextBox1 holds the shipment ID and, together with Caja1, selects the rows in nearly every query,
' so setprovrec must run first.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Module MODrecepcion

    ''' <summary>
    ''' Caja1 holds the hidden Caja column of the van chosen in setprovrec. Every query of the
    ''' chosen load filters on it with the ID, and RecepcionClose prints with it.
    ''' </summary>
    Private embid As Integer
    Private veriopen As String
    Private Caja1 As String

    ''' <summary>
    ''' Adds each received quantity of the chosen load to the product's stock in this branch's
    ''' column of t_productos. It reads the rows of c_embarquesrecepcionupdate for Caja1 and
    ''' TextBox1, then runs one UPDATE per row. The UPDATE writes the sum of that row's branch
    ''' column and Cantidad_Recibida, so running it twice for the same load adds the quantities
    ''' twice. The UPDATEs use ExecuteNonQuery, which needs the connection to be open already.
    ''' </summary>
    Public Sub transfrec()

        Dim CMD As OleDbCommand
        Dim CMD1 As SqlCommand
        Dim DA As OleDb.OleDbDataAdapter
        Dim DA1 As SqlDataAdapter
        Dim dt As DataTable
        Dim idemb As String = CamionetasRecepcion.TextBox1.Text
        Dim idcto As String = CamionetasRecepcion.TextBox2.Text
        Dim user As String = CamionetasRecepcion.TextBox8.Text
        Dim fechaenb As String = CamionetasRecepcion.TextBox9.Text

        '/////////////////////////////////TRANSFERENCIA/////////////////////////////////
        dt = New DataTable

        ' TIPCON 1 selects the OleDb path; any other value takes the SqlClient branch, which runs
        ' the same steps.
        If TIPCON = 1 Then
            '////////////////////////////////////////////////////////////conexion con access///////////////////////////////////////////////////////////////////////////
            CMD = New OleDbCommand
            CMD.Connection = DBACC
            DA = New OleDbDataAdapter
            CMD.CommandText = "SELECT * from c_embarquesrecepcionupdate where Caja = ? AND ID = ?"
            ' Before setprovrec has chosen a van, Caja1 is Nothing, so an empty string is sent to
            ' give the parameter a value.
            CMD.Parameters.AddWithValue("@Caja", If(Caja1, ""))
            CMD.Parameters.AddWithValue("@ID", idemb)
            CMD.Connection = DBACC
            DA = New OleDbDataAdapter(CMD)
            DA.Fill(dt)
            ' The branch column is picked by name, for example idsucursal 3 gives "suc3". It is
            ' concatenated into the SQL because a column name cannot be passed as a parameter.
            Dim suc As String = "suc" & idsucursal
            For Each dr As DataRow In dt.Rows
                Dim Codigo As String = dr("Codigo").ToString
                ' Each value is read as a string and converted to Integer implicitly, so an empty
                ' (DBNull) or non-numeric cell throws and stops the loop, leaving the earlier rows
                ' already updated. Example: suc3 = 10 and Cantidad_Recibida = 4 give CantidadFin
                ' 14.
                Dim Cantidadrec As Integer = dr("Cantidad_Recibida").ToString
                Dim ActualBDE As Integer = dr(suc).ToString
                Dim CantidadFin As Integer = ActualBDE + Cantidadrec
                ' The SELECT command is reused for the UPDATEs, so its Caja and ID parameters must
                ' be cleared first. Otherwise the two new values would not line up with the ?
                ' markers.
                CMD.Parameters.Clear()
                CMD.CommandText = "UPDATE t_productos SET " & suc & " = ? where codigo = ?"
                CMD.Parameters.AddWithValue("@Cantidad", CStr(CantidadFin))
                CMD.Parameters.AddWithValue("@Codigo", Codigo)
                CMD.ExecuteNonQuery()
            Next
        Else
            ' Same steps as the OleDb branch, with named parameters, so the order in which they
            ' are added does not matter here.
            CMD1 = New SqlCommand
            CMD1.Connection = BDEXP
            DA1 = New SqlDataAdapter
            CMD1.CommandText = "SELECT * from c_embarquesrecepcionupdate where Caja = @Caja AND ID = @ID"
            CMD1.Parameters.AddWithValue("@Caja", If(Caja1, ""))
            CMD1.Parameters.AddWithValue("@ID", idemb)
            CMD1.Connection = BDEXP
            DA1 = New SqlDataAdapter(CMD1)
            DA1.Fill(dt)
            Dim suc As String = "suc" & idsucursal
            For Each dr As DataRow In dt.Rows
                Dim Codigo As String = dr("Codigo").ToString
                Dim Cantidadrec As Integer = dr("Cantidad_Recibida").ToString
                Dim ActualBDE As Integer = dr(suc).ToString
                Dim CantidadFin As Integer = ActualBDE + Cantidadrec
                CMD1.Parameters.Clear()
                CMD1.CommandText = "UPDATE t_productos SET " & suc & " = @Cantidad where codigo = @Codigo"
                CMD1.Parameters.AddWithValue("@Cantidad", CStr(CantidadFin))
                CMD1.Parameters.AddWithValue("@Codigo", Codigo)
                CMD1.ExecuteNonQuery()
            Next

        End If

    End Sub
    ''' <summary>
    ''' Sets Cantidad_Recibida to zero for every product of the shipment in TextBox1 and Caja1.
    ''' </summary>
    Public Sub CLEARRecepcionlist()
        Dim idemb As String = CamionetasRecepcion.TextBox1.Text
        Dim CMD As OleDbCommand
        Dim CMD1 As SqlCommand
        Dim dt As DataTable
        dt = New DataTable

        ' Runs when setprovrec picks a van, so each reception starts counting from zero instead of
        ' from an earlier, unfinished attempt.
        If TIPCON = 1 Then
            '////////////////////////////////////////////////////////////conexion con access///////////////////////////////////////////////////////////////////////////
            CMD = New OleDbCommand
            CMD.CommandText = "UPDATE t_embarquesCamioneta SET Cantidad_Recibida = '0' where Caja = ? and ID = ?"
            CMD.Parameters.AddWithValue("@Caja", If(Caja1, ""))
            CMD.Parameters.AddWithValue("@ID", idemb)
            CMD.Connection = DBACC
            CMD.ExecuteNonQuery()
        Else
            CMD1 = New SqlCommand
            CMD1.CommandText = "UPDATE t_embarquesCamioneta SET Cantidad_Recibida = '0' where Caja = @Caja and ID = @ID"
            CMD1.Parameters.AddWithValue("@Caja", If(Caja1, ""))
            CMD1.Parameters.AddWithValue("@ID", idemb)
            CMD1.Connection = BDEXP
            CMD1.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Reloads ListView1 from c_embarques for Caja1 and the ID in TextBox1. addlistrec, modicantrec
    ''' and setprovrec call it after each change so the grid shows the stored counts.
    ''' </summary>
    Public Sub Recepcionlist()
        Dim idemb As String = CamionetasRecepcion.TextBox1.Text

        Dim DA As OleDb.OleDbDataAdapter
        Dim DA1 As SqlDataAdapter
        Dim cmd As OleDbCommand
        Dim cmd1 As SqlCommand
        Dim DT As DataTable
        DT = New DataTable
        If TIPCON = 1 Then
            '////////////////////////////////////////////////////////////conexion con access///////////////////////////////////////////////////////////////////////////
            cmd = New OleDbCommand
            DA = New OleDbDataAdapter
            cmd.CommandText = "SELECT * from c_embarques where Caja = ? and ID = ?"
            cmd.Parameters.AddWithValue("@Caja", If(Caja1, ""))
            cmd.Parameters.AddWithValue("@ID", idemb)
            cmd.Connection = DBACC
            DA = New OleDbDataAdapter(cmd)
            DA.Fill(DT)

        Else
            cmd1 = New SqlCommand
            DA1 = New SqlDataAdapter
            cmd1.CommandText = "SELECT * from c_embarques where Caja = @Caja and ID = @ID"
            cmd1.Parameters.AddWithValue("@Caja", If(Caja1, ""))
            cmd1.Parameters.AddWithValue("@ID", idemb)
            cmd1.Connection = BDEXP
            DA1 = New SqlDataAdapter(cmd1)
            DA1.Fill(DT)

        End If
        ' Clear removes both the items and the columns, so the five headers are rebuilt on every
        ' reload.
        CamionetasRecepcion.ListView1.Clear()
        Dim header1 As New ColumnHeader
        Dim header2 As New ColumnHeader
        Dim header3 As New ColumnHeader
        Dim header4 As New ColumnHeader
        Dim header5 As New ColumnHeader
        header1.Text = "Codigo"
        header1.Width = 110
        header2.Text = "Descripcion"
        header2.Width = 400
        header3.Text = "Medida"
        header3.Width = 80
        header4.Text = "Cantidad Emb"
        header4.Width = 100
        header5.Text = "Cantidad Rec"
        header5.Width = 100
        CamionetasRecepcion.ListView1.Columns.Clear()
        CamionetasRecepcion.ListView1.Columns.Add(header1)
        CamionetasRecepcion.ListView1.Columns.Add(header2)
        CamionetasRecepcion.ListView1.Columns.Add(header3)
        CamionetasRecepcion.ListView1.Columns.Add(header4)
        CamionetasRecepcion.ListView1.Columns.Add(header5)

        CamionetasRecepcion.ListView1.View = View.Details
        ' Subitem order matches the headers above. Cantidad Rec is last and Codigo is first, and
        ' modicantrec reads Codigo from index 0.
        For Each dr As DataRow In DT.Rows
            CamionetasRecepcion.ListView1.Items.Add(New ListViewItem(New String() {dr("Codigo").ToString(), dr("Descripcion").ToString(), dr("Medida").ToString(),
                                                                     dr("Cantidad_Embarcada").ToString(), dr("Cantidad_Recibida").ToString()}))
        Next

    End Sub
    ''' <summary>
    ''' Counts one unit received for the product code typed or scanned into TextBox3. Each scan of
    ''' the same code raises Cantidad_Recibida by one for that code in Caja1 and the current ID.
    ''' </summary>
    Public Sub addlistrec()
        Dim aux As Integer
        Dim busc As String
        Dim DT As New DataTable
        busc = CamionetasRecepcion.TextBox3.Text
        Dim idemb As String = CamionetasRecepcion.TextBox1.Text
        Dim DA As OleDb.OleDbDataAdapter
        Dim DA1 As SqlDataAdapter
        Dim cmd As OleDbCommand
        Dim cmd1 As SqlCommand
        aux = 1
        ' Apostrophes become hyphens before the lookup, so a code containing ' is searched with -
        ' in its place.
        busc = busc.Replace("'", "-")
        If TIPCON = 1 Then
            '////////////////////////////////////////////////////////////conexion con access///////////////////////////////////////////////////////////////////////////
            cmd = New OleDbCommand
            DA = New OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_embarquesCamioneta where Caja = ? and Codigo= ? and ID = ?"
            cmd.Parameters.AddWithValue("@Caja", If(Caja1, ""))
            cmd.Parameters.AddWithValue("@Codigo", busc)
            cmd.Parameters.AddWithValue("@ID", idemb)
            cmd.Connection = DBACC
            DA = New OleDbDataAdapter(cmd)
            DA.Fill(DT)
            ' The code is not in this load. A second lookup checks whether the code exists in any
            ' load, and only if it exists nowhere does the method stop with an error.
            If DT.Rows.Count = 0 Then
                cmd.Parameters.Clear()
                ' If this wider lookup finds rows, nothing is updated. Execution falls through to
                ' clear TextBox3 and redraw the list, so the count for this load stays as it was.
                cmd.CommandText = "SELECT * from t_embarquesCamioneta where Codigo= ?"
                cmd.Parameters.AddWithValue("@Codigo", busc)
                DA = New OleDbDataAdapter(cmd)
                DA.Fill(DT)
                If DT.Rows.Count = 0 Then
                    MsgBox("El Producto no Existe no Existe dentro del Inventario", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            Else
                ' Only the first matching row is read. Example: a stored Cantidad_Recibida of 2
                ' becomes 3, and that value is written back to every row with the same Caja,
                ' Codigo and ID.
                aux = DT.Rows(0)("Cantidad_Recibida").ToString
                aux = aux + 1
                cmd.Parameters.Clear()
                cmd.CommandText = "UPDATE t_embarquesCamioneta SET Cantidad_Recibida = ? where Caja = ? and Codigo = ? and ID = ?"
                cmd.Parameters.AddWithValue("@Cantidad", CStr(aux))
                cmd.Parameters.AddWithValue("@Caja", If(Caja1, ""))
                cmd.Parameters.AddWithValue("@Codigo", busc)
                cmd.Parameters.AddWithValue("@ID", idemb)
                cmd.ExecuteNonQuery()

            End If
        Else
            cmd1 = New SqlCommand
            DA1 = New SqlDataAdapter
            ' This lookup and the UPDATE below also filter on Caja1, the Caja of the chosen van.
            cmd1.CommandText = "SELECT * from t_embarquesCamioneta where Caja = @Caja and Codigo= @Codigo and ID = @ID"
            cmd1.Parameters.AddWithValue("@Caja", If(Caja1, ""))
            cmd1.Parameters.AddWithValue("@Codigo", busc)
            cmd1.Parameters.AddWithValue("@ID", idemb)
            cmd1.Connection = BDEXP
            DA1 = New SqlDataAdapter(cmd1)
            DA1.Fill(DT)
            If DT.Rows.Count = 0 Then
                cmd1.Parameters.Clear()
                cmd1.CommandText = "SELECT * from t_embarquesCamioneta where Codigo= @Codigo"
                cmd1.Parameters.AddWithValue("@Codigo", busc)
                DA1 = New SqlDataAdapter(cmd1)
                DA1.Fill(DT)
                If DT.Rows.Count = 0 Then
                    MsgBox("El Producto no Existe dentro del Inventario", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            Else
                aux = DT.Rows(0)("Cantidad_Recibida").ToString
                aux = aux + 1
                cmd1.Parameters.Clear()
                cmd1.CommandText = "UPDATE t_embarquesCamioneta SET Cantidad_Recibida = @Cantidad where Caja = @Caja and Codigo = @Codigo and ID = @ID"
                cmd1.Parameters.AddWithValue("@Cantidad", CStr(aux))
                cmd1.Parameters.AddWithValue("@Caja", If(Caja1, ""))
                cmd1.Parameters.AddWithValue("@Codigo", busc)
                cmd1.Parameters.AddWithValue("@ID", idemb)
                cmd1.ExecuteNonQuery()

            End If
        End If
        ' TextBox3 is emptied so the next scan starts on a blank field. The list is then reloaded
        ' to show the new count.
        CamionetasRecepcion.TextBox3.Text = ""
        Recepcionlist()
    End Sub
    ''' <summary>
    ''' Overwrites Cantidad_Recibida for the product focused in ListView1 with a number typed by the
    ''' user, replacing the count built up by scanning instead of adding to it.
    ''' </summary>
    Public Sub modicantrec()
        ' A disabled ListView1 is the signal that edits are not allowed, so the method refuses
        ' before asking for anything.
        If CamionetasRecepcion.ListView1.Enabled = False Then
            MsgBox("No se Puede Realizar esta Accion.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim dr As String
        Dim idprod As String
        Try
            ' If no item is focused, FocusedItem is Nothing and the resulting exception is caught
            ' here to ask for a selection.
            idprod = CamionetasRecepcion.ListView1.Items(CamionetasRecepcion.ListView1.FocusedItem.Index).SubItems(0).Text
        Catch ex As Exception
            MsgBox("Selecciona Un Registro Primero", MsgBoxStyle.Information)
            Exit Sub
        End Try
        dr = InputBox("Escribe la cantidad...")
        ' InputBox returns an empty string when it is cancelled or left empty, and both cases exit
        ' without changing anything.
        If dr = "" Then Exit Sub
        If IsNumeric(dr) = True Then
            Dim idemb As String = CamionetasRecepcion.TextBox1.Text
            If TIPCON = 1 Then
                '////////////////////////////////////////////////////////////conexion con access///////////////////////////////////////////////////////////////////////////
                Dim CMD102 As New OleDbCommand
                CMD102.Connection = DBACC
                CMD102.CommandText = "UPDATE t_embarquesCamioneta SET Cantidad_Recibida = ? where Caja = ? and Codigo = ? and ID = ?"
                ' The text passes IsNumeric but is sent as the typed string, so the database
                ' converts it to the column's type.
                CMD102.Parameters.AddWithValue("@Cantidad", dr)
                CMD102.Parameters.AddWithValue("@Caja", If(Caja1, ""))
                CMD102.Parameters.AddWithValue("@Codigo", idprod)
                CMD102.Parameters.AddWithValue("@ID", idemb)
                CMD102.ExecuteNonQuery()
            Else
                Dim CMD102 As New SqlCommand
                CMD102.Connection = BDEXP
                CMD102.CommandText = "UPDATE t_embarquesCamioneta SET Cantidad_Recibida = @Cantidad where Caja = @Caja and Codigo = @Codigo and ID = @ID"
                CMD102.Parameters.AddWithValue("@Cantidad", dr)
                CMD102.Parameters.AddWithValue("@Caja", If(Caja1, ""))
                CMD102.Parameters.AddWithValue("@Codigo", idprod)
                CMD102.Parameters.AddWithValue("@ID", idemb)
                CMD102.ExecuteNonQuery()
            End If
            MsgBox("Registro Modificado Correctamente")
            ' The grid is reloaded so the new amount appears in the Cantidad Rec column.
            Recepcionlist()
            Exit Sub
        Else
            MsgBox("Solo Se Admiten Valores Numericos", MsgBoxStyle.Exclamation)
        End If

    End Sub
    ''' <summary>
    ''' Lists every van whose detail row is still unverified (Verificado '0') in ListView2.
    ''' RecepcionClose sets that flag to '1', which removes the van from this list on the next
    ''' refresh.
    ''' </summary>
    Public Sub busprovrec()
        Dim DT As New DataTable

        If TIPCON = 1 Then
            '////////////////////////////////////////////////////////////conexion con access///////////////////////////////////////////////////////////////////////////
            Dim CMD As New OleDbCommand
            Dim DA As New OleDbDataAdapter
            CMD.CommandText = "SELECT * from t_embarquesCamioneta_detalle where Verificado = '0'"
            CMD.Connection = DBACC
            DA = New OleDbDataAdapter(CMD)
            DA.Fill(DT)
        Else
            Dim CMD As New SqlCommand
            Dim DA As New SqlDataAdapter
            CMD.CommandText = "SELECT * from t_embarquesCamioneta_detalle where Verificado = '0'"
            CMD.Connection = BDEXP
            DA = New SqlDataAdapter(CMD)
            DA.Fill(DT)
        End If
        CamionetasRecepcion.ListView2.Clear()
        Dim header1 As New ColumnHeader
        Dim header2 As New ColumnHeader
        Dim header3 As New ColumnHeader
        Dim header4 As New ColumnHeader
        Dim header5 As New ColumnHeader
        Dim header6 As New ColumnHeader
        header1.Text = "N° Camioneta"
        header1.Width = 120
        header2.Text = "Nombre de Camioneta"
        header2.Width = 500
        header3.Text = "Caja"
        ' The Caja, ID, Embarco and Fecha_Salida columns are kept with width 0. This hides them
        ' while still holding the values that setprovrec reads by subitem index 2 to 5.
        header3.Width = 0
        header4.Text = "ID"
        header4.Width = 0
        header5.Text = "Embarco"
        header5.Width = 0
        header6.Text = "Fecha_Salida"
        header6.Width = 0
        CamionetasRecepcion.ListView2.Columns.Clear()
        CamionetasRecepcion.ListView2.Columns.Add(header1)
        CamionetasRecepcion.ListView2.Columns.Add(header2)
        CamionetasRecepcion.ListView2.Columns.Add(header3)
        CamionetasRecepcion.ListView2.Columns.Add(header4)
        CamionetasRecepcion.ListView2.Columns.Add(header5)
        CamionetasRecepcion.ListView2.Columns.Add(header6)
        CamionetasRecepcion.ListView2.View = View.Details
        ' The subitem order must stay the same as in busprovfiltro, because setprovrec depends on
        ' it.
        For Each dr As DataRow In DT.Rows
            CamionetasRecepcion.ListView2.Items.Add(New ListViewItem(New String() {dr("IDCamionetaE").ToString(),
                                                                                  dr("NombreCamioneta").ToString(),
                                                                                  dr("Caja").ToString(),
                                                                                  dr("ID").ToString(),
                                                                                  dr("Embarco").ToString(),
                                                                                  dr("Fecha_Salida").ToString()}))
        Next

    End Sub
    ''' <summary>
    ''' Same list as busprovrec, limited to van names matching TextBox6 and still restricted to
    ''' unverified rows.
    ''' </summary>
    Public Sub busprovfiltro()
        Dim busc As String
        Dim DT As New DataTable
        busc = CamionetasRecepcion.TextBox6.Text
        busc = busc.Replace("'", "-")
        If TIPCON = 1 Then
            '////////////////////////////////////////////////////////////conexion con access///////////////////////////////////////////////////////////////////////////
            Dim CMD As New OleDbCommand
            Dim DA As New OleDbDataAdapter
            CMD.Connection = DBACC
            ' RadioButton1 selects a prefix match (text%). Otherwise the text may appear anywhere
            ' in the name (%text%). For example "ford" matches "Ford Azul" in both modes but "Van
            ' Ford" only in the second.
            If CamionetasRecepcion.RadioButton1.Checked = True Then
                CMD.CommandText = "SELECT * from t_embarquesCamioneta_detalle where Verificado = '0' and NombreCamioneta Like ?"
                CMD.Parameters.AddWithValue("@Nombre", busc & "%")
            Else
                CMD.CommandText = "SELECT * from t_embarquesCamioneta_detalle where Verificado = '0' and NombreCamioneta Like ?"
                CMD.Parameters.AddWithValue("@Nombre", "%" & busc & "%")
            End If
            DA = New OleDbDataAdapter(CMD)
            DA.Fill(DT)
        Else
            Dim CMD As New SqlCommand
            Dim DA As New SqlDataAdapter
            CMD.Connection = BDEXP
            If CamionetasRecepcion.RadioButton1.Checked = True Then
                CMD.CommandText = "SELECT * from t_embarquesCamioneta_detalle where Verificado = '0' and NombreCamioneta Like @Nombre"
                CMD.Parameters.AddWithValue("@Nombre", busc & "%")
            Else
                CMD.CommandText = "SELECT * from t_embarquesCamioneta_detalle where Verificado = '0' and NombreCamioneta Like @Nombre"
                CMD.Parameters.AddWithValue("@Nombre", "%" & busc & "%")
            End If
            DA = New SqlDataAdapter(CMD)
            DA.Fill(DT)
        End If

        ' Only two headers are added, yet each item still carries six subitems for setprovrec.
        CamionetasRecepcion.ListView2.Clear()
        Dim header1 As New ColumnHeader
        Dim header2 As New ColumnHeader
        header1.Text = "N° Camioneta"
        header1.Width = 120
        header2.Text = "Nombre de Camioneta"
        header2.Width = 500
        CamionetasRecepcion.ListView2.Columns.Clear()
        CamionetasRecepcion.ListView2.Columns.Add(header1)
        CamionetasRecepcion.ListView2.Columns.Add(header2)
        CamionetasRecepcion.ListView2.View = View.Details
        ' Only the first two columns are shown, but each item carries the six subitems that
        ' setprovrec reads, in busprovrec's order.
        For Each DR As DataRow In DT.Rows
            CamionetasRecepcion.ListView2.Items.Add(New ListViewItem(New String() {DR("IDCamionetaE").ToString(),
                                                                                  DR("NombreCamioneta").ToString(),
                                                                                  DR("Caja").ToString(),
                                                                                  DR("ID").ToString(),
                                                                                  DR("Embarco").ToString(),
                                                                                  DR("Fecha_Salida").ToString()}))
        Next
    End Sub
    ''' <summary>
    ''' Starts a reception from the van focused in ListView2. It copies the hidden Caja column into
    ''' Caja1, the ID into TextBox1 and the van number into TextBox2, and fills the name, Embarco,
    ''' departure and user fields. It then resets the received counts and draws the load. No item
    ''' focused leaves FocusedItem Nothing, and reading it throws.
    ''' </summary>
    Public Sub setprovrec()
        Dim v2 As String
        Dim v5 As String
        Dim fecha_de_entrada As New Date
        fecha_de_entrada = Date.Now
        Dim v1 As String = CamionetasRecepcion.ListView2.Items(CamionetasRecepcion.ListView2.FocusedItem.Index).SubItems(0).Text
        v2 = CamionetasRecepcion.ListView2.Items(CamionetasRecepcion.ListView2.FocusedItem.Index).SubItems(1).Text
        ' Caja1 and TextBox1 must be set before CLEARRecepcionlist and Recepcionlist below,
        ' because both filter on them.
        Caja1 = CamionetasRecepcion.ListView2.Items(CamionetasRecepcion.ListView2.FocusedItem.Index).SubItems(2).Text
        Dim v6 As String = CamionetasRecepcion.ListView2.Items(CamionetasRecepcion.ListView2.FocusedItem.Index).SubItems(3).Text
        v5 = CamionetasRecepcion.ListView2.Items(CamionetasRecepcion.ListView2.FocusedItem.Index).SubItems(4).Text
        Dim v8 As String = CamionetasRecepcion.ListView2.Items(CamionetasRecepcion.ListView2.FocusedItem.Index).SubItems(5).Text
        CamionetasRecepcion.TextBox2.Text = v1
        CamionetasRecepcion.TextBox7.Text = v2
        CamionetasRecepcion.TextBox1.Text = v6
        CamionetasRecepcion.TextBox4.Text = v5
        CamionetasRecepcion.TextBox5.Text = v8
        Dim fec As String
        ' In this custom format the "/" is replaced by the current culture's date separator.
        ' RecepcionClose later stores this text as Fecha_Entrada.
        fec = fecha_de_entrada.ToString("yyyy/MM/dd")
        CamionetasRecepcion.TextBox9.Text = fec
        CamionetasRecepcion.TextBox3.Enabled = True
        CamionetasRecepcion.TextBox3.Focus()
        ' GroupBox1 stays hidden while a reception is open, and RecepcionClose shows it again
        ' after saving.
        CamionetasRecepcion.GroupBox1.Visible = False
        CamionetasRecepcion.TextBox8.Text = Usuario
        ' The counts are zeroed before the list is drawn, so the grid shows 0 received for each
        ' product.
        CLEARRecepcionlist()
        Recepcionlist()
    End Sub
    ''' <summary>
    ''' Finishes the reception by marking the van's detail row verified, with TextBox9's date and
    ''' TextBox8's user. The row is matched on Caja1, the ID and the van number, and the user can
    ''' then print the receipt.
    ''' </summary>
    Public Sub RecepcionClose()
        Dim idemb As String = CamionetasRecepcion.TextBox1.Text
        Dim idcpr As String = CamionetasRecepcion.TextBox2.Text
        Dim user As String = CamionetasRecepcion.TextBox8.Text
        Dim fechaenb As String = CamionetasRecepcion.TextBox9.Text
        Dim aux As Integer
        ' TextBox2 is filled only by setprovrec, so an empty value means no van has been chosen.
        If idcpr = "" Then
            MsgBox("Favor de Seleccionar al Cliente", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' ListView1 is empty when nothing has been loaded, and closing is refused in that case.
        If CamionetasRecepcion.ListView1.Items.Count = 0 Then
            MsgBox("No se puede realizar un embarque si no se han agregado articulos", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            If TIPCON = 1 Then
                '////////////////////////////////////////////////////////////conexion con access///////////////////////////////////////////////////////////////////////////
                Dim CMD102 As New OleDbCommand
                CMD102.Connection = DBACC
                ' OleDb binds by position, so the values must be added in the order of the ?
                ' marks: date, user, Caja, ID, van.
                CMD102.CommandText = "UPDATE t_embarquesCamioneta_detalle SET Verificado = '1',Fecha_Entrada = ?,Recibio = ? where Caja = ? and ID = ? and IDCamionetaE = ?"
                CMD102.Parameters.AddWithValue("@Fecha", fechaenb)
                CMD102.Parameters.AddWithValue("@Recibio", user)
                CMD102.Parameters.AddWithValue("@Caja", If(Caja1, ""))
                CMD102.Parameters.AddWithValue("@ID", idemb)
                CMD102.Parameters.AddWithValue("@IDCamionetaE", idcpr)
                CMD102.ExecuteNonQuery()
            Else
                Dim CMD102 As New SqlCommand
                CMD102.Connection = BDEXP
                CMD102.CommandText = "UPDATE t_embarquesCamioneta_detalle SET Verificado = '1',Fecha_Entrada = @Fecha,Recibio = @Recibio where Caja = @Caja and ID = @ID and IDCamionetaE = @IDCamionetaE"
                CMD102.Parameters.AddWithValue("@Fecha", fechaenb)
                CMD102.Parameters.AddWithValue("@Recibio", user)
                CMD102.Parameters.AddWithValue("@Caja", If(Caja1, ""))
                CMD102.Parameters.AddWithValue("@ID", idemb)
                CMD102.Parameters.AddWithValue("@IDCamionetaE", idcpr)
                CMD102.ExecuteNonQuery()
            End If

            ' The van list is reloaded right after the update, so the just-verified van drops out
            ' of ListView2.
            busprovrec()
            aux = MsgBox("Deseas que se muestre el formato para impresion del embarque?", MsgBoxStyle.OkCancel)
            ' MsgBox returns the button pressed, and only OK leads to the report.
            If aux = vbOK Then
                ' The report reads its load from these two values, so they are set before
                ' SETreportRECEPCIONCAMIONETAS, which takes no arguments.
                IDREpPrint = CamionetasRecepcion.TextBox1.Text
                CajaRepPrint = Caja1
                SETreportRECEPCIONCAMIONETAS()
            End If

            MsgBox("La Recepcion se Guardo con Exito", MsgBoxStyle.Information)
            CamionetasRecepcion.GroupBox1.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

End Module
