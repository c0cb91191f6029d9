' Moves product data between Excel workbooks and the database, and also exports a cheque list.
' Import happens in two stages. First, selectexcel reads a chosen .xls sheet row by row into
' ImportarArt.ListView1 and sends rows with bad numeric fields to IMPORTARERR.ListView1. Then
' saveexcel walks the accepted list rows and inserts or updates t_productos, turning category and
' provider names into IDs. The list's column order, set up by estructuraimporta, is the contract
' between the two stages, because saveexcel reads subitems by position 0 to 12. Every database
' step branches on TIPCON, and exparti and expCHEQUES build a new workbook through Excel
' automation, writing all data rows in one range assignment from a 2-D string array.
Imports Excel = Microsoft.Office.Interop.Excel

Module MODIMPORTAR
    ''' <summary>
    ''' Reads the sheet named in ImportarArt.TextBox2 from a chosen .xls file. Rows that pass every
    ''' check go into ImportarArt.ListView1, and each failed check adds one line to
    ''' IMPORTARERR.ListView1. Reading starts at row 1 and stops at the first row whose column A is
    ''' empty, so a blank code ends the import even if rows follow it. Passing rows are counted in
    ''' desati and failing rows in contador. A row with several bad fields adds several error lines
    ''' but is counted only once.
    ''' </summary>
    Public Sub selectexcel()
        ' vara is a per-row flag: any failed check sets it to 1, and it is reset to 0 after every
        ' row, whether the row passed or failed.
        Dim contador As Integer = 0, vara, v1, v2, v3, v4, v5, v6, c2, c3, c4, c5, c6, c7, c8, c9, c10, desati As Integer
        Dim varb, var1, var2, var3, var4, var5, var6, varc2, varc3, varc4, varc5, varc6, varc7 As String

        Dim nombreArchivo As String = ""
        Dim archivo As OpenFileDialog = New OpenFileDialog
        archivo.InitialDirectory = Application.StartupPath
        ' Only .xls workbooks are offered, and the dialog opens in the application's startup
        ' folder.
        archivo.Filter = "Libros de Excel (*.xls)|*.xls"
        archivo.FilterIndex = 1
        If archivo.ShowDialog() = DialogResult.OK Then
            nombreArchivo = archivo.FileName.ToString()
        End If
        ' Cancelling the dialog leaves nombreArchivo empty, so the sub ends before any Excel
        ' process is started.
        If nombreArchivo = "" Then
            Exit Sub
        End If

        'validare que la hoja a de existir 
        Dim hoja As String = ImportarArt.TextBox2.Text
        ' ApplicationClass starts a new Excel instance through COM interop; each exit path below
        ' closes the workbook and calls Quit so that instance is not left running.
        Dim Aplicacion_Excel As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim Libro_Excel As Microsoft.Office.Interop.Excel.Workbook
        Dim Hoja_Excel As Microsoft.Office.Interop.Excel.Worksheet

        ' abre el libro de Excel
        Libro_Excel = Aplicacion_Excel.Workbooks.Open(nombreArchivo)
        ' Asking for a sheet name the workbook lacks throws, which is turned into a message; the
        ' workbook and Excel are closed right here because the Finally further down does not cover
        ' this step.
        Try
            Hoja_Excel = Libro_Excel.Sheets(hoja)
        Catch ex As Exception
            MsgBox("La hoja especificada no existe en el archivo seleccionado, Verifica el nombre de la hoja que se desea.")
            Libro_Excel.Close()
            Aplicacion_Excel.Quit()
            Exit Sub
        End Try

        Dim salir As String = ""
        Dim row As Integer = 1
        ' The Finally closes Excel and re-enables ImportarArt even when reading fails; an
        ' exception still leaves the sub afterwards, so the two show calls at the end are skipped
        ' in that case.
        Try
        ' Disabling the form keeps the user from clicking while the sheet is read cell by cell.
        ImportarArt.Enabled = False
        ImportarArt.ListView1.Items.Clear()
        vara = 0
        ' Both lists are emptied first so a repeated import does not mix rows or errors with those
        ' of the previous run.
        IMPORTARERR.ListView1.Items.Clear()
        Do While salir = ""
            ' Builds the A1-style addresses A to M for the current row, e.g. row 7 gives "A7"
            ' through "M7"; columns A to M carry code, description, type, category, measure, cost,
            ' peso price, dollar price, tax, commission, provider, reorder point and stock.
            varb = "A" + row.ToString
            var1 = "B" + row.ToString
            var2 = "C" + row.ToString
            var3 = "D" + row.ToString
            var4 = "E" + row.ToString
            var5 = "F" + row.ToString
            var6 = "G" + row.ToString
            varc2 = "H" + row.ToString
            varc3 = "I" + row.ToString


            varc4 = "J" + row.ToString
            varc5 = "K" + row.ToString
            varc6 = "L" + row.ToString
            varc7 = "M" + row.ToString

            ' Each cell value is converted to String by implicit conversion; an empty cell gives
            ' Nothing.
            Dim m1 As String = Hoja_Excel.Range(varb).Value
            Dim m2 As String = Hoja_Excel.Range(var1).Value
            Dim m3 As String = Hoja_Excel.Range(var2).Value
            Dim m4 As String = Hoja_Excel.Range(var3).Value
            Dim m5 As String = Hoja_Excel.Range(var4).Value
            Dim m6 As String = Hoja_Excel.Range(var5).Value
            Dim m7 As String = Hoja_Excel.Range(var6).Value

            Dim m8 As String = Hoja_Excel.Range(varc2).Value
            Dim m9 As String = Hoja_Excel.Range(varc3).Value

            Dim m10 As String = Hoja_Excel.Range(varc4).Value
            Dim m11 As String = Hoja_Excel.Range(varc5).Value
            Dim m12 As String = Hoja_Excel.Range(varc6).Value
            Dim m13 As String = Hoja_Excel.Range(varc7).Value

            ' In VB a Nothing string compares equal to "", so both tests catch an empty code cell;
            ' setting salir ends the Do loop after this pass without adding the row anywhere.
            If m1 = Nothing Or m1 = "" Then
                salir = "salir"
            Else
                ' Single quotes in text fields become hyphens; m1 needs no & "" guard because it
                ' was already checked as non-empty.
                m1 = m1.Replace("'", "-")
                m2 = (m2 & "").Replace("'", "-")
                ' Any type other than S, I, NI or G, including an empty cell, becomes "I"; these
                ' four letters are the ones saveexcel maps to the codes 1 to 4.
                If m3 = "S" Or m3 = "I" Or m3 = "NI" Or m3 = "G" Then
                Else
                    m3 = "I"
                End If

                m4 = (m4 & "").Replace("'", "-")

                ' Category and measure are upper-cased, so saveexcel later looks categories up by
                ' their upper-case name and creates new ones with that spelling.
                m4 = UCase(m4)
                m5 = (m5 & "").Replace("'", "-")

                m5 = UCase(m5)


                '- validar "
                'importe debe de ser numero 
                Try
                    ' FormatCurrency throws on non-numeric text, which records the error. On
                    ' success the list holds the currency-formatted string of the current culture,
                    ' e.g. 12.5 becomes $12.50 where the culture uses a dollar sign and two
                    ' decimals.
                    m6 = FormatCurrency(m6)
                Catch ex As Exception
                    vara = 1
                    IMPORTARERR.Show()
                    ' The error line holds the sheet row number, the product code and the message,
                    ' which is the layout estructuraERROR gives the error list.
                    IMPORTARERR.ListView1.Items.Add(New ListViewItem(New String() {row, m1, "EL COSTO DEBE SER NUMERICO"}))
                End Try

                'precio pesos
                Try
                    m7 = FormatCurrency(m7)
                Catch ex As Exception
                    vara = 1
                    IMPORTARERR.Show()
                    IMPORTARERR.ListView1.Items.Add(New ListViewItem(New String() {row, m1, "EL PRECIO EN PESOS DEBE SER NUMERICO"}))
                End Try

                'precio dolares
                Try
                    m8 = FormatCurrency(m8)
                Catch ex As Exception
                    vara = 1
                    IMPORTARERR.Show()
                    IMPORTARERR.ListView1.Items.Add(New ListViewItem(New String() {row, m1, "EL PRECIO EN DOLAR DEBE SER NUMERICO"}))
                End Try

                'impuesto debe de ser numerico solo numero 
                m9 = (m9 & "").Replace("%", "")
                If IsNumeric(m9) = True Then
                    ' v1 is an Integer, so storing Val's Double already rounds to the nearest
                    ' whole number with ties going to even: "16.5" gives 16 and "17.5" gives 18.
                    ' Math.Round then leaves the value unchanged, and m9 keeps its text form.
                    v1 = Val(m9)
                    m9 = Math.Round(v1, 0)
                Else
                    vara = 1
                    IMPORTARERR.Show()
                    IMPORTARERR.ListView1.Items.Add(New ListViewItem(New String() {row, m1, "EL IMPUESTO DEBE SER NUMERICO"}))
                End If

                'comision debe de ser numero
                Try
                    m10 = FormatCurrency(m10)
                Catch ex As Exception
                    vara = 1
                    IMPORTARERR.Show()
                    IMPORTARERR.ListView1.Items.Add(New ListViewItem(New String() {row, m1, "LA COMISION DEBE SER NUMERICA"}))
                End Try

                ' The provider stays as a name here; saveexcel resolves it to an ID or to "0".
                m11 = (m11 & "").Replace("'", "-")
                'punto de reorden
                If IsNumeric(m12) = True Then
                    ' Val keeps only the number, and m12 is stored back as its text, e.g. " 5 "
                    ' becomes "5".
                    m12 = Val(m12)
                Else
                    vara = 1
                    IMPORTARERR.Show()
                    IMPORTARERR.ListView1.Items.Add(New ListViewItem(New String() {row, m1, "EL PUNTO DE REORDEN DEBE SER NUMERICO"}))
                End If

                'stock
                If IsNumeric(m13) = True Then
                    m13 = Val(m13)
                Else
                    vara = 1
                    IMPORTARERR.Show()
                    IMPORTARERR.ListView1.Items.Add(New ListViewItem(New String() {row, m1, "EL STOCK DEBE SER NUMERICO"}))
                End If


                ' A row with any failed check is only counted; the list receives only rows that
                ' passed everything, in the same 13-column order estructuraimporta lays out.
                If vara = 1 Then
                    contador = contador + 1
                Else
                    ImportarArt.ListView1.Items.Add(New ListViewItem(New String() {m1, m2, m3, m4, m5, m6, m7, m8, m9, m10, m11, m12, m13}))
                    desati = desati + 1
                End If
            End If
            ' The flag is cleared for every row, including the final empty one, so one bad row
            ' does not cause later rows to be rejected.
            vara = 0
            row = row + 1
        Loop
        ' The file path and both counts are shown on the form, e.g. 40 accepted and 3 rejected
        ' rows set TextBox3 to 40 and TextBox4 to 3.
        ImportarArt.TextBox1.Text = nombreArchivo
        ImportarArt.TextBox3.Text = desati
        ImportarArt.TextBox4.Text = contador
        ' Button11 is enabled only once a sheet has been read to its end, and the progress bar's
        ' maximum is set to the number of accepted rows.
        ImportarArt.Button11.Enabled = True
        ImportarArt.ProgressBar1.Maximum = desati
        Finally
        Libro_Excel.Close()
        Aplicacion_Excel.Quit()
        ImportarArt.Enabled = True
        End Try

        ' Both show calls run after Excel has been closed, so they see the finished lists.
        showimportalistaERR()
        showimportalista()
    End Sub
    ''' <summary>
    ''' Writes every row in ImportarArt.ListView1 to t_productos, reading subitems by the positions
    ''' selectexcel filled. For each row it turns the category name into an ID, creating the
    ''' category if it is missing. It then turns the provider name into an ID, and inserts the
    ''' product if its code is new or updates it otherwise. A failed insert or update is counted in
    ''' contador2 and skipped, and the closing message reports that count.
    ''' </summary>
    Public Sub saveexcel()
        Dim contador As Integer = 0, contador2 As Integer = 0
        Dim codarti As String
        Dim Precompra, pre_venta, pre_ventaDOLLAR As Decimal
        Dim Descart As String
        Dim categori, nomprove, TIPO As String
        Dim medida As String
        Dim Comision As Decimal
        Dim Preciodolar As Decimal
        Dim impuesto, preorden, suc1 As Integer
        Dim tablaresultado As DataTable
        tablaresultado = New DataTable()
        Dim idtipocat As Integer
        ' One progress step per list row; every row advances the bar once, whether its write
        ' succeeded or failed.
        ImportarArt.ProgressBar1.Maximum = ImportarArt.ListView1.Items.Count
        For Each miarreglo As ListViewItem In ImportarArt.ListView1.Items
            codarti = miarreglo.SubItems(0).Text
            Descart = miarreglo.SubItems(1).Text
            TIPO = miarreglo.SubItems(2).Text
            categori = miarreglo.SubItems(3).Text
            medida = miarreglo.SubItems(4).Text
            ' Empty money fields become 0. Others hold the currency text selectexcel produced,
            ' which passes through FormatCurrency again and is converted to Decimal on assignment.
            If miarreglo.SubItems(5).Text = "" Then
                Precompra = 0
            Else
                Precompra = FormatCurrency(miarreglo.SubItems(5).Text)
            End If
            If miarreglo.SubItems(6).Text = "" Then
                pre_venta = 0
            Else
                pre_venta = FormatCurrency(miarreglo.SubItems(6).Text)
            End If
            If miarreglo.SubItems(7).Text = "" Then
                pre_ventaDOLLAR = 0
            Else
                pre_ventaDOLLAR = FormatCurrency(miarreglo.SubItems(7).Text)
            End If


            ' Val reads the leading number, so the rounded tax text "16" gives 16; reorder point
            ' and stock are read the same way into Integers.
            impuesto = Val(miarreglo.SubItems(8).Text)
            If miarreglo.SubItems(9).Text = "" Then
                Comision = 0
            Else
                Comision = FormatCurrency(miarreglo.SubItems(9).Text)
            End If

            nomprove = miarreglo.SubItems(10).Text
            preorden = Val(miarreglo.SubItems(11).Text)
            suc1 = Val(miarreglo.SubItems(12).Text)

            'categoria
            If TIPO = "S" Then
                TIPO = "1"
            ElseIf TIPO = "I" Then
                TIPO = "2"
            ElseIf TIPO = "NI" Then
                TIPO = "3"
            ElseIf TIPO = "G" Then
                TIPO = "4"
            End If


            ' One DataTable serves every lookup. Clearing its rows first makes Rows(0) come from
            ' the latest Fill, while columns added by earlier queries stay in its schema.
            tablaresultado.Rows.Clear()
            ' When TIPCON is 1 the OleDb path over DBACC is used, with positional ? parameters;
            ' otherwise SqlClient over BDEXP is used, with named parameters. Every query below
            ' exists in both forms, which must be kept in step.
            If TIPCON = 1 Then
                Dim adaptador As New OleDb.OleDbCommand
                Dim dr As New OleDb.OleDbDataAdapter
                adaptador.CommandText = "SELECT * from t_categorias where Nombre= ?"
                adaptador.Parameters.AddWithValue("@Nombre", categori)
                adaptador.Connection = DBACC
                dr = New OleDb.OleDbDataAdapter(adaptador)
                dr.Fill(tablaresultado)
            Else
                Dim adaptador As New SqlClient.SqlCommand
                Dim dr As New SqlClient.SqlDataAdapter
                adaptador.CommandText = "SELECT * from t_categorias where Nombre= @Nombre"
                adaptador.Parameters.AddWithValue("@Nombre", categori)
                adaptador.Connection = BDEXP
                dr = New SqlClient.SqlDataAdapter(adaptador)
                dr.Fill(tablaresultado)
            End If

            ' An unknown category is created. The counter in the t_ids row with ID '10' is read,
            ' incremented and written back, and the new value becomes the category ID. For
            ' example, Num "57" gives ID 58 and leaves t_ids at 58. The counter is updated before
            ' the category insert runs.
            If tablaresultado.Rows.Count = 0 Then
                tablaresultado.Clear()
                Try
                    If TIPCON = 1 Then
                        Dim adaptador As New OleDb.OleDbCommand
                        Dim dr As New OleDb.OleDbDataAdapter
                        adaptador.CommandText = "SELECT * from t_ids where ID = '10'"
                        adaptador.Connection = DBACC
                        dr = New OleDb.OleDbDataAdapter(adaptador)
                        dr.Fill(tablaresultado)
                    Else
                        Dim adaptador As New SqlClient.SqlCommand
                        Dim dr As New SqlClient.SqlDataAdapter
                        adaptador.CommandText = "SELECT * from t_ids where ID = '10'"
                        adaptador.Connection = BDEXP
                        dr = New SqlClient.SqlDataAdapter(adaptador)
                        dr.Fill(tablaresultado)
                    End If
                    ' Rows(0) requires the counter row to exist; when it does not, the resulting
                    ' exception goes to the Catch below.
                    idtipocat = tablaresultado.Rows(0).Item("Num").ToString
                    idtipocat = Val(idtipocat) + 1
                    If TIPCON = 1 Then
                        Dim adaptador As New OleDb.OleDbCommand
                        adaptador.Connection = DBACC
                        adaptador.CommandText = "Update t_ids SET Num = ? where ID = '10'"
                        adaptador.Parameters.AddWithValue("@Num", CStr(idtipocat))
                        adaptador.ExecuteNonQuery()
                    Else
                        Dim adaptador As New SqlClient.SqlCommand
                        adaptador.Connection = BDEXP
                        adaptador.CommandText = "Update t_ids SET Num = @Num where ID = '10'"
                        adaptador.Parameters.AddWithValue("@Num", CStr(idtipocat))
                        adaptador.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    ' Exit Sub ends the whole import here. Products from earlier rows stay saved,
                    ' later rows are not processed, and the closing messages and form changes at
                    ' the end do not run.
                    MsgBox("Ocurrio un problema con el id de categorias", MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                ' New categories get IDMaster '2' and TipoCAT 2 along with the upper-case name.
                ' This insert is outside the Try, so an error here propagates out of saveexcel
                ' without the closing message or form changes.
                If TIPCON = 1 Then
                    Dim adaptador As New OleDb.OleDbCommand
                    adaptador.Connection = DBACC
                    adaptador.CommandText = " INSERT INTO t_categorias ([ID],[nombre],[IDMaster],[TipoCAT]) Values (?,?,'2',2)"
                    adaptador.Parameters.AddWithValue("@ID", CStr(idtipocat))
                    adaptador.Parameters.AddWithValue("@nombre", categori)
                    adaptador.ExecuteNonQuery()
                Else
                    Dim adaptador As New SqlClient.SqlCommand
                    adaptador.Connection = BDEXP
                    adaptador.CommandText = " INSERT INTO t_categorias ([ID],[nombre],[IDMaster],[TipoCAT]) Values (@ID,@nombre,'2',2)"
                    adaptador.Parameters.AddWithValue("@ID", CStr(idtipocat))
                    adaptador.Parameters.AddWithValue("@nombre", categori)
                    adaptador.ExecuteNonQuery()
                End If
                ' categori now holds the numeric ID, converted to text, which is what
                ' t_productos.Categoria receives in both the insert and update paths.
                categori = idtipocat
            Else
                categori = tablaresultado.Rows(0).Item("ID").ToString
            End If

            tablaresultado.Rows.Clear()
            If TIPCON = 1 Then
                Dim adaptador As New OleDb.OleDbCommand
                Dim dr As New OleDb.OleDbDataAdapter
                adaptador.CommandText = "SELECT * from t_proveedores where Nombre= ?"
                adaptador.Parameters.AddWithValue("@Nombre", nomprove)
                adaptador.Connection = DBACC
                dr = New OleDb.OleDbDataAdapter(adaptador)
                dr.Fill(tablaresultado)
            Else
                Dim adaptador As New SqlClient.SqlCommand
                Dim dr As New SqlClient.SqlDataAdapter
                adaptador.CommandText = "SELECT * from t_proveedores where Nombre= @Nombre"
                adaptador.Parameters.AddWithValue("@Nombre", nomprove)
                adaptador.Connection = BDEXP
                dr = New SqlClient.SqlDataAdapter(adaptador)
                dr.Fill(tablaresultado)
            End If

            ' A provider name with no match in t_proveedores is stored as "0"; no provider is
            ' created.
            If tablaresultado.Rows.Count = 0 Then
                nomprove = "0"
            Else
                nomprove = tablaresultado.Rows(0).Item("ID").ToString
            End If

            ' The product code is the key: no match leads to an insert, and a match leads to an
            ' update of every row with that code.
            tablaresultado.Rows.Clear()
            If TIPCON = 1 Then
                Dim adaptador As New OleDb.OleDbCommand
                Dim dr As New OleDb.OleDbDataAdapter
                adaptador.CommandText = "SELECT * from t_productos where Codigo= ?"
                adaptador.Parameters.AddWithValue("@Codigo", codarti)
                adaptador.Connection = DBACC
                dr = New OleDb.OleDbDataAdapter(adaptador)
                dr.Fill(tablaresultado)
            Else
                Dim adaptador As New SqlClient.SqlCommand
                Dim dr As New SqlClient.SqlDataAdapter
                adaptador.CommandText = "SELECT * from t_productos where Codigo= @Codigo"
                adaptador.Parameters.AddWithValue("@Codigo", codarti)
                adaptador.Connection = BDEXP
                dr = New SqlClient.SqlDataAdapter(adaptador)
                dr.Fill(tablaresultado)
            End If


            If tablaresultado.Rows.Count = 0 Then
                If TIPCON = 1 Then
                    Dim adaptador As New OleDb.OleDbCommand
                    adaptador.Connection = DBACC
                    Try
                        ' OleDb binds parameters by position, so the AddWithValue calls must
                        ' follow the order of the ? marks. activo is fixed to '1', suc1 takes the
                        ' sheet's stock, and suc2 to suc10 are set to '0'. Numeric values are sent
                        ' as strings through CStr.
                        adaptador.CommandText = " INSERT INTO t_productos ([Codigo],[Descripcion], [Tipo], [Categoria], [Medida], [Costo], [pre_venta], [pre_ventaDOLLAR], [Impuesto], [comision], [proveedor], [punto_reorden], [activo], [suc1], [suc2], [suc3], [suc4], [suc5], [suc6], [suc7], [suc8], [suc9], [suc10]) Values (?,?,?,?,?,?,?,?,?,?,?,?,'1',?,'0','0','0','0','0','0','0','0','0')"
                        adaptador.Parameters.AddWithValue("@Codigo", codarti)
                        adaptador.Parameters.AddWithValue("@Descripcion", Descart)
                        adaptador.Parameters.AddWithValue("@Tipo", TIPO)
                        adaptador.Parameters.AddWithValue("@Categoria", categori)
                        adaptador.Parameters.AddWithValue("@Medida", medida)
                        adaptador.Parameters.AddWithValue("@Costo", CStr(Precompra))
                        adaptador.Parameters.AddWithValue("@pre_venta", CStr(pre_venta))
                        adaptador.Parameters.AddWithValue("@pre_ventaDOLLAR", CStr(pre_ventaDOLLAR))
                        adaptador.Parameters.AddWithValue("@Impuesto", CStr(impuesto))
                        adaptador.Parameters.AddWithValue("@comision", CStr(Comision))
                        adaptador.Parameters.AddWithValue("@proveedor", nomprove)
                        adaptador.Parameters.AddWithValue("@punto_reorden", CStr(preorden))
                        adaptador.Parameters.AddWithValue("@suc1", CStr(suc1))
                        adaptador.ExecuteNonQuery()
                    Catch ex As Exception
                        ' A failed insert is counted and the loop moves on to the next row without
                        ' stopping the import.
                        contador2 = contador2 + 1
                    End Try
                    ImportarArt.ProgressBar1.Value = ImportarArt.ProgressBar1.Value + 1
                    ImportarArt.Show()
                Else
                    Dim adaptador As New SqlClient.SqlCommand
                    adaptador.Connection = BDEXP
                    Try
                        ' Same insert for SQL Server with named parameters; the literal values for
                        ' activo and suc2 to suc10 match the OleDb version.
                        adaptador.CommandText = " INSERT INTO t_productos ([Codigo],[Descripcion], [Tipo], [Categoria], [Medida], [Costo], [pre_venta], [pre_ventaDOLLAR], [Impuesto], [comision], [proveedor], [punto_reorden], [activo], [suc1], [suc2], [suc3], [suc4], [suc5], [suc6], [suc7], [suc8], [suc9], [suc10]) Values (@Codigo,@Descripcion,@Tipo,@Categoria,@Medida,@Costo,@pre_venta,@pre_ventaDOLLAR,@Impuesto,@comision,@proveedor,@punto_reorden,'1',@suc1,'0','0','0','0','0','0','0','0','0')"
                        adaptador.Parameters.AddWithValue("@Codigo", codarti)
                        adaptador.Parameters.AddWithValue("@Descripcion", Descart)
                        adaptador.Parameters.AddWithValue("@Tipo", TIPO)
                        adaptador.Parameters.AddWithValue("@Categoria", categori)
                        adaptador.Parameters.AddWithValue("@Medida", medida)
                        adaptador.Parameters.AddWithValue("@Costo", CStr(Precompra))
                        adaptador.Parameters.AddWithValue("@pre_venta", CStr(pre_venta))
                        adaptador.Parameters.AddWithValue("@pre_ventaDOLLAR", CStr(pre_ventaDOLLAR))
                        adaptador.Parameters.AddWithValue("@Impuesto", CStr(impuesto))
                        adaptador.Parameters.AddWithValue("@comision", CStr(Comision))
                        adaptador.Parameters.AddWithValue("@proveedor", nomprove)
                        adaptador.Parameters.AddWithValue("@punto_reorden", CStr(preorden))
                        adaptador.Parameters.AddWithValue("@suc1", CStr(suc1))
                        adaptador.ExecuteNonQuery()
                    Catch ex As Exception
                        contador2 = contador2 + 1
                    End Try
                    ImportarArt.ProgressBar1.Value = ImportarArt.ProgressBar1.Value + 1
                    ImportarArt.Refresh()
                End If
            Else
                If TIPCON = 1 Then
                    Dim adaptador As New OleDb.OleDbCommand
                    adaptador.Connection = DBACC
                    Try
                        ' When CheckBox1 is checked, the update also overwrites suc1 with the
                        ' sheet's stock; otherwise stock keeps its database value. Neither form
                        ' changes activo or suc2 to suc10.
                        If ImportarArt.CheckBox1.Checked = True Then
                            ' comision comes first in the SET list, so its parameter is added
                            ' first; with positional binding, moving a column in this text means
                            ' moving its AddWithValue call too, and Codigo must stay last.
                            adaptador.CommandText = "UPDATE t_productos set comision = ?, Descripcion = ?, Tipo = ?, Categoria = ?, Medida = ?, Costo = ?, pre_venta = ?, pre_ventaDOLLAR = ?, Impuesto = ?, proveedor = ?, punto_reorden = ?, suc1 = ? where Codigo = ?"
                            adaptador.Parameters.AddWithValue("@comision", CStr(Comision))
                            adaptador.Parameters.AddWithValue("@Descripcion", Descart)
                            adaptador.Parameters.AddWithValue("@Tipo", TIPO)
                            adaptador.Parameters.AddWithValue("@Categoria", categori)
                            adaptador.Parameters.AddWithValue("@Medida", medida)
                            adaptador.Parameters.AddWithValue("@Costo", CStr(Precompra))
                            adaptador.Parameters.AddWithValue("@pre_venta", CStr(pre_venta))
                            adaptador.Parameters.AddWithValue("@pre_ventaDOLLAR", CStr(pre_ventaDOLLAR))
                            adaptador.Parameters.AddWithValue("@Impuesto", CStr(impuesto))
                            adaptador.Parameters.AddWithValue("@proveedor", nomprove)
                            adaptador.Parameters.AddWithValue("@punto_reorden", CStr(preorden))
                            adaptador.Parameters.AddWithValue("@suc1", CStr(suc1))
                            adaptador.Parameters.AddWithValue("@Codigo", codarti)
                            adaptador.ExecuteNonQuery()
                        Else
                            adaptador.CommandText = "UPDATE t_productos set comision = ?, Descripcion = ?, Tipo = ?, Categoria = ?, Medida = ?, Costo = ?, pre_venta = ?, pre_ventaDOLLAR = ?, Impuesto = ?, proveedor = ?, punto_reorden = ? where Codigo = ?"
                            adaptador.Parameters.AddWithValue("@comision", CStr(Comision))
                            adaptador.Parameters.AddWithValue("@Descripcion", Descart)
                            adaptador.Parameters.AddWithValue("@Tipo", TIPO)
                            adaptador.Parameters.AddWithValue("@Categoria", categori)
                            adaptador.Parameters.AddWithValue("@Medida", medida)
                            adaptador.Parameters.AddWithValue("@Costo", CStr(Precompra))
                            adaptador.Parameters.AddWithValue("@pre_venta", CStr(pre_venta))
                            adaptador.Parameters.AddWithValue("@pre_ventaDOLLAR", CStr(pre_ventaDOLLAR))
                            adaptador.Parameters.AddWithValue("@Impuesto", CStr(impuesto))
                            adaptador.Parameters.AddWithValue("@proveedor", nomprove)
                            adaptador.Parameters.AddWithValue("@punto_reorden", CStr(preorden))
                            adaptador.Parameters.AddWithValue("@Codigo", codarti)
                            adaptador.ExecuteNonQuery()
                        End If
                    Catch ex As Exception
                        contador2 = contador2 + 1
                    End Try
                    ImportarArt.ProgressBar1.Value = ImportarArt.ProgressBar1.Value + 1
                    ImportarArt.Show()
                Else
                    Dim adaptador As New SqlClient.SqlCommand
                    adaptador.Connection = BDEXP
                    Try
                        If ImportarArt.CheckBox1.Checked = True Then
                            ' SQL Server form of the same two updates, with named parameters; the
                            ' CheckBox1 rule for suc1 is identical.
                            adaptador.CommandText = "UPDATE t_productos set comision = @comision, Descripcion = @Descripcion, Tipo = @Tipo, Categoria = @Categoria, Medida = @Medida, Costo = @Costo, pre_venta = @pre_venta, pre_ventaDOLLAR = @pre_ventaDOLLAR, Impuesto = @Impuesto, proveedor = @proveedor, punto_reorden = @punto_reorden, suc1 = @suc1 where Codigo = @Codigo"
                            adaptador.Parameters.AddWithValue("@comision", CStr(Comision))
                            adaptador.Parameters.AddWithValue("@Descripcion", Descart)
                            adaptador.Parameters.AddWithValue("@Tipo", TIPO)
                            adaptador.Parameters.AddWithValue("@Categoria", categori)
                            adaptador.Parameters.AddWithValue("@Medida", medida)
                            adaptador.Parameters.AddWithValue("@Costo", CStr(Precompra))
                            adaptador.Parameters.AddWithValue("@pre_venta", CStr(pre_venta))
                            adaptador.Parameters.AddWithValue("@pre_ventaDOLLAR", CStr(pre_ventaDOLLAR))
                            adaptador.Parameters.AddWithValue("@Impuesto", CStr(impuesto))
                            adaptador.Parameters.AddWithValue("@proveedor", nomprove)
                            adaptador.Parameters.AddWithValue("@punto_reorden", CStr(preorden))
                            adaptador.Parameters.AddWithValue("@suc1", CStr(suc1))
                            adaptador.Parameters.AddWithValue("@Codigo", codarti)
                            adaptador.ExecuteNonQuery()
                        Else
                            adaptador.CommandText = "UPDATE t_productos set comision = @comision, Descripcion = @Descripcion, Tipo = @Tipo, Categoria = @Categoria, Medida = @Medida, Costo = @Costo, pre_venta = @pre_venta, pre_ventaDOLLAR = @pre_ventaDOLLAR, Impuesto = @Impuesto, proveedor = @proveedor, punto_reorden = @punto_reorden where Codigo = @Codigo"
                            adaptador.Parameters.AddWithValue("@comision", CStr(Comision))
                            adaptador.Parameters.AddWithValue("@Descripcion", Descart)
                            adaptador.Parameters.AddWithValue("@Tipo", TIPO)
                            adaptador.Parameters.AddWithValue("@Categoria", categori)
                            adaptador.Parameters.AddWithValue("@Medida", medida)
                            adaptador.Parameters.AddWithValue("@Costo", CStr(Precompra))
                            adaptador.Parameters.AddWithValue("@pre_venta", CStr(pre_venta))
                            adaptador.Parameters.AddWithValue("@pre_ventaDOLLAR", CStr(pre_ventaDOLLAR))
                            adaptador.Parameters.AddWithValue("@Impuesto", CStr(impuesto))
                            adaptador.Parameters.AddWithValue("@proveedor", nomprove)
                            adaptador.Parameters.AddWithValue("@punto_reorden", CStr(preorden))
                            adaptador.Parameters.AddWithValue("@Codigo", codarti)
                            adaptador.ExecuteNonQuery()
                        End If
                    Catch ex As Exception
                        contador2 = contador2 + 1
                    End Try
                    ImportarArt.ProgressBar1.Value = ImportarArt.ProgressBar1.Value + 1
                    ImportarArt.Refresh()
                End If
            End If
        Next
        ' contador2 counts only rows whose insert or update threw; category or provider lookup
        ' failures are not included in it.
        If contador2 >= 1 Then
            MsgBox("Se finalizo la importacion de los articulos, de los cuales se omitieron " & contador2.ToString & " Registros porque podrian aver provocado algun error.", MsgBoxStyle.OkOnly)
        Else
            MsgBox("Se actualizo todo correctamente.", MsgBoxStyle.Information)
        End If

        ' Closing both import forms and showing MainMenu again ends the import flow.
        ImportarArt.Close()
        IMPORTARERR.Close()
        MainMenu.Enabled = True
        MainMenu.Show()

    End Sub
    ''' <summary>
    ''' Rebuilds ImportarArt.ListView1 as a 13-column detail view, whose column order is the order
    ''' selectexcel writes and saveexcel reads. Widths are fractions of the list width: description
    ''' gets 1/7 and each other column 1/14.1. With a width of 1410, that is 100 for each of twelve
    ''' columns and about 201 for description, 1401 in total, which fits.
    ''' </summary>
    Public Sub estructuraimporta()

        ' ListView.Clear removes items and columns together, so the columns are always rebuilt
        ' from scratch.
        ImportarArt.ListView1.Clear()

        Dim c1 As New ColumnHeader
        Dim c2 As New ColumnHeader
        Dim c3 As New ColumnHeader
        Dim c4 As New ColumnHeader
        Dim c5 As New ColumnHeader
        Dim c6 As New ColumnHeader
        Dim c7 As New ColumnHeader
        Dim c8 As New ColumnHeader
        Dim c9 As New ColumnHeader
        Dim c10 As New ColumnHeader

        Dim c11 As New ColumnHeader
        Dim c12 As New ColumnHeader
        Dim c13 As New ColumnHeader
        Dim AnchoListV As Integer
        AnchoListV = ImportarArt.ListView1.Width

        c1.Text = "Codigo"
        c1.Width = AnchoListV / 14.1
        c2.Text = "Descripcion"
        c2.Width = AnchoListV / 7
        c3.Text = "Tipo"
        c3.Width = AnchoListV / 14.1

        c4.Text = "Categoria"
        c4.Width = AnchoListV / 14.1
        c5.Text = "Medida"
        c5.Width = AnchoListV / 14.1
        c6.Text = "Costo"
        c6.Width = AnchoListV / 14.1

        c7.Text = "Precio Pesos"
        c7.Width = AnchoListV / 14.1
        c8.Text = "Precio Dolar"
        c8.Width = AnchoListV / 14.1
        c9.Text = "Impuesto"
        c9.Width = AnchoListV / 14.1
        c10.Text = "Comision"
        c10.Width = AnchoListV / 14.1
        c11.Text = "Proveedor"
        c11.Width = AnchoListV / 14.1

        c12.Text = "Punto Reorden"
        c12.Width = AnchoListV / 14.1
        c13.Text = "Stock"
        c13.Width = AnchoListV / 14.1

        ImportarArt.ListView1.Columns.Clear()
        ImportarArt.ListView1.Columns.Add(c1)
        ImportarArt.ListView1.Columns.Add(c2)
        ImportarArt.ListView1.Columns.Add(c3)
        ImportarArt.ListView1.Columns.Add(c4)
        ImportarArt.ListView1.Columns.Add(c5)
        ImportarArt.ListView1.Columns.Add(c6)

        ImportarArt.ListView1.Columns.Add(c7)
        ImportarArt.ListView1.Columns.Add(c8)
        ImportarArt.ListView1.Columns.Add(c9)
        ImportarArt.ListView1.Columns.Add(c10)
        ImportarArt.ListView1.Columns.Add(c11)

        ImportarArt.ListView1.Columns.Add(c12)
        ImportarArt.ListView1.Columns.Add(c13)
        ImportarArt.ListView1.View = View.Details

        ' The list height is the form height minus 1.2 group-box heights, e.g. 600 and 100 give
        ' 480; the Double result is rounded when stored in the Integer property.
        ImportarArt.ListView1.Height = ImportarArt.Height - (ImportarArt.GroupBox1.Height * 1.2)
    End Sub
    ''' <summary>
    ''' Three-column layout for IMPORTARERR.ListView1 headed Columna, Codigo and Descripcion, with
    ''' widths 1/10, 1/3 and 1/1.8 of the list width; a width of 900 gives 90, 300 and 500.
    ''' </summary>
    Public Sub estructuraimpERR()

        IMPORTARERR.ListView1.Clear()

        Dim c1 As New ColumnHeader
        Dim c2 As New ColumnHeader
        Dim c3 As New ColumnHeader

        Dim AnchoListV As Integer
        AnchoListV = IMPORTARERR.ListView1.Width

        c1.Text = "Columna"
        c1.Width = AnchoListV / 10
        c2.Text = "Codigo"
        c2.Width = AnchoListV / 3
        c3.Text = "Descripcion"
        c3.Width = AnchoListV / 1.8


        IMPORTARERR.ListView1.Columns.Clear()
        IMPORTARERR.ListView1.Columns.Add(c1)
        IMPORTARERR.ListView1.Columns.Add(c2)
        IMPORTARERR.ListView1.Columns.Add(c3)
        IMPORTARERR.ListView1.View = View.Details
    End Sub
    ''' <summary>
    ''' Another three-column layout for the same list, with headings that fit the sheet row, product
    ''' code and message that selectexcel adds. A width of 1000 gives 300, 300 and 385, since
    ''' 1000/2.6 rounds to 385.
    ''' </summary>
    Public Sub estructuraERROR()
        IMPORTARERR.ListView1.Clear()

        Dim c1 As New ColumnHeader
        Dim c2 As New ColumnHeader
        Dim c3 As New ColumnHeader

        Dim AnchoListV As Integer
        AnchoListV = IMPORTARERR.ListView1.Width

        c1.Text = "LINEA DE ERROR EN EXCEL"
        c1.Width = AnchoListV / 3.3333
        c2.Text = "CODIGO DE ARTICULO"
        c2.Width = AnchoListV / 3.3333
        c3.Text = "DESCRIPCION DE ERROR"
        c3.Width = AnchoListV / 2.6

        IMPORTARERR.ListView1.Columns.Clear()
        IMPORTARERR.ListView1.Columns.Add(c1)
        IMPORTARERR.ListView1.Columns.Add(c2)
        IMPORTARERR.ListView1.Columns.Add(c3)

        IMPORTARERR.ListView1.View = View.Details
    End Sub
    ''' <summary>
    ''' Exports rows of c_exportararti to a new visible workbook, in the column order A to M that
    ''' selectexcel reads, with a bold header in row 1. The data are collected into a 2-D string
    ''' array and written with one range assignment, which is far fewer COM calls than one per cell.
    ''' </summary>
    Public Sub exparti()
        Try
            Dim tablaresultado As New DataTable
            Dim total As Integer


            Dim articulo(,) As String
            Dim xlapp As Microsoft.Office.Interop.Excel.Application
            Dim NewXlApp As Microsoft.Office.Interop.Excel.Workbook
            Dim objsheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim rango As Excel.Range
            Dim row As DataRow
            Dim cont As Integer
            Dim TIPO As String
            tablaresultado.Rows.Clear()
            Dim Res As Integer
            ' OK exports the current selection, while Cancel exports all products.
            Res = MsgBox("Se exportara la seleccion actual de articulos, da clic en cancelar para exportarlos todos.", MsgBoxStyle.OkCancel)
            ' The query is limited to the single ID in articulos.Label3 only when the user chose
            ' OK, TextBox3 is empty and ComboBox1 has text; every other combination exports all
            ' rows ordered by ID.
            If TIPCON = 1 Then
                Dim adaptador As New OleDb.OleDbCommand
                Dim dr As New OleDb.OleDbDataAdapter
                If Res = MsgBoxResult.Ok Then
                    If articulos.TextBox3.Text = "" Then
                        If articulos.ComboBox1.Text = "" Then
                            adaptador.CommandText = "SELECT * from c_exportararti ORDER BY ID ASC"
                        Else
                            adaptador.CommandText = "SELECT * from c_exportararti where ID = ? ORDER BY ID ASC"
                            adaptador.Parameters.AddWithValue("@ID", articulos.Label3.Text)
                        End If
                    Else
                        adaptador.CommandText = "SELECT * from c_exportararti ORDER BY ID ASC"
                    End If
                Else
                    adaptador.CommandText = "SELECT * from c_exportararti ORDER BY ID ASC"
                End If
                adaptador.Connection = DBACC
                dr = New OleDb.OleDbDataAdapter(adaptador)
                dr.Fill(tablaresultado)
            Else
                Dim adaptador As New SqlClient.SqlCommand
                Dim dr As New SqlClient.SqlDataAdapter
                If Res = MsgBoxResult.Ok Then
                    If articulos.TextBox3.Text = "" Then
                        If articulos.ComboBox1.Text = "" Then
                            adaptador.CommandText = "SELECT * from c_exportararti ORDER BY ID ASC"
                        Else
                            adaptador.CommandText = "SELECT * from c_exportararti where ID = @ID ORDER BY ID ASC"
                            adaptador.Parameters.AddWithValue("@ID", articulos.Label3.Text)
                        End If
                    Else
                        adaptador.CommandText = "SELECT * from c_exportararti ORDER BY ID ASC"
                    End If
                Else
                    adaptador.CommandText = "SELECT * from c_exportararti ORDER BY ID ASC"
                End If
                adaptador.Connection = BDEXP
                dr = New SqlClient.SqlDataAdapter(adaptador)
                dr.Fill(tablaresultado)
            End If
            total = tablaresultado.Rows.Count
            ' An empty result ends the sub before Excel is started.
            If tablaresultado.Rows.Count = 0 Then
                MsgBox("No existen registros a Exportar", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' CreateObject late-binds to the installed Excel and starts a new instance; making it
            ' visible lets the user watch the workbook fill.
            xlapp = CreateObject("Excel.Application")
            xlapp.Visible = True
            NewXlApp = xlapp.Workbooks.Add
            objsheet = NewXlApp.ActiveSheet

            objsheet.Cells(1, 1).Value = "Codigo"
            objsheet.Cells(1, 2).Value = "Descripcion"
            objsheet.Cells(1, 3).Value = "Tipo"
            objsheet.Cells(1, 4).Value = "Categoria"
            objsheet.Cells(1, 5).Value = "Medida"
            objsheet.Cells(1, 6).Value = "Costo"
            objsheet.Cells(1, 7).Value = "Precio Pesos"
            objsheet.Cells(1, 8).Value = "Precio Dolares"
            objsheet.Cells(1, 9).Value = "Impuesto"
            objsheet.Cells(1, 10).Value = "Comision"
            objsheet.Cells(1, 11).Value = "Proveedor"
            objsheet.Cells(1, 12).Value = "Punto de Reorden"
            objsheet.Cells(1, 13).Value = "Stock"

            'negrita
            rango = objsheet.Range("A1", "M1")
            rango.Font.Bold = True
            rango.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            rango = Nothing


            ' VB array bounds are upper indexes, so ReDim(total, 12) makes total+1 rows of 13
            ' columns; the loop fills rows 0 to total-1 and the last row stays empty.
            ReDim articulo(total, 12)
            cont = 0
            TIPO = ""
            For Each row In tablaresultado.Rows
                articulo(cont, 0) = row("Codigo").ToString()
                articulo(cont, 1) = row("Descripcion").ToString()
                ' Stored type codes go back to letters; TIPO is cleared after each row, so a code
                ' other than 1 to 4 exports as an empty cell.
                If row("Tipo").ToString() = "1" Then
                    TIPO = "S"
                ElseIf row("Tipo").ToString() = "2" Then
                    TIPO = "I"
                ElseIf row("Tipo").ToString() = "3" Then
                    TIPO = "NI"
                ElseIf row("Tipo").ToString() = "4" Then
                    TIPO = "G"
                End If
                articulo(cont, 2) = TIPO

                ' These column names are qualified by table, so the source must expose the
                ' category and provider names under exactly these names or the row lookup throws.
                articulo(cont, 3) = row("t_categorias.Nombre").ToString()
                articulo(cont, 4) = row("Medida").ToString()
                articulo(cont, 5) = row("costo").ToString()
                articulo(cont, 6) = row("pre_venta").ToString()
                articulo(cont, 7) = row("pre_ventaDOLLAR").ToString()
                articulo(cont, 8) = row("impuesto").ToString()
                articulo(cont, 9) = row("comision").ToString()
                articulo(cont, 10) = row("t_proveedores.Nombre").ToString()
                articulo(cont, 11) = row("punto_reorden").ToString()
                ' Stock comes from the branch column of the current branch, e.g. idsucursal 3
                ' reads suc3.
                articulo(cont, 12) = row("suc" & idsucursal).ToString()

                TIPO = ""
                cont = cont + 1
            Next
            ' After the loop cont equals the row count, and adding 1 gives the last sheet row
            ' because data start at row 2: 5 products give A2:M6. That range has exactly as many
            ' rows as were filled, so the empty spare row of the array is not written.
            cont = cont + 1

            objsheet.Range("A2", "M" & cont & "").Value = articulo
            rango = objsheet.Range("A1", "M1")
            rango.EntireColumn.AutoFit()
            xlapp.Visible = True
            ' UserControl hands control of the Excel instance to the user before the references
            ' are released.
            xlapp.UserControl = True
            rango = Nothing
            objsheet = Nothing
            NewXlApp = Nothing
            xlapp.Quit()
            xlapp = Nothing
            minimenu = "0"
            minimizamenu()
        Catch ex As Exception
            ' Any failure, including Excel being unavailable or a missing column in the source,
            ' ends the export with only the exception text shown.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Exports the rows currently shown in Fcheques.ListView1 to a new workbook, 11 columns A to K
    ''' with a bold header, copying each item's displayed text. Each item must have at least 11
    ''' subitems, or the loop throws and the Catch shows the message.
    ''' </summary>
    Public Sub expCHEQUES()
        Try
            Dim total As Integer
            Dim articulo(,) As String
            Dim xlapp As Microsoft.Office.Interop.Excel.Application
            Dim NewXlApp As Microsoft.Office.Interop.Excel.Workbook
            Dim objsheet As Microsoft.Office.Interop.Excel.Worksheet
            Dim rango As Excel.Range
            Dim row As ListViewItem
            Dim cont As Integer
            Dim TIPO As String
            total = Fcheques.ListView1.Items.Count

            If total = 0 Then
                MsgBox("No existen registros a Exportar", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            xlapp = CreateObject("Excel.Application")
            xlapp.Visible = True
            NewXlApp = xlapp.Workbooks.Add
            objsheet = NewXlApp.ActiveSheet

            objsheet.Cells(1, 1).Value = "N°Poliza"
            objsheet.Cells(1, 2).Value = "N°Cheque"
            objsheet.Cells(1, 3).Value = "Banco"

            objsheet.Cells(1, 4).Value = "A Favor"
            objsheet.Cells(1, 5).Value = "Moneda"
            objsheet.Cells(1, 6).Value = "Monto"
            objsheet.Cells(1, 7).Value = "Creado"
            objsheet.Cells(1, 8).Value = "Vence"
            objsheet.Cells(1, 9).Value = "Concepto"

            objsheet.Cells(1, 10).Value = "Cancelado"
            objsheet.Cells(1, 11).Value = "Cobrado"

            'negrita
            rango = objsheet.Range("A1", "K1")
            rango.Font.Bold = True
            rango.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            rango = Nothing


            ' Sized like exparti's array: total+1 rows of 11 columns, with only the first total
            ' rows filled.
            ReDim articulo(total, 10)
            cont = 0
            TIPO = ""
            For Each row In Fcheques.ListView1.Items
                articulo(cont, 0) = row.SubItems(0).Text
                articulo(cont, 1) = row.SubItems(1).Text
                articulo(cont, 2) = row.SubItems(2).Text
                articulo(cont, 3) = row.SubItems(3).Text
                articulo(cont, 4) = row.SubItems(4).Text
                articulo(cont, 5) = row.SubItems(5).Text
                articulo(cont, 6) = row.SubItems(6).Text
                articulo(cont, 7) = row.SubItems(7).Text
                articulo(cont, 8) = row.SubItems(8).Text
                articulo(cont, 9) = row.SubItems(9).Text
                articulo(cont, 10) = row.SubItems(10).Text
                cont = cont + 1
            Next
            ' Same row arithmetic as exparti: 3 cheques give A2:K4, so the spare array row is not
            ' written.
            cont = cont + 1

            objsheet.Range("A2", "K" & cont & "").Value = articulo
            ' AutoFit runs over columns A to M, which includes the empty L and M.
            rango = objsheet.Range("A1", "M1")
            rango.EntireColumn.AutoFit()
            xlapp.Visible = True
            xlapp.UserControl = True
            rango = Nothing
            objsheet = Nothing
            NewXlApp = Nothing
            xlapp.Quit()
            xlapp = Nothing
            minimenu = "0"
            minimizamenu()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub exportaarti2010()


    End Sub
End Module
