' Manages branch (sucursal) records and per-branch product stock for Windows Forms screens, using
' tables t_sucursales, t_productos and t_categorias. Every query picks its provider from the
' shared TIPCON flag: 1 runs an OleDb command with positional ? parameters over DBACC, and any
' other value runs a SqlClient command with named parameters over BDEXP. suclist searches
' branches, sucfill loads one into the edit form, and sucupdate saves it and returns to the list.
' On the stock screen the combos turn names into IDs held in StockSucursales.Label3 and Label5,
' and stock is read from and written to the column named "suc" plus that branch ID.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Module MODsucursales
    ''' <summary>
    ''' Gate for StockSucursaleslist: while it is 0 the stock list is left untouched. It starts at
    ''' 0, so code elsewhere must set it before the list can fill.
    ''' </summary>
    Public buscaSTOCKSUC As Integer = 0
    ''' <summary>
    ''' Searches branches whose Nombre starts with the text in sucursales.txtbusq by appending % for
    ''' a prefix LIKE, then rebuilds sucursales.ListView1 from the result ordered by IDMAT. An empty
    ''' search box gives the pattern "%" and so lists every branch.
    ''' </summary>
    Public Sub suclist()
        Dim ANCHOLIST As Integer
        Dim COLLUM1 As System.Windows.Forms.ColumnHeader
        Dim COLLUM2 As System.Windows.Forms.ColumnHeader
        Dim COLLUM3 As System.Windows.Forms.ColumnHeader
        Dim COLLUM4 As System.Windows.Forms.ColumnHeader
        Dim COLLUM5 As System.Windows.Forms.ColumnHeader
        Dim COLLUM6 As System.Windows.Forms.ColumnHeader
        Dim NEWTABLE As New DataTable
        Dim dtComando As OleDbCommand
        Dim dtAdaptador As OleDbDataAdapter
        Dim SQLCOMAND As SqlClient.SqlCommand
        Dim SQLADAPTADOR As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            dtComando = New OleDbCommand
            dtAdaptador = New OleDbDataAdapter
            ' OleDb binds by position, not by name, so the single ? takes the one parameter added
            ' next; the @Nombre name is only a label here.
            dtComando.CommandText = ("SELECT * from t_sucursales where Nombre LIKE ? order by IDMAT asc")
            dtComando.Parameters.AddWithValue("@Nombre", sucursales.txtbusq.Text & "%")
            dtComando.Connection = DBACC
            dtAdaptador = New OleDbDataAdapter(dtComando)
            Call dtAdaptador.Fill(NEWTABLE)
        Else
            SQLCOMAND = New SqlClient.SqlCommand
            SQLADAPTADOR = New SqlClient.SqlDataAdapter
            ' Same query with a named parameter for SqlClient. Both branches fill the same
            ' NEWTABLE, so the rest of the method works the same whichever provider ran.
            SQLCOMAND.CommandText = ("SELECT * from t_sucursales where Nombre LIKE @Nombre order by IDMAT asc")
            SQLCOMAND.Parameters.AddWithValue("@Nombre", sucursales.txtbusq.Text & "%")
            SQLCOMAND.Connection = BDEXP
            SQLADAPTADOR = New SqlClient.SqlDataAdapter(SQLCOMAND)
            Call SQLADAPTADOR.Fill(NEWTABLE)
        End If
        ' ListView.Clear removes both items and columns, so the headers are rebuilt on each call.
        sucursales.ListView1.Clear()
        COLLUM1 = New System.Windows.Forms.ColumnHeader
        COLLUM2 = New System.Windows.Forms.ColumnHeader
        COLLUM3 = New System.Windows.Forms.ColumnHeader
        COLLUM4 = New System.Windows.Forms.ColumnHeader
        COLLUM5 = New System.Windows.Forms.ColumnHeader
        COLLUM6 = New System.Windows.Forms.ColumnHeader
        ' Each of the six columns gets a sixth of the list width. Assigning the Double quotient to
        ' the Integer Width rounds it: a 605-pixel list gives 605/6 = 100.83, so each column is
        ' 101 pixels.
        ANCHOLIST = sucursales.ListView1.Width
        COLLUM1.Text = "ID"
        COLLUM1.Width = ANCHOLIST / 6
        COLLUM2.Text = "Nombre"
        COLLUM2.Width = ANCHOLIST / 6
        COLLUM3.Text = "Encargado"
        COLLUM3.Width = ANCHOLIST / 6
        COLLUM4.Text = "Telefono"
        COLLUM4.Width = ANCHOLIST / 6
        COLLUM5.Text = "E-Mail"
        COLLUM5.Width = ANCHOLIST / 6
        COLLUM6.Text = "Activo"
        COLLUM6.Width = ANCHOLIST / 6
        sucursales.ListView1.Columns.Clear()
        sucursales.ListView1.Columns.Add(COLLUM1)
        sucursales.ListView1.Columns.Add(COLLUM2)
        sucursales.ListView1.Columns.Add(COLLUM3)
        sucursales.ListView1.Columns.Add(COLLUM4)
        sucursales.ListView1.Columns.Add(COLLUM5)
        sucursales.ListView1.Columns.Add(COLLUM6)
        sucursales.ListView1.View = View.Details
        Dim NEWROW As DataRow
        Dim STATUS As String
        For Each NEWROW In NEWTABLE.Rows
            ' Activo is shown as SI only when its text is exactly "1". Any other value, including
            ' the empty text of a null, shows NO.
            STATUS = NEWROW("Activo").ToString
            If STATUS = "1" Then
                STATUS = "SI"
            Else
                STATUS = "NO"
            End If
            ' Item values follow the header order: ID, Nombre, Encargado, telefono, email, then
            ' the SI/NO flag. DataRow column lookup ignores case, so telefono also matches a
            ' Telefono column.
            sucursales.ListView1.Items.Add(New ListViewItem(New String() {NEWROW("ID").ToString, NEWROW("Nombre").ToString, NEWROW("Encargado").ToString, NEWROW("telefono").ToString, NEWROW("email").ToString, STATUS}))
        Next NEWROW
        showsucursales()
        ' Sizes the list after showsucursales so that it fills the form less one and a half group
        ' box heights. For example, a 600-pixel form with a 100-pixel GroupBox1 gives 600 - 150 =
        ' 450.
        sucursales.ListView1.Height = sucursales.Height - (sucursales.GroupBox1.Height * 1.5)
    End Sub
    ''' <summary>
    ''' Loads the branch whose ID is in sucursales.TextBox1 into the sucursalesalta edit form, then
    ''' replaces the list form with the edit form inside MainMenu. An empty TextBox1 only shows a
    ''' message and changes nothing.
    ''' </summary>
    Public Sub sucfill()
        Dim IDSUC As String = ""
        Dim ACTSUC As Integer
        Dim NEWTABLESUC As DataTable
        Dim dtComando As OleDbCommand
        Dim dtAdaptador As OleDbDataAdapter
        Dim dtCommand As SqlClient.SqlCommand
        Dim dtADAP As SqlClient.SqlDataAdapter
        Dim ERR As Exception
        IDSUC = sucursales.TextBox1.Text
        If IDSUC = "" Then
            MsgBox("Selecciona una Sucursal a editar", vbInformation, )
        Else
            NEWTABLESUC = New DataTable
            If TIPCON = 1 Then
                dtComando = New OleDbCommand
                dtAdaptador = New OleDbDataAdapter
                dtComando.CommandText = ("SELECT * from t_sucursales where ID = ?")
                dtComando.Parameters.AddWithValue("@ID", IDSUC)
                dtComando.Connection = DBACC
                dtAdaptador = New OleDbDataAdapter(dtComando)
                Call dtAdaptador.Fill(NEWTABLESUC)
            Else
                dtCommand = New SqlClient.SqlCommand
                dtADAP = New SqlClient.SqlDataAdapter
                dtCommand.CommandText = ("SELECT * from t_sucursales where ID = @ID")
                dtCommand.Parameters.AddWithValue("@ID", IDSUC)
                dtCommand.Connection = BDEXP
                dtADAP = New SqlClient.SqlDataAdapter(dtCommand)
                Call dtADAP.Fill(NEWTABLESUC)
            End If
            ' If the query returned no row, Rows(0) throws and the exception is kept in ERR
            ' without being shown. Boxes already copied keep their new values, later ones keep
            ' what the edit form held, and the form still opens. The same happens when activo is
            ' null, because its empty text can't convert to the Integer ACTSUC.
            Try
                sucursalesalta.TextBox1.Text = NEWTABLESUC.Rows(0).Item("ID").ToString
                sucursalesalta.TextBox2.Text = NEWTABLESUC.Rows(0).Item("Nombre").ToString
                sucursalesalta.TextBox3.Text = NEWTABLESUC.Rows(0).Item("Encargado").ToString
                sucursalesalta.TextBox4.Text = NEWTABLESUC.Rows(0).Item("telefono").ToString
                sucursalesalta.TextBox5.Text = NEWTABLESUC.Rows(0).Item("email").ToString
                ' The text of activo converts implicitly to Integer, so "1" becomes 1. If this
                ' line is not reached, ACTSUC stays 0 and the check box is left cleared.
                ACTSUC = NEWTABLESUC.Rows(0).Item("activo").ToString
            Catch ex As Exception
                ERR = ex
            End Try
            If ACTSUC = 1 Then
                sucursalesalta.CheckBox1.Checked = True
            Else
                sucursalesalta.CheckBox1.Checked = False
            End If
            ' All four MainMenu buttons are disabled while the edit form is open; sucupdate
            ' re-enables buttons 2 and 4 after a save.
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            ' Button1 on the edit form is made visible only on this edit path; sucupdate hides it
            ' again before disposing the form.
            sucursalesalta.Button1.Visible = True
            ' The list form is disposed before the edit form is shown. When sucupdate later uses
            ' the sucursales default instance again, it gets a new form because the old one is
            ' disposed.
            sucursales.Dispose()
            sucursalesalta.MdiParent = MainMenu
            sucursalesalta.StartPosition = "0,0"
            sucursalesalta.Left = 0
            sucursalesalta.Top = 0
            sucursalesalta.Show()
        End If
    End Sub
    ''' <summary>
    ''' Saves the fields from sucursalesalta back to the t_sucursales row whose ID is in its
    ''' TextBox1, after checking that name, manager, phone and email are not empty. The checks run
    ''' in that order and stop at the first empty field, focusing it, so nothing is written until
    ''' all four have text.
    ''' </summary>
    Public Sub sucupdate()
        Dim SUCID As String
        Dim SUCNAM As String
        Dim SUCENC As String
        Dim SUCTEL As String
        Dim SUCMAIL As String
        Dim SUCACT As String
        Dim dtComando As OleDbCommand
        Dim dtCommand As SqlClient.SqlCommand
        SUCID = sucursalesalta.TextBox1.Text
        SUCNAM = sucursalesalta.TextBox2.Text
        SUCENC = sucursalesalta.TextBox3.Text
        SUCTEL = sucursalesalta.TextBox4.Text
        SUCMAIL = sucursalesalta.TextBox5.Text
        ' The check box becomes the text "1" or "0", the same values that suclist and sucfill read
        ' back as active or not.
        If sucursalesalta.CheckBox1.Checked = True Then
            SUCACT = "1"
        Else
            SUCACT = "0"
        End If
        If SUCNAM = "" Then
            MsgBox("Favor de Escribir el Nombre de la sucursal", vbCritical, )
            sucursalesalta.TextBox2.Focus()
        Else
            If SUCENC = "" Then
                MsgBox("Favor de escribir el nombre del encargado", vbCritical, )
                sucursalesalta.TextBox3.Focus()
            Else
                If SUCTEL = "" Then
                    MsgBox("Favor de Escribir el telefono de la sucursal", vbCritical, )
                    sucursalesalta.TextBox4.Focus()
                Else
                    If SUCMAIL = "" Then
                        MsgBox("Favor de Escribir el email del encargado", vbCritical, )
                        sucursalesalta.TextBox5.Focus()
                    Else
                        ' Apostrophes are replaced with hyphens before saving, so "Loma'Sur" is
                        ' stored as "Loma-Sur". The values are still passed as parameters, so this
                        ' changes only the stored text.
                        SUCNAM = SUCNAM.Replace("'", "-")
                        SUCENC = SUCENC.Replace("'", "-")
                        SUCTEL = SUCTEL.Replace("'", "-")
                        SUCMAIL = SUCMAIL.Replace("'", "-")
                        If TIPCON = 1 Then
                            dtComando = New OleDbCommand
                            ' OleDb binds the ? markers by position, so the six AddWithValue calls
                            ' must stay in the order Nombre, Encargado, Telefono, email, activo,
                            ' ID. Reordering them would write values into the wrong columns.
                            dtComando.CommandText = ("UPDATE t_sucursales SET Nombre = ?, Encargado = ?, Telefono = ?, email = ?, activo = ? where ID = ? ")
                            dtComando.Parameters.AddWithValue("@Nombre", SUCNAM)
                            dtComando.Parameters.AddWithValue("@Encargado", SUCENC)
                            dtComando.Parameters.AddWithValue("@Telefono", SUCTEL)
                            dtComando.Parameters.AddWithValue("@email", SUCMAIL)
                            dtComando.Parameters.AddWithValue("@activo", SUCACT)
                            dtComando.Parameters.AddWithValue("@ID", SUCID)
                            dtComando.Connection = DBACC
                            ' ExecuteNonQuery needs DBACC to be open already. If no branch has
                            ' that ID, no row changes and no error is raised.
                            dtComando.ExecuteNonQuery()
                        Else
                            dtCommand = New SqlClient.SqlCommand
                            dtCommand.CommandText = ("UPDATE t_sucursales SET Nombre = @Nombre, Encargado = @Encargado, Telefono = @Telefono, email = @email, activo = @activo where ID = @ID ")
                            dtCommand.Parameters.AddWithValue("@Nombre", SUCNAM)
                            dtCommand.Parameters.AddWithValue("@Encargado", SUCENC)
                            dtCommand.Parameters.AddWithValue("@Telefono", SUCTEL)
                            dtCommand.Parameters.AddWithValue("@email", SUCMAIL)
                            dtCommand.Parameters.AddWithValue("@activo", SUCACT)
                            dtCommand.Parameters.AddWithValue("@ID", SUCID)
                            dtCommand.Connection = BDEXP
                            dtCommand.ExecuteNonQuery()
                        End If
                        ' After a save, MainMenu buttons 2 and 4 are re-enabled while 1 and 3 stay
                        ' disabled.
                        MainMenu.Button1.Enabled = False
                        MainMenu.Button2.Enabled = True
                        MainMenu.Button3.Enabled = False
                        MainMenu.Button4.Enabled = True
                        MsgBox("Sucursal Actualizada Correctamente", vbInformation, )
                        sucursalesalta.Button1.Visible = False
                        sucursalesalta.Dispose()
                        sucursales.MdiParent = MainMenu
                        sucursales.StartPosition = "0,0"
                        sucursales.Left = 0
                        sucursales.Top = 0
                        ' Clearing TextBox1 means a later sucfill reports that no branch is
                        ' selected until the user picks one again.
                        sucursales.TextBox1.Text = ""
                        sucursales.TextBox2.Text = ""
                        sucursales.Show()
                        sucursales.WindowState = FormWindowState.Maximized
                        ' Reloads the list through the same search as before so the saved changes
                        ' appear.
                        Call suclist()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up the Nombre of the branch whose ID is the shared idsucursal and stores it in the
    ''' shared namesucursal, which succombosSTOCK uses to preselect ComboBox1. With no matching row
    ''' namesucursal keeps its previous value; with several rows, the last one wins.
    ''' </summary>
    Public Sub sucFIND()
        Dim NEWTABLE As New DataTable
        Dim dtComando As OleDbCommand
        Dim dtAdaptador As OleDbDataAdapter
        Dim SQLCOMAND As SqlClient.SqlCommand
        Dim SQLADAPTADOR As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            dtComando = New OleDbCommand
            dtAdaptador = New OleDbDataAdapter
            dtComando.CommandText = ("SELECT Nombre from t_sucursales where ID = ?")
            ' Concatenating with "" passes idsucursal as a string, whatever type it is declared
            ' with.
            dtComando.Parameters.AddWithValue("@ID", "" & idsucursal)
            dtComando.Connection = DBACC
            dtAdaptador = New OleDbDataAdapter(dtComando)
            Call dtAdaptador.Fill(NEWTABLE)
        Else
            SQLCOMAND = New SqlClient.SqlCommand
            SQLADAPTADOR = New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = ("SELECT Nombre from t_sucursales where ID = @ID")
            SQLCOMAND.Parameters.AddWithValue("@ID", "" & idsucursal)
            SQLCOMAND.Connection = BDEXP
            SQLADAPTADOR = New SqlClient.SqlDataAdapter(SQLCOMAND)
            Call SQLADAPTADOR.Fill(NEWTABLE)
        End If
        Dim ROWTABLE As DataRow
        For Each ROWTABLE In NEWTABLE.Rows
            namesucursal = ROWTABLE("Nombre").ToString
        Next ROWTABLE
    End Sub
    ''' <summary>
    ''' Fills REPVentas.ListView1 with a fixed catalogue of nine sales reports, one name and
    ''' description per row, in columns of 250 and 700 pixels, then calls showREPVentasREP. No
    ''' database is queried, so the list is the same on every call.
    ''' </summary>
    Public Sub cargalistareportes()
        REPVentas.ListView1.Clear()
        Dim COLLUM1 As New System.Windows.Forms.ColumnHeader
        Dim COLLUM2 As New System.Windows.Forms.ColumnHeader
        COLLUM1.Text = "Nombre del Reporte"
        COLLUM1.Width = 250
        COLLUM2.Text = "Descripcion del Reporte"
        COLLUM2.Width = 700
        REPVentas.ListView1.Columns.Clear()
        REPVentas.ListView1.Columns.Add(COLLUM1)
        REPVentas.ListView1.Columns.Add(COLLUM2)
        REPVentas.ListView1.View = View.Details
        REPVentas.ListView1.Items.Add(New ListViewItem(New String() {"Ventas sin Facturar", "Generar Reporte: Ventas de Tickets y Remisiones sin Facturar"}))
        REPVentas.ListView1.Items.Add(New ListViewItem(New String() {"Ventas por Dia", "Generar Reporte: Desglose de ventas por dia (Tickets,Remisiones,Facturas)"}))
        REPVentas.ListView1.Items.Add(New ListViewItem(New String() {"Ventas Facturadas", "Generar Reporte: Ventas Facturadas"}))
        REPVentas.ListView1.Items.Add(New ListViewItem(New String() {"Ventas por Usuario", "Generar Reporte: Ventas por seleccion de usuario"}))
        REPVentas.ListView1.Items.Add(New ListViewItem(New String() {"Top Vendidos", "Generar Reporte: Top de Productos Vendidos"}))
        REPVentas.ListView1.Items.Add(New ListViewItem(New String() {"Articulos Vendidos", "Muestra los articulos que se vendieron  y su Stock actual por un rango de fechas. "}))
        REPVentas.ListView1.Items.Add(New ListViewItem(New String() {"Ventas con IVA", "Por seleccion de fechas da los totales de los articulos con IVA que se vendieron"}))
        REPVentas.ListView1.Items.Add(New ListViewItem(New String() {"Ventas sin IVA", "Por seleccion de fechas da los totales de los articulos sin IVA que se vendieron"}))
        REPVentas.ListView1.Items.Add(New ListViewItem(New String() {"Ganancias de Articulos Vendidos", "Muestra un catalogo de los articulos vendidos y sus ganancias en un rango de fechas"}))
        showREPVentasREP()
    End Sub
    ''' <summary>
    ''' Lists products of Tipo 2 whose Codigo or Descripcion starts with StockSucursales.txtbusq,
    ''' showing prices, unit, tax, reorder point, active flag and the stock held in the selected
    ''' branch's own column. It relies on comboseleSTOCK having put the branch ID in Label3 and on
    ''' comboseleCATSTOCK having put a category ID, or "-" for all, in Label5.
    ''' </summary>
    Public Sub StockSucursaleslist()
        Dim STATUS As String
        Dim ANCHOLIST As Integer
        Dim BUSCASTOCK As String
        If buscaSTOCKSUC = 0 Then
            Exit Sub
        Else
            ' The three selected-article boxes are cleared before anything else, so an earlier
            ' selection is dropped even if the branch check below then returns.
            StockSucursales.TextBox1.Clear()
            StockSucursales.TextBox2.Clear()
            StockSucursales.TextBox3.Clear()
            Dim NEWTABLESTOCK As New DataTable
            Dim BUSCARSTOCKSUC As String
            BUSCARSTOCKSUC = StockSucursales.txtbusq.Text
            ' Label3 must hold a number because it becomes part of a column name; for example, "3"
            ' gives the stock column suc3.
            If Not IsNumeric(StockSucursales.Label3.Text) Then
                MsgBox("Selecciona la Sucursal", vbInformation, )
                Exit Sub
            End If
            Dim SUCURSALID As String
            SUCURSALID = "suc" & StockSucursales.Label3.Text
            Dim CATID As String
            CATID = StockSucursales.Label5.Text
            If TIPCON = 1 Then
                Dim dtComando As OleDbCommand
                Dim dtAdaptador As OleDbDataAdapter
                dtComando = New OleDbCommand
                dtAdaptador = New OleDbDataAdapter
                If CATID = "-" Then
                    ' The branch column is named in the select list, so each branch needs its own
                    ' suc<ID> column in t_productos. The two ? markers take the same prefix
                    ' pattern in order, first for Codigo and then for Descripcion.
                    dtComando.CommandText = ("SELECT Activo,categoria,codigo,Descripcion,pre_venta,pre_ventaDOLLAR,Medida,impuesto,punto_reorden," & SUCURSALID & " from t_productos where (Codigo Like ? OR Descripcion Like ?) AND Tipo = '2' order by descripcion asc")
                    dtComando.Parameters.AddWithValue("@Codigo", BUSCARSTOCKSUC & "%")
                    dtComando.Parameters.AddWithValue("@Descripcion", BUSCARSTOCKSUC & "%")
                Else
                    dtComando.CommandText = ("SELECT Activo,categoria,codigo,Descripcion,pre_venta,pre_ventaDOLLAR,Medida,impuesto,punto_reorden," & SUCURSALID & " from t_productos where (Codigo Like ? OR Descripcion Like ?) AND Tipo = '2' AND categoria = ? order by descripcion asc")
                    dtComando.Parameters.AddWithValue("@Codigo", BUSCARSTOCKSUC & "%")
                    dtComando.Parameters.AddWithValue("@Descripcion", BUSCARSTOCKSUC & "%")
                    dtComando.Parameters.AddWithValue("@categoria", CATID)
                End If
                dtComando.Connection = DBACC
                dtAdaptador = New OleDbDataAdapter(dtComando)
                Call dtAdaptador.Fill(NEWTABLESTOCK)
            Else
                Dim dtCommand As SqlClient.SqlCommand
                Dim dtADAP As SqlClient.SqlDataAdapter
                dtCommand = New SqlClient.SqlCommand
                dtADAP = New SqlClient.SqlDataAdapter
                If CATID = "-" Then
                    ' SqlClient can reuse one named parameter, so @Busqueda serves both LIKE
                    ' tests.
                    dtCommand.CommandText = ("SELECT Activo,categoria,codigo,Descripcion,pre_venta,pre_ventaDOLLAR,Medida,impuesto,punto_reorden," & SUCURSALID & " from t_productos where (Codigo Like @Busqueda OR Descripcion Like @Busqueda) AND Tipo = '2' order by descripcion asc")
                    dtCommand.Parameters.AddWithValue("@Busqueda", BUSCARSTOCKSUC & "%")
                Else
                    dtCommand.CommandText = ("SELECT Activo,categoria,codigo,Descripcion,pre_venta,pre_ventaDOLLAR,Medida,impuesto,punto_reorden," & SUCURSALID & " from t_productos where (Codigo Like @Busqueda OR Descripcion Like @Busqueda) AND Tipo = '2' AND categoria = @categoria order by descripcion asc")
                    dtCommand.Parameters.AddWithValue("@Busqueda", BUSCARSTOCKSUC & "%")
                    dtCommand.Parameters.AddWithValue("@categoria", CATID)
                End If
                dtCommand.Connection = BDEXP
                dtADAP = New SqlClient.SqlDataAdapter(dtCommand)
                Call dtADAP.Fill(NEWTABLESTOCK)
            End If
            StockSucursales.ListView1.Clear()
            Dim COLLUM1 As System.Windows.Forms.ColumnHeader
            Dim COLLUM2 As System.Windows.Forms.ColumnHeader
            Dim COLLUM3 As System.Windows.Forms.ColumnHeader
            Dim COLLUM4 As System.Windows.Forms.ColumnHeader
            Dim COLLUM5 As System.Windows.Forms.ColumnHeader
            Dim COLLUM6 As System.Windows.Forms.ColumnHeader
            Dim COLLUM7 As System.Windows.Forms.ColumnHeader
            Dim COLLUM8 As System.Windows.Forms.ColumnHeader
            Dim COLLUM9 As System.Windows.Forms.ColumnHeader
            COLLUM1 = New System.Windows.Forms.ColumnHeader
            COLLUM2 = New System.Windows.Forms.ColumnHeader
            COLLUM3 = New System.Windows.Forms.ColumnHeader
            COLLUM4 = New System.Windows.Forms.ColumnHeader
            COLLUM5 = New System.Windows.Forms.ColumnHeader
            COLLUM6 = New System.Windows.Forms.ColumnHeader
            COLLUM7 = New System.Windows.Forms.ColumnHeader
            COLLUM8 = New System.Windows.Forms.ColumnHeader
            COLLUM9 = New System.Windows.Forms.ColumnHeader
            ANCHOLIST = StockSucursales.ListView1.Width
            COLLUM1.Text = "Codigo"
            ' Widths are fractions of the list width, rounded to Integer. A 780-pixel list gives
            ' Codigo 100, Descripcion 201, PrecioPesos 78, Activo 60 and 65 for each of the
            ' others.
            COLLUM1.Width = ANCHOLIST / 7.8
            COLLUM2.Text = "Descripcion"
            COLLUM2.Width = ANCHOLIST / 3.88
            COLLUM3.Text = "PrecioPesos"
            COLLUM3.Width = ANCHOLIST / 10
            COLLUM4.Text = "PrecioDolar"
            COLLUM4.Width = ANCHOLIST / 12
            COLLUM5.Text = "Impuesto"
            COLLUM5.Width = ANCHOLIST / 12
            COLLUM6.Text = "PuntoReOrden"
            COLLUM6.Width = ANCHOLIST / 12
            COLLUM7.Text = "Stock"
            COLLUM7.Width = ANCHOLIST / 12
            COLLUM8.Text = "Activo"
            COLLUM8.Width = ANCHOLIST / 13
            COLLUM9.Text = "Medida"
            COLLUM9.Width = ANCHOLIST / 12
            StockSucursales.ListView1.Columns.Clear()
            StockSucursales.ListView1.Columns.Add(COLLUM1)
            StockSucursales.ListView1.Columns.Add(COLLUM2)
            StockSucursales.ListView1.Columns.Add(COLLUM3)
            StockSucursales.ListView1.Columns.Add(COLLUM4)
            ' COLLUM9 (Medida) is added fifth so that the headers match the item arrays below,
            ' where Medida comes right after the two prices.
            StockSucursales.ListView1.Columns.Add(COLLUM9)
            StockSucursales.ListView1.Columns.Add(COLLUM5)
            StockSucursales.ListView1.Columns.Add(COLLUM6)
            StockSucursales.ListView1.Columns.Add(COLLUM7)
            StockSucursales.ListView1.Columns.Add(COLLUM8)
            ' The height is the form height less 1.3 group box heights; for example, 600 - 100 *
            ' 1.3 = 470.
            StockSucursales.ListView1.Height = (StockSucursales.Height - StockSucursales.GroupBox1.Height * 1.3)
            StockSucursales.ListView1.View = View.Details
            StockSucursales.ListView1.Items.Clear()
            Dim ROWTABLE As DataRow
            For Each ROWTABLE In NEWTABLESTOCK.Rows
                ' With a category chosen, each row's categoria is checked again against Label5
                ' even though the query already filtered on it. Only rows whose categoria text
                ' equals CATID exactly are shown.
                If CATID = "-" Then
                    STATUS = ROWTABLE("Activo").ToString
                    ' The Activo text is compared numerically with 1, so "1" shows SI and other
                    ' numbers show NO.
                    If STATUS = 1 Then
                        STATUS = "SI"
                    Else
                        STATUS = "NO"
                    End If
                    BUSCASTOCK = SUCURSALID
                    ' Prices go through FormatCurrency, which uses the current culture. Branch
                    ' stock goes through Val, so a null or empty column shows 0 and "12" shows 12.
                    StockSucursales.ListView1.Items.Add(New ListViewItem(New String() {ROWTABLE("Codigo").ToString, ROWTABLE("Descripcion").ToString, FormatCurrency(ROWTABLE("Pre_venta").ToString), FormatCurrency(ROWTABLE("pre_ventaDOLLAR").ToString), ROWTABLE("Medida").ToString, ROWTABLE("impuesto").ToString, ROWTABLE("punto_reorden").ToString, Val(ROWTABLE("" & BUSCASTOCK & "").ToString), STATUS}))
                Else
                    If ROWTABLE("categoria").ToString = CATID Then
                        STATUS = ROWTABLE("Activo").ToString
                        If STATUS = 1 Then
                            STATUS = "SI"
                        Else
                            STATUS = "NO"
                        End If
                        BUSCASTOCK = SUCURSALID
                        StockSucursales.ListView1.Items.Add(New ListViewItem(New String() {ROWTABLE("Codigo").ToString, ROWTABLE("Descripcion").ToString, FormatCurrency(ROWTABLE("Pre_venta").ToString), FormatCurrency(ROWTABLE("pre_ventaDOLLAR").ToString), ROWTABLE("Medida").ToString, ROWTABLE("impuesto").ToString, ROWTABLE("punto_reorden").ToString, Val(ROWTABLE("" & BUSCASTOCK & "").ToString), STATUS}))
                    End If
                End If
            Next ROWTABLE
            showarticulosSUC()
        End If
    End Sub
    ''' <summary>
    ''' Fills StockSucursales.ComboBox1 with the names of active branches (activo '1') in name
    ''' order, then sets its text to namesucursal. Calling sucFIND first therefore preselects the
    ''' current branch.
    ''' </summary>
    Public Sub succombosSTOCK()
        Dim NEWTABLE As New DataTable
        Dim dtComando As OleDbCommand
        Dim dtAdaptador As OleDbDataAdapter
        Dim SQLCOMAND As SqlClient.SqlCommand
        Dim SQLADAPTADOR As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            dtComando = New OleDbCommand
            dtAdaptador = New OleDbDataAdapter
            dtComando.CommandText = ("SELECT Nombre from t_sucursales where activo = '1' Order by Nombre ASC")
            dtComando.Connection = DBACC
            dtAdaptador = New OleDbDataAdapter(dtComando)
            Call dtAdaptador.Fill(NEWTABLE)
        Else
            SQLCOMAND = New SqlClient.SqlCommand
            SQLADAPTADOR = New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = ("SELECT Nombre from t_sucursales where activo = '1' Order by Nombre ASC")
            SQLCOMAND.Connection = BDEXP
            SQLADAPTADOR = New SqlClient.SqlDataAdapter(SQLCOMAND)
            Call SQLADAPTADOR.Fill(NEWTABLE)
        End If
        StockSucursales.ComboBox1.Items.Clear()
        Dim ROWTABLE As DataRow
        For Each ROWTABLE In NEWTABLE.Rows
            StockSucursales.ComboBox1.Items.Add("" & ROWTABLE("Nombre").ToString & "")
        Next ROWTABLE
        StockSucursales.ComboBox1.Text = namesucursal

    End Sub
    Public Sub succombosCATSTOCK()
        Dim NEWTABLE As New DataTable
        Dim dtComando As OleDbCommand
        Dim dtAdaptador As OleDbDataAdapter
        Dim SQLCOMAND As SqlClient.SqlCommand
        Dim SQLADAPTADOR As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            dtComando = New OleDbCommand
            dtAdaptador = New OleDbDataAdapter
            dtComando.CommandText = ("SELECT Nombre from t_categorias where TipoCAT = 2 Order by Nombre ASC")
            dtComando.Connection = DBACC
            dtAdaptador = New OleDbDataAdapter(dtComando)
            Call dtAdaptador.Fill(NEWTABLE)
        Else
            SQLCOMAND = New SqlClient.SqlCommand
            SQLADAPTADOR = New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = ("SELECT Nombre from t_categorias where TipoCAT = '2' Order by Nombre ASC")
            SQLCOMAND.Connection = BDEXP
            SQLADAPTADOR = New SqlClient.SqlDataAdapter(SQLCOMAND)
            Call SQLADAPTADOR.Fill(NEWTABLE)
        End If
        StockSucursales.ComboBox2.Items.Clear()
        StockSucursales.ComboBox2.Items.Add("MOSTRAR TODOS")
        Dim ROWTABLE As DataRow
        For Each ROWTABLE In NEWTABLE.Rows
            StockSucursales.ComboBox2.Items.Add("" & ROWTABLE("Nombre").ToString & "")
        Next ROWTABLE
        StockSucursales.ComboBox2.Text = "MOSTRAR TODOS"
    End Sub
    ''' <summary>
    ''' Turns the branch name chosen in ComboBox1 into its ID in StockSucursales.Label3, which the
    ''' stock list and both stock writers use to build the suc&lt;ID&gt; column name. A name with no
    ''' match leaves Label3 as it was; if names repeat, the last row's ID is kept.
    ''' </summary>
    Public Sub comboseleSTOCK()
        Dim NEWTABLE As New DataTable
        Dim dtComando As OleDbCommand
        Dim dtAdaptador As OleDbDataAdapter
        Dim SQLCOMAND As SqlClient.SqlCommand
        Dim SQLADAPTADOR As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            dtComando = New OleDbCommand
            dtAdaptador = New OleDbDataAdapter
            dtComando.CommandText = ("SELECT * from t_sucursales where Nombre = ?")
            dtComando.Parameters.AddWithValue("@Nombre", StockSucursales.ComboBox1.Text)
            dtComando.Connection = DBACC
            dtAdaptador = New OleDbDataAdapter(dtComando)
            Call dtAdaptador.Fill(NEWTABLE)
        Else
            SQLCOMAND = New SqlClient.SqlCommand
            SQLADAPTADOR = New SqlClient.SqlDataAdapter
            SQLCOMAND.CommandText = ("SELECT * from t_sucursales where Nombre = @Nombre")
            SQLCOMAND.Parameters.AddWithValue("@Nombre", StockSucursales.ComboBox1.Text)
            SQLCOMAND.Connection = BDEXP
            SQLADAPTADOR = New SqlClient.SqlDataAdapter(SQLCOMAND)
            Call SQLADAPTADOR.Fill(NEWTABLE)
        End If
        Dim ROWTABLE As DataRow
        For Each ROWTABLE In NEWTABLE.Rows
            StockSucursales.Label3.Text = ROWTABLE("ID").ToString
        Next ROWTABLE

    End Sub
    Public Sub comboseleCATSTOCK()
        Dim NEWTABLE As New DataTable
        Dim dtComando As OleDbCommand
        Dim dtAdaptador As OleDbDataAdapter
        Dim SQLCOMAND As SqlClient.SqlCommand
        Dim SQLADAPTADOR As SqlClient.SqlDataAdapter
        If StockSucursales.ComboBox2.Text = "MOSTRAR TODOS" Then
            StockSucursales.Label5.Text = "-"
        Else
            If TIPCON = 1 Then
                dtComando = New OleDbCommand
                dtAdaptador = New OleDbDataAdapter
                dtComando.CommandText = ("SELECT * from t_categorias where Nombre = ?")
                dtComando.Parameters.AddWithValue("@Nombre", StockSucursales.ComboBox2.Text)
                dtComando.Connection = DBACC
                dtAdaptador = New OleDbDataAdapter(dtComando)
                Call dtAdaptador.Fill(NEWTABLE)
            Else
                SQLCOMAND = New SqlClient.SqlCommand
                SQLADAPTADOR = New SqlClient.SqlDataAdapter
                SQLCOMAND.CommandText = ("SELECT * from t_categorias where Nombre = @Nombre")
                SQLCOMAND.Parameters.AddWithValue("@Nombre", StockSucursales.ComboBox2.Text)
                SQLCOMAND.Connection = BDEXP
                SQLADAPTADOR = New SqlClient.SqlDataAdapter(SQLCOMAND)
                Call SQLADAPTADOR.Fill(NEWTABLE)
            End If
            Dim ROWTABLE As DataRow
            For Each ROWTABLE In NEWTABLE.Rows
                StockSucursales.Label5.Text = ROWTABLE("ID").ToString
            Next ROWTABLE
        End If
    End Sub
    ''' <summary>
    ''' Opens SUCArtiMOD for the article selected on the stock screen, copying its three boxes
    ''' across and disabling MainMenu until a stock write succeeds. If TextBox1 is empty, only a
    ''' message is shown.
    ''' </summary>
    Public Sub sucursalesFILLSTOCK()
        If StockSucursales.TextBox1.Text = "" Then
            MsgBox("Selecciona un articulo antes de continuar", vbInformation, )
            Exit Sub
        Else
            MainMenu.Enabled = False
            SUCArtiMOD.TextBox1.Text = StockSucursales.TextBox1.Text
            SUCArtiMOD.TextBox2.Text = StockSucursales.TextBox2.Text
            SUCArtiMOD.TextBox3.Text = StockSucursales.TextBox3.Text
            ' The form is shown before TextBox4 is focused because a control on a hidden form
            ' can't take focus. TextBox4 is cleared so that a fresh quantity is typed.
            SUCArtiMOD.Show()

            SUCArtiMOD.TextBox4.Clear()
            SUCArtiMOD.TextBox4.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Adds the quantity in SUCArtiMOD.TextBox4 to the value in its TextBox3 and writes the sum to
    ''' the suc&lt;ID&gt; column of the product whose codigo is in TextBox1; for example, 12 plus 5
    ''' stores "17". The branch ID is read from StockSucursales.Label3 at the moment of the call.
    ''' </summary>
    Public Sub sucursalesSTOCKADD()
        Dim ACTUALIZARSUC As Integer
        Dim TOTALSTOCK As Integer
        Dim CANTIDADADD As Integer
        Dim SUCCOLUM As String = "suc" + StockSucursales.Label3.Text
        Try
            ' Val reads the leading number and returns 0 when there is none, so "abc" counts as 0
            ' and "7x" as 7. The Catch is reached only when the result doesn't fit in an Integer.
            ACTUALIZARSUC = Val(SUCArtiMOD.TextBox3.Text)
            CANTIDADADD = Val(SUCArtiMOD.TextBox4.Text)
            TOTALSTOCK = ACTUALIZARSUC + CANTIDADADD
        Catch ex As Exception
            MsgBox("Porfavor de ingresar solo valores numericos", vbExclamation, )
            Exit Sub
        End Try
        ' A database error goes to the error reporter: its text plus the method name is stored in
        ' ERRCAP, the screen is captured and EnvioError is shown. The method then returns with
        ' SUCArtiMOD still open and MainMenu still disabled.
        Try
            If TIPCON = 1 Then
                Dim dtComandoSTOCK As OleDbCommand
                dtComandoSTOCK = New OleDbCommand
                dtComandoSTOCK.CommandText = ("UPDATE t_productos SET " & SUCCOLUM & " = ? where codigo = ? ")
                ' The sum is sent as text. The order of the two AddWithValue calls must match the
                ' two ? markers.
                dtComandoSTOCK.Parameters.AddWithValue("@Stock", CStr(TOTALSTOCK))
                dtComandoSTOCK.Parameters.AddWithValue("@codigo", SUCArtiMOD.TextBox1.Text)
                dtComandoSTOCK.Connection = DBACC
                dtComandoSTOCK.ExecuteNonQuery()
            Else
                Dim dtCommanSTOCK As SqlClient.SqlCommand
                dtCommanSTOCK = New SqlClient.SqlCommand
                dtCommanSTOCK.CommandText = ("UPDATE t_productos SET " & SUCCOLUM & " = @Stock where codigo = @codigo ")
                dtCommanSTOCK.Parameters.AddWithValue("@Stock", CStr(TOTALSTOCK))
                dtCommanSTOCK.Parameters.AddWithValue("@codigo", SUCArtiMOD.TextBox1.Text)
                dtCommanSTOCK.Connection = BDEXP
                dtCommanSTOCK.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ERRCAP = ex.ToString + "ERROR EN sucursalesSTOCKADD"
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try
        ' On success the edit form is disposed, MainMenu is re-enabled and the stock list is
        ' rebuilt to show the new value. The list only reloads if buscaSTOCKSUC is not 0.
        MsgBox("Actualizado correctamente", vbInformation, )
        SUCArtiMOD.Dispose()
        MainMenu.Enabled = True
        StockSucursaleslist()
        StockSucursales.TextBox1.Clear()
        StockSucursales.TextBox2.Clear()
        StockSucursales.TextBox3.Clear()
    End Sub
    ''' <summary>
    ''' Replaces the branch stock of the product in SUCArtiMOD.TextBox1 with the quantity in
    ''' TextBox4, ignoring the current value; for example, 12 and 5 stores "5". Apart from that it
    ''' follows sucursalesSTOCKADD step for step, including its error handling and refresh.
    ''' </summary>
    Public Sub sucursalesSTOCKUPDATE()
        Dim ACTUALIZARSUC As Integer
        Dim SUCCOLUM As String = "suc" + StockSucursales.Label3.Text
        Try
            ' The same Val rule as in sucursalesSTOCKADD applies: text with no leading number
            ' becomes 0, which is then written as the new stock.
            ACTUALIZARSUC = Val(SUCArtiMOD.TextBox4.Text)
        Catch ex As Exception
            MsgBox("Porfavor de ingresar solo valores numericos", vbExclamation, )
            Exit Sub
        End Try
        Try
            If TIPCON = 1 Then
                Dim dtComandoSTOCK As OleDbCommand
                dtComandoSTOCK = New OleDbCommand
                dtComandoSTOCK.CommandText = ("UPDATE t_productos SET " & SUCCOLUM & " = ? where codigo = ? ")
                dtComandoSTOCK.Parameters.AddWithValue("@Stock", CStr(ACTUALIZARSUC))
                dtComandoSTOCK.Parameters.AddWithValue("@codigo", SUCArtiMOD.TextBox1.Text)
                dtComandoSTOCK.Connection = DBACC
                dtComandoSTOCK.ExecuteNonQuery()
            Else
                Dim dtCommanSTOCK As SqlClient.SqlCommand
                dtCommanSTOCK = New SqlClient.SqlCommand
                dtCommanSTOCK.CommandText = ("UPDATE t_productos SET " & SUCCOLUM & " = @Stock where codigo = @codigo ")
                dtCommanSTOCK.Parameters.AddWithValue("@Stock", CStr(ACTUALIZARSUC))
                dtCommanSTOCK.Parameters.AddWithValue("@codigo", SUCArtiMOD.TextBox1.Text)
                dtCommanSTOCK.Connection = BDEXP
                dtCommanSTOCK.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ERRCAP = ex.ToString + "ERROR EN sucursalesSTOCKUPDATE"
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try
        MsgBox("Actualizado correctamente", vbInformation, )
        SUCArtiMOD.Dispose()
        MainMenu.Enabled = True
        StockSucursaleslist()
        StockSucursales.TextBox1.Clear()
        StockSucursales.TextBox2.Clear()
        StockSucursales.TextBox3.Clear()
    End Sub
End Module
