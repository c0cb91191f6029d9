Imports System.Reflection

''' <summary>
''' The article and category jobs of the Articulos menu: an article added with its picture, edited,
''' looked up by text and by category, built as a kit and exported; a category added with its
''' picture, edited and deleted. Two main categories with a subcategory each, a measure, a tax and a
''' supplier are written straight into SAA.mdb.
''' </summary>
Public Class ArticulosTests
    Inherits TestBase

    ''' <summary>
    ''' Each instance gets its own folder under the system temp path, named with a GUID in "N" form
    ''' (32 hex digits, no hyphens), so picture files of different runs never meet; Dispose removes
    ''' it.
    ''' </summary>
    Private ReadOnly carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "fentatec-articulos-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The main window is taken once per instance. The tests click its menu entries and its
    ''' toolbar, where Button1 opens a new record, Button2 edits the selected one and Button3
    ''' deletes it.
    ''' </summary>
    Private ReadOnly Menu As MainMenu = Forms.MainMenu

    Public Sub New()
        ' Categories 11 and 13 are main ones (IDMaster 'PRINCIPAL', TipoCat 1); 12 and 14 are
        ' their subcategories, whose IDMaster holds the parent's ID as text.
        Query("SAA", "INSERT INTO t_categorias (ID, nombre, IDMaster, TipoCat) VALUES (11, 'BEBIDAS', 'PRINCIPAL', 1), (12, 'REFRESCOS', '11', 2), (13, 'ABARROTES', 'PRINCIPAL', 1), (14, 'ENLATADOS', '13', 2)")
        ' The category counter in t_ids must equal the largest ID seeded above: with 14 here, the
        ' category test expects the next category to get ID 15.
        Query("SAA", "UPDATE t_ids SET Num = 14 WHERE ID = '10'")
        ' The measure, tax and supplier are the values Articulo writes and the new-article form
        ' picks. ComboBox5 must show the supplier's name 'BEBIDAS DEL NORTE', while the saved
        ' article stores its ID '1'.
        Query("SAA", "INSERT INTO t_medidas (Medida) VALUES ('PIEZA')")
        Query("SAA", "INSERT INTO t_impuestos (Impuesto) VALUES (16)")
        Query("SAA", "INSERT INTO t_proveedores (ID, Nombre, Activo) VALUES ('1', 'BEBIDAS DEL NORTE', '1')")
        ' The folder must exist before Imagen saves a picture into it.
        IO.Directory.CreateDirectory(carpeta)
        Menu.Show()
    End Sub

    Public Overrides Sub Dispose()
        ' The order matters: salirclick runs first, then the base cleanup, and the folder goes
        ' last. The recursive delete also removes the PNG files inside it, which a plain delete
        ' would refuse.
        salirclick()
        MyBase.Dispose()
        IO.Directory.Delete(carpeta, True)
    End Sub

    Private Shared Sub Articulo(codigo As String, descripcion As String, categoria As Integer, precio As Decimal, stock As Integer)
        ' Writes a Tipo '2' article straight into the table, with cost 5, supplier '1', reorder
        ' point 2 and the stock in suc1. categoria takes the subcategory ID, e.g. 12 for
        ' REFRESCOS; @p0 to @p4 follow the argument order.
        Query("SAA", "INSERT INTO t_productos (codigo, descripcion, Tipo, categoria, Medida, costo, pre_venta, pre_ventaDOLLAR, impuesto, comision, proveedor, punto_reorden, activo, suc1) VALUES (@p0, @p1, '2', @p2, 'PIEZA', 5, @p3, 1, 16, 0, '1', 2, '1', @p4)", codigo, descripcion, categoria, precio, stock)
    End Sub

    ''' <summary>A picture file, as the user keeps one to choose.</summary>
    Private Function Imagen(nombre As String, color As Drawing.Color) As String
        Dim archivo As String = IO.Path.Combine(carpeta, nombre)
        ' A 24×16 bitmap filled with one colour. Each test uses a different colour, so its file's
        ' bytes are its own.
        Using dibujo As New Drawing.Bitmap(24, 16)
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(dibujo)
                g.Clear(color)
            End Using
            ' The Graphics is disposed before the save, so the fill is complete in the file.
            dibujo.Save(archivo, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return archivo
    End Function

    ''' <summary>Articulos from the menu, its search box typed in (the list that comes back after a save).</summary>
    Private Function Lista(busqueda As String) As articulos
        ' Menu entry "d8" opens the article list. The search text decides what the list shows
        ' after a save: "75" matches code 7501.
        Clic(Menu.menu5.Items("d8"))
        Dim articulos As articulos = Forms.articulos
        articulos.TextBox3.Text = busqueda
        Return articulos
    End Function

    Private Shared Function Codigos(lista As ListView) As String()
        ' Reads the first column of every row, in list order.
        Return lista.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub Articulo_Nuevo_SinCostoSeRechaza_YConSuImagenSeGuardaYSeLista()
        Dim foto As String = Imagen("cola.png", Drawing.Color.Red)
        Lista("75")
        Clic(Menu.Button1)
        Dim alta As articulosalta = Forms.articulosalta
        ' By the assertion below, index 1 of this combo is stored as Tipo "2".
        alta.ComboBox1.SelectedIndex = 1
        alta.TextBox1.Text = "7501"
        alta.TextBox2.Text = "REFRESCO COLA 600ML"
        ' Main category and subcategory: the saved categoria is 12, the subcategory, not 11.
        alta.ComboBox6.Text = "BEBIDAS"
        alta.ComboBox2.Text = "REFRESCOS"
        alta.ComboBox3.Text = "PIEZA"
        alta.ComboBox4.Text = "16"
        alta.ComboBox5.Text = "BEBIDAS DEL NORTE"
        ' TextBox4 is the sale price and TextBox7 the stock; they come back as pre_venta 15 and
        ' suc1 24.
        alta.TextBox4.Text = "15"
        alta.TextBox5.Text = "0.9"
        alta.TextBox6.Text = "5"
        alta.TextBox7.Text = "24"
        Clic(alta.Button2)
        Assert.Equal({"Favor de escribir el costo de proveedor"}, Dialogs.Texts)
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_productos").Rows.Count)

        alta.TextBox3.Text = "10"
        ' The timer answers the file dialog that Button8 opens. Leaving the Using block stops it
        ' and disposes it.
        Using ArchivoElegido(foto)
            Clic(alta.Button8)
        End Using
        Clic(alta.Button2)
        Dim guardado As DataRow = Query("SAA", "SELECT * FROM t_productos").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"7501", "2", "12", "1", "10", "15", "24"}, Campos(guardado, "codigo", "Tipo", "categoria", "proveedor", "costo", "pre_venta", "suc1"))
        Dim bytes() As Byte = IO.File.ReadAllBytes(foto)
        ' Only the first file-length bytes are compared, so the stored picture must begin with the
        ' chosen file's bytes.
        Assert.Equal(bytes, CType(guardado("IMAGEN"), Byte()).Take(bytes.Length).ToArray())
        Assert.Equal({"7501"}, Codigos(Forms.articulos.ListView1))
    End Sub

    <Fact>
    Public Sub Articulo_Editado_MuestraSuCategoriaYGuardaElPrecioYElStock()
        ' The article is seeded with only its subcategory (12). The edit form must find BEBIDAS
        ' through the subcategory's IDMaster.
        Articulo("7501", "REFRESCO COLA", 12, 15, 24)
        Dim articulos As articulos = Lista("7501")
        Selecciona(articulos.ListView1, 0)
        Clic(Menu.Button2)
        Dim alta As articulosalta = Forms.articulosalta
        Assert.Equal({"BEBIDAS", "REFRESCOS", "BEBIDAS DEL NORTE", "24"}, {alta.ComboBox6.Text, alta.ComboBox2.Text, alta.ComboBox5.Text, alta.TextBox7.Text})
        Assert.True(alta.Button1.Visible)
        alta.TextBox4.Text = "16.5"
        alta.TextBox7.Text = "30"
        Clic(alta.Button1)
        ' categoria stays 12 although the edit never touched the category combos.
        Assert.Equal({"16.5", "30", "12"}, Campos(Query("SAA", "SELECT * FROM t_productos").Rows(0), "pre_venta", "suc1", "categoria"))
        ' Column 7 of the refreshed list shows the new stock.
        Assert.Equal("30", Forms.articulos.ListView1.Items(0).SubItems(7).Text)
    End Sub

    <Fact>
    Public Sub Articulos_SeBuscanPorTexto_PorCategoriaPrincipal_YPorSubcategoria()
        Articulo("7501", "REFRESCO COLA", 12, 15, 24)
        Articulo("7502", "REFRESCO LIMA", 12, 14, 6)
        Articulo("7601", "ATUN EN AGUA", 14, 18, 30)
        ' "ATU" matches only the tuna article's description.
        Dim articulos As articulos = Lista("ATU")
        Assert.Equal({"7601"}, Codigos(articulos.ListView1))
        Assert.Equal("60", articulos.TextBox4.Text)

        ' The main category BEBIDAS lists both soft drinks, though their categoria is 12, the
        ' subcategory, not 11.
        articulos.ComboBox1.Text = "BEBIDAS"
        Assert.Equal({"7501", "7502"}, Codigos(articulos.ListView1))
        articulos.ComboBox2.Text = "REFRESCOS"
        Assert.Equal({"7501", "7502"}, Codigos(articulos.ListView1))
        ' 30 is the sum of the two listed articles' stock, 24 and 6.
        Assert.Equal("30", articulos.TextBox5.Text)
        Assert.Equal(1, buscarpor)
    End Sub

    <Fact>
    Public Sub Kit_SeArmaConOtroArticulo_YUnKitNoEntraEnOtro()
        ' Builds kit PACK6 from 7501. Button9 looks up the code in TextBox18 and fills TextBox19
        ' and TextBox20; Button10 stores the link with its quantity.
        Articulo("7501", "REFRESCO COLA", 12, 15, 24)
        Lista("")
        Clic(Menu.Button1)
        Dim alta As articulosalta = Forms.articulosalta
        alta.TextBox1.Text = "PACK6"
        alta.TextBox18.Text = "7501"
        Clic(alta.Button9)
        Assert.Equal({"7501", "REFRESCO COLA"}, {alta.TextBox19.Text, alta.TextBox20.Text})
        alta.TextBox21.Text = "6"
        Clic(alta.Button10)
        Assert.Equal({"PACK6", "7501", "6"}, Campos(Query("SAA", "SELECT * FROM t_productosLINK").Rows(0), "CodigoMaster", "CodigoLINK", "CantidadLINK"))
        Assert.Equal({"7501"}, Codigos(alta.ListView1))

        alta.TextBox1.Text = "PACK12"
        alta.TextBox18.Text = "PACK6"
        ' PACK6 is inserted after its code is typed but before Button9, so the lookup finds it. It
        ' is refused because the first part already made it a master in t_productosLINK.
        Articulo("PACK6", "SIX PACK", 12, 80, 0)
        Clic(alta.Button9)
        alta.TextBox21.Text = "2"
        Clic(alta.Button10)
        Assert.Equal("El articulo se encuentra compuesto por otros, no puede ser seleccionado para componer otro nuevo.", Dialogs.Texts.Last())
        Assert.Equal(1, Query("SAA", "SELECT * FROM t_productosLINK").Rows.Count)
    End Sub

    <Fact>
    Public Sub Exportar_GuardaLosArticulosEnUnLibro()
        Articulo("7501", "REFRESCO COLA", 12, 15, 24)
        Articulo("7601", "ATUN EN AGUA", 14, 18, 30)
        Dim excel As String = IO.Path.Combine(Application.StartupPath, "Excel")
        ' The Excel folder is emptied first, so Single below finds only this export's workbook.
        If IO.Directory.Exists(excel) Then IO.Directory.Delete(excel, True)
        Dim articulos As articulos = Lista("7")
        ' A Cancel answer is queued for the message box the export shows.
        Dialogs.Answers.Enqueue(DialogResult.Cancel)
        Clic(articulos.Button1)
        Dim hoja As NPOI.SS.UserModel.ISheet
        Using libro As IO.Stream = IO.File.OpenRead(IO.Directory.GetFiles(excel, "*.xls").Single())
            hoja = New NPOI.HSSF.UserModel.HSSFWorkbook(libro).GetSheetAt(0)
        End Using
        ' Row 0 is the header; rows 1 and 2 are the articles matched by "7", in code order.
        Assert.Equal({"Codigo", "7501", "7601"}, {0, 1, 2}.Select(Function(r) hoja.GetRow(r).GetCell(0).ToString).ToArray())
        ' Columns 3, 10 and 12 of the first article: subcategory, supplier name and stock.
        Assert.Equal({"REFRESCOS", "BEBIDAS DEL NORTE", "24"}, {3, 10, 12}.Select(Function(c) hoja.GetRow(1).GetCell(c).ToString).ToArray())
        ' exparti leaves the main window in the tray, with a balloon.
        Assert.True(Menu.trayicon.Visible)
        ' The main window is brought back from the tray so the next test's clicks reach it.
        Menu.trayicon.Visible = False
        Menu.Show()
    End Sub

    <Fact>
    Public Sub Categoria_NuevaConImagen_Editada_YBorrada_LaUsadaSeRechaza()
        Dim foto As String = Imagen("dulces.png", Drawing.Color.Blue)
        Clic(Menu.menu5.Items("TaskItem29"))
        Clic(Menu.Button1)
        Dim alta As Categoriasalta = Forms.Categoriasalta
        alta.ComboBox1.Text = "CATEGORIA PRINCIPAL"
        Clic(alta.Button2)
        Assert.Equal({"Escribe el Nombre de la Categoria."}, Dialogs.Texts)
        ' The name is typed in lower case and found upper-cased as 'DULCES'.
        alta.TextBox1.Text = "dulces"
        Using ArchivoElegido(foto)
            Clic(alta.Button4)
        End Using
        Clic(alta.Button2)
        Dim dulces As DataRow = Query("SAA", "SELECT * FROM t_categorias WHERE nombre = 'DULCES'").Rows(0)
        ' ID 15 is the counter set in the constructor plus one; TipoCat 1 and IDMaster 'PRINCIPAL'
        ' mark a main category.
        Assert.Equal({"15", "1", "PRINCIPAL"}, Campos(dulces, "ID", "TipoCat", "IDMaster"))
        Assert.Equal(IO.File.ReadAllBytes(foto), CType(dulces("ImagenCat"), Byte()).Take(CInt(New IO.FileInfo(foto).Length)).ToArray())
        ' The list is opened again so it shows the new category.
        Clic(Menu.menu5.Items("TaskItem29"))
        Dim lista As Categoriaslist = Forms.Categoriaslist
        Assert.Contains("DULCES", lista.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))

        Selecciona(lista.ListView1, lista.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "REFRESCOS").Index)
        Clic(Menu.Button2)
        alta = Forms.Categoriasalta
        ' Editing subcategory REFRESCOS shows its parent in ComboBox1.
        Assert.Equal("BEBIDAS", alta.ComboBox1.Text)
        alta.TextBox3.Text = "Sodas y aguas"
        Clic(alta.Button1)
        Assert.Equal("Sodas y aguas", Query("SAA", "SELECT DescripcionCat FROM t_categorias WHERE ID = 12").Rows(0)(0))

        ' One article in ENLATADOS (14) makes that subcategory refuse deletion; the message counts
        ' it.
        Articulo("7601", "ATUN EN AGUA", 14, 18, 30)
        Selecciona(lista.ListView1, lista.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "ENLATADOS").Index)
        Clic(Menu.Button3)
        Assert.Contains(Dialogs.Texts, Function(t) t.StartsWith("La Subcategoria actualmente esta siendo utilizada por 1 Articulos"))
        ' The four categories seeded here (11 to 14) are all still present after the refused
        ' delete.
        Assert.Equal(4, Query("SAA", "SELECT * FROM t_categorias WHERE ID > 2 AND ID <> 15").Rows.Count)
        Selecciona(lista.ListView1, lista.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "DULCES").Index)
        Clic(Menu.Button3)
        Assert.Equal("Categoria Eliminada Correctamente", Dialogs.Texts.Last())
        Assert.Equal(0, Query("SAA", "SELECT * FROM t_categorias WHERE nombre = 'DULCES'").Rows.Count)
    End Sub
