''' <summary>
''' Runs the dispatch ("embarque") screen of the CamionetasEmbarques form, from opening a numbered
''' load through scanning items, picking a vehicle and closing or cancelling it. Every query
''' switches on TIPCON: 1 uses OleDb on DBACC with positional "?" parameters, and any other value
''' uses SqlClient on BDEXP with named parameters. Items collect in t_embarquesCamionetaTEMP under
''' the pair (Caja = SERIAL, ID = TextBox4), and each change is followed by embarquelist redrawing
''' ListView1. embarquenew reserves the next ID through makeidembarque. embarqueclose writes the
''' header row, advances the counter in t_maquinas and calls transfemb, which lowers stock and moves
''' the TEMP rows into t_embarquesCamioneta.
''' </summary>
Module MODembarques
    ''' <summary>
    ''' Load number reserved by makeidembarque; embarqueclose inserts it as the header ID, while
    ''' every other query keys on the text in TextBox4.
    ''' </summary>
    Dim embid As Integer
    Dim veriopen As Integer
    ''' <summary>
    ''' Redraws ListView1 from c_embarquesTEMP for the current Caja and the ID in TextBox4; each
    ''' add, delete, quantity change, close and cancel calls it afterwards.
    ''' </summary>
    Public Sub embarquelist()
        Dim ID As String = CamionetasEmbarques.TextBox4.Text
        Dim tablali3 As New DataTable
        ' Both branches run the same filter; OleDb binds "?" by position, so SERIAL has to be
        ' added before ID.
        If TIPCON = 1 Then
            Dim comando3 As New OleDb.OleDbCommand
            Dim daproductos3 As New OleDb.OleDbDataAdapter
            comando3.CommandText = "SELECT * from c_embarquesTEMP where Caja = ? and ID = ?"
            comando3.Parameters.AddWithValue("?", SERIAL)
            comando3.Parameters.AddWithValue("?", ID)
            comando3.Connection = DBACC
            daproductos3 = New OleDb.OleDbDataAdapter(comando3)
            daproductos3.Fill(tablali3)
        Else
            Dim comando3 As New SqlClient.SqlCommand
            Dim daproductos3 As New SqlClient.SqlDataAdapter
            comando3.CommandText = "SELECT * from c_embarquesTEMP where Caja = @Caja and ID = @ID"
            comando3.Parameters.AddWithValue("@Caja", SERIAL)
            comando3.Parameters.AddWithValue("@ID", ID)
            comando3.Connection = BDEXP
            daproductos3 = New SqlClient.SqlDataAdapter(comando3)
            daproductos3.Fill(tablali3)
        End If
        ' ListView.Clear drops the columns as well as the items, so all four headers are built
        ' again on every refresh.
        CamionetasEmbarques.ListView1.Clear()
        Dim columnHeader15 As New ColumnHeader()
        Dim columnHeader16 As New ColumnHeader()
        Dim columnHeader17 As New ColumnHeader()
        Dim columnHeader18 As New ColumnHeader()
        columnHeader15.Text = "Codigo"
        columnHeader15.Width = 110
        columnHeader16.Text = "Descripcion"
        columnHeader16.Width = 400
        columnHeader17.Text = "Medida"
        columnHeader17.Width = 80
        columnHeader18.Text = "Cantidad"
        columnHeader18.Width = 100
        CamionetasEmbarques.ListView1.Columns.Clear()
        CamionetasEmbarques.ListView1.Columns.Add(columnHeader15)
        CamionetasEmbarques.ListView1.Columns.Add(columnHeader16)
        CamionetasEmbarques.ListView1.Columns.Add(columnHeader17)
        CamionetasEmbarques.ListView1.Columns.Add(columnHeader18)
        CamionetasEmbarques.ListView1.View = View.Details
        ' The subitem order Codigo, Descripcion, Medida, Cantidad_Embarcada matches the order the
        ' headers were added; delitememb and modicantemb read the code from subitem 0.
        For Each dr As Data.DataRow In tablali3.Rows

            CamionetasEmbarques.ListView1.Items.Add(New ListViewItem(New String() {dr("Codigo").ToString,
                                         dr("Descripcion").ToString,
                                         dr("Medida").ToString,
                                         dr("Cantidad_Embarcada").ToString}))


        Next
    End Sub
    ''' <summary>
    ''' Puts the form into the closed, read-only state: editing controls are disabled, GroupBox2 is
    ''' hidden (cancelemb reads that as "closed"), and the ID, vehicle and code boxes are emptied.
    ''' </summary>
    Public Sub embarquelast()
        CamionetasEmbarques.ListView1.Enabled = False
        CamionetasEmbarques.TextBox5.Enabled = False
        CamionetasEmbarques.Button1.Visible = False
        CamionetasEmbarques.GroupBox2.Visible = False
        CamionetasEmbarques.Button7.Enabled = False
        CamionetasEmbarques.TextBox4.Text = ""
        CamionetasEmbarques.TextBox5.Text = ""
        CamionetasEmbarques.TextBox1.Text = ""
        CamionetasEmbarques.TextBox1.Enabled = False
        CamionetasEmbarques.TextBox2.Text = Usuario
        ' Date.Now is converted to text with the default conversion, so it keeps the time, unlike
        ' the dd/MM/yyyy text that embarquenew writes.
        CamionetasEmbarques.TextBox3.Text = Date.Now()
        CamionetasEmbarques.TextBox7.Enabled = False
    End Sub
    ''' <summary>
    ''' Opens the form for a new load by enabling the scan box, list and buttons and showing
    ''' GroupBox2, then fills TextBox4 with the next ID.
    ''' </summary>
    Public Sub embarquenew()
        CamionetasEmbarques.ListView1.Enabled = True
        CamionetasEmbarques.Button1.Visible = True
        CamionetasEmbarques.GroupBox2.Visible = True
        CamionetasEmbarques.TextBox5.Enabled = False
        CamionetasEmbarques.Button7.Enabled = True
        CamionetasEmbarques.TextBox5.Text = ""
        CamionetasEmbarques.TextBox7.Text = ""
        CamionetasEmbarques.TextBox1.Enabled = True
        CamionetasEmbarques.TextBox1.Text = ""
        CamionetasEmbarques.TextBox2.Text = Usuario
        CamionetasEmbarques.TextBox3.Text = DateTime.Now.ToString("dd/MM/yyyy")
        ' Has to run last, because it is what puts the new ID into TextBox4 and embid before any
        ' item is added.
        makeidembarque()
    End Sub
    ''' <summary>
    ''' Closes the open load. It needs a vehicle in TextBox5 and at least one row in ListView1, and
    ''' then inserts the header, advances the counter, moves stock, offers the print format and
    ''' resets the form.
    ''' </summary>
    Public Sub embarqueclose()
        Dim ID As String = CamionetasEmbarques.TextBox4.Text
        Dim NumCamioneta As String = CamionetasEmbarques.TextBox5.Text
        Dim fecha As DateTime = DateTime.Now
        ' The departure date is sent as yyyy/MM/dd text, not as a DateTime parameter.
        Dim fechas As String = fecha.ToString("yyyy/MM/dd")
        Dim NombreCamioneta As String = CamionetasEmbarques.TextBox7.Text
        Dim respuesta As Integer
        ' An empty vehicle number only shows a message, and nothing is written.
        If NumCamioneta = "" Then
            MsgBox("Favor de Seleccionar la Camioneta", MsgBoxStyle.Information)

        Else
            If CamionetasEmbarques.ListView1.Items.Count = 0 Then
                MsgBox("No se puede realizar un embarque si no se han agregado articulos", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                If TIPCON = 1 Then
                    Dim comando2 As New OleDb.OleDbCommand
                    comando2.Connection = DBACC
                    ' Verificado is written as the literal '0'; busclientemb hides any vehicle
                    ' that has a header row with that value.
                    comando2.CommandText = " INSERT INTO t_embarquesCamioneta_detalle ([Caja],[ID],[Embarco],[Fecha_Salida],[Verificado],[IDCamionetaE],[NombreCamioneta]) Values (?,?,?,?,'0',?,?)"
                    comando2.Parameters.AddWithValue("?", SERIAL)
                    comando2.Parameters.AddWithValue("?", CStr(embid))
                    comando2.Parameters.AddWithValue("?", Usuario)
                    comando2.Parameters.AddWithValue("?", fechas)
                    comando2.Parameters.AddWithValue("?", NumCamioneta)
                    comando2.Parameters.AddWithValue("?", NombreCamioneta)
                    comando2.ExecuteNonQuery()
                    ' The same command object is reused, so the insert's parameters must be
                    ' cleared or the UPDATE would bind the first two old values.
                    comando2.Parameters.Clear()

                    ' Stores the current ID as the counter for this Caja. For example, a counter
                    ' of 41 gives ID 42 in makeidembarque, this writes 42, and the next
                    ' embarquenew offers 43.
                    comando2.CommandText = "UPDATE t_maquinas SET IDcamionetasEMB = ? where Nombre = ?"
                    comando2.Parameters.AddWithValue("?", ID)
                    comando2.Parameters.AddWithValue("?", SERIAL)
                    comando2.ExecuteNonQuery()
                    veriopen = 0
                Else
                    Dim comando4 As New SqlClient.SqlCommand
                    comando4.Connection = BDEXP
                    comando4.CommandText = " INSERT INTO t_embarquesCamioneta_detalle ([Caja],[ID],[Embarco],[Fecha_Salida],[Verificado],[IDCamionetaE],[NombreCamioneta]) Values (@Caja,@ID,@Embarco,@Fecha,'0',@IDCamioneta,@Nombre)"
                    comando4.Parameters.AddWithValue("@Caja", SERIAL)
                    comando4.Parameters.AddWithValue("@ID", CStr(embid))
                    comando4.Parameters.AddWithValue("@Embarco", Usuario)
                    comando4.Parameters.AddWithValue("@Fecha", fechas)
                    comando4.Parameters.AddWithValue("@IDCamioneta", NumCamioneta)
                    comando4.Parameters.AddWithValue("@Nombre", NombreCamioneta)
                    comando4.ExecuteNonQuery()
                    comando4.Parameters.Clear()

                    comando4.CommandText = "UPDATE t_maquinas SET IDcamionetasEMB = @ID where Nombre = @Caja"
                    comando4.Parameters.AddWithValue("@ID", ID)
                    comando4.Parameters.AddWithValue("@Caja", SERIAL)
                    comando4.ExecuteNonQuery()
                    veriopen = 0

                End If

                ' Runs after the header and counter are written; transfemb needs TextBox4 to still
                ' hold the ID, which embarquelast empties a few lines below.
                transfemb()

                ' Cancel only skips printing, because the load is already saved by this point.
                respuesta = MsgBox("Deseas que se muestre el formato para impresion del embarque?", MsgBoxStyle.OkCancel)
                If respuesta = MsgBoxResult.Ok Then
                    ' The print routine takes its ID and Caja from these shared variables, so they
                    ' are set just before it is called.
                    IDREpPrint = CamionetasEmbarques.TextBox4.Text
                    CajaRepPrint = SERIAL
                    SETreportEMBARQUECAMIONETAS()
                End If
                MsgBox("Embarque Guardado con Exito", MsgBoxStyle.Information)


                ' Leaves the form in the closed state; the user has to start a new load before
                ' more items can be scanned.
                embarquelast()
                ' Runs with the ID box just emptied, so it only lists TEMP rows whose ID matches
                ' that empty text.
                embarquelist()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Commits the items of the current load. For each row it lowers that item's stock column, then
    ''' copies the TEMP rows into t_embarquesCamioneta and deletes them from TEMP.
    ''' </summary>
    Public Sub transfemb()
        Dim ID As String = CamionetasEmbarques.TextBox4.Text
        Dim tablatemporal As New DataTable
        If TIPCON = 1 Then
            Dim comando2 As New OleDb.OleDbCommand
            comando2.Connection = DBACC
            Dim dafact As New OleDb.OleDbDataAdapter
            comando2.CommandText = "SELECT * from c_embarquesTEMP where Caja = ? AND ID = ?"
            comando2.Parameters.AddWithValue("?", SERIAL)
            comando2.Parameters.AddWithValue("?", ID)
            comando2.Connection = DBACC
            dafact = New OleDb.OleDbDataAdapter(comando2)
            dafact.Fill(tablatemporal)
            Dim codigo As String
            Dim cantidads As Integer
            Dim descontado As Integer
            ' Stock is held in one column per branch, named "suc" followed by idsucursal; this
            ' same name is used both to read the row and to build the UPDATE.
            Dim bodegas As String = "suc" & idsucursal
            Dim canttotal As Integer
            For Each dr As Data.DataRow In tablatemporal.Rows
                codigo = dr("Codigo").ToString
                ' The values come back as strings and are turned into Integer by implicit
                ' conversion; an empty or non-numeric value raises an exception and stops the loop
                ' partway through.
                cantidads = dr("Cantidad_Embarcada").ToString
                descontado = dr(bodegas).ToString
                ' The new stock is the branch column minus the shipped quantity; with 50 on hand
                ' and 8 shipped, 42 is written. A result below zero is not blocked.
                canttotal = descontado - cantidads

                comando2.Parameters.Clear()
                ' A column name cannot be passed as a parameter, so the branch column is joined
                ' into the SQL text, while the value and the code stay parameters.
                comando2.CommandText = "UPDATE t_productos SET " & bodegas & " = ? where codigo = ?"
                comando2.Parameters.AddWithValue("?", CStr(canttotal))
                comando2.Parameters.AddWithValue("?", codigo)
                comando2.ExecuteNonQuery()
            Next
            comando2.Parameters.Clear()
            ' Copies the load's rows from TEMP into t_embarquesCamioneta in one INSERT…SELECT, and
            ' this must come before the DELETE below.
            comando2.CommandText = "INSERT INTO t_embarquesCamioneta(Caja,ID, Codigo, Cantidad_Embarcada) SELECT Caja,ID, Codigo, Cantidad_Embarcada FROM t_embarquesCamionetaTEMP  where Caja = ? AND ID = ?"
            comando2.Parameters.AddWithValue("?", SERIAL)
            comando2.Parameters.AddWithValue("?", ID)
            comando2.ExecuteNonQuery()

            comando2.Parameters.Clear()
            ' Clears this load's TEMP rows only after they have been copied, so a failure in
            ' between leaves them in TEMP.
            comando2.CommandText = "DELETE FROM t_embarquesCamionetaTEMP where Caja = ? and ID = ?"
            comando2.Parameters.AddWithValue("?", SERIAL)
            comando2.Parameters.AddWithValue("?", ID)
            comando2.ExecuteNonQuery()
        Else
            ' Same sequence as the OleDb branch: read, lower stock per row, copy, delete, using
            ' named parameters on BDEXP.
            Dim comando2 As New SqlClient.SqlCommand
            comando2.Connection = BDEXP
            Dim dafact As New SqlClient.SqlDataAdapter
            comando2.CommandText = "SELECT * from c_embarquesTEMP where Caja = @Caja and ID = @ID"
            comando2.Parameters.AddWithValue("@Caja", SERIAL)
            comando2.Parameters.AddWithValue("@ID", ID)
            comando2.Connection = BDEXP
            dafact = New SqlClient.SqlDataAdapter(comando2)
            dafact.Fill(tablatemporal)
            Dim codigo As String
            Dim cantidads As Integer
            Dim descontado As Integer
            Dim bodegas As String = "suc" & idsucursal
            Dim canttotal As Integer
            For Each dr As Data.DataRow In tablatemporal.Rows
                codigo = dr("Codigo").ToString
                cantidads = dr("Cantidad_Embarcada").ToString
                descontado = dr(bodegas).ToString
                canttotal = descontado - cantidads

                comando2.Parameters.Clear()
                comando2.CommandText = "UPDATE t_productos SET " & bodegas & " = @Cantidad where codigo = @Codigo"
                comando2.Parameters.AddWithValue("@Cantidad", CStr(canttotal))
                comando2.Parameters.AddWithValue("@Codigo", codigo)
                comando2.ExecuteNonQuery()
            Next

            comando2.Parameters.Clear()
            comando2.CommandText = "INSERT INTO t_embarquesCamioneta(Caja,ID, Codigo, Cantidad_Embarcada) SELECT Caja,ID, Codigo, Cantidad_Embarcada FROM t_embarquesCamionetaTEMP  where Caja = @Caja AND ID = @ID"
            comando2.Parameters.AddWithValue("@Caja", SERIAL)
            comando2.Parameters.AddWithValue("@ID", ID)
            comando2.ExecuteNonQuery()

            comando2.Parameters.Clear()
            comando2.CommandText = "DELETE FROM t_embarquesCamionetaTEMP where Caja = @Caja and ID = @ID"
            comando2.Parameters.AddWithValue("@Caja", SERIAL)
            comando2.Parameters.AddWithValue("@ID", ID)
            comando2.ExecuteNonQuery()
        End If

    End Sub
    ''' <summary>
    ''' Reads this Caja's row in t_maquinas and sets embid and TextBox4 to IDcamionetasEMB + 1; it
    ''' only reserves the number, and nothing is written until embarqueclose.
    ''' </summary>
    Public Sub makeidembarque()
        Dim tablalim3 As New DataTable
        If TIPCON = 1 Then
            Dim comando2 As New OleDb.OleDbCommand
            Dim dafact As New OleDb.OleDbDataAdapter
            comando2.CommandText = "SELECT * FROM t_maquinas Where Nombre=?"
            comando2.Parameters.AddWithValue("?", SERIAL)
            comando2.Connection = DBACC
            dafact = New OleDb.OleDbDataAdapter(comando2)
            dafact.Fill(tablalim3)
        Else
            Dim comando2 As New SqlClient.SqlCommand
            Dim dafact As New SqlClient.SqlDataAdapter
            comando2.CommandText = "SELECT * FROM t_maquinas Where Nombre=@Caja"
            comando2.Parameters.AddWithValue("@Caja", SERIAL)
            comando2.Connection = BDEXP
            dafact = New SqlClient.SqlDataAdapter(comando2)
            dafact.Fill(tablalim3)
        End If
        ' Val turns an empty or non-numeric counter into 0, so the first load gets ID 1. If no
        ' t_maquinas row matches SERIAL, Rows(0) throws.
        Dim c2num3 As Integer = Val(tablalim3.Rows(0)("IDcamionetasEMB").ToString())
        c2num3 = c2num3 + 1
        embid = c2num3
        CamionetasEmbarques.TextBox4.Text = embid
    End Sub
    ''' <summary>
    ''' Deletes every TEMP item of this Caja whatever its ID, so items from any unfinished load on
    ''' this station are discarded.
    ''' </summary>
    Public Sub clearDATATEMPEMB()
        If TIPCON = 1 Then
            Dim comando4 As New OleDb.OleDbCommand
            comando4.Connection = DBACC
            comando4.CommandText = "DELETE FROM t_embarquesCamionetaTEMP where Caja = ?"
            comando4.Parameters.AddWithValue("?", SERIAL)
            comando4.ExecuteNonQuery()
        Else
            Dim comando4 As New SqlClient.SqlCommand
            comando4.Connection = BDEXP
            comando4.CommandText = "DELETE FROM t_embarquesCamionetaTEMP where Caja = @Caja"
            comando4.Parameters.AddWithValue("@Caja", SERIAL)
            comando4.ExecuteNonQuery()
        End If

    End Sub
    ''' <summary>
    ''' Adds one unit of the code scanned into TextBox1 to the current load. An existing line for
    ''' that code is incremented, a new line with quantity 1 is created only if the code exists in
    ''' t_productos, and an unknown code only shows a message.
    ''' </summary>
    Public Sub addlist()
        Dim cantidad As Integer = 1
        Dim codigo1 As String = CamionetasEmbarques.TextBox1.Text
        Dim ID As String = CamionetasEmbarques.TextBox4.Text
        ' Apostrophes become hyphens before lookup, so a typed code with an apostrophe is searched
        ' with a hyphen at that spot.
        codigo1 = codigo1.Replace("'", "-")
        Dim tablaem1 As New DataTable
        If TIPCON = 1 Then
            Dim comando1 As New OleDb.OleDbCommand
            Dim dafact1 As New OleDb.OleDbDataAdapter
            comando1.CommandText = "SELECT * from t_embarquesCamionetaTEMP where Caja = ? and Codigo= ? and ID = ?"
            comando1.Parameters.AddWithValue("?", SERIAL)
            comando1.Parameters.AddWithValue("?", codigo1)
            comando1.Parameters.AddWithValue("?", ID)
            comando1.Connection = DBACC
            dafact1 = New OleDb.OleDbDataAdapter(comando1)
            dafact1.Fill(tablaem1)
            ' No TEMP row yet for this code in this load, so the product table is checked before
            ' any insert.
            If tablaem1.Rows.Count = 0 Then
                comando1.Parameters.Clear()
                comando1.CommandText = "SELECT * from t_productos where Codigo= ?"
                comando1.Parameters.AddWithValue("?", codigo1)
                dafact1 = New OleDb.OleDbDataAdapter(comando1)
                ' The same DataTable is filled again; it had no rows from the first query, so any
                ' row now comes from t_productos.
                dafact1.Fill(tablaem1)
                If tablaem1.Rows.Count = 0 Then
                    MsgBox("El Producto no Existe en la Base de Datos", MsgBoxStyle.Critical)
                Else

                    comando1.Parameters.Clear()
                    comando1.CommandText = " INSERT INTO t_embarquesCamionetaTEMP ([Caja],[ID],[Codigo], [Cantidad_Embarcada] ) Values (?,?,?,?)"
                    comando1.Parameters.AddWithValue("?", SERIAL)
                    comando1.Parameters.AddWithValue("?", ID)
                    comando1.Parameters.AddWithValue("?", codigo1)
                    ' A new line always starts at 1 unit; later scans of the same code go through
                    ' the UPDATE branch.
                    comando1.Parameters.AddWithValue("?", CStr(cantidad))
                    comando1.ExecuteNonQuery()
                End If
            Else
                ' Each further scan adds one: a line at 3 is read, becomes 4 and is written back,
                ' so scanning a code five times gives 5.
                cantidad = tablaem1.Rows(0)("Cantidad_Embarcada").ToString()
                cantidad = cantidad + 1
                comando1.Parameters.Clear()
                comando1.CommandText = "UPDATE t_embarquesCamionetaTEMP SET Cantidad_Embarcada = ? where Caja = ? and Codigo = ? and ID = ?"
                comando1.Parameters.AddWithValue("?", CStr(cantidad))
                comando1.Parameters.AddWithValue("?", SERIAL)
                comando1.Parameters.AddWithValue("?", codigo1)
                comando1.Parameters.AddWithValue("?", ID)
                comando1.ExecuteNonQuery()
            End If
        Else
            Dim comando1 As New SqlClient.SqlCommand
            Dim dafact1 As New SqlClient.SqlDataAdapter
            comando1.CommandText = "SELECT * from t_embarquesCamionetaTEMP where Caja = @Caja and Codigo= @Codigo and ID = @ID"
            comando1.Parameters.AddWithValue("@Caja", SERIAL)
            comando1.Parameters.AddWithValue("@Codigo", codigo1)
            comando1.Parameters.AddWithValue("@ID", ID)
            comando1.Connection = BDEXP
            dafact1 = New SqlClient.SqlDataAdapter(comando1)
            dafact1.Fill(tablaem1)
            If tablaem1.Rows.Count = 0 Then
                comando1.Parameters.Clear()
                comando1.CommandText = "SELECT * from t_productos where Codigo= @Codigo"
                comando1.Parameters.AddWithValue("@Codigo", codigo1)
                dafact1 = New SqlClient.SqlDataAdapter(comando1)
                dafact1.Fill(tablaem1)
                If tablaem1.Rows.Count = 0 Then
                    MsgBox("El Producto no Existe en la Base de Datos", MsgBoxStyle.Critical)
                Else

                    comando1.Parameters.Clear()
                    comando1.CommandText = " INSERT INTO t_embarquesCamionetaTEMP ([Caja],[ID],[Codigo], [Cantidad_Embarcada] ) Values (@Caja,@ID,@Codigo,@Cantidad)"
                    comando1.Parameters.AddWithValue("@Caja", SERIAL)
                    comando1.Parameters.AddWithValue("@ID", ID)
                    comando1.Parameters.AddWithValue("@Codigo", codigo1)
                    comando1.Parameters.AddWithValue("@Cantidad", CStr(cantidad))
                    comando1.ExecuteNonQuery()
                End If
            Else
                cantidad = tablaem1.Rows(0)("Cantidad_Embarcada").ToString()
                cantidad = cantidad + 1
                comando1.Parameters.Clear()
                comando1.CommandText = "UPDATE t_embarquesCamionetaTEMP SET Cantidad_Embarcada = @Cantidad where Caja = @Caja and Codigo = @Codigo and ID = @ID"
                comando1.Parameters.AddWithValue("@Cantidad", CStr(cantidad))
                comando1.Parameters.AddWithValue("@Caja", SERIAL)
                comando1.Parameters.AddWithValue("@Codigo", codigo1)
                comando1.Parameters.AddWithValue("@ID", ID)
                comando1.ExecuteNonQuery()
            End If
        End If

        ' The scan box is emptied even when the code was not found, ready for the next scan, and
        ' the list is redrawn from TEMP.
        CamionetasEmbarques.TextBox1.Text = ""
        embarquelist()
    End Sub
    ''' <summary>
    ''' Removes the focused item's line from the open load after an OK/Cancel confirmation.
    ''' </summary>
    Public Sub delitememb()
        Dim CodigoE As String
        Try

            ' FocusedItem is Nothing when no row has focus; the exception that follows is caught
            ' and becomes the "select a record" message.
            CodigoE = CamionetasEmbarques.ListView1.Items.Item(CamionetasEmbarques.ListView1.FocusedItem.Index).SubItems.Item(0).Text
        Catch ex As Exception
            MsgBox("Selecciona Un Registro Primero", MsgBoxStyle.Information)
            Exit Sub
        End Try
        Dim bdeli As Integer = MsgBox("Estas Seguro de Eliminar este Articulo del Embarque?", MsgBoxStyle.OkCancel)
        If bdeli = MsgBoxResult.Ok Then
            Dim ID As String = CamionetasEmbarques.TextBox4.Text
            If TIPCON = 1 Then
                Dim comando4 As New OleDb.OleDbCommand
                comando4.Connection = DBACC
                ' Deletes the whole line for the code, whatever its quantity; to lower a quantity
                ' modicantemb is used instead.
                comando4.CommandText = "DELETE FROM t_embarquesCamionetaTEMP where Caja = ? and Codigo = ? and ID = ?"
                comando4.Parameters.AddWithValue("?", SERIAL)
                comando4.Parameters.AddWithValue("?", CodigoE)
                comando4.Parameters.AddWithValue("?", ID)
                comando4.ExecuteNonQuery()
            Else
                Dim comando4 As New SqlClient.SqlCommand
                comando4.Connection = BDEXP
                comando4.CommandText = "DELETE FROM t_embarquesCamionetaTEMP where Caja = @Caja and Codigo = @Codigo and ID = @ID"
                comando4.Parameters.AddWithValue("@Caja", SERIAL)
                comando4.Parameters.AddWithValue("@Codigo", CodigoE)
                comando4.Parameters.AddWithValue("@ID", ID)
                comando4.ExecuteNonQuery()
            End If
            MsgBox("Registro Eliminado Correctamente")

            embarquelist()
        End If
    End Sub
    ''' <summary>
    ''' Sets the focused line's quantity to a typed value, replacing it rather than adding to it.
    ''' </summary>
    Public Sub modicantemb()
        Dim CodigoE, cantidadrec As String
        Try

            CodigoE = CamionetasEmbarques.ListView1.Items.Item(CamionetasEmbarques.ListView1.FocusedItem.Index).SubItems.Item(0).Text
        Catch ex As Exception
            MsgBox("Selecciona Un Registro Primero", MsgBoxStyle.Information)
            Exit Sub
        End Try
        ' InputBox returns an empty string both when nothing is typed and when Cancel is pressed,
        ' and either way the method exits without a change.
        cantidadrec = InputBox("Escribe la cantidad...")

        If cantidadrec = "" Then
            Exit Sub
        Else
            ' IsNumeric also accepts values such as "-2" or "2.5", and these pass on to the
            ' UPDATE.
            If IsNumeric(cantidadrec) Then
                Dim ID As String = CamionetasEmbarques.TextBox4.Text
                If TIPCON = 1 Then
                    Dim comando13 As New OleDb.OleDbCommand
                    comando13.Connection = DBACC
                    comando13.CommandText = "UPDATE t_embarquesCamionetaTEMP SET Cantidad_Embarcada = ? where Caja = ? and Codigo = ? and ID = ?"
                    ' The typed text is sent unchanged as the parameter value; transfemb later
                    ' reads it back and converts it to Integer.
                    comando13.Parameters.AddWithValue("?", cantidadrec)
                    comando13.Parameters.AddWithValue("?", SERIAL)
                    comando13.Parameters.AddWithValue("?", CodigoE)
                    comando13.Parameters.AddWithValue("?", ID)
                    comando13.ExecuteNonQuery()
                Else
                    Dim comando13 As New SqlClient.SqlCommand
                    comando13.Connection = BDEXP
                    comando13.CommandText = "UPDATE t_embarquesCamionetaTEMP SET Cantidad_Embarcada = @Cantidad where Caja = @Caja and Codigo = @Codigo and ID = @ID"
                    comando13.Parameters.AddWithValue("@Cantidad", cantidadrec)
                    comando13.Parameters.AddWithValue("@Caja", SERIAL)
                    comando13.Parameters.AddWithValue("@Codigo", CodigoE)
                    comando13.Parameters.AddWithValue("@ID", ID)
                    comando13.ExecuteNonQuery()
                End If

                MsgBox("Registro Modificado Correctamente")

                embarquelist()
            Else
                MsgBox("Solo Se Admiten Valores Numericos", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Discards the open load by deleting its header row and its TEMP items; stock is only lowered
    ''' by transfemb at close, so nothing has to be put back.
    ''' </summary>
    Public Sub cancelemb()
        ' GroupBox2 is hidden by embarquelast and shown by embarquenew, so a hidden box means no
        ' load is open.
        If CamionetasEmbarques.GroupBox2.Visible = False Then
            MsgBox("No se puede eliminar un embarque cerrado", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim ID As String = CamionetasEmbarques.TextBox4.Text
        Dim bdelimovs As Integer
        bdelimovs = MsgBox("Estas Seguro de Cancelar este Embarque?", MsgBoxStyle.OkCancel)
        If bdelimovs = MsgBoxResult.Ok Then
            If TIPCON = 1 Then
                Dim comando12 As New OleDb.OleDbCommand
                comando12.Connection = DBACC
                comando12.CommandText = "DELETE FROM t_embarquesCamioneta_detalle where Caja = ? and ID = ?"
                comando12.Parameters.AddWithValue("?", SERIAL)
                comando12.Parameters.AddWithValue("?", ID)
                comando12.ExecuteNonQuery()

                ' Only the SQL text changes; the Caja and ID parameters from the first DELETE are
                ' still attached and bind in the same order.
                comando12.CommandText = "DELETE FROM t_embarquesCamionetaTEMP where Caja = ? and ID = ?"
                comando12.ExecuteNonQuery()
            Else
                Dim comando12 As New SqlClient.SqlCommand
                comando12.Connection = BDEXP
                comando12.CommandText = "DELETE FROM t_embarquesCamioneta_detalle where Caja = @Caja and ID = @ID"
                comando12.Parameters.AddWithValue("@Caja", SERIAL)
                comando12.Parameters.AddWithValue("@ID", ID)
                comando12.ExecuteNonQuery()

                comando12.CommandText = "DELETE FROM t_embarquesCamionetaTEMP where Caja = @Caja and ID = @ID"
                comando12.ExecuteNonQuery()
            End If
            MsgBox("Embarque N° " & ID & ", Cancelado Correctamente", MsgBoxStyle.Information)
            ' Returns the form to the closed state and redraws the list with the emptied ID.
            embarquelast()
            embarquelist()
        End If
    End Sub
    ''' <summary>
    ''' Fills ListView2 with vehicles from t_camionetasVR, leaving out any vehicle that still has a
    ''' header row with Verificado '0'.
    ''' </summary>
    Public Sub busclientemb()
        Dim tablali3 As New DataTable
        Dim tablavercam As New DataTable
        If TIPCON = 1 Then
            Dim comando3 As New OleDb.OleDbCommand
            Dim daproductos3 As New OleDb.OleDbDataAdapter
            comando3.CommandText = "SELECT * from t_camionetasVR"
            comando3.Connection = DBACC
            daproductos3 = New OleDb.OleDbDataAdapter(comando3)
            daproductos3.Fill(tablali3)
        Else
            Dim comando3 As New SqlClient.SqlCommand
            Dim daproductos3 As New SqlClient.SqlDataAdapter
            comando3.CommandText = "SELECT * from t_camionetasVR"
            comando3.Connection = BDEXP
            daproductos3 = New SqlClient.SqlDataAdapter(comando3)
            daproductos3.Fill(tablali3)
        End If
        CamionetasEmbarques.ListView2.Clear()
        Dim columnHeader15 As New ColumnHeader()
        Dim columnHeader16 As New ColumnHeader()
        columnHeader15.Text = "N° Camioneta"
        columnHeader15.Width = 120
        columnHeader16.Text = "Nombre de la Camioneta"
        columnHeader16.Width = 500
        CamionetasEmbarques.ListView2.Columns.Clear()
        CamionetasEmbarques.ListView2.Columns.Add(columnHeader15)
        CamionetasEmbarques.ListView2.Columns.Add(columnHeader16)
        CamionetasEmbarques.ListView2.View = View.Details
        ' One extra query runs per vehicle, so the number of round trips grows with the size of
        ' t_camionetasVR.
        For Each dr As Data.DataRow In tablali3.Rows
            ' The table is reused across iterations and has to be emptied, or rows from an earlier
            ' vehicle would hide the ones after it.
            tablavercam.Clear()
            If TIPCON = 1 Then
                Dim comando3 As New OleDb.OleDbCommand
                Dim daproductos3 As New OleDb.OleDbDataAdapter
                comando3.CommandText = "SELECT * from t_embarquesCamioneta_detalle where IDCamionetaE = ? And Verificado = '0'"
                comando3.Parameters.AddWithValue("?", dr("IDCamioneta").ToString())
                comando3.Connection = DBACC
                daproductos3 = New OleDb.OleDbDataAdapter(comando3)
                daproductos3.Fill(tablavercam)
            Else
                Dim comando3 As New SqlClient.SqlCommand
                Dim daproductos3 As New SqlClient.SqlDataAdapter
                comando3.CommandText = "SELECT * from t_embarquesCamioneta_detalle where IDCamionetaE = @IDCamioneta And Verificado = '0'"
                comando3.Parameters.AddWithValue("@IDCamioneta", dr("IDCamioneta").ToString())
                comando3.Connection = BDEXP
                daproductos3 = New SqlClient.SqlDataAdapter(comando3)
                daproductos3.Fill(tablavercam)
            End If
            ' A vehicle is listed only when it has no unverified load.
            If tablavercam.Rows.Count = 0 Then
                CamionetasEmbarques.ListView2.Items.Add(New ListViewItem(New String() {dr("IDCamioneta").ToString,
                                                                                                            dr("NombreCamioneta").ToString}))
            End If


        Next
    End Sub
    ''' <summary>
    ''' Refills ListView2 with vehicles whose NombreCamioneta matches TextBox6; unlike busclientemb
    ''' it does not leave out vehicles with unverified loads.
    ''' </summary>
    Public Sub busclientefiltro()
        Dim tablali3 As New DataTable
        Dim nombrecliente As String = CamionetasEmbarques.TextBox6.Text
        ' Apostrophes in the search text become hyphens before the LIKE pattern is built.
        nombrecliente = nombrecliente.Replace("'", "-")
        If TIPCON = 1 Then
            Dim comando3 As New OleDb.OleDbCommand
            Dim daproductos3 As New OleDb.OleDbDataAdapter
            comando3.CommandText = "SELECT * from t_camionetasVR where NombreCamioneta Like ?"
            ' RadioButton1 selects a prefix match ("abc%"); otherwise the pattern is "%abc%" and
            ' matches the text anywhere in the name.
            If CamionetasEmbarques.RadioButton1.Checked = True Then
                comando3.Parameters.AddWithValue("?", nombrecliente & "%")
            Else
                comando3.Parameters.AddWithValue("?", "%" & nombrecliente & "%")
            End If

            comando3.Connection = DBACC
            daproductos3 = New OleDb.OleDbDataAdapter(comando3)
            daproductos3.Fill(tablali3)
        Else
            Dim comando3 As New SqlClient.SqlCommand
            Dim daproductos3 As New SqlClient.SqlDataAdapter
            ' Only this SqlClient branch also requires OpenInv = '1'; the number 1 is joined into
            ' the SQL text, giving the literal '1'.
            comando3.CommandText = "SELECT * from t_camionetasVR where NombreCamioneta Like @Nombre and OpenInv = '" & 1 & "'"
            If CamionetasEmbarques.RadioButton1.Checked = True Then
                comando3.Parameters.AddWithValue("@Nombre", nombrecliente & "%")
            Else
                comando3.Parameters.AddWithValue("@Nombre", "%" & nombrecliente & "%")
            End If

            comando3.Connection = BDEXP
            daproductos3 = New SqlClient.SqlDataAdapter(comando3)
            daproductos3.Fill(tablali3)
        End If
        CamionetasEmbarques.ListView2.Clear()
        Dim columnHeader15 As New ColumnHeader()
        Dim columnHeader16 As New ColumnHeader()
        ' The headers here read "Cliente" although the rows are still IDCamioneta and
        ' NombreCamioneta, the same columns busclientemb shows.
        columnHeader15.Text = "N° Cliente"
        columnHeader15.Width = 120
        columnHeader16.Text = "Nombre del Cliente"
        columnHeader16.Width = 500
        CamionetasEmbarques.ListView2.Columns.Clear()
        CamionetasEmbarques.ListView2.Columns.Add(columnHeader15)
        CamionetasEmbarques.ListView2.Columns.Add(columnHeader16)
        CamionetasEmbarques.ListView2.View = View.Details
        For Each dr As Data.DataRow In tablali3.Rows

            CamionetasEmbarques.ListView2.Items.Add(New ListViewItem(New String() {dr("IDCamioneta").ToString,
                                         dr("NombreCamioneta").ToString}))

        Next
    End Sub
    ''' <summary>
    ''' Copies the vehicle number and name from the focused ListView2 row into TextBox5 and
    ''' TextBox7, where embarqueclose reads them, and also updates any header row already stored for
    ''' this ID and Caja.
    ''' </summary>
    Public Sub setclienteemb()
        Dim ID As String = CamionetasEmbarques.TextBox4.Text
        ' There is no Try here, so with no focused row FocusedItem is Nothing and a
        ' NullReferenceException propagates.
        Dim numcam As String = CamionetasEmbarques.ListView2.Items.Item(CamionetasEmbarques.ListView2.FocusedItem.Index).SubItems.Item(0).Text
        Dim nomcam As String = CamionetasEmbarques.ListView2.Items.Item(CamionetasEmbarques.ListView2.FocusedItem.Index).SubItems.Item(1).Text
        CamionetasEmbarques.TextBox5.Text = numcam
        CamionetasEmbarques.TextBox7.Text = nomcam
        If TIPCON = 1 Then
            Dim comando12 As New OleDb.OleDbCommand
            comando12.Connection = DBACC
            ' Matches only a header row that already exists for this ID and Caja; embarqueclose
            ' inserts that row, so while the load is still open the text boxes are what carry the
            ' choice.
            comando12.CommandText = "UPDATE t_embarquesCamioneta_detalle SET IDCamionetaE = ?, NombreCamioneta = ? where ID = ? and Caja = ?"
            comando12.Parameters.AddWithValue("?", numcam)
            comando12.Parameters.AddWithValue("?", nomcam)
            comando12.Parameters.AddWithValue("?", ID)
            comando12.Parameters.AddWithValue("?", SERIAL)
            comando12.ExecuteNonQuery()
        Else
            Dim comando12 As New SqlClient.SqlCommand
            comando12.Connection = BDEXP
            comando12.CommandText = "UPDATE t_embarquesCamioneta_detalle SET IDCamionetaE = @IDCamioneta,  NombreCamioneta = @Nombre where ID = @ID and Caja = @Caja"
            comando12.Parameters.AddWithValue("@IDCamioneta", numcam)
            comando12.Parameters.AddWithValue("@Nombre", nomcam)
            comando12.Parameters.AddWithValue("@ID", ID)
            comando12.Parameters.AddWithValue("@Caja", SERIAL)
            comando12.ExecuteNonQuery()
        End If

        ' Hides the vehicle picker once a vehicle has been chosen.
        CamionetasEmbarques.GroupBox1.Visible = False
    End Sub

End Module
