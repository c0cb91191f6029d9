Imports NPOI.HSSF.UserModel

''' <summary>
''' Article import from an Excel workbook (Importar Articulos): selectexcel reads the chosen .xls
''' through the Excel interop (stubs/Excel), lists the valid rows and the rows in error, and
''' saveexcel writes the listed articles to t_productos.
''' </summary>
Public Class ExcelTests
    Inherits TestBase

    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "fentatec-excel-" & Guid.NewGuid().ToString("N"))

    <Fact>
    Public Sub Selectexcel_ListsThreeArticlesAndTheStockError_AndSaveexcelWritesThem()
        ' Both tests call this, and nothing fails if the folder already exists; its Guid suffix
        ' gives each test instance its own folder, which Dispose deletes.
        IO.Directory.CreateDirectory(folder)
        Dim file As String = IO.Path.Combine(folder, "articulos.xls")
        Dim book As New HSSFWorkbook
        Dim sheet = book.CreateSheet("Articulos")
        ' Each row fills columns 0 to 12. The first row gives the tax as the text "16%" and not a
        ' number. The fourth row puts the text "diez" in the last column, which the importer reads
        ' as stock, so that row is expected in the error list and not among the articles.
        Dim rows As Object()() = {
            New Object() {"A100", "Arroz 1kg", "I", "Abarrotes", "PZA", 18.5, 25, 1.5, "16%", 0, "Granos SA", 5, 40},
            New Object() {"A101", "Frijol 1kg", "I", "Abarrotes", "PZA", 22, 30, 2, 16, 0, "Granos SA", 5, 12},
            New Object() {"S200", "Envio", "S", "Servicios", "SERV", 0, 50, 3, 0, 0, "Granos SA", 0, 0},
            New Object() {"A102", "Lenteja 1kg", "I", "Abarrotes", "PZA", 20, 28, 2, 16, 0, "Granos SA", 5, "diez"}}
        For r As Integer = 0 To rows.Length - 1
            Dim row = sheet.CreateRow(r)
            For c As Integer = 0 To rows(r).Length - 1
                ' Text values become string cells and every other value goes through CDbl, so
                ' whole numbers such as 25 are written as numeric cells holding 25.0.
                If TypeOf rows(r)(c) Is String Then row.CreateCell(c).SetCellValue(CStr(rows(r)(c))) Else row.CreateCell(c).SetCellValue(CDbl(rows(r)(c)))
            Next
        Next
        Using fs As New IO.FileStream(file, IO.FileMode.Create)
            book.Write(fs)
        End Using

        Dim importar As ImportarArt = Forms.ImportarArt
        importar.Show()
        ' The sheet name typed here must match the sheet created above, "Articulos", for the
        ' import to find the rows.
        importar.TextBox2.Text = "Articulos"
        ' The value from ArchivoElegido is disposed as soon as the click returns, so the file
        ' choice applies only to this one import.
        Using ArchivoElegido(file)
            importar.Button1.PerformClick()
        End Using

        ' Valid rows keep their sheet order, and A102 is left out because its stock is not
        ' numeric.
        Assert.Equal(New String() {"A100", "A101", "S200"}, importar.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Assert.Equal("3", importar.TextBox3.Text)
        Assert.Equal("1", importar.TextBox4.Text)
        Dim err As ListViewItem = Forms.IMPORTARERR.ListView1.Items.Cast(Of ListViewItem).Single()
        ' Only the first three columns are compared: the 1-based sheet row ("4" for the fourth
        ' row), the code and the message. Any further columns of the error item are ignored.
        Assert.Equal({"4", "A102", "EL STOCK DEBE SER NUMERICO"}, err.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).Take(3).ToArray())

        importar.Button11.PerformClick()
        ' Ordering by codigo makes row 0 A100 and row 2 S200 for the checks below.
        Dim saved As DataTable = Query("SAA", "SELECT codigo, descripcion, Tipo, pre_venta, impuesto, suc1 FROM t_productos ORDER BY codigo")
        Assert.Equal({"A100", "A101", "S200"}, saved.Rows.Cast(Of DataRow).Select(Function(r) r("codigo").ToString).ToArray())
        Assert.Equal("Arroz 1kg", saved.Rows(0)("descripcion"))
        Assert.Equal(25D, Convert.ToDecimal(saved.Rows(0)("pre_venta")))
        ' The "16%" text cell is expected to reach the table as "16".
        Assert.Equal("16", saved.Rows(0)("impuesto").ToString)
        Assert.Equal("40", saved.Rows(0)("suc1").ToString)
        ' S200 was written with type "S" and is expected to be stored as "1".
        Assert.Equal("1", saved.Rows(2)("Tipo").ToString)

        Forms.IMPORTARERR.Dispose()
        importar.Dispose()
    End Sub

    <Fact>
    Public Sub Selectexcel_ARowWithoutDescription_IsListed_AndTheFormIsEnabledAgain()
        IO.Directory.CreateDirectory(folder)
        Dim file As String = IO.Path.Combine(folder, "sindescripcion.xls")
        Dim book As New HSSFWorkbook
        Dim row = book.CreateSheet("Articulos").CreateRow(0)
        Dim cells As Object() = {"A100", Nothing, "I", "Abarrotes", "PZA", 18.5, 25, 1.5, 16, 0, "Granos SA", 5, 40}
        For c As Integer = 0 To cells.Length - 1
            ' A Nothing value creates no cell at all, so the description column is left blank
            ' rather than holding an empty string.
            If TypeOf cells(c) Is String Then row.CreateCell(c).SetCellValue(CStr(cells(c))) Else If cells(c) IsNot Nothing Then row.CreateCell(c).SetCellValue(CDbl(cells(c)))
        Next
        Using fs As New IO.FileStream(file, IO.FileMode.Create)
            book.Write(fs)
        End Using

        Dim importar As ImportarArt = Forms.ImportarArt
        importar.Show()
        importar.TextBox2.Text = "Articulos"
        Using ArchivoElegido(file)
            importar.Button1.PerformClick()
        End Using

        Assert.Equal({"A100"}, importar.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        ' The form must be enabled again after importing a row that has no description.
        Assert.True(importar.Enabled)
        importar.Dispose()
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' This runs after the base cleanup. Delete is recursive so the .xls files inside go with
        ' the folder.
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
    End Sub
End Class
