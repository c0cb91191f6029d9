''' <summary>
''' Loads, lists, edits and saves product records in t_productos and their lookup tables
''' (categories, measures, taxes, suppliers, component links), driving the product list form
''' articulos, the edit form articulosalta and the Artilist picker. Each query is written twice:
''' through OleDb on DBACC when TIPCON is 1, otherwise through SqlClient on BDEXP, and only the
''' SqlClient path reads or writes the web columns. artfill fills the edit form from a chosen code;
''' artupdate or artnew validate and write it back, then reopen the list and rerun the last search
''' named by buscarpor and buscalet. Stock is read from the per-branch column "suc" plus idsucursal.
''' </summary>
Module MODarticulos
    ''' <summary>
    ''' Search text or category ID that artupdate and artnew put back into the list form when they
    ''' rerun the last search: with buscarpor 0 it goes into TextBox3 as the prefix, with 1 into
    ''' Label3 as the category filter.
    ''' </summary>
    Public buscalet As String
    ''' <summary>
    ''' Index of the list row that artupdate and artnew colour DarkOrange, select and focus after
    ''' refreshing the list; an index past the end of the refreshed list raises inside a Try and is
    ''' ignored, so nothing is marked.
    ''' </summary>
    Public situadoarti As Integer = 0
    ''' <summary>
    ''' Category names found by rellenacategorias: fillcat is the product's own category name and
    ''' fillcatMASTER the name of the category its IDMASTER points to; they end up as the text of
    ''' ComboBox2 and ComboBox6 on the edit form.
    ''' </summary>
    Public fillcatMASTER, fillcat As String
    ''' <summary>
    ''' IDfillcat is set by artfill from the product's Categoria and has to be set before
    ''' rellenacategorias runs, since that Sub searches by it; IDfillcatMASTER is the parent ID
    ''' rellenacategorias reads from the matching category row.
    ''' </summary>
    Public IDfillcatMASTER, IDfillcat, identiid As String
    Dim artid As String
    ''' <summary>
    ''' Which search artupdate and artnew rerun after saving: 0 is a prefix search on buscalet
    ''' through artlist, 1 the category list for the ID in buscalet through artlistcat, 2 the full
    ''' list through artlist with an empty prefix. Any other value reruns nothing.
    ''' </summary>
    Public buscarpor As Integer = 0
    ''' <summary>
    ''' Running sum of the branch stock column over all of t_productos; articulosbusqtotal only adds
    ''' to it, so a caller zeroes it first, as artlist and artlistcat do.
    ''' </summary>
    Dim articulostotales As Integer = 0
    ''' <summary>
    ''' Sum of the branch stock over the rows artlistcat lists, shown in articulos.TextBox5 next to
    ''' the all-products total.
    ''' </summary>
    Dim articuloscat As Integer = 0
    ''' <summary>
    ''' Section number that artlist uses when paging is on. With 250 rows, section 2 shows rows 51
    ''' to 75.
    ''' </summary>
    Public IDSeccionArti As Integer = 0
    ''' <summary>
    ''' Gate for artlist and artlistcat: while it is 0 both return at once, leaving the list, its
    ''' columns and both total boxes as they were.
    ''' </summary>
    Public LOADARTICULOSID As Integer = 0

    ''' <summary>
    ''' Fills articulos.ListView1 with products whose code or description begins with the text in
    ''' TextBox3, sorted by description, optionally showing only one tenth of the rows, then shows
    ''' the all-products branch stock total in TextBox4. TextBox4 and TextBox5 read "-" while it
    ''' runs, and TextBox5 is not refilled here, so it keeps the dash after a text search.
    ''' </summary>
    Public Sub artlist()
        If LOADARTICULOSID = 0 Then
            Exit Sub
        End If
        articulostotales = 0
        articuloscat = 0
        articulos.TextBox4.Text = "-"
        articulos.TextBox5.Text = "-"
        Dim consultarticulo As New DataTable
        Dim olecmdarticulo As OleDb.OleDbCommand
        Dim oleadaparticulo As OleDb.OleDbDataAdapter
        Dim sqlcmdarticulo As SqlClient.SqlCommand
        Dim sqladaparticulo As SqlClient.SqlDataAdapter
        ' Both parameters get the same prefix pattern: typing "AB" becomes "AB%", matching codes
        ' or descriptions that start with AB, and an empty box gives "%", which matches every row.
        Dim buscador As String = articulos.TextBox3.Text
        If TIPCON = 1 Then
            olecmdarticulo = New OleDb.OleDbCommand
            oleadaparticulo = New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT Activo,codigo,Descripcion,pre_venta,pre_ventaDOLLAR,Medida,impuesto,punto_reorden,suc1,suc2,suc3,suc4,suc5,suc6,suc7,suc8,suc9,suc10 from t_productos where Codigo Like @buscador1 OR Descripcion Like @buscador2 order by descripcion asc"
            olecmdarticulo.Parameters.AddWithValue("@buscador1", buscador & "%")
            olecmdarticulo.Parameters.AddWithValue("@buscador2", buscador & "%")
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            sqlcmdarticulo = New SqlClient.SqlCommand
            sqladaparticulo = New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT Activo,codigo,Descripcion,pre_venta,pre_ventaDOLLAR,Medida,impuesto,punto_reorden,suc1,suc2,suc3,suc4,suc5,suc6,suc7,suc8,suc9,suc10 from t_productos where Codigo Like @buscador1 OR Descripcion Like @buscador2 order by descripcion asc"
            sqlcmdarticulo.Parameters.AddWithValue("@buscador1", buscador & "%")
            sqlcmdarticulo.Parameters.AddWithValue("@buscador2", buscador & "%")
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If
        ' Clear removes both the items and the column headers, which is why the headers are
        ' rebuilt from scratch on every call.
        articulos.ListView1.Clear()
        Dim col0 As New ColumnHeader
        Dim col1 As New ColumnHeader
        Dim col2 As New ColumnHeader
        Dim col3 As New ColumnHeader
        Dim col4 As New ColumnHeader
        Dim col5 As New ColumnHeader
        Dim col6 As New ColumnHeader
        Dim col7 As New ColumnHeader
        Dim col8 As New ColumnHeader
        Dim listwi As Integer
        ' Column widths are fractions of the list's current width, and each Double result is
        ' rounded when stored in the Integer Width. With a 780-pixel list Codigo gets 780 / 7.8 =
        ' 100, Descripcion 780 / 3.88 ≈ 201.03, stored as 201, PrecioPesos 78, each twelfth 65 and
        ' Activo 780 / 13 = 60.
        listwi = articulos.ListView1.Width

        col0.Text = "Codigo"
        col0.Width = listwi / 7.8
        col1.Text = "Descripcion"
        col1.Width = listwi / 3.88
        col2.Text = "PrecioPesos"
        col2.Width = listwi / 10
        col3.Text = "PrecioDolar"
        col3.Width = listwi / 12
        col4.Text = "Impuesto"
        col4.Width = listwi / 12
        col5.Text = "PuntoReOrden"
        col5.Width = listwi / 12
        col6.Text = "Stock"
        col6.Width = listwi / 12
        col7.Text = "Activo"
        col7.Width = listwi / 13
        col8.Text = "Medida"
        col8.Width = listwi / 12

        articulos.ListView1.Columns.Clear()
        articulos.ListView1.Columns.Add(col0)
        articulos.ListView1.Columns.Add(col1)
        articulos.ListView1.Columns.Add(col2)
        articulos.ListView1.Columns.Add(col3)
        ' Columns are added in display order, not declaration order: Medida (col8) goes fifth,
        ' between the dollar price and the tax, which is the order of the values in each
        ' ListViewItem below. Moving a header means moving the matching value too.
        articulos.ListView1.Columns.Add(col8)
        articulos.ListView1.Columns.Add(col4)
        articulos.ListView1.Columns.Add(col5)
        articulos.ListView1.Columns.Add(col6)
        articulos.ListView1.Columns.Add(col7)

        ' Leaves room for GroupBox1 by taking 1.3 times its height off the form's height: a
        ' 600-pixel form with a 100-pixel group box gives a 470-pixel list.
        articulos.ListView1.Height = articulos.Height - articulos.GroupBox1.Height * 1.3

        articulos.ListView1.View = View.Details

        Dim activo As String
        Dim stock As String
        ' Counts every matching row before any paging, so the size of each tenth depends on the
        ' whole result, not on what is shown.
        Dim totalrecords As Integer = consultarticulo.Rows.Count
        ' ChecBoxSeccion is 1 only when paging applies; the loop below tests it for every row to
        ' choose between the section filter and listing everything.
        Dim ChecBoxSeccion As Integer = 0
        Dim inicialseccion As Integer = 0
        Dim finalseccion As Integer = 0
        Dim contadorseccion As Integer = 0

        ' Paging applies only when CheckBox1 is checked and there are more than 100 rows; the list
        ' is cut into tenths. With 250 rows Seccion is 25, and IDSeccionArti 2 gives rows 51 to
        ' 75, counting from 1. The Double-to-Integer conversion rounds half to even, so 105 rows
        ' give sections of 10.
        If articulos.CheckBox1.Checked = True Then
            If totalrecords > 100 Then
                ChecBoxSeccion = 1
                Dim Seccion As Integer = 0
                Seccion = totalrecords / 10
                inicialseccion = IDSeccionArti * Seccion
                finalseccion = inicialseccion + Seccion
            Else
                ChecBoxSeccion = 0
            End If
        Else
            ChecBoxSeccion = 0
        End If

        ' col is the 1-based position of the current row in the query result, counted whether or
        ' not the row is shown; the section bounds are compared against it.
        Dim col As Integer = 1
        For Each reg As DataRow In consultarticulo.Rows
            If ChecBoxSeccion = 1 Then
                ' A row is shown when inicialseccion < col ≤ finalseccion. With 250 rows Seccion
                ' is 25, so IDSeccionArti 0 shows rows 1 to 25 and IDSeccionArti 9 shows rows 226
                ' to 250.
                If col > inicialseccion And col <= finalseccion Then
                    activo = reg("Activo").ToString
                    ' Activo is compared with 1 as a number, so it has to hold numeric text; 1
                    ' shows SI and any other number shows NO.
                    If activo = 1 Then
                        activo = "SI"
                    Else
                        activo = "NO"
                    End If
                    stock = "suc" & idsucursal.ToString
                    ' Values follow the header order set above: code, description, both prices in
                    ' the current culture's currency format, Medida, tax, reorder point, branch
                    ' stock and the SI/NO flag. Val reads the leading number of the stock text, so
                    ' a blank stock shows 0. The stock column is suc plus idsucursal, which must
                    ' be one of suc1 to suc10 named in the SELECT or the lookup raises.
                    articulos.ListView1.Items.Add(New ListViewItem(New String() {reg("Codigo").ToString, reg("Descripcion").ToString, FormatCurrency(reg("Pre_venta").ToString), FormatCurrency(reg("pre_ventaDOLLAR").ToString), reg("Medida").ToString, reg("impuesto").ToString, reg("punto_reorden").ToString, Val(reg("suc" & idsucursal & "").ToString), activo}))
                    ' Stops reading rows once the last row of the section has been added, since
                    ' every later row lies outside it.
                    If col >= finalseccion Then
                        Exit For
                    End If
                End If
            Else
                ' Unpaged branch: every matching row is listed with the same values and order as
                ' the paged branch.
                activo = reg("Activo").ToString
                If activo = 1 Then
                    activo = "SI"
                Else
                    activo = "NO"
                End If
                stock = "suc" & idsucursal.ToString
                articulos.ListView1.Items.Add(New ListViewItem(New String() {reg("Codigo").ToString, reg("Descripcion").ToString, FormatCurrency(reg("Pre_venta").ToString), FormatCurrency(reg("pre_ventaDOLLAR").ToString), reg("Medida").ToString, reg("impuesto").ToString, reg("punto_reorden").ToString, Val(reg("suc" & idsucursal & "").ToString), activo}))
            End If
            col = col + 1
        Next
        ' articulostotales was zeroed at the top of this Sub, so the figure shown is the stock of
        ' every product in this branch, not just of the listed ones.
        articulosbusqtotal()
        articulos.TextBox4.Text = articulostotales
        showarticulos()
        articulos.ListView1.Visible = True
    End Sub
    ''' <summary>
    ''' Lists the products whose Categoria equals the category ID in articulos.Label3, sorted by
    ''' description, with no paging. Besides the all-products total in TextBox4 it sums the branch
    ''' stock of the listed rows into articuloscat for TextBox5.
    ''' </summary>
    Public Sub artlistcat()
        If LOADARTICULOSID = 0 Then
            Exit Sub
        End If
        Dim consultarticulo As New DataTable
        Dim olecmdarticulo As OleDb.OleDbCommand
        Dim oleadaparticulo As OleDb.OleDbDataAdapter
        Dim sqlcmdarticulo As SqlClient.SqlCommand
        Dim sqladaparticulo As SqlClient.SqlDataAdapter

        ' Both counters are zeroed because articulosbusqtotal and the loop below only ever add to
        ' them; without this a second call would show doubled totals.
        articulostotales = 0
        articuloscat = 0

        If TIPCON = 1 Then
            olecmdarticulo = New OleDb.OleDbCommand
            oleadaparticulo = New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT Codigo,Descripcion,Pre_venta,pre_ventaDOLLAR,Medida,impuesto,punto_reorden,suc1,suc2,suc3,suc4,suc5,suc6,suc7,suc8,suc9,suc10,Activo from t_productos where Categoria = @categoria order by descripcion asc"
            ' Label3 holds a category ID, not a name; buscategoria3 puts it there from the chosen
            ' name, and artupdate and artnew copy buscalet into it before calling this Sub.
            olecmdarticulo.Parameters.AddWithValue("@categoria", articulos.Label3.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            sqlcmdarticulo = New SqlClient.SqlCommand
            sqladaparticulo = New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT Codigo,Descripcion,Pre_venta,pre_ventaDOLLAR,Medida,impuesto,punto_reorden,suc1,suc2,suc3,suc4,suc5,suc6,suc7,suc8,suc9,suc10,Activo from t_productos where Categoria = @categoria order by descripcion asc"
            sqlcmdarticulo.Parameters.AddWithValue("@categoria", articulos.Label3.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If
        articulos.ListView1.Clear()
        Dim col0 As New ColumnHeader
        Dim col1 As New ColumnHeader
        Dim col2 As New ColumnHeader
        Dim col3 As New ColumnHeader
        Dim col4 As New ColumnHeader
        Dim col5 As New ColumnHeader
        Dim col6 As New ColumnHeader
        Dim col7 As New ColumnHeader
        Dim col8 As New ColumnHeader
        Dim listwi As Integer
        listwi = articulos.ListView1.Width

        col0.Text = "Codigo"
        col0.Width = listwi / 7.8
        col1.Text = "Descripcion"
        col1.Width = listwi / 3.88
        col2.Text = "PrecioPesos"
        col2.Width = listwi / 10
        col3.Text = "PrecioDolar"
        col3.Width = listwi / 12
        col4.Text = "Impuesto"
        col4.Width = listwi / 12
        col5.Text = "PuntoReOrden"
        col5.Width = listwi / 12
        col6.Text = "Stock"
        col6.Width = listwi / 12
        col7.Text = "Activo"
        ' Same headers and widths as artlist except Activo, which gets a twelfth of the width here
        ' instead of a thirteenth.
        col7.Width = listwi / 12
        col8.Text = "Medida"
        col8.Width = listwi / 12

        articulos.ListView1.Columns.Clear()
        articulos.ListView1.Columns.Add(col0)
        articulos.ListView1.Columns.Add(col1)
        articulos.ListView1.Columns.Add(col2)
        articulos.ListView1.Columns.Add(col3)
        articulos.ListView1.Columns.Add(col8)
        articulos.ListView1.Columns.Add(col4)
        articulos.ListView1.Columns.Add(col5)
        articulos.ListView1.Columns.Add(col6)
        articulos.ListView1.Columns.Add(col7)

        ' Unlike artlist, the list height is not recalculated here, so it keeps whatever height it
        ' last had.
        articulos.ListView1.View = View.Details

        Dim activo As String
        Dim stock As String

        For Each reg As DataRow In consultarticulo.Rows
            stock = "suc" & idsucursal.ToString
            ' Val reads the leading number of the stock text, so "12" adds 12 and a blank adds 0;
            ' unlike artlist, the cell below shows the stock text as stored rather than Val's
            ' number.
            articuloscat = articuloscat + Val(reg("suc" & idsucursal & "").ToString)
            activo = reg("Activo").ToString
            If activo = 1 Then
                activo = "SI"
            Else
                activo = "NO"
            End If
            articulos.ListView1.Items.Add(New ListViewItem(New String() {reg("Codigo").ToString, reg("Descripcion").ToString, FormatCurrency(reg("Pre_venta").ToString), FormatCurrency(reg("pre_ventaDOLLAR").ToString), reg("Medida").ToString, reg("impuesto").ToString, reg("punto_reorden").ToString, (reg("suc" & idsucursal & "").ToString), activo}))
        Next
        articulosbusqtotal()
        articulos.TextBox4.Text = articulostotales
        articulos.TextBox5.Text = articuloscat
        showarticulos()

    End Sub
    ''' <summary>
    ''' Reads the branch stock column of every product and adds each value to articulostotales
    ''' without resetting it first, so the caller's zeroing decides whether the result is a fresh
    ''' total. With stocks 5, 0 and blank the sum grows by 5.
    ''' </summary>
    Public Sub articulosbusqtotal()
        Dim consultarticulos As New DataTable
        Dim stock As String
        stock = "suc" & idsucursal.ToString
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            ' The column name is joined into the SQL text rather than passed as a parameter,
            ' because parameters can carry only values, not column names; idsucursal therefore has
            ' to be a bare branch number.
            olecmdarticulo.CommandText = "SELECT " & stock & " from t_productos"
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulos)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT " & stock & " from t_productos"
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulos)
        End If
        ' Val turns each stored stock into a number, treating blank or non-numeric text as 0, so
        ' such rows add nothing.
        For Each reg As DataRow In consultarticulos.Rows
            articulostotales = articulostotales + Val(reg("suc" & idsucursal & "").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Opens the edit form for the product whose code is in articulos.TextBox1: loads the row,
    ''' fills the lookup combos, copies each field into articulosalta, sets control visibility by
    ''' product type, locks the code box, lists linked components and shows the edit form in place
    ''' of the list. An empty code only shows a message.
    ''' </summary>
    Public Sub artfill()
        Dim buscador As String = ""
        buscador = articulos.TextBox1.Text
        If buscador = "" Then
            MsgBox("Selecciona un Articulo a editar", MsgBoxStyle.Information)
        Else
            Dim consultarticulo As New DataTable
            If TIPCON = 1 Then
                Dim olecmdarticulo As New OleDb.OleDbCommand
                Dim oleadaparticulo As New OleDb.OleDbDataAdapter
                ' SELECT * so that every column, IMAGEN and the web columns included, is on hand
                ' for the assignments below.
                olecmdarticulo.CommandText = "SELECT * from t_productos where Codigo = @codigo"
                olecmdarticulo.Parameters.AddWithValue("@codigo", buscador)
                olecmdarticulo.Connection = DBACC
                oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
                oleadaparticulo.Fill(consultarticulo)
            Else
                Dim sqlcmdarticulo As New SqlClient.SqlCommand
                Dim sqladaparticulo As New SqlClient.SqlDataAdapter
                sqlcmdarticulo.CommandText = "SELECT * from t_productos where Codigo = @codigo"
                sqlcmdarticulo.Parameters.AddWithValue("@codigo", buscador)
                sqlcmdarticulo.Connection = BDEXP
                sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
                sqladaparticulo.Fill(consultarticulo)
            End If

            ' Item lists are loaded before any combo text is set below: master categories into
            ' ComboBox6, measures into ComboBox3, taxes into ComboBox4 and suppliers into
            ' ComboBox5.
            combocatmaster()
            combart2()
            combart3()
            combart4()

            ' The code has to exist in t_productos: with no matching row Rows(0) raises and
            ' nothing below runs. Label2 keeps the product type that artupdate saves and checks
            ' against "0".
            articulosalta.Label2.Text = consultarticulo.Rows(0).Item("Tipo").ToString
            articulosalta.TextBox1.Text = consultarticulo.Rows(0).Item("codigo").ToString
            articulosalta.TextBox2.Text = consultarticulo.Rows(0).Item("descripcion").ToString

            ' Kept in the module so rellenacategorias, called further down, can turn this category
            ' ID into the category and parent names.
            IDfillcat = consultarticulo.Rows(0).Item("Categoria").ToString
            ' Label14 and Label15 hold the category and supplier IDs; artupdate and artnew save
            ' these labels, not the text of the combos.
            articulosalta.Label14.Text = consultarticulo.Rows(0).Item("Categoria").ToString
            articulosalta.Label15.Text = consultarticulo.Rows(0).Item("Proveedor").ToString
            articulosalta.ComboBox3.Text = consultarticulo.Rows(0).Item("Medida").ToString
            articulosalta.ComboBox4.Text = consultarticulo.Rows(0).Item("Impuesto").ToString
            articulosalta.TextBox3.Text = consultarticulo.Rows(0).Item("costo").ToString
            articulosalta.TextBox4.Text = consultarticulo.Rows(0).Item("pre_venta").ToString
            articulosalta.TextBox5.Text = consultarticulo.Rows(0).Item("pre_ventaDOLLAR").ToString
            articulosalta.TextBox6.Text = consultarticulo.Rows(0).Item("punto_reorden").ToString
            ' Only the current branch's stock column is loaded, and saving writes it back to the
            ' same column, leaving other branches untouched.
            articulosalta.TextBox7.Text = consultarticulo.Rows(0).Item("suc" & idsucursal & "").ToString
            articulosalta.TextBox8.Text = consultarticulo.Rows(0).Item("comision").ToString

            Try
                ' A null IMAGEN reads as an empty string and leaves the picture box as it is;
                ' anything else must be a byte array holding an image GDI+ can read, otherwise the
                ' message box shows the error and loading carries on.
                If consultarticulo.Rows(0).Item("IMAGEN").ToString = "" Then
                Else
                    Dim bytes As Byte() = consultarticulo.Rows(0).Item("IMAGEN")
                    Dim stream As System.IO.MemoryStream

                    ' The MemoryStream is left open, since Image.FromStream needs its stream for
                    ' the life of the image.
                    stream = New System.IO.MemoryStream(bytes)
                    articulosalta.PictureBox1.BackgroundImage = Image.FromStream(stream)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' Web fields exist only on the SqlClient path; with TIPCON 1 their boxes keep whatever
            ' they held.
            If TIPCON = 1 Then

            Else
                articulosalta.TextBox9.Text = consultarticulo.Rows(0).Item("PrecioMayoreo").ToString
                articulosalta.TextBox10.Text = consultarticulo.Rows(0).Item("DescripcionWeb").ToString
                articulosalta.TextBox11.Text = consultarticulo.Rows(0).Item("PrecioOfertaWeb").ToString
                articulosalta.TextBox12.Text = consultarticulo.Rows(0).Item("ImagenChica").ToString
                articulosalta.TextBox13.Text = consultarticulo.Rows(0).Item("ImagenGrande").ToString
                articulosalta.TextBox14.Text = consultarticulo.Rows(0).Item("ImagenAmpliada").ToString
                articulosalta.TextBox15.Text = consultarticulo.Rows(0).Item("CatalogoWeb").ToString
                articulosalta.TextBox16.Text = consultarticulo.Rows(0).Item("DescargaWeb").ToString
                articulosalta.TextBox17.Text = consultarticulo.Rows(0).Item("NombreProducto").ToString

                ' Web flags are stored as "1" for on; any other value, null included, unchecks the
                ' box.
                If consultarticulo.Rows(0).Item("ActivoWeb").ToString = "1" Then
                    articulosalta.CheckBox2.Checked = True
                Else
                    articulosalta.CheckBox2.Checked = False
                End If
                If consultarticulo.Rows(0).Item("OfertaWeb").ToString = "1" Then
                    articulosalta.CheckBox3.Checked = True
                Else
                    articulosalta.CheckBox3.Checked = False
                End If
            End If

            Dim activo As String
            activo = consultarticulo.Rows(0).Item("Activo").ToString
            ' Activo is compared with 1 as a number, as in the list: 1 checks the box and any
            ' other number clears it.
            If activo = 1 Then
                articulosalta.CheckBox1.Checked = True
            Else
                articulosalta.CheckBox1.Checked = False
            End If

            ' Main menu buttons 1 to 4 are disabled while the edit form is open; artupdate and
            ' artnew enable 1, 2 and 4 again when they return to the list, leaving 3 off.
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            articulosalta.Button1.Visible = True

            ' busprov turns the supplier ID now in Label15 into ComboBox5's text, and
            ' rellenacategorias fills ComboBox6 and ComboBox2 from IDfillcat; both read values set
            ' just above, so they must stay after those assignments.
            busprov()
            rellenacategorias()

            ' Type decides which inputs apply. Types 1 and 5 hide supplier, reorder point and
            ' stock, force the hidden values to 0 and the supplier ID to "0"; type 3 hides only
            ' reorder point and stock; types 2 and 4 show everything. Type 5 also fixes the dollar
            ' price at 0 and locks it. Any other type leaves the controls as they were.
            If consultarticulo.Rows(0).Item("Tipo").ToString = "1" Then
                articulosalta.GroupBox1.Enabled = True
                ' This runs after busprov, so for this type the supplier read from the row is
                ' replaced by "0" and the supplier combo is emptied before saving.
                articulosalta.Label15.Text = "0"
                articulosalta.ComboBox5.Text = ""
                articulosalta.Label11.Visible = False
                articulosalta.ComboBox5.Visible = False
                articulosalta.Label12.Visible = False
                articulosalta.Label13.Visible = False
                articulosalta.TextBox6.Visible = False
                articulosalta.TextBox7.Visible = False
                articulosalta.TextBox6.Text = "0"
                articulosalta.TextBox7.Text = "0"
                articulosalta.TextBox5.Enabled = True
            ElseIf consultarticulo.Rows(0).Item("Tipo").ToString = "2" Then
                articulosalta.GroupBox1.Enabled = True
                articulosalta.Label11.Visible = True
                articulosalta.ComboBox5.Visible = True
                articulosalta.Label12.Visible = True
                articulosalta.Label13.Visible = True
                articulosalta.TextBox6.Visible = True
                articulosalta.TextBox7.Visible = True
                articulosalta.TextBox5.Enabled = True
            ElseIf consultarticulo.Rows(0).Item("Tipo").ToString = "3" Then
                articulosalta.GroupBox1.Enabled = True
                articulosalta.Label11.Visible = True
                articulosalta.ComboBox5.Visible = True
                articulosalta.Label12.Visible = False
                articulosalta.Label13.Visible = False
                articulosalta.TextBox6.Visible = False
                articulosalta.TextBox7.Visible = False
                articulosalta.TextBox6.Text = "0"
                articulosalta.TextBox7.Text = "0"
                articulosalta.TextBox5.Enabled = True
            ElseIf consultarticulo.Rows(0).Item("Tipo").ToString = "4" Then
                articulosalta.GroupBox1.Enabled = True
                articulosalta.Label11.Visible = True
                articulosalta.ComboBox5.Visible = True
                articulosalta.Label12.Visible = True
                articulosalta.Label13.Visible = True
                articulosalta.TextBox6.Visible = True
                articulosalta.TextBox7.Visible = True
                articulosalta.TextBox5.Enabled = True
            ElseIf consultarticulo.Rows(0).Item("Tipo").ToString = "5" Then
                articulosalta.GroupBox1.Enabled = True
                articulosalta.Label15.Text = "0"
                articulosalta.ComboBox5.Text = ""
                articulosalta.Label11.Visible = False
                articulosalta.ComboBox5.Visible = False
                articulosalta.Label12.Visible = False
                articulosalta.Label13.Visible = False
                articulosalta.TextBox6.Visible = False
                articulosalta.TextBox7.Visible = False
                articulosalta.TextBox6.Text = "0"
                articulosalta.TextBox7.Text = "0"
                articulosalta.TextBox5.Text = "0"
                articulosalta.TextBox5.Enabled = False
            End If

            ' The code is the key the UPDATE in artupdate matches on, so it is locked while
            ' editing; Label1 and ComboBox1 are hidden alongside it.
            articulosalta.TextBox1.Enabled = False
            articulosalta.Label1.Visible = False
            articulosalta.ComboBox1.Visible = False
            ' Lists the components linked to this product; it reads TextBox1, so it has to come
            ' after the code is loaded.
            LISTALINK()

            ' The list form is disposed before the edit form is shown; artupdate and artnew show
            ' articulos again afterwards.
            articulos.Dispose()
            articulosalta.MdiParent = MainMenu
            articulosalta.StartPosition = "0,0"
            articulosalta.Left = 0
            articulosalta.Top = 0
            articulosalta.Show()

        End If

    End Sub

    ''' <summary>
    ''' Saves the edit form back to the product row matched by code. Checks run in a fixed order and
    ''' the first failure shows a message, focuses the field and stops; only when all pass are the
    ''' numeric checks, the UPDATE, an optional image update and the return to a refreshed list
    ''' done.
    ''' </summary>
    Public Sub artupdate()
        Dim activo As String
        ' Activo is stored as the text "1" or "0" from the checkbox.
        If articulosalta.CheckBox1.Checked = True Then
            activo = "1"
        Else
            activo = "0"
        End If
        Dim tipo As String = articulosalta.Label2.Text
        Dim codigo As String = articulosalta.TextBox1.Text
        Dim descripcion As String = articulosalta.TextBox2.Text
        Dim costo As String = articulosalta.TextBox3.Text
        Dim precioventa As String = articulosalta.TextBox4.Text
        Dim precioventadolar As String = articulosalta.TextBox5.Text
        Dim medida As String = articulosalta.ComboBox3.Text
        Dim impuesto As String = articulosalta.ComboBox4.Text
        Dim categoria As String = articulosalta.Label14.Text
        Dim proveedor As String = articulosalta.Label15.Text
        Dim puntoreorden As String = articulosalta.TextBox6.Text
        Dim invactual As String = articulosalta.TextBox7.Text
        Dim comision As Decimal
        ' Spaces are removed and apostrophes turned into hyphens, so " AB'1 " becomes "AB-1"; here
        ' the cleaned code only feeds the empty check, as the UPDATE matches on TextBox1.Text, the
        ' stored code artfill loaded and locked.
        codigo = codigo.Replace(" ", "")
        codigo = codigo.Replace("'", "-")
        Try
            ' FormatCurrency raises on text that is not numeric, so a blank commission is caught
            ' and saved as 0; a numeric one is formatted as currency and converted back to
            ' Decimal, and if that conversion fails the Catch also gives 0.
            comision = FormatCurrency(articulosalta.TextBox8.Text)
        Catch ex As Exception
            comision = 0.0
        End Try

        ' Tipo "0" means no type has been chosen; because the first failing check wins, a missing
        ' type is reported before any other field.
        If tipo = "0" Then
            MsgBox("Favor de Seleccionar el tipo de producto", MsgBoxStyle.Exclamation)
        ElseIf codigo = "" Then
            MsgBox("Favor de escribir el Codigo de producto", MsgBoxStyle.Exclamation)
            articulosalta.TextBox1.Focus()
        ElseIf descripcion = "" Then
            MsgBox("Favor de escribir la descripcion del producto", MsgBoxStyle.Exclamation)
            articulosalta.TextBox2.Focus()
        ElseIf costo = "" Then
            MsgBox("Favor de escribir el costo de proveedor", MsgBoxStyle.Exclamation)
            articulosalta.TextBox3.Focus()
        ElseIf precioventa = "" Then
            MsgBox("Favor de escribir el precio de venta", MsgBoxStyle.Exclamation)
            articulosalta.TextBox4.Focus()
        ElseIf precioventadolar = "" Then
            MsgBox("Favor de escribir el precio de venta en dolares", MsgBoxStyle.Exclamation)
            articulosalta.TextBox5.Focus()
        ElseIf medida = "" Then
            MsgBox("Favor de seleccionar la Medida", MsgBoxStyle.Exclamation)
            articulosalta.ComboBox3.Focus()
        ElseIf impuesto = "" Then
            MsgBox("Favor de seleccionar el Impuesto", MsgBoxStyle.Exclamation)
            articulosalta.ComboBox4.Focus()
        ElseIf medida = "" Then
            MsgBox("Favor de seleccionar la Medida", MsgBoxStyle.Exclamation)
            articulosalta.ComboBox3.Focus()
        ElseIf categoria = "0" Then
            MsgBox("Favor de seleccionar la Categoria", MsgBoxStyle.Exclamation)
            articulosalta.ComboBox2.Focus()
        ElseIf puntoreorden = "" Then
            MsgBox("Favor de escribir el punto de reorden", MsgBoxStyle.Exclamation)
            articulosalta.TextBox6.Focus()
        ElseIf invactual = "" Then
            MsgBox("Favor de escribir el inventario actual", MsgBoxStyle.Exclamation)
            articulosalta.TextBox7.Focus()
        Else
            ' Numeric checks run only after every required field is present. IsNumeric accepts
            ' text such as "12.50" and rejects "12a"; a rejected box is cleared before being
            ' focused and the save stops.
            If IsNumeric(costo) = True Then
            Else
                MsgBox("Solo valores numericos en el Costo de proveedor", MsgBoxStyle.Exclamation)
                articulosalta.TextBox3.Clear()
                articulosalta.TextBox3.Focus()
                Exit Sub
            End If

            If IsNumeric(precioventa) = True Then
            Else
                MsgBox("Solo valores numericos en el Precio de venta", MsgBoxStyle.Exclamation)
                articulosalta.TextBox4.Clear()
                articulosalta.TextBox4.Focus()
                Exit Sub
            End If

            If IsNumeric(precioventadolar) = True Then
            Else
                MsgBox("Solo valores numericos en el Precio de venta en Dolar", MsgBoxStyle.Exclamation)
                articulosalta.TextBox5.Text = ""
                articulosalta.TextBox5.Focus()
                Exit Sub
            End If

            If IsNumeric(puntoreorden) = True Then
            Else
                MsgBox("Solo valores numericos en el Punto de reorden", MsgBoxStyle.Exclamation)
                articulosalta.TextBox6.Text = ""
                articulosalta.TextBox6.Focus()
                Exit Sub
            End If

            If IsNumeric(invactual) = True Then
            Else
                MsgBox("Solo valores numericos en el inventario actual", MsgBoxStyle.Exclamation)
                articulosalta.TextBox7.Text = ""
                articulosalta.TextBox7.Focus()
                Exit Sub
            End If

            ' All web values start empty, which is what the OleDb path keeps.
            Dim Activowebsql As String = ""
            Dim Oferta As String = ""
            Dim preciomayoreo As String = ""
            Dim precioofertaweb As String = ""
            Dim Descriweb As String = ""
            Dim imageC As String = ""
            Dim imageg As String = ""
            Dim imagea As String = ""
            Dim nombreweb As String = ""
            Dim catalogoweb As String = ""
            Dim descargaweb As String = ""

            ' Web fields are read and checked only on the SqlClient path; on the OleDb path they
            ' are never sent.
            If TIPCON = "1" Then
            Else
                Descriweb = articulosalta.TextBox10.Text
                ' Apostrophes are removed from the web description before it is saved.
                Descriweb = Descriweb.Replace("'", "")
                imageC = articulosalta.TextBox12.Text
                imageg = articulosalta.TextBox13.Text
                imagea = articulosalta.TextBox14.Text
                nombreweb = articulosalta.TextBox17.Text
                catalogoweb = articulosalta.TextBox15.Text
                descargaweb = articulosalta.TextBox16.Text

                If articulosalta.CheckBox2.Checked = True Then
                    Activowebsql = "1"
                Else
                    Activowebsql = "0"
                End If

                If articulosalta.CheckBox3.Checked = True Then
                    Oferta = "1"
                Else
                    Oferta = "0"
                End If

                preciomayoreo = articulosalta.TextBox9.Text
                precioofertaweb = articulosalta.TextBox11.Text
                ' PrecioMayoreo and PrecioOfertaWeb have to be numeric, so a blank one also stops
                ' the save; no field is cleared or focused here.
                If IsNumeric(preciomayoreo) = True Then
                Else
                    MsgBox("Precio Mayoreo debe ser numerico", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                If IsNumeric(precioofertaweb) = True Then
                Else
                    MsgBox("Precio Oferta web debe ser numerico", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

            End If

            ' OleDb matches parameters by position, not name, so the AddWithValue calls follow the
            ' order of the placeholders in the SQL, ending with @codigo for the WHERE. Reordering
            ' either side puts values into the wrong columns.
            If TIPCON = 1 Then
                Dim olecmd As New OleDb.OleDbCommand
                olecmd.Connection = DBACC
                ' The stock column is picked by joining idsucursal into the SQL, because a
                ' parameter cannot name a column; only this branch's stock is written.
                olecmd.CommandText = "UPDATE t_productos SET Comision = @comision,Descripcion = @descripcion,tipo = @tipo,categoria = @categoria,Medida = @medida,costo = @costo,pre_venta = @pre_venta,pre_ventaDOLLAR = @pre_ventaDOLLAR,Impuesto = @impuesto,proveedor = @proveedor,punto_reorden = @punto_reorden,activo = @activo,suc" & idsucursal & " = @inventario where codigo = @codigo"
                olecmd.Parameters.AddWithValue("@comision", CStr(comision))
                olecmd.Parameters.AddWithValue("@descripcion", descripcion)
                olecmd.Parameters.AddWithValue("@tipo", tipo)
                olecmd.Parameters.AddWithValue("@categoria", categoria)
                olecmd.Parameters.AddWithValue("@medida", medida)
                olecmd.Parameters.AddWithValue("@costo", costo)
                olecmd.Parameters.AddWithValue("@pre_venta", precioventa)
                olecmd.Parameters.AddWithValue("@pre_ventaDOLLAR", precioventadolar)
                olecmd.Parameters.AddWithValue("@impuesto", impuesto)
                olecmd.Parameters.AddWithValue("@proveedor", proveedor)
                olecmd.Parameters.AddWithValue("@punto_reorden", puntoreorden)
                olecmd.Parameters.AddWithValue("@activo", activo)
                olecmd.Parameters.AddWithValue("@inventario", invactual)
                olecmd.Parameters.AddWithValue("@codigo", articulosalta.TextBox1.Text)
                olecmd.ExecuteNonQuery()
                ' Label18 holds the path of a newly chosen image file, or "" or "-" when there is
                ' none, in which case IMAGEN is left as stored.
                If articulosalta.Label18.Text = "" Or articulosalta.Label18.Text = "-" Then
                Else
                    Try
                        ' On this path the image bytes come from the file on disk at Label18, not
                        ' from the picture box.
                        Dim ArchivoB As New IO.FileStream(articulosalta.Label18.Text, IO.FileMode.Open, IO.FileAccess.Read)
                        Dim fReader As New IO.BinaryReader(ArchivoB)
                        Dim imagen As Byte() = New Byte(CInt(ArchivoB.Length())) {}
                        fReader.Read(imagen, 0, CInt(ArchivoB.Length()))
                        fReader.Close()
                        ArchivoB.Close()

                        ' The positional (?) comes before @codigo in the SQL, so the image
                        ' parameter is added first and the code second.
                        Dim miCMD As New OleDb.OleDbCommand("UPDATE t_productos SET IMAGEN = (?) where Codigo = @codigo", DBACC)
                        Dim p As New OleDb.OleDbParameter("@imagen", OleDb.OleDbType.VarBinary, imagen.Length)
                        p.Value = imagen
                        miCMD.Parameters.Add(p)
                        miCMD.Parameters.AddWithValue("@codigo", articulosalta.TextBox1.Text)

                        Dim regimagen As Integer
                        regimagen = miCMD.ExecuteNonQuery
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            Else
                ' SqlClient binds parameters by name. Without a new image file one UPDATE writes
                ' the core fields, the branch stock and all web fields.
                If articulosalta.Label18.Text = "" Or articulosalta.Label18.Text = "-" Then
                    Dim sqlcmd As New SqlClient.SqlCommand
                    sqlcmd.Connection = BDEXP
                    sqlcmd.CommandText = "UPDATE t_productos SET Comision = @comision,Descripcion = @descripcion,tipo = @tipo,categoria = @categoria,Medida = @medida,costo = @costo,pre_venta = @pre_venta,pre_ventaDOLLAR = @pre_ventaDOLLAR,Impuesto = @impuesto,proveedor = @proveedor,punto_reorden = @punto_reorden,activo = @activo,suc" & idsucursal & " = @inventario,ActivoWeb = @ActivoWeb,PrecioMayoreo = @PrecioMayoreo,DescripcionWeb = @DescripcionWeb,PrecioOfertaWeb = @PrecioOfertaWeb,OfertaWeb = @OfertaWeb,ImagenChica = @ImagenChica,ImagenGrande = @ImagenGrande,ImagenAmpliada = @ImagenAmpliada,NombreProducto = @NombreProducto,CatalogoWeb = @CatalogoWeb,DescargaWeb = @DescargaWeb where codigo = @codigo"
                    sqlcmd.Parameters.AddWithValue("@comision", CStr(comision))
                    sqlcmd.Parameters.AddWithValue("@descripcion", descripcion)
                    sqlcmd.Parameters.AddWithValue("@tipo", tipo)
                    sqlcmd.Parameters.AddWithValue("@categoria", categoria)
                    sqlcmd.Parameters.AddWithValue("@medida", medida)
                    sqlcmd.Parameters.AddWithValue("@costo", costo)
                    sqlcmd.Parameters.AddWithValue("@pre_venta", precioventa)
                    sqlcmd.Parameters.AddWithValue("@pre_ventaDOLLAR", precioventadolar)
                    sqlcmd.Parameters.AddWithValue("@impuesto", impuesto)
                    sqlcmd.Parameters.AddWithValue("@proveedor", proveedor)
                    sqlcmd.Parameters.AddWithValue("@punto_reorden", puntoreorden)
                    sqlcmd.Parameters.AddWithValue("@activo", activo)
                    sqlcmd.Parameters.AddWithValue("@inventario", invactual)
                    sqlcmd.Parameters.AddWithValue("@ActivoWeb", Activowebsql)
                    sqlcmd.Parameters.AddWithValue("@PrecioMayoreo", preciomayoreo)
                    sqlcmd.Parameters.AddWithValue("@DescripcionWeb", Descriweb)
                    sqlcmd.Parameters.AddWithValue("@PrecioOfertaWeb", precioofertaweb)
                    sqlcmd.Parameters.AddWithValue("@OfertaWeb", Oferta)
                    sqlcmd.Parameters.AddWithValue("@ImagenChica", imageC)
                    sqlcmd.Parameters.AddWithValue("@ImagenGrande", imageg)
                    sqlcmd.Parameters.AddWithValue("@ImagenAmpliada", imagea)
                    sqlcmd.Parameters.AddWithValue("@NombreProducto", nombreweb)
                    sqlcmd.Parameters.AddWithValue("@CatalogoWeb", catalogoweb)
                    sqlcmd.Parameters.AddWithValue("@DescargaWeb", descargaweb)
                    sqlcmd.Parameters.AddWithValue("@codigo", articulosalta.TextBox1.Text)
                    sqlcmd.ExecuteNonQuery()
                Else
                    ' With a new image the same UPDATE runs first, then a second UPDATE stores the
                    ' image currently shown in PictureBox1, so what is saved is whatever the
                    ' picture box holds rather than the file at Label18.
                    Dim sqlcmd As New SqlClient.SqlCommand
                    sqlcmd.Connection = BDEXP
                    sqlcmd.CommandText = "UPDATE t_productos SET Comision = @comision,Descripcion = @descripcion,tipo = @tipo,categoria = @categoria,Medida = @medida,costo = @costo,pre_venta = @pre_venta,pre_ventaDOLLAR = @pre_ventaDOLLAR,Impuesto = @impuesto,proveedor = @proveedor,punto_reorden = @punto_reorden,activo = @activo,suc" & idsucursal & " = @inventario,ActivoWeb = @ActivoWeb,PrecioMayoreo = @PrecioMayoreo,DescripcionWeb = @DescripcionWeb,PrecioOfertaWeb = @PrecioOfertaWeb,OfertaWeb = @OfertaWeb,ImagenChica = @ImagenChica,ImagenGrande = @ImagenGrande,ImagenAmpliada = @ImagenAmpliada,NombreProducto = @NombreProducto,CatalogoWeb = @CatalogoWeb,DescargaWeb = @DescargaWeb where codigo = @codigo"
                    sqlcmd.Parameters.AddWithValue("@comision", CStr(comision))
                    sqlcmd.Parameters.AddWithValue("@descripcion", descripcion)
                    sqlcmd.Parameters.AddWithValue("@tipo", tipo)
                    sqlcmd.Parameters.AddWithValue("@categoria", categoria)
                    sqlcmd.Parameters.AddWithValue("@medida", medida)
                    sqlcmd.Parameters.AddWithValue("@costo", costo)
                    sqlcmd.Parameters.AddWithValue("@pre_venta", precioventa)
                    sqlcmd.Parameters.AddWithValue("@pre_ventaDOLLAR", precioventadolar)
                    sqlcmd.Parameters.AddWithValue("@impuesto", impuesto)
                    sqlcmd.Parameters.AddWithValue("@proveedor", proveedor)
                    sqlcmd.Parameters.AddWithValue("@punto_reorden", puntoreorden)
                    sqlcmd.Parameters.AddWithValue("@activo", activo)
                    sqlcmd.Parameters.AddWithValue("@inventario", invactual)
                    sqlcmd.Parameters.AddWithValue("@ActivoWeb", Activowebsql)
                    sqlcmd.Parameters.AddWithValue("@PrecioMayoreo", preciomayoreo)
                    sqlcmd.Parameters.AddWithValue("@DescripcionWeb", Descriweb)
                    sqlcmd.Parameters.AddWithValue("@PrecioOfertaWeb", precioofertaweb)
                    sqlcmd.Parameters.AddWithValue("@OfertaWeb", Oferta)
                    sqlcmd.Parameters.AddWithValue("@ImagenChica", imageC)
                    sqlcmd.Parameters.AddWithValue("@ImagenGrande", imageg)
                    sqlcmd.Parameters.AddWithValue("@ImagenAmpliada", imagea)
                    sqlcmd.Parameters.AddWithValue("@NombreProducto", nombreweb)
                    sqlcmd.Parameters.AddWithValue("@CatalogoWeb", catalogoweb)
                    sqlcmd.Parameters.AddWithValue("@DescargaWeb", descargaweb)
                    sqlcmd.Parameters.AddWithValue("@codigo", articulosalta.TextBox1.Text)
                    sqlcmd.ExecuteNonQuery()
                    Try
                        Dim ms As New System.IO.MemoryStream
                        ' RawFormat keeps the format the image was loaded in. A picture box with
                        ' no background image raises here, and the Catch shows the message while
                        ' the field UPDATE stands.
                        articulosalta.PictureBox1.BackgroundImage.Save(ms, articulosalta.PictureBox1.BackgroundImage.RawFormat)
                        Dim imageBytes As Byte() = ms.ToArray()
                        Dim command As SqlClient.SqlCommand
                        command = New SqlClient.SqlCommand("UPDATE t_productos SET IMAGEN = @IMAGEN where Codigo = @codigo", BDEXP)
                        command.Parameters.Add(New SqlClient.SqlParameter("@IMAGEN", SqlDbType.Image))
                        command.Parameters("@IMAGEN").Value = imageBytes
                        command.Parameters.AddWithValue("@codigo", articulosalta.TextBox1.Text)
                        command.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If

            ' Return to the list: the edit form is disposed, the list form is shown again
            ' maximized as an MDI child at the top left, and its master-category combo is reloaded
            ' before the search is rerun.
            articulosalta.Dispose()
            salirclick()
            MainMenu.TextBox1.Text = "articulos"
            MainMenu.Button1.Enabled = True
            MainMenu.Button2.Enabled = True
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = True
            articulos.Hide()
            articulos.MdiParent = MainMenu
            articulos.StartPosition = "0,0"
            articulos.Left = 0
            articulos.Top = 0
            articulos.Show()
            articulos.WindowState = FormWindowState.Maximized

            ' Reloads the list form's master categories so a category added while editing appears
            ' in ComboBox1.
            combocatmasterLOAD2()

            Try
                ' Reruns the search the list last used. buscarpor 1 puts buscalet into Label3 as
                ' the category ID for artlistcat; 0 and 2 go through artlist, with buscalet or an
                ' empty prefix. Both listing Subs return at once while LOADARTICULOSID is 0, and
                ' any error in this block is ignored.
                If buscarpor = 0 Then
                    articulos.ComboBox1.Text = ""
                    articulos.Label3.Text = ""
                    articulos.TextBox3.Text = buscalet
                    artlist()
                ElseIf buscarpor = 1 Then
                    articulos.ComboBox1.Text = ""
                    articulos.Label3.Text = buscalet
                    articulos.TextBox3.Text = ""
                    artlistcat()
                ElseIf buscarpor = 2 Then
                    articulos.ComboBox1.Text = ""
                    articulos.Label3.Text = ""
                    articulos.TextBox3.Text = ""
                    artlist()
                End If

            Catch ex As Exception

            End Try

            Try
                ' Copies the focused row's code and description into the list form's boxes; right
                ' after a refill there may be no focused item, and the resulting exception is
                ' ignored.
                articulos.TextBox1.Text = articulos.ListView1.Items(articulos.ListView1.FocusedItem.Index).SubItems(0).Text
                articulos.TextBox2.Text = articulos.ListView1.Items(articulos.ListView1.FocusedItem.Index).SubItems(1).Text
            Catch ex As Exception

            End Try
            Try
                ' Marks and focuses the row at index situadoarti; if the refreshed list is
                ' shorter, the out-of-range error is ignored and nothing is marked.
                articulos.ListView1.Items.Item(situadoarti).BackColor = System.Drawing.Color.DarkOrange
                articulos.ListView1.Items.Item(situadoarti).Selected = True
                articulos.ListView1.FocusedItem = articulos.ListView1.Items.Item(situadoarti)
                articulos.ListView1.Focus()
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Creates a product from the edit form. It runs the same field and numeric checks as
    ''' artupdate, then refuses a code that already exists, inserts the row, with IMAGEN when an
    ''' image was chosen, and returns to the refreshed list in the same way.
    ''' </summary>
    Public Sub artnew()
        Dim activo As String
        If articulosalta.CheckBox1.Checked = True Then
            activo = "1"
        Else
            activo = "0"
        End If

        Dim tipo As String = articulosalta.Label2.Text
        Dim codigo As String = articulosalta.TextBox1.Text
        Dim descripcion As String = articulosalta.TextBox2.Text
        Dim costo As String = articulosalta.TextBox3.Text
        Dim precioventa As String = articulosalta.TextBox4.Text
        Dim precioventadolar As String = articulosalta.TextBox5.Text
        Dim medida As String = articulosalta.ComboBox3.Text
        Dim impuesto As String = articulosalta.ComboBox4.Text
        Dim categoria As String = articulosalta.Label14.Text
        Dim proveedor As String = articulosalta.Label15.Text
        Dim puntoreorden As String = articulosalta.TextBox6.Text
        Dim invactual As String = articulosalta.TextBox7.Text
        Dim comision As Decimal
        ' Here the cleaned code is what gets checked for duplicates and inserted: " AB'1 " is
        ' stored as "AB-1".
        codigo = codigo.Replace(" ", "")
        codigo = codigo.Replace("'", "-")
        Try
            comision = FormatCurrency(articulosalta.TextBox8.Text)
        Catch ex As Exception
            comision = 0.0
        End Try

        If tipo = "0" Then
            MsgBox("Favor de Seleccionar el tipo de producto", MsgBoxStyle.Exclamation)
        ElseIf codigo = "" Then
            MsgBox("Favor de escribir el Codigo de producto", MsgBoxStyle.Exclamation)
            articulosalta.TextBox1.Focus()
        ElseIf descripcion = "" Then
            MsgBox("Favor de escribir la descripcion del producto", MsgBoxStyle.Exclamation)
            articulosalta.TextBox2.Focus()
        ElseIf costo = "" Then
            MsgBox("Favor de escribir el costo de proveedor", MsgBoxStyle.Exclamation)
            articulosalta.TextBox3.Focus()
        ElseIf precioventa = "" Then
            MsgBox("Favor de escribir el precio de venta", MsgBoxStyle.Exclamation)
            articulosalta.TextBox4.Focus()
        ElseIf precioventadolar = "" Then
            MsgBox("Favor de escribir el precio de venta en dolares", MsgBoxStyle.Exclamation)
            articulosalta.TextBox5.Focus()
        ElseIf medida = "" Then
            MsgBox("Favor de seleccionar la Medida", MsgBoxStyle.Exclamation)
            articulosalta.ComboBox3.Focus()
        ElseIf impuesto = "" Then
            MsgBox("Favor de seleccionar el Impuesto", MsgBoxStyle.Exclamation)
            articulosalta.ComboBox4.Focus()
        ElseIf medida = "" Then
            MsgBox("Favor de seleccionar la Medida", MsgBoxStyle.Exclamation)
            articulosalta.ComboBox3.Focus()
        ElseIf categoria = "0" Then
            MsgBox("Favor de seleccionar la Categoria", MsgBoxStyle.Exclamation)
            articulosalta.ComboBox2.Focus()
        ElseIf puntoreorden = "" Then
            MsgBox("Favor de escribir el punto de reorden", MsgBoxStyle.Exclamation)
            articulosalta.TextBox6.Focus()
        ElseIf invactual = "" Then
            MsgBox("Favor de escribir el inventario actual", MsgBoxStyle.Exclamation)
            articulosalta.TextBox7.Focus()
        Else
            If IsNumeric(costo) = True Then
            Else
                MsgBox("Solo valores numericos en el Costo de proveedor", MsgBoxStyle.Exclamation)
                articulosalta.TextBox3.Clear()
                articulosalta.TextBox3.Focus()
                Exit Sub
            End If

            If IsNumeric(precioventa) = True Then
            Else
                MsgBox("Solo valores numericos en el Precio de venta", MsgBoxStyle.Exclamation)
                articulosalta.TextBox4.Clear()
                articulosalta.TextBox4.Focus()
                Exit Sub
            End If

            If IsNumeric(precioventadolar) = True Then
            Else
                MsgBox("Solo valores numericos en el Precio de venta en Dolar", MsgBoxStyle.Exclamation)
                articulosalta.TextBox5.Text = ""
                articulosalta.TextBox5.Focus()
                Exit Sub
            End If

            If IsNumeric(puntoreorden) = True Then
            Else
                MsgBox("Solo valores numericos en el Punto de reorden", MsgBoxStyle.Exclamation)
                articulosalta.TextBox6.Text = ""
                articulosalta.TextBox6.Focus()
                Exit Sub
            End If

            If IsNumeric(invactual) = True Then
            Else
                MsgBox("Solo valores numericos en el inventario actual", MsgBoxStyle.Exclamation)
                articulosalta.TextBox7.Text = ""
                articulosalta.TextBox7.Focus()
                Exit Sub
            End If
            ' Duplicate check on the exact cleaned code; any match shows a message, focuses the
            ' code box and stops before anything is written.
            Dim consultarticulob As New DataTable
            If TIPCON = 1 Then
                Dim olecmdabusart As New OleDb.OleDbCommand
                Dim oleadapabusart As New OleDb.OleDbDataAdapter
                olecmdabusart.CommandText = "SELECT * from t_productos where Codigo = @codigo"
                olecmdabusart.Parameters.AddWithValue("@codigo", codigo)
                olecmdabusart.Connection = DBACC
                oleadapabusart = New OleDb.OleDbDataAdapter(olecmdabusart)
                oleadapabusart.Fill(consultarticulob)
            Else
                Dim sqlcmdabusart As New SqlClient.SqlCommand
                Dim sqladapabusart As New SqlClient.SqlDataAdapter
                sqlcmdabusart.CommandText = "SELECT * from t_productos where Codigo = @codigo"
                sqlcmdabusart.Parameters.AddWithValue("@codigo", codigo)
                sqlcmdabusart.Connection = BDEXP
                sqladapabusart = New SqlClient.SqlDataAdapter(sqlcmdabusart)
                sqladapabusart.Fill(consultarticulob)
            End If
            If consultarticulob.Rows.Count = 0 Then

            Else
                MsgBox("El Codigo del articulo se encuentra actualmente en la base de datos favor de verificarlo.", MsgBoxStyle.Exclamation)
                articulosalta.TextBox1.Focus()
                Exit Sub
            End If

            Dim Activowebsql As String = ""
            Dim Oferta As String = ""
            Dim preciomayoreo As String = ""
            Dim precioofertaweb As String = ""
            Dim Descriweb As String = ""
            Dim imageC As String = ""
            Dim imageg As String = ""
            Dim imagea As String = ""
            Dim nombreweb As String = ""
            Dim catalogoweb As String = ""
            Dim descargaweb As String = ""

            ' Web fields are read and checked only on the SqlClient path, exactly as in artupdate.
            If TIPCON = "1" Then
            Else
                Descriweb = articulosalta.TextBox10.Text
                Descriweb = Descriweb.Replace("'", "")
                imageC = articulosalta.TextBox12.Text
                imageg = articulosalta.TextBox13.Text
                imagea = articulosalta.TextBox14.Text
                nombreweb = articulosalta.TextBox17.Text
                catalogoweb = articulosalta.TextBox15.Text
                descargaweb = articulosalta.TextBox16.Text

                If articulosalta.CheckBox2.Checked = True Then
                    Activowebsql = "1"
                Else
                    Activowebsql = "0"
                End If

                If articulosalta.CheckBox3.Checked = True Then
                    Oferta = "1"
                Else
                    Oferta = "0"
                End If

                preciomayoreo = articulosalta.TextBox9.Text
                precioofertaweb = articulosalta.TextBox11.Text
                If IsNumeric(preciomayoreo) = True Then
                Else
                    MsgBox("Precio Mayoreo deve ser numerico", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                If IsNumeric(precioofertaweb) = True Then
                Else
                    MsgBox("Precio Oferta web deve ser numerico", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

            End If

            ' On the OleDb path a chosen image is read from the file named in Label18 and inserted
            ' with the row; without one, IMAGEN is left out of the column list.
            If TIPCON = 1 Then

                If articulosalta.Label18.Text = "" Or articulosalta.Label18.Text = "-" Then
                    Dim olecmd As New OleDb.OleDbCommand
                    olecmd.Connection = DBACC
                    ' Values are added in the column order of the INSERT, since OleDb binds by
                    ' position; comision sits tenth in both lists, after impuesto.
                    olecmd.CommandText = " INSERT INTO t_productos ([Codigo],[descripcion],[tipo],[categoria],[Medida],[costo],[pre_venta],[pre_ventaDOLLAR],[impuesto],[comision],[proveedor],[punto_reorden],[activo],[suc" & idsucursal & "]) Values (@codigo,@descripcion,@tipo,@categoria,@medida,@costo,@pre_venta,@pre_ventaDOLLAR,@impuesto,@comision,@proveedor,@punto_reorden,@activo,@inventario)"
                    olecmd.Parameters.AddWithValue("@codigo", codigo)
                    olecmd.Parameters.AddWithValue("@descripcion", descripcion)
                    olecmd.Parameters.AddWithValue("@tipo", tipo)
                    olecmd.Parameters.AddWithValue("@categoria", categoria)
                    olecmd.Parameters.AddWithValue("@medida", medida)
                    olecmd.Parameters.AddWithValue("@costo", costo)
                    olecmd.Parameters.AddWithValue("@pre_venta", precioventa)
                    olecmd.Parameters.AddWithValue("@pre_ventaDOLLAR", precioventadolar)
                    olecmd.Parameters.AddWithValue("@impuesto", impuesto)
                    olecmd.Parameters.AddWithValue("@comision", CStr(comision))
                    olecmd.Parameters.AddWithValue("@proveedor", proveedor)
                    olecmd.Parameters.AddWithValue("@punto_reorden", puntoreorden)
                    olecmd.Parameters.AddWithValue("@activo", activo)
                    olecmd.Parameters.AddWithValue("@inventario", invactual)
                    olecmd.ExecuteNonQuery()
                Else
                    Try
                        Dim ArchivoB As New IO.FileStream(articulosalta.Label18.Text, IO.FileMode.Open, IO.FileAccess.Read)
                        Dim fReader As New IO.BinaryReader(ArchivoB)
                        Dim imagen As Byte() = New Byte(CInt(ArchivoB.Length())) {}
                        fReader.Read(imagen, 0, CInt(ArchivoB.Length()))
                        fReader.Close()
                        ArchivoB.Close()

                        ' The image placeholder is last in the VALUES list, so its parameter is
                        ' added after all the others.
                        Dim miCMD As New OleDb.OleDbCommand("INSERT INTO t_productos ([Codigo],[descripcion],[tipo],[categoria],[Medida],[costo],[pre_venta],[pre_ventaDOLLAR],[impuesto],[comision],[proveedor],[punto_reorden],[activo],[suc" & idsucursal & "],[IMAGEN]) Values (@codigo,@descripcion,@tipo,@categoria,@medida,@costo,@pre_venta,@pre_ventaDOLLAR,@impuesto,@comision,@proveedor,@punto_reorden,@activo,@inventario,(?))", DBACC)
                        miCMD.Parameters.AddWithValue("@codigo", codigo)
                        miCMD.Parameters.AddWithValue("@descripcion", descripcion)
                        miCMD.Parameters.AddWithValue("@tipo", tipo)
                        miCMD.Parameters.AddWithValue("@categoria", categoria)
                        miCMD.Parameters.AddWithValue("@medida", medida)
                        miCMD.Parameters.AddWithValue("@costo", costo)
                        miCMD.Parameters.AddWithValue("@pre_venta", precioventa)
                        miCMD.Parameters.AddWithValue("@pre_ventaDOLLAR", precioventadolar)
                        miCMD.Parameters.AddWithValue("@impuesto", impuesto)
                        miCMD.Parameters.AddWithValue("@comision", CStr(comision))
                        miCMD.Parameters.AddWithValue("@proveedor", proveedor)
                        miCMD.Parameters.AddWithValue("@punto_reorden", puntoreorden)
                        miCMD.Parameters.AddWithValue("@activo", activo)
                        miCMD.Parameters.AddWithValue("@inventario", invactual)
                        Dim p As New OleDb.OleDbParameter("@imagen", OleDb.OleDbType.VarBinary, imagen.Length)
                        p.Value = imagen
                        miCMD.Parameters.Add(p)

                        Dim regimagen As Integer
                        regimagen = miCMD.ExecuteNonQuery
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            Else
                ' SqlClient binds by name, so parameter order need not follow the column list; the
                ' web fields are stored with the core ones.
                If articulosalta.Label18.Text = "" Or articulosalta.Label18.Text = "-" Then
                    Dim sqlcmd As New SqlClient.SqlCommand
                    sqlcmd.Connection = BDEXP

                    sqlcmd.CommandText = " INSERT INTO t_productos ([Codigo],[descripcion],[tipo],[categoria],[Medida],[costo],[pre_venta],[pre_ventaDOLLAR],[impuesto],[comision],[proveedor],[punto_reorden],[activo],[suc" & idsucursal & "],[ActivoWeb],[PrecioMayoreo],[DescripcionWeb],[PrecioOfertaWeb],[OfertaWeb],[ImagenChica],[ImagenGrande],[ImagenAmpliada],[NombreProducto],[CatalogoWeb],[DescargaWeb]) Values (@codigo,@descripcion,@tipo,@categoria,@medida,@costo,@pre_venta,@pre_ventaDOLLAR,@impuesto,@comision,@proveedor,@punto_reorden,@activo,@inventario,@ActivoWeb,@PrecioMayoreo,@DescripcionWeb,@PrecioOfertaWeb,@OfertaWeb,@ImagenChica,@ImagenGrande,@ImagenAmpliada,@NombreProducto,@CatalogoWeb,@DescargaWeb)"
                    sqlcmd.Parameters.AddWithValue("@codigo", codigo)
                    sqlcmd.Parameters.AddWithValue("@descripcion", descripcion)
                    sqlcmd.Parameters.AddWithValue("@tipo", tipo)
                    sqlcmd.Parameters.AddWithValue("@categoria", categoria)
                    sqlcmd.Parameters.AddWithValue("@medida", medida)
                    sqlcmd.Parameters.AddWithValue("@costo", costo)
                    sqlcmd.Parameters.AddWithValue("@pre_venta", precioventa)
                    sqlcmd.Parameters.AddWithValue("@pre_ventaDOLLAR", precioventadolar)
                    sqlcmd.Parameters.AddWithValue("@impuesto", impuesto)
                    sqlcmd.Parameters.AddWithValue("@comision", CStr(comision))
                    sqlcmd.Parameters.AddWithValue("@proveedor", proveedor)
                    sqlcmd.Parameters.AddWithValue("@punto_reorden", puntoreorden)
                    sqlcmd.Parameters.AddWithValue("@activo", activo)
                    sqlcmd.Parameters.AddWithValue("@inventario", invactual)
                    sqlcmd.Parameters.AddWithValue("@ActivoWeb", Activowebsql)
                    sqlcmd.Parameters.AddWithValue("@PrecioMayoreo", preciomayoreo)
                    sqlcmd.Parameters.AddWithValue("@DescripcionWeb", Descriweb)
                    sqlcmd.Parameters.AddWithValue("@PrecioOfertaWeb", precioofertaweb)
                    sqlcmd.Parameters.AddWithValue("@OfertaWeb", Oferta)
                    sqlcmd.Parameters.AddWithValue("@ImagenChica", imageC)
                    sqlcmd.Parameters.AddWithValue("@ImagenGrande", imageg)
                    sqlcmd.Parameters.AddWithValue("@ImagenAmpliada", imagea)
                    sqlcmd.Parameters.AddWithValue("@NombreProducto", nombreweb)
                    sqlcmd.Parameters.AddWithValue("@CatalogoWeb", catalogoweb)
                    sqlcmd.Parameters.AddWithValue("@DescargaWeb", descargaweb)
                    sqlcmd.ExecuteNonQuery()
                Else
                    ' With an image chosen, the whole row, image included, is written by one
                    ' INSERT using the picture box bytes; if saving the image or the INSERT fails,
                    ' nothing is inserted.
                    Try
                        Dim ms As New System.IO.MemoryStream
                        articulosalta.PictureBox1.BackgroundImage.Save(ms, articulosalta.PictureBox1.BackgroundImage.RawFormat)
                        Dim imageBytes As Byte() = ms.ToArray()
                        Dim command As SqlClient.SqlCommand
                        command = New SqlClient.SqlCommand("INSERT INTO t_productos ([Codigo],[descripcion],[tipo],[categoria],[Medida],[costo],[pre_venta],[pre_ventaDOLLAR],[impuesto],[comision],[proveedor],[punto_reorden],[activo],[suc" & idsucursal & "],[IMAGEN],[ActivoWeb],[PrecioMayoreo],[DescripcionWeb],[PrecioOfertaWeb],[OfertaWeb],[ImagenChica],[ImagenGrande],[ImagenAmpliada],[NombreProducto],[CatalogoWeb],[DescargaWeb]) Values (@codigo,@descripcion,@tipo,@categoria,@medida,@costo,@pre_venta,@pre_ventaDOLLAR,@impuesto,@comision,@proveedor,@punto_reorden,@activo,@inventario,@IMAGEN,@ActivoWeb,@PrecioMayoreo,@DescripcionWeb,@PrecioOfertaWeb,@OfertaWeb,@ImagenChica,@ImagenGrande,@ImagenAmpliada,@NombreProducto,@CatalogoWeb,@DescargaWeb)", BDEXP)
                        command.Parameters.Add(New SqlClient.SqlParameter("@IMAGEN", SqlDbType.Image))
                        command.Parameters("@IMAGEN").Value = imageBytes
                        command.Parameters.AddWithValue("@codigo", codigo)
                        command.Parameters.AddWithValue("@descripcion", descripcion)
                        command.Parameters.AddWithValue("@tipo", tipo)
                        command.Parameters.AddWithValue("@categoria", categoria)
                        command.Parameters.AddWithValue("@medida", medida)
                        command.Parameters.AddWithValue("@costo", costo)
                        command.Parameters.AddWithValue("@pre_venta", precioventa)
                        command.Parameters.AddWithValue("@pre_ventaDOLLAR", precioventadolar)
                        command.Parameters.AddWithValue("@impuesto", impuesto)
                        command.Parameters.AddWithValue("@comision", CStr(comision))
                        command.Parameters.AddWithValue("@proveedor", proveedor)
                        command.Parameters.AddWithValue("@punto_reorden", puntoreorden)
                        command.Parameters.AddWithValue("@activo", activo)
                        command.Parameters.AddWithValue("@inventario", invactual)
                        command.Parameters.AddWithValue("@ActivoWeb", Activowebsql)
                        command.Parameters.AddWithValue("@PrecioMayoreo", preciomayoreo)
                        command.Parameters.AddWithValue("@DescripcionWeb", Descriweb)
                        command.Parameters.AddWithValue("@PrecioOfertaWeb", precioofertaweb)
                        command.Parameters.AddWithValue("@OfertaWeb", Oferta)
                        command.Parameters.AddWithValue("@ImagenChica", imageC)
                        command.Parameters.AddWithValue("@ImagenGrande", imageg)
                        command.Parameters.AddWithValue("@ImagenAmpliada", imagea)
                        command.Parameters.AddWithValue("@NombreProducto", nombreweb)
                        command.Parameters.AddWithValue("@CatalogoWeb", catalogoweb)
                        command.Parameters.AddWithValue("@DescargaWeb", descargaweb)
                        command.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If

            ' Same return to the list as in artupdate, including the rerun of the last search and
            ' the highlight of row situadoarti.
            articulosalta.Dispose()
            salirclick()
            MainMenu.TextBox1.Text = "articulos"
            MainMenu.Button1.Enabled = True
            MainMenu.Button2.Enabled = True
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = True
            articulos.Hide()
            articulos.MdiParent = MainMenu
            articulos.StartPosition = "0,0"
            articulos.Left = 0
            articulos.Top = 0
            articulos.Show()
            articulos.WindowState = FormWindowState.Maximized

            combocatmasterLOAD2()

            Try
                If buscarpor = 0 Then
                    articulos.ComboBox1.Text = ""
                    articulos.Label3.Text = ""
                    articulos.TextBox3.Text = buscalet
                    artlist()
                ElseIf buscarpor = 1 Then
                    articulos.ComboBox1.Text = ""
                    articulos.Label3.Text = buscalet
                    articulos.TextBox3.Text = ""
                    artlistcat()
                ElseIf buscarpor = 2 Then
                    articulos.ComboBox1.Text = ""
                    articulos.Label3.Text = ""
                    articulos.TextBox3.Text = ""
                    artlist()
                End If

            Catch ex As Exception

            End Try

            Try
                articulos.TextBox1.Text = articulos.ListView1.Items(articulos.ListView1.FocusedItem.Index).SubItems(0).Text
                articulos.TextBox2.Text = articulos.ListView1.Items(articulos.ListView1.FocusedItem.Index).SubItems(1).Text
            Catch ex As Exception

            End Try
            Try
                articulos.ListView1.Items.Item(situadoarti).BackColor = System.Drawing.Color.DarkOrange
                articulos.ListView1.Items.Item(situadoarti).Selected = True
                articulos.ListView1.FocusedItem = articulos.ListView1.Items.Item(situadoarti)
                articulos.ListView1.Focus()
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Shows in articulosalta.ComboBox2 the name of the category whose ID is in Label14; no match
    ''' leaves the text unchanged, and if several rows matched the last one would win.
    ''' </summary>
    Public Sub buscategoria()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where ID = @ID"
            olecmdarticulo.Parameters.AddWithValue("@ID", articulosalta.Label14.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where ID = @ID"
            sqlcmdarticulo.Parameters.AddWithValue("@ID", articulosalta.Label14.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.ComboBox2.Text = reg("nombre").ToString
        Next
    End Sub

    ''' <summary>
    ''' Shows in ComboBox5 the name of the supplier whose ID is in Label15; artfill calls it after
    ''' loading Label15 from the product row, and no match leaves the text as it was.
    ''' </summary>
    Public Sub busprov()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_proveedores where ID = @ID"
            olecmdarticulo.Parameters.AddWithValue("@ID", articulosalta.Label15.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_proveedores where ID = @ID"
            sqlcmdarticulo.Parameters.AddWithValue("@ID", articulosalta.Label15.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.ComboBox5.Text = reg("Nombre").ToString
        Next
    End Sub

    ''' <summary>
    ''' Reverse of buscategoria: looks up the name in ComboBox2 and puts its ID in Label14, the
    ''' value artupdate and artnew save as categoria. An unknown name leaves Label14 unchanged.
    ''' </summary>
    Public Sub buscategoria2()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre"
            olecmdarticulo.Parameters.AddWithValue("@nombre", articulosalta.ComboBox2.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre"
            sqlcmdarticulo.Parameters.AddWithValue("@nombre", articulosalta.ComboBox2.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.Label14.Text = reg("ID").ToString
        Next
    End Sub
    ''' <summary>
    ''' Same name-to-ID lookup for the list form: the ID goes to articulos.Label3, which artlistcat
    ''' uses as its category filter.
    ''' </summary>
    Public Sub buscategoria3()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre"
            olecmdarticulo.Parameters.AddWithValue("@nombre", articulos.ComboBox2.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre"
            sqlcmdarticulo.Parameters.AddWithValue("@nombre", articulos.ComboBox2.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        For Each reg As DataRow In consultarticulo.Rows
            articulos.Label3.Text = reg("ID").ToString
        Next
    End Sub
    ''' <summary>
    ''' Lists every product in every category whose IDMaster is the master ID in articulos.Label6.
    ''' It runs one product query per child category, appending rows category by category and,
    ''' within each, by description; there is no paging and the total boxes are not updated.
    ''' </summary>
    Public Sub buscategoria3MASTER()
        Dim consultacategorias As New DataTable
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where IDMaster = @IDMaster"
            olecmdarticulo.Parameters.AddWithValue("@IDMaster", articulos.Label6.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultacategorias)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where IDMaster = @IDMaster"
            sqlcmdarticulo.Parameters.AddWithValue("@IDMaster", articulos.Label6.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultacategorias)
        End If
        articulos.ListView1.Clear()
        Dim col0 As New ColumnHeader
        Dim col1 As New ColumnHeader
        Dim col2 As New ColumnHeader
        Dim col3 As New ColumnHeader
        Dim col4 As New ColumnHeader
        Dim col5 As New ColumnHeader
        Dim col6 As New ColumnHeader
        Dim col7 As New ColumnHeader
        Dim col8 As New ColumnHeader
        Dim listwi As Integer
        listwi = articulos.ListView1.Width

        col0.Text = "Codigo"
        col0.Width = listwi / 7.8
        col1.Text = "Descripcion"
        col1.Width = listwi / 3.88
        col2.Text = "PrecioPesos"
        col2.Width = listwi / 10
        col3.Text = "PrecioDolar"
        col3.Width = listwi / 12
        col4.Text = "Impuesto"
        col4.Width = listwi / 12
        col5.Text = "PuntoReOrden"
        col5.Width = listwi / 12
        col6.Text = "Stock"
        col6.Width = listwi / 12
        col7.Text = "Activo"
        col7.Width = listwi / 12
        col8.Text = "Medida"
        col8.Width = listwi / 12

        articulos.ListView1.Columns.Clear()
        articulos.ListView1.Columns.Add(col0)
        articulos.ListView1.Columns.Add(col1)
        articulos.ListView1.Columns.Add(col2)
        articulos.ListView1.Columns.Add(col3)
        articulos.ListView1.Columns.Add(col8)
        articulos.ListView1.Columns.Add(col4)
        articulos.ListView1.Columns.Add(col5)
        articulos.ListView1.Columns.Add(col6)
        articulos.ListView1.Columns.Add(col7)

        articulos.ListView1.View = View.Details

        Dim activo As String
        Dim stock As String

        For Each reg As DataRow In consultacategorias.Rows
            ' The same DataTable is reused for each child category, so it is cleared before each
            ' fill; otherwise earlier categories' rows would be listed again.
            consultarticulo.Clear()
            If TIPCON = 1 Then
                Dim olecmdarticulo As New OleDb.OleDbCommand
                Dim oleadaparticulo As New OleDb.OleDbDataAdapter
                olecmdarticulo.CommandText = "SELECT * from t_productos where Categoria = @categoria order by descripcion asc"
                olecmdarticulo.Parameters.AddWithValue("@categoria", reg("ID").ToString)
                olecmdarticulo.Connection = DBACC
                oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
                oleadaparticulo.Fill(consultarticulo)
            Else
                Dim sqlcmdarticulo As New SqlClient.SqlCommand
                Dim sqladaparticulo As New SqlClient.SqlDataAdapter
                sqlcmdarticulo.CommandText = "SELECT * from t_productos where Categoria = @categoria order by descripcion asc"
                sqlcmdarticulo.Parameters.AddWithValue("@categoria", reg("ID").ToString)
                sqlcmdarticulo.Connection = BDEXP
                sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
                sqladaparticulo.Fill(consultarticulo)
            End If
            ' Rows use the same column order and SI/NO rule as artlist.
            For Each regB As DataRow In consultarticulo.Rows
                activo = regB("Activo").ToString
                If activo = 1 Then
                    activo = "SI"
                Else
                    activo = "NO"
                End If
                stock = "suc" & idsucursal.ToString
                ' Stock is shown here as stored text, not passed through Val, so a blank stock
                ' shows as an empty cell.
                articulos.ListView1.Items.Add(New ListViewItem(New String() {regB("Codigo").ToString, regB("Descripcion").ToString, FormatCurrency(regB("Pre_venta").ToString), FormatCurrency(regB("pre_ventaDOLLAR").ToString), regB("Medida").ToString, regB("impuesto").ToString, regB("punto_reorden").ToString, regB("suc" & idsucursal & "").ToString, activo}))
            Next
        Next
        showarticulos()
    End Sub

    ''' <summary>
    ''' Name-to-ID lookup for the Artilist form: the category named in its ComboBox1 gives the ID
    ''' placed in its Label3.
    ''' </summary>
    Public Sub buscategoria4()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre"
            olecmdarticulo.Parameters.AddWithValue("@nombre", Artilist.ComboBox1.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre"
            sqlcmdarticulo.Parameters.AddWithValue("@nombre", Artilist.ComboBox1.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        For Each reg As DataRow In consultarticulo.Rows
            Artilist.Label3.Text = reg("ID").ToString
        Next
    End Sub
    ''' <summary>
    ''' Puts the ID of the supplier named in ComboBox5 into Label15, the value saved as proveedor;
    ''' an unknown name leaves Label15 as it was.
    ''' </summary>
    Public Sub busprov2()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_proveedores where Nombre = @nombre"
            olecmdarticulo.Parameters.AddWithValue("@nombre", articulosalta.ComboBox5.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_proveedores where Nombre = @nombre"
            sqlcmdarticulo.Parameters.AddWithValue("@nombre", articulosalta.ComboBox5.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.Label15.Text = reg("ID").ToString
        Next
    End Sub

    ''' <summary>
    ''' Reloads ComboBox6 with the names of the categories with TipoCat 1, sorted by name; the list
    ''' is cleared first so repeated calls do not duplicate entries.
    ''' </summary>
    Public Sub combocatmaster()
        Dim consultarticulo As New DataTable

        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where TipoCat = 1 Order by nombre ASC"
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where TipoCat = 1 Order by nombre ASC"
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        articulosalta.ComboBox6.Items.Clear()
        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.ComboBox6.Items.Add("" & reg("nombre").ToString & "")
        Next
    End Sub

    ''' <summary>
    ''' Resolves the master category named in ComboBox6 to its ID in Label29 and then reloads the
    ''' child list through combart1, which reads Label29; with no match combart1 is not called and
    ''' ComboBox2 keeps its old items.
    ''' </summary>
    Public Sub combocatmasterSEARCH()
        Dim consultarticulo As New DataTable

        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre and TipoCat = 1 Order by nombre ASC"
            olecmdarticulo.Parameters.AddWithValue("@nombre", articulosalta.ComboBox6.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre and TipoCat = 1 Order by nombre ASC"
            sqlcmdarticulo.Parameters.AddWithValue("@nombre", articulosalta.ComboBox6.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.Label29.Text = reg("ID").ToString
            combart1()
        Next
    End Sub
    ''' <summary>
    ''' Fills ComboBox2 with every category whose IDMaster is the ID in Label29, sorted by name,
    ''' without filtering on TipoCat.
    ''' </summary>
    Public Sub combart1()
        Dim consultarticulo As New DataTable

        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where IDMaster = @IDMaster Order by nombre ASC"
            olecmdarticulo.Parameters.AddWithValue("@IDMaster", articulosalta.Label29.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where IDMaster = @IDMaster Order by nombre ASC"
            sqlcmdarticulo.Parameters.AddWithValue("@IDMaster", articulosalta.Label29.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If


        articulosalta.ComboBox2.Items.Clear()
        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.ComboBox2.Items.Add("" & reg("nombre").ToString & "")
        Next
    End Sub
    ''' <summary>
    ''' Reloads ComboBox3 with every measure in t_medidas, sorted by Medida.
    ''' </summary>
    Public Sub combart2()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_medidas Order by Medida ASC"
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_medidas Order by Medida ASC"
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        articulosalta.ComboBox3.Items.Clear()
        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.ComboBox3.Items.Add("" & reg("Medida").ToString & "")
        Next
    End Sub
    ''' <summary>
    ''' Reloads ComboBox4 with every tax value in t_impuestos, sorted by Impuesto.
    ''' </summary>
    Public Sub combart3()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_impuestos Order by Impuesto ASC"
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_impuestos Order by Impuesto ASC"
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        articulosalta.ComboBox4.Items.Clear()
        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.ComboBox4.Items.Add("" & reg("Impuesto").ToString & "")
        Next
    End Sub
    ''' <summary>
    ''' Reloads ComboBox5 with every supplier name, sorted by Nombre.
    ''' </summary>
    Public Sub combart4()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_proveedores Order by Nombre ASC"
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_proveedores Order by Nombre ASC"
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        articulosalta.ComboBox5.Items.Clear()
        For Each reg As DataRow In consultarticulo.Rows
            articulosalta.ComboBox5.Items.Add("" & reg("Nombre").ToString & "")
        Next
    End Sub

    ''' <summary>
    ''' Asks for a new category name, uppercased, and adds it unless a category with that name
    ''' exists; a cancelled or empty box does nothing. The new ID is one more than the top ID when
    ''' categories are sorted by ID descending, so t_categorias must already hold a row: with
    ''' highest ID 17 the new category gets 18.
    ''' </summary>
    Public Sub altacatart()
        Dim consultarticulo As New DataTable
        Dim IDNombre As String
        Dim c As String = InputBox("Escribe el nombre de la Categoria que se desea agregar.", "")
        c = UCase(c)
        If c = "" Then

        Else
            If TIPCON = 1 Then
                Dim olecmdarticulo As New OleDb.OleDbCommand
                Dim oleadaparticulo As New OleDb.OleDbDataAdapter
                olecmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre"
                olecmdarticulo.Parameters.AddWithValue("@nombre", c)
                olecmdarticulo.Connection = DBACC
                oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
                oleadaparticulo.Fill(consultarticulo)
            Else
                Dim sqlcmdarticulo As New SqlClient.SqlCommand
                Dim sqladaparticulo As New SqlClient.SqlDataAdapter
                sqlcmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre"
                sqlcmdarticulo.Parameters.AddWithValue("@nombre", c)
                sqlcmdarticulo.Connection = BDEXP
                sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
                sqladaparticulo.Fill(consultarticulo)
            End If

            If consultarticulo.Rows.Count = 0 Then
                ' The table still holds the empty result of the duplicate check; clearing it
                ' leaves only the ID query's rows, so Rows(0) is the top ID.
                consultarticulo.Clear()
                If TIPCON = 1 Then
                    Dim olecmdarticulo As New OleDb.OleDbCommand
                    Dim oleadaparticulo As New OleDb.OleDbDataAdapter
                    olecmdarticulo.CommandText = "SELECT * from t_categorias order by id DESC"
                    olecmdarticulo.Connection = DBACC
                    oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
                    oleadaparticulo.Fill(consultarticulo)
                Else
                    Dim sqlcmdarticulo As New SqlClient.SqlCommand
                    Dim sqladaparticulo As New SqlClient.SqlDataAdapter
                    sqlcmdarticulo.CommandText = "SELECT * from t_categorias order by id DESC"
                    sqlcmdarticulo.Connection = BDEXP
                    sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
                    sqladaparticulo.Fill(consultarticulo)
                End If

                IDNombre = consultarticulo.Rows(0).Item("ID").ToString
                ' Val reads the ID text as a number and the Double sum is stored back as text, so
                ' "17" becomes "18".
                IDNombre = Val(IDNombre) + 1
                If TIPCON = 1 Then
                    Dim olecmd As New OleDb.OleDbCommand
                    olecmd.Connection = DBACC
                    ' Only ID and nombre are written; IDMaster and TipoCat get whatever the table
                    ' supplies for omitted columns.
                    olecmd.CommandText = " INSERT INTO t_categorias ([ID],[nombre]) Values (@ID,@nombre)"
                    olecmd.Parameters.AddWithValue("@ID", IDNombre)
                    olecmd.Parameters.AddWithValue("@nombre", c)
                    olecmd.ExecuteNonQuery()
                Else
                    Dim sqlcmd As New SqlClient.SqlCommand
                    sqlcmd.Connection = BDEXP
                    sqlcmd.CommandText = " INSERT INTO t_categorias ([ID],[nombre]) Values (@ID,@nombre)"
                    sqlcmd.Parameters.AddWithValue("@ID", IDNombre)
                    sqlcmd.Parameters.AddWithValue("@nombre", c)
                    sqlcmd.ExecuteNonQuery()
                End If
                ' Reloads the child list for the master in Label29, then puts the new name into
                ' ComboBox2.
                combart1()
                articulosalta.ComboBox2.Text = c
            Else
                MsgBox("La categoria ya existe, la puede seleccionar de la lista.", MsgBoxStyle.Information)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds a new measure, uppercased, unless the same text is already in t_medidas; empty input
    ''' does nothing. After inserting, ComboBox3 is reloaded and set to the new measure.
    ''' </summary>
    Public Sub altamedart()
        Dim consultarticulo As New DataTable
        Dim b As String = InputBox("Escribe el nombre de la Medida que se desea agregar.", "")
        b = UCase(b)
        If b = "" Then

        Else
            If TIPCON = 1 Then
                Dim olecmdarticulo As New OleDb.OleDbCommand
                Dim oleadaparticulo As New OleDb.OleDbDataAdapter
                olecmdarticulo.CommandText = "SELECT * from t_medidas where Medida = @medida"
                olecmdarticulo.Parameters.AddWithValue("@medida", b)
                olecmdarticulo.Connection = DBACC
                oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
                oleadaparticulo.Fill(consultarticulo)
            Else
                Dim sqlcmdarticulo As New SqlClient.SqlCommand
                Dim sqladaparticulo As New SqlClient.SqlDataAdapter
                sqlcmdarticulo.CommandText = "SELECT * from t_medidas where Medida = @medida"
                sqlcmdarticulo.Parameters.AddWithValue("@medida", b)
                sqlcmdarticulo.Connection = BDEXP
                sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
                sqladaparticulo.Fill(consultarticulo)
            End If

            If consultarticulo.Rows.Count = 0 Then
                If TIPCON = 1 Then
                    Dim olecmd As New OleDb.OleDbCommand
                    olecmd.Connection = DBACC
                    olecmd.CommandText = " INSERT INTO t_medidas ([Medida]) Values (@medida)"
                    olecmd.Parameters.AddWithValue("@medida", b)
                    olecmd.ExecuteNonQuery()
                Else
                    Dim sqlcmd As New SqlClient.SqlCommand
                    sqlcmd.Connection = BDEXP
                    sqlcmd.CommandText = " INSERT INTO t_medidas ([Medida]) Values (@medida)"
                    sqlcmd.Parameters.AddWithValue("@medida", b)
                    sqlcmd.ExecuteNonQuery()
                End If
                combart2()
                articulosalta.ComboBox3.Text = b
            Else
                MsgBox("La Medida ya existe, la puede seleccionar de la lista.", MsgBoxStyle.Information)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds a tax percentage. The input has to be numeric, so cancelling or leaving the box blank
    ''' shows the numeric message and adds nothing. The duplicate check compares the text as typed,
    ''' and after the list reloads the new value becomes ComboBox4's text.
    ''' </summary>
    Public Sub altaimpart()
        Dim consultarticulo As New DataTable
        Dim b As String = InputBox("Escribe el porcentaje de impuesto a agregar.", "")
        If IsNumeric(b) = True Then
        Else
            MsgBox("Solo valores numericos, no se ha agregado el porcentaje", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If b = "" Then

        Else
            If TIPCON = 1 Then
                Dim olecmdarticulo As New OleDb.OleDbCommand
                Dim oleadaparticulo As New OleDb.OleDbDataAdapter
                olecmdarticulo.CommandText = "SELECT * from t_impuestos where Impuesto = @impuesto"
                olecmdarticulo.Parameters.AddWithValue("@impuesto", b)
                olecmdarticulo.Connection = DBACC
                oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
                oleadaparticulo.Fill(consultarticulo)
            Else
                Dim sqlcmdarticulo As New SqlClient.SqlCommand
                Dim sqladaparticulo As New SqlClient.SqlDataAdapter
                sqlcmdarticulo.CommandText = "SELECT * from t_impuestos where Impuesto = @impuesto"
                sqlcmdarticulo.Parameters.AddWithValue("@impuesto", b)
                sqlcmdarticulo.Connection = BDEXP
                sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
                sqladaparticulo.Fill(consultarticulo)
            End If

            If consultarticulo.Rows.Count = 0 Then
                If TIPCON = 1 Then
                    Dim olecmd As New OleDb.OleDbCommand
                    olecmd.Connection = DBACC
                    olecmd.CommandText = " INSERT INTO t_impuestos ([Impuesto]) Values (@impuesto)"
                    olecmd.Parameters.AddWithValue("@impuesto", b)
                    olecmd.ExecuteNonQuery()
                Else
                    Dim sqlcmd As New SqlClient.SqlCommand
                    sqlcmd.Connection = BDEXP
                    sqlcmd.CommandText = " INSERT INTO t_impuestos ([Impuesto]) Values (@impuesto)"
                    sqlcmd.Parameters.AddWithValue("@impuesto", b)
                    sqlcmd.ExecuteNonQuery()
                End If

                combart3()
                articulosalta.ComboBox4.Text = b
            Else
                MsgBox("El Impuesto ya existe, la puede seleccionar de la lista.", MsgBoxStyle.Information)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Turns IDfillcat into the names shown on the edit form: a first lookup gets the category's
    ''' name and its IDMASTER, a second gets that parent's name; ComboBox6 then receives the parent
    ''' name and ComboBox2 the category name.
    ''' </summary>
    Public Sub rellenacategorias()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where ID = @ID Order by nombre ASC"
            ' If(IDfillcat, "") sends an empty string instead of Nothing when IDfillcat has never
            ' been set.
            olecmdarticulo.Parameters.AddWithValue("@ID", If(IDfillcat, ""))
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where ID = @ID Order by nombre ASC"
            sqlcmdarticulo.Parameters.AddWithValue("@ID", If(IDfillcat, ""))
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        For Each reg As DataRow In consultarticulo.Rows
            IDfillcatMASTER = reg("IDMASTER").ToString
            fillcat = reg("nombre").ToString
        Next
        ' The first result is cleared so that the parent lookup fills an empty table.
        consultarticulo.Clear()
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where ID = @ID Order by nombre ASC"
            ' Searches by the parent ID the first lookup just stored, so the two queries have to
            ' run in this order.
            olecmdarticulo.Parameters.AddWithValue("@ID", If(IDfillcatMASTER, ""))
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where ID = @ID Order by nombre ASC"
            sqlcmdarticulo.Parameters.AddWithValue("@ID", If(IDfillcatMASTER, ""))
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If


        For Each reg As DataRow In consultarticulo.Rows
            fillcatMASTER = reg("nombre").ToString
        Next
        articulosalta.ComboBox6.Text = fillcatMASTER
        articulosalta.ComboBox2.Text = fillcat
    End Sub

    ''' <summary>
    ''' Search list for the Artilist form over c_productos: RadioButton1 selects a code prefix
    ''' search, otherwise a description prefix search, sorted by description. Rows show category
    ''' name, code, description, both prices as currency and the branch stock.
    ''' </summary>
    Public Sub artlist2()
        Dim consultarticulo As New DataTable
        Dim olecmdarticulo As OleDb.OleDbCommand
        Dim oleadaparticulo As OleDb.OleDbDataAdapter
        Dim sqlcmdarticulo As SqlClient.SqlCommand
        Dim sqladaparticulo As SqlClient.SqlDataAdapter
        Dim buscador As String = Artilist.TextBox3.Text
        If TIPCON = 1 Then
            olecmdarticulo = New OleDb.OleDbCommand
            oleadaparticulo = New OleDb.OleDbDataAdapter
            If Artilist.RadioButton1.Checked = True Then
                olecmdarticulo.CommandText = "SELECT Nombre,Codigo,Descripcion,pre_venta,pre_ventaDOLLAR,suc1,suc2,suc3,suc4,suc5,suc6,suc7,suc8,suc9,suc10 from c_productos where Codigo Like @buscador order by descripcion asc"
            Else
                olecmdarticulo.CommandText = "SELECT Nombre,Codigo,Descripcion,pre_venta,pre_ventaDOLLAR,suc1,suc2,suc3,suc4,suc5,suc6,suc7,suc8,suc9,suc10 from c_productos where Descripcion Like @buscador order by descripcion asc"
            End If
            ' Prefix pattern: "AB" becomes "AB%", and an empty box lists every row.
            olecmdarticulo.Parameters.AddWithValue("@buscador", buscador & "%")
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            sqlcmdarticulo = New SqlClient.SqlCommand
            sqladaparticulo = New SqlClient.SqlDataAdapter
            If Artilist.RadioButton1.Checked = True Then
                sqlcmdarticulo.CommandText = "SELECT Nombre,Codigo,Descripcion,pre_venta,pre_ventaDOLLAR,suc1,suc2,suc3,suc4,suc5,suc6,suc7,suc8,suc9,suc10 from c_productos where Codigo Like @buscador order by descripcion asc"
            Else
                sqlcmdarticulo.CommandText = "SELECT Nombre,Codigo,Descripcion,pre_venta,pre_ventaDOLLAR,suc1,suc2,suc3,suc4,suc5,suc6,suc7,suc8,suc9,suc10 from c_productos where Descripcion Like @buscador order by descripcion asc"
            End If
            sqlcmdarticulo.Parameters.AddWithValue("@buscador", buscador & "%")
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If
        Artilist.ListView1.Clear()
        Dim col1 As New ColumnHeader
        Dim col2 As New ColumnHeader
        Dim col3 As New ColumnHeader
        Dim col4 As New ColumnHeader
        Dim col5 As New ColumnHeader
        Dim col6 As New ColumnHeader
        Dim col7 As New ColumnHeader
        Dim col8 As New ColumnHeader
        Dim listwi As Integer
        listwi = Artilist.ListView1.Width
        col3.Text = "Codigo"
        col3.Width = listwi / 8
        col4.Text = "Descripcion"
        col4.Width = listwi / 2
        col5.Text = "PrecioPesos"
        col5.Width = listwi / 10
        col6.Text = "PrecioDolar"
        col6.Width = listwi / 10
        col7.Text = "Stock"
        col7.Width = listwi / 11
        col8.Text = "Categoria"
        col8.Width = listwi / 6

        Artilist.ListView1.Columns.Clear()
        ' Categoria (col8) is added first to match Nombre, the first value in each row below.
        Artilist.ListView1.Columns.Add(col8)
        Artilist.ListView1.Columns.Add(col3)
        Artilist.ListView1.Columns.Add(col4)
        Artilist.ListView1.Columns.Add(col5)
        Artilist.ListView1.Columns.Add(col6)
        Artilist.ListView1.Columns.Add(col7)

        ' Same sizing as artlist: the form height minus 1.3 times the group box height.
        Artilist.ListView1.Height = Artilist.Height - Artilist.GroupBox1.Height * 1.3

        Artilist.ListView1.View = View.Details

        Dim stock As String

        For Each reg As DataRow In consultarticulo.Rows
            stock = "suc" & idsucursal.ToString
            ' stock names the branch column, so the last cell is the stock in suc plus idsucursal
            ' as stored.
            Artilist.ListView1.Items.Add(New ListViewItem(New String() {reg("Nombre").ToString, reg("Codigo").ToString, reg("Descripcion").ToString, FormatCurrency(reg("pre_venta").ToString), FormatCurrency(reg("pre_ventaDOLLAR").ToString), reg(stock & "").ToString}))
        Next
        showartilistaOC()
    End Sub

    ''' <summary>
    ''' Lists the c_productos rows whose nombre equals the category chosen in Artilist.ComboBox1,
    ''' with the same columns as artlist2, and shades every second row Aqua.
    ''' </summary>
    Public Sub artlistcat2()
        Dim consultarticulo As New DataTable
        Dim olecmdarticulo As OleDb.OleDbCommand
        Dim oleadaparticulo As OleDb.OleDbDataAdapter
        Dim sqlcmdarticulo As SqlClient.SqlCommand
        Dim sqladaparticulo As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            olecmdarticulo = New OleDb.OleDbCommand
            oleadaparticulo = New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from c_productos where nombre = @nombre order by descripcion asc"
            olecmdarticulo.Parameters.AddWithValue("@nombre", Artilist.ComboBox1.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            sqlcmdarticulo = New SqlClient.SqlCommand
            sqladaparticulo = New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from c_productos where nombre = @nombre order by descripcion asc"
            sqlcmdarticulo.Parameters.AddWithValue("@nombre", Artilist.ComboBox1.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        Artilist.ListView1.Clear()
        Dim col1 As New ColumnHeader
        Dim col2 As New ColumnHeader
        Dim col3 As New ColumnHeader
        Dim col4 As New ColumnHeader
        Dim col5 As New ColumnHeader
        Dim col6 As New ColumnHeader
        Dim col7 As New ColumnHeader
        Dim col8 As New ColumnHeader
        Dim listwi As Integer
        listwi = Artilist.ListView1.Width
        col3.Text = "Codigo"
        col3.Width = listwi / 8
        col4.Text = "Descripcion"
        col4.Width = listwi / 2
        col5.Text = "PrecioPesos"
        col5.Width = listwi / 10
        col6.Text = "PrecioDolar"
        col6.Width = listwi / 10
        col7.Text = "Stock"
        col7.Width = listwi / 11
        col8.Text = "Categoria"
        col8.Width = listwi / 6

        Artilist.ListView1.Columns.Clear()
        Artilist.ListView1.Columns.Add(col8)
        Artilist.ListView1.Columns.Add(col3)
        Artilist.ListView1.Columns.Add(col4)
        Artilist.ListView1.Columns.Add(col5)
        Artilist.ListView1.Columns.Add(col6)
        Artilist.ListView1.Columns.Add(col7)

        Artilist.ListView1.Height = Artilist.Height - Artilist.GroupBox1.Height * 1.3

        Artilist.ListView1.View = View.Details

        Dim stock As String
        ' ForColorCount alternates 1, 0, 1 … and ForColor follows the index of the item just
        ' added. Row 1 (index 0) stays plain; row 2 colours Items(1) Aqua; row 3 stays plain; row
        ' 4 colours Items(3), and so on.
        Dim ForColorCount As Integer = 1
        Dim ForColor As Integer = 0
        For Each reg As DataRow In consultarticulo.Rows
            stock = "suc" & idsucursal.ToString
            Artilist.ListView1.Items.Add(New ListViewItem(New String() {reg("Nombre").ToString, reg("Codigo").ToString, reg("Descripcion").ToString, FormatCurrency(reg("Pre_venta").ToString), FormatCurrency(reg("pre_ventaDOLLAR").ToString), reg(stock & "").ToString}))
            If ForColorCount = 1 Then
                ForColorCount = 0
                ForColor = ForColor + 1
            Else
                Artilist.ListView1.Items.Item(ForColor).BackColor = System.Drawing.Color.Aqua
                ForColorCount = 1
                ForColor = ForColor + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reloads Artilist.ComboBox1 with every category name, master and child alike, sorted by name.
    ''' </summary>
    Public Sub combartlist()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT nombre from t_categorias Order by nombre ASC"
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT nombre from t_categorias Order by nombre ASC"
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        Artilist.ComboBox1.Items.Clear()
        For Each reg As DataRow In consultarticulo.Rows
            Artilist.ComboBox1.Items.Add("" & reg("nombre").ToString & "")
        Next
    End Sub

    ''' <summary>
    ''' Reloads the list form's ComboBox1 with the TipoCat 1 category names; artupdate and artnew
    ''' call it when they bring the list back.
    ''' </summary>
    Public Sub combocatmasterLOAD2()
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where TipoCat = 1 Order by nombre ASC"
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where TipoCat = 1 Order by nombre ASC"
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If
        articulos.ComboBox1.Items.Clear()
        For Each reg As DataRow In consultarticulo.Rows
            articulos.ComboBox1.Items.Add("" & reg("nombre").ToString & "")
        Next
    End Sub

    ''' <summary>
    ''' Puts the ID of the master category named in articulos.ComboBox1 into Label6, the value
    ''' combartCATEGORYS and buscategoria3MASTER filter on; no match leaves Label6 unchanged.
    ''' </summary>
    Public Sub combocatmasterSEARCHLOAD2()
        Dim consultarticulo As New DataTable

        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre and TipoCat = 1 Order by nombre ASC"
            olecmdarticulo.Parameters.AddWithValue("@nombre", articulos.ComboBox1.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where nombre = @nombre and TipoCat = 1 Order by nombre ASC"
            sqlcmdarticulo.Parameters.AddWithValue("@nombre", articulos.ComboBox1.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        For Each reg As DataRow In consultarticulo.Rows
            articulos.Label6.Text = reg("ID").ToString
        Next
    End Sub
    ''' <summary>
    ''' Reloads articulos.ComboBox2 with the TipoCat 2 categories under the master ID in Label6,
    ''' sorted by name.
    ''' </summary>
    Public Sub combartCATEGORYS()
        Dim consultarticulo As New DataTable

        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_categorias where TipoCat = 2 AND IDMaster = @IDMaster Order by nombre ASC"
            olecmdarticulo.Parameters.AddWithValue("@IDMaster", articulos.Label6.Text)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_categorias where TipoCat = 2 AND IDMaster = @IDMaster Order by nombre ASC"
            sqlcmdarticulo.Parameters.AddWithValue("@IDMaster", articulos.Label6.Text)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        articulos.ComboBox2.Items.Clear()
        For Each reg As DataRow In consultarticulo.Rows
            articulos.ComboBox2.Items.Add("" & reg("nombre").ToString & "")
        Next
    End Sub

    ''' <summary>
    ''' Looks up the code typed in TextBox18 for use as a component. Apostrophes become hyphens
    ''' before the exact-code match. No match shows a message and clears the box; a match copies
    ''' code and description into TextBox19 and TextBox20, clears TextBox18 and moves focus to
    ''' TextBox20.
    ''' </summary>
    Public Sub buscaArticuloLINK()
        Dim buscador As String = ""
        buscador = articulosalta.TextBox18.Text
        If buscador = "" Then
            Exit Sub
        End If

        buscador = buscador.Replace("'", "-")
        Dim consultarticulo As New DataTable
        If TIPCON = 1 Then
            Dim olecmdarticulo As New OleDb.OleDbCommand
            Dim oleadaparticulo As New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from t_productos where Codigo = @codigo"
            olecmdarticulo.Parameters.AddWithValue("@codigo", buscador)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            Dim sqlcmdarticulo As New SqlClient.SqlCommand
            Dim sqladaparticulo As New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from t_productos where Codigo = @codigo"
            sqlcmdarticulo.Parameters.AddWithValue("@codigo", buscador)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        If consultarticulo.Rows.Count = 0 Then
            MsgBox("No se encuentra articulo.", MsgBoxStyle.Information)
            articulosalta.TextBox18.Text = ""
            articulosalta.TextBox18.Focus()
            Exit Sub
        Else
            For Each reg As DataRow In consultarticulo.Rows
                articulosalta.TextBox19.Text = reg("Codigo").ToString
                articulosalta.TextBox20.Text = reg("Descripcion").ToString
            Next
            articulosalta.TextBox18.Text = ""
            articulosalta.TextBox20.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Links the component in TextBox19 to the product being edited (TextBox1) with the quantity in
    ''' TextBox21, then refreshes the component list. An empty TextBox19 does nothing.
    ''' </summary>
    Public Sub agregaartiLINK()
        Dim codigo As String
        Dim codigoMaster As String
        Dim consultarticulo As New DataTable
        Dim cantidad As Decimal
        codigo = articulosalta.TextBox19.Text

        If codigo = "" Then

        Else
            codigo = codigo.Replace("'", "-")
            If TIPCON = 1 Then
                Dim olecmdarticulo As New OleDb.OleDbCommand
                Dim oleadaparticulo As New OleDb.OleDbDataAdapter
                olecmdarticulo.CommandText = "SELECT * from t_productosLINK where CodigoMaster = @codigo"
                olecmdarticulo.Parameters.AddWithValue("@codigo", codigo)
                olecmdarticulo.Connection = DBACC
                oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
                oleadaparticulo.Fill(consultarticulo)
            Else
                Dim sqlcmdarticulo As New SqlClient.SqlCommand
                Dim sqladaparticulo As New SqlClient.SqlDataAdapter
                sqlcmdarticulo.CommandText = "SELECT * from t_productosLINK where CodigoMaster = @codigo"
                sqlcmdarticulo.Parameters.AddWithValue("@codigo", codigo)
                sqlcmdarticulo.Connection = BDEXP
                sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
                sqladaparticulo.Fill(consultarticulo)
            End If

            ' A product that already has components of its own, meaning rows naming it as
            ' CodigoMaster, cannot be used as a component; the message clears all four link boxes.
            If consultarticulo.Rows.Count <> 0 Then
                MsgBox("El articulo se encuentra compuesto por otros, no puede ser seleccionado para componer otro nuevo.", MsgBoxStyle.Exclamation)
                articulosalta.TextBox18.Text = ""
                articulosalta.TextBox19.Text = ""
                articulosalta.TextBox20.Text = ""
                articulosalta.TextBox21.Text = ""
                articulosalta.TextBox18.Focus()
                Exit Sub
            Else
                If articulosalta.TextBox21.Text = "" Then
                    MsgBox("Escribe la cantidad", MsgBoxStyle.Exclamation)
                    articulosalta.TextBox21.Focus()
                    Exit Sub
                End If
                ' The quantity must be numeric; other text is refused with a message.
                If IsNumeric(articulosalta.TextBox21.Text) = False Then
                    MsgBox("Solo valores numericos en la cantidad", MsgBoxStyle.Exclamation)
                    articulosalta.TextBox21.Focus()
                    Exit Sub
                End If
                ' Converted to Decimal here and sent back as text through CStr, both under the
                ' current culture's number format.
                cantidad = articulosalta.TextBox21.Text
            End If

            codigoMaster = articulosalta.TextBox1.Text

            ' Linking a product to itself is refused; the comparison uses TextBox19 with
            ' apostrophes turned into hyphens against TextBox1 as shown.
            If codigo = codigoMaster Then
                MsgBox("No se puede ligar un mismo articulo", MsgBoxStyle.Exclamation)
                articulosalta.TextBox18.Text = ""
                articulosalta.TextBox19.Text = ""
                articulosalta.TextBox20.Text = ""
                articulosalta.TextBox21.Text = ""
                articulosalta.TextBox18.Focus()
                Exit Sub
            Else
                If TIPCON = 1 Then
                    Dim olecmd As New OleDb.OleDbCommand
                    olecmd.Connection = DBACC
                    ' OleDb binds by position, so the three values are added in column order.
                    olecmd.CommandText = " INSERT INTO t_productosLINK ([CodigoMaster],[CodigoLINK],[CantidadLINK]) Values (@codigoMaster,@codigoLINK,@cantidad)"
                    olecmd.Parameters.AddWithValue("@codigoMaster", codigoMaster)
                    olecmd.Parameters.AddWithValue("@codigoLINK", codigo)
                    olecmd.Parameters.AddWithValue("@cantidad", CStr(cantidad))
                    olecmd.ExecuteNonQuery()
                Else
                    Dim sqlcmd As New SqlClient.SqlCommand
                    sqlcmd.Connection = BDEXP
                    sqlcmd.CommandText = " INSERT INTO t_productosLINK ([CodigoMaster],[CodigoLINK],[CantidadLINK]) Values (@codigoMaster,@codigoLINK,@cantidad)"
                    sqlcmd.Parameters.AddWithValue("@codigoMaster", codigoMaster)
                    sqlcmd.Parameters.AddWithValue("@codigoLINK", codigo)
                    sqlcmd.Parameters.AddWithValue("@cantidad", CStr(cantidad))
                    sqlcmd.ExecuteNonQuery()
                End If

                articulosalta.TextBox18.Text = ""
                articulosalta.TextBox19.Text = ""
                articulosalta.TextBox20.Text = ""
                articulosalta.TextBox21.Text = ""
                articulosalta.TextBox18.Focus()
                ' LISTALINK reloads the list so the new link appears straight away.
                LISTALINK()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills articulosalta.ListView1 with the c_productoLINK rows whose codigoMaster is the code in
    ''' TextBox1, showing each component's code, quantity and description; artfill and
    ''' agregaartiLINK call it.
    ''' </summary>
    Public Sub LISTALINK()
        Dim codigo As String
        Dim consultarticulo As New DataTable
        Dim olecmdarticulo As OleDb.OleDbCommand
        Dim oleadaparticulo As OleDb.OleDbDataAdapter
        Dim sqlcmdarticulo As SqlClient.SqlCommand
        Dim sqladaparticulo As SqlClient.SqlDataAdapter
        codigo = articulosalta.TextBox1.Text


        If TIPCON = 1 Then
            olecmdarticulo = New OleDb.OleDbCommand
            oleadaparticulo = New OleDb.OleDbDataAdapter
            olecmdarticulo.CommandText = "SELECT * from c_productoLINK where codigoMaster = @codigo"
            olecmdarticulo.Parameters.AddWithValue("@codigo", codigo)
            olecmdarticulo.Connection = DBACC
            oleadaparticulo = New OleDb.OleDbDataAdapter(olecmdarticulo)
            oleadaparticulo.Fill(consultarticulo)
        Else
            sqlcmdarticulo = New SqlClient.SqlCommand
            sqladaparticulo = New SqlClient.SqlDataAdapter
            sqlcmdarticulo.CommandText = "SELECT * from c_productoLINK where codigoMaster = @codigo"
            sqlcmdarticulo.Parameters.AddWithValue("@codigo", codigo)
            sqlcmdarticulo.Connection = BDEXP
            sqladaparticulo = New SqlClient.SqlDataAdapter(sqlcmdarticulo)
            sqladaparticulo.Fill(consultarticulo)
        End If

        articulosalta.ListView1.Clear()
        Dim col1 As New ColumnHeader
        Dim col2 As New ColumnHeader
        Dim col3 As New ColumnHeader
        Dim listwi As Integer

        listwi = articulosalta.ListView1.Width

        col1.Text = "Codigo"
        ' Widths are fractions of the list width; a 750-pixel list gives 50, 200 and about 70
        ' pixels.
        col1.Width = listwi / 15
        col2.Text = "Cantidad"
        col2.Width = listwi / 3.75
        col3.Text = "Descripcion"
        col3.Width = listwi / 10.71

        articulosalta.ListView1.Columns.Clear()
        articulosalta.ListView1.Columns.Add(col1)
        articulosalta.ListView1.Columns.Add(col2)
        articulosalta.ListView1.Columns.Add(col3)
        articulosalta.ListView1.View = View.Details

        For Each reg As DataRow In consultarticulo.Rows
            ' Values follow the header order: component code, quantity, then description.
            articulosalta.ListView1.Items.Add(New ListViewItem(New String() {reg("CodigoLINK").ToString, reg("CantidadLINK").ToString, reg("Descripcion").ToString}))
        Next

        showartiLINK()

    End Sub
End Module