End Class

Friend Module ArchivosElegidos
    ''' <summary>
    ''' Answers the file dialogs shown while it lives with path, as a user typing it and pressing Open
    ''' a second after the dialog is on screen: Mono's dialog draws the pictures of its folder on a
    ''' thread of its own, and closing it before they are done waits on that thread for ever.
    ''' </summary>
    Function ArchivoElegido(path As String) As Timer
        ' This is the Windows Forms timer, so its ticks run on the UI thread, inside the message
        ' loop of the modal dialog. It ticks every 50 ms.
        Dim espera As New Timer With {.Interval = 50}
        ' visto lives in the closure and so survives from tick to tick.
        Dim visto As Integer = 0
        AddHandler espera.Tick,
            Sub()
                ' A copy of OpenForms is walked because pressing Open closes a form, and changing
                ' the collection while enumerating it would throw.
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    ' Only Mono's own visible dialog window counts; every other form is skipped.
                    If f.GetType().FullName <> "System.Windows.Forms.CommonDialog+DialogForm" OrElse Not f.Visible Then Continue For
                    visto += 1
                    ' With 50 ms ticks, 20 sightings make about one second on screen. The count
                    ' restarts at 0, so a later dialog in the same Using waits just as long.
                    If visto < 20 Then Continue For
                    visto = 0
                    ' The private owner field leads back to the FileDialog object.
                    Dim dialogo As Object = f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                    ' The path is typed into the dialog's private file-name box and its Open
                    ' button is pressed, the way a user would.
                    CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialogo), ComboBox).Text = path
                    CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialogo), Button).PerformClick()
                Next
            End Sub
        ' The timer is already started when it is handed back; the caller's Using ends it.
        espera.Start()
        Return espera
    End Function
End Module
