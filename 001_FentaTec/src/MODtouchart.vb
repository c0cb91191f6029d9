' Fills a grid of 24 touch buttons, T1 to T24 on the PuntoVenta form, with one page of either
' categories or active products. The rows come from the database chosen by TIPCON: OleDb on DBACC
' when it is 1, SqlClient on BDEXP otherwise. getcategory and getarticulos follow the same path:
' load the rows into a fresh DataTable, pick a start row from newnumcat, then walk the 24 slots in
' order, showing each row's picture or its name and hiding the slots left over. Each shown slot
' writes the row's key into the matching INFO field and its row index into LASTnumCAT, so after a
' call those module fields describe what is on screen. newnumcat must hold a numeric string before
' either routine runs, and getarticulos also reads INFOQUERY.
Imports System.Data.OleDb
Imports System.Data.SqlClient
''' <summary>
''' Module-level fields are the only state the two routines share. Both write the same 24 buttons
''' and the same INFO fields, so whichever routine ran last decides what the buttons and INFO1 to
''' INFO24 refer to.
''' </summary>
Module MODtouchart
    ''' <summary>
    ''' Holds, as text, the row index of the last button filled by the most recent call. The Integer
    ''' 0 initializer and each later Integer assignment are converted to a string. It is not reset
    ''' at the start of a call, so a call that shows no button leaves the previous value in place.
    ''' </summary>
    Public LASTnumCAT As String = 0
    ''' <summary>
    ''' Start row index for the next page, kept as a string and shared by both routines. Each
    ''' routine converts it to a number, so it must hold digits; a non-numeric value raises a cast
    ''' error after the query has run, and neither routine catches it.
    ''' </summary>
    Public newnumcat As String = 0
    ''' <summary>
    ''' Category value bound to the product query in getarticulos. A Nothing value is sent as an
    ''' empty string rather than as a null parameter.
    ''' </summary>
    Public INFOQUERY As String
    Public INFOQUERYART As String
    ''' <summary>
    ''' One key per button slot: INFOn pairs with PuntoVenta.Tn. It holds the category ID after
    ''' getcategory, the product codigo after getarticulos, and an empty string when that button is
    ''' hidden.
    ''' </summary>
    Public INFO1, INFO2, INFO3, INFO4, INFO5, INFO6, INFO7, INFO8, INFO9, INFO10, INFO11, INFO12 As String
    ''' <summary>
    ''' Slots 13 to 24 follow the same rule. Every call rewrites all 24 values, so none of them
    ''' keeps a key from an earlier page.
    ''' </summary>
    Public INFO13, INFO14, INFO15, INFO16, INFO17, INFO18, INFO19, INFO20, INFO21, INFO22, INFO23, INFO24 As String
    ''' <summary>
    ''' Shows one page of the categories whose TipoCAT is 2 on the 24 buttons and fills INFO1 to
    ''' INFO24 with their IDs. The page starts at row newnumcat, except when fewer than 24 rows
    ''' remain after that row; then it is pulled back so that up to 24 rows are shown.
    ''' </summary>
    Public Sub getcategory()
        ' Receives TOTALCAT minus the string newnumcat. Visual Basic converts the string to a
        ' number for the subtraction, then rounds the result into this Int32.
        Dim actuales As Int32
        ' A new table on each call, so rows from an earlier call never linger.
        Dim TablaCategorias As New DataTable
        ' Index of the next row to place. It advances by one for each shown button and stops
        ' moving once a button is hidden.
        Dim listandot As Int32
        Dim TOTALCAT As Int32

        If TIPCON = 1 Then 'acces
            ' TIPCON 1 selects the OleDb path over the DBACC connection. The query text is the
            ' same on both paths, so both fill the table with the same columns.
            Dim comcategorias As New OleDbCommand
            Dim CATsDA As New OleDbDataAdapter
            ' Ordering by ID keeps each category at the same row index from one call to the next,
            ' as long as the table is unchanged; a start row held in newnumcat relies on that.
            comcategorias.CommandText = "SELECT * from t_categorias where TipoCAT = 2 order by ID asc"
            comcategorias.Connection = DBACC
            CATsDA = New OleDbDataAdapter(comcategorias)
            ' Fill opens the connection itself if it is closed and closes it again afterwards. An
            ' already open connection is left open.
            CATsDA.Fill(TablaCategorias)
        Else 'sql
            ' Any TIPCON value other than 1 uses SqlClient over BDEXP.
            Dim comcategorias As New SqlCommand
            Dim CATsDA As New SqlDataAdapter
            comcategorias.CommandText = "SELECT * from t_categorias where TipoCAT = 2 order by ID asc"
            comcategorias.Connection = BDEXP
            CATsDA = New SqlDataAdapter(comcategorias)
            CATsDA.Fill(TablaCategorias)
        End If
        ' TOTALCAT is the last valid row index, not a count: 30 rows give 29. An empty result
        ' gives -1, which hides all 24 buttons, because the start is clamped to 0 and even index 0
        ' is greater than -1.
        TOTALCAT = TablaCategorias.Rows.Count - 1
        listandot = 0
        ' The start row comes from newnumcat, converted from string to Int32, and replaces the 0
        ' set just above.
        listandot = newnumcat
        'TOTAL = 24 ----24 boton por pagina
        actuales = TOTALCAT - newnumcat
        ' actuales counts the rows after the start row. When it is under 24, the start moves to
        ' TOTALCAT - 23 whatever newnumcat held, so a late page is filled from earlier rows
        ' instead of being left short. With 60 rows and newnumcat 0, actuales is 59 and the page
        ' starts at row 0.
        If actuales < 24 Then
            ' Worked case: 60 rows make TOTALCAT 59. With newnumcat 40, actuales is 19, so the
            ' start becomes 36 and the buttons show rows 36 to 59. A newnumcat past the end, such
            ' as 100, gives a negative actuales and lands on the same start of 36.
            listandot = TOTALCAT - 23
            ' A negative start means the whole list fits on one page. For example, 10 rows give 9
            ' - 23 = -14, so the start becomes 0, T1 to T10 are filled and T11 to T24 are hidden.
            If listandot <= 0 Then
                listandot = 0
            End If
        End If
        'setea 1 boton
        If listandot > TOTALCAT Then
            ' Taken with the start rule above, slot n is hidden exactly when the query returned
            ' fewer than n rows. listandot is not advanced here, so every later slot fails the
            ' same test and is hidden too. Visible buttons therefore always form an unbroken run
            ' from T1.
            PuntoVenta.T1.Visible = False
            ' Text is cleared, but BackgroundImage is left as it was on the hidden button. The
            ' next time this slot is shown, every branch sets the image again.
            PuntoVenta.T1.Text = ""
            ' An empty INFO1 marks the slot as having no row behind it.
            INFO1 = ""
        Else
            ' Visible is set back to True on every shown slot because an earlier call may have
            ' hidden this button.
            PuntoVenta.T1.Visible = True
            ' The Try covers both the cast to Byte() and the image decoding. A failure in either
            ' falls back to showing the category name.
            Try
                ' A missing image reads as DBNull, whose ToString is an empty string. A stored
                ' byte array gives its type name instead, so only rows with image data reach the
                ' decoding branch.
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    ' Clearing the image matters because the button may still show a picture from
                    ' a row placed on it by an earlier call.
                    PuntoVenta.T1.BackgroundImage = Nothing
                    PuntoVenta.T1.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    ' Text is blanked before decoding so the name is not drawn over the picture.
                    ' If decoding fails, the Catch writes the name back.
                    PuntoVenta.T1.Text = ""
                    ' The cast expects the column to hold raw bytes. Any other type throws
                    ' InvalidCastException and goes to the Catch.
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    ' Image.FromStream keeps reading from the stream it was given. Disposing ms1
                    ' here, for example with Using, would leave the bitmap without its data later.
                    PuntoVenta.T1.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                ' Fallback when the bytes are not a readable image or not a byte array at all: no
                ' picture, and the category name as text.
                PuntoVenta.T1.BackgroundImage = Nothing
                PuntoVenta.T1.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' INFO1 gets the ID column as text whether or not the image loaded, so a button
            ' showing only a name still carries its key.
            INFO1 = TablaCategorias.Rows(listandot)("ID").ToString()
            ' LASTnumCAT is overwritten by each shown slot. After the last shown button it
            ' therefore holds that button's row index.
            LASTnumCAT = listandot
            ' Moving to the next row only here keeps slot n paired with row start + n - 1. With
            ' start 36, T1 holds row 36 and T2 row 37.
            listandot = listandot + 1
        End If
        'setea 2 boton
        If listandot > TOTALCAT Then
            ' T2 is hidden only when the query returned one row or none.
            PuntoVenta.T2.Visible = False
            PuntoVenta.T2.Text = ""
            INFO2 = ""
        Else
            ' From here on each slot repeats the T1 steps against the row after the one used by
            ' the slot before it.
            PuntoVenta.T2.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T2.BackgroundImage = Nothing
                    PuntoVenta.T2.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T2.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T2.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T2.BackgroundImage = Nothing
                PuntoVenta.T2.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' INFO2 holds the ID of row start + 1; on the first page of a 60-row result that is
            ' row 1.
            INFO2 = TablaCategorias.Rows(listandot)("ID").ToString()
            ' With two or more rows shown, LASTnumCAT moves from the T1 value to start + 1 here.
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 3 boton
        If listandot > TOTALCAT Then
            ' With two rows, listandot reaches 2 while TOTALCAT is 1, so T3 and every later slot
            ' are hidden and INFO3 to INFO24 end up empty.
            PuntoVenta.T3.Visible = False
            PuntoVenta.T3.Text = ""
            INFO3 = ""
        Else
            PuntoVenta.T3.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T3.BackgroundImage = Nothing
                    PuntoVenta.T3.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T3.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T3.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T3.BackgroundImage = Nothing
                PuntoVenta.T3.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' On a page starting at row 36, INFO3 holds the ID of row 38.
            INFO3 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 4 boton
        If listandot > TOTALCAT Then
            ' With three rows, T4 is the first hidden slot and LASTnumCAT stays at "2", the value
            ' written by T3.
            PuntoVenta.T4.Visible = False
            PuntoVenta.T4.Text = ""
            INFO4 = ""
        Else
            PuntoVenta.T4.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T4.BackgroundImage = Nothing
                    PuntoVenta.T4.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T4.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T4.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T4.BackgroundImage = Nothing
                PuntoVenta.T4.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            INFO4 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 5 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T5.Visible = False
            PuntoVenta.T5.Text = ""
            INFO5 = ""
        Else
            ' Each shown slot resets Visible, Text and BackgroundImage, so nothing from the
            ' previous page survives on T5.
            PuntoVenta.T5.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T5.BackgroundImage = Nothing
                    PuntoVenta.T5.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T5.Text = ""
                    ' Same byte-array cast as for T1. A column of another type throws, and the
                    ' Catch shows the name instead.
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T5.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T5.BackgroundImage = Nothing
                PuntoVenta.T5.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' INFO5 stays in step with T5 because both use the same listandot before it is
            ' advanced below.
            INFO5 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 6 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T6.Visible = False
            PuntoVenta.T6.Text = ""
            INFO6 = ""
        Else
            PuntoVenta.T6.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T6.BackgroundImage = Nothing
                    PuntoVenta.T6.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T6.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T6.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                ' If T6's image bytes cannot be used, the button falls back to the category name
                ' with no picture.
                PuntoVenta.T6.BackgroundImage = Nothing
                PuntoVenta.T6.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            INFO6 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 7 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T7.Visible = False
            PuntoVenta.T7.Text = ""
            INFO7 = ""
        Else
            PuntoVenta.T7.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T7.BackgroundImage = Nothing
                    PuntoVenta.T7.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T7.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T7.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T7.BackgroundImage = Nothing
                PuntoVenta.T7.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' With start 0, T7 shows row 6 and INFO7 holds that row's ID.
            INFO7 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 8 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T8.Visible = False
            PuntoVenta.T8.Text = ""
            INFO8 = ""
        Else
            PuntoVenta.T8.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T8.BackgroundImage = Nothing
                    PuntoVenta.T8.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T8.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T8.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T8.BackgroundImage = Nothing
                PuntoVenta.T8.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            INFO8 = TablaCategorias.Rows(listandot)("ID").ToString()
            ' After T8, LASTnumCAT is start + 7 when all eight slots are shown; with start 0 that
            ' is "7".
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 9 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T9.Visible = False
            PuntoVenta.T9.Text = ""
            INFO9 = ""
        Else
            PuntoVenta.T9.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T9.BackgroundImage = Nothing
                    PuntoVenta.T9.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T9.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T9.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T9.BackgroundImage = Nothing
                PuntoVenta.T9.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' A nine-row result shows T1 to T9, and T9 is the last slot filled, leaving LASTnumCAT
            ' at "8".
            INFO9 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 10 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T10.Visible = False
            PuntoVenta.T10.Text = ""
            INFO10 = ""
        Else
            PuntoVenta.T10.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T10.BackgroundImage = Nothing
                    PuntoVenta.T10.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T10.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T10.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T10.BackgroundImage = Nothing
                PuntoVenta.T10.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' With exactly 10 rows, T10 is the last shown slot and shows row 9.
            INFO10 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 11 boton
        If listandot > TOTALCAT Then
            ' With 10 rows, listandot reaches 10 here, past TOTALCAT 9, so T11 is the first hidden
            ' slot.
            PuntoVenta.T11.Visible = False
            PuntoVenta.T11.Text = ""
            INFO11 = ""
        Else
            PuntoVenta.T11.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T11.BackgroundImage = Nothing
                    PuntoVenta.T11.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T11.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T11.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T11.BackgroundImage = Nothing
                PuntoVenta.T11.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            INFO11 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 12 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T12.Visible = False
            PuntoVenta.T12.Text = ""
            INFO12 = ""
        Else
            PuntoVenta.T12.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T12.BackgroundImage = Nothing
                    PuntoVenta.T12.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T12.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T12.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T12.BackgroundImage = Nothing
                PuntoVenta.T12.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' On a page starting at row 36, INFO12 holds the ID of row 47, the midpoint of that
            ' page.
            INFO12 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 13 boton
        If listandot > TOTALCAT Then
            ' T13 is hidden only when the query returned twelve rows or fewer.
            PuntoVenta.T13.Visible = False
            PuntoVenta.T13.Text = ""
            INFO13 = ""
        Else
            PuntoVenta.T13.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T13.BackgroundImage = Nothing
                    PuntoVenta.T13.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T13.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T13.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T13.BackgroundImage = Nothing
                PuntoVenta.T13.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' With start 24 on a 60-row result, T13 shows row 36 and INFO13 holds its ID.
            INFO13 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 14 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T14.Visible = False
            PuntoVenta.T14.Text = ""
            INFO14 = ""
        Else
            PuntoVenta.T14.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T14.BackgroundImage = Nothing
                    PuntoVenta.T14.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T14.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T14.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T14.BackgroundImage = Nothing
                PuntoVenta.T14.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            INFO14 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 15 boton
        If listandot > TOTALCAT Then
            ' From T15 on, a slot is hidden only for small results of fewer than 15 rows; any
            ' larger result fills it on every page.
            PuntoVenta.T15.Visible = False
            PuntoVenta.T15.Text = ""
            INFO15 = ""
        Else
            PuntoVenta.T15.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T15.BackgroundImage = Nothing
                    PuntoVenta.T15.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T15.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T15.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T15.BackgroundImage = Nothing
                PuntoVenta.T15.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' INFO15 is read after the Try, so it is set even when the image branch failed.
            INFO15 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 16 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T16.Visible = False
            PuntoVenta.T16.Text = ""
            INFO16 = ""
        Else
            PuntoVenta.T16.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T16.BackgroundImage = Nothing
                    PuntoVenta.T16.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T16.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T16.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T16.BackgroundImage = Nothing
                PuntoVenta.T16.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            INFO16 = TablaCategorias.Rows(listandot)("ID").ToString()
            ' LASTnumCAT after T16 is start + 15 when all slots up to here are shown.
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 17 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T17.Visible = False
            PuntoVenta.T17.Text = ""
            INFO17 = ""
        Else
            PuntoVenta.T17.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T17.BackgroundImage = Nothing
                    PuntoVenta.T17.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T17.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T17.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T17.BackgroundImage = Nothing
                PuntoVenta.T17.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' With start 36, T17 shows row 52.
            INFO17 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 18 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T18.Visible = False
            PuntoVenta.T18.Text = ""
            INFO18 = ""
        Else
            PuntoVenta.T18.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T18.BackgroundImage = Nothing
                    PuntoVenta.T18.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T18.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T18.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T18.BackgroundImage = Nothing
                PuntoVenta.T18.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            INFO18 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 19 boton
        If listandot > TOTALCAT Then
            ' T19 is hidden when the result has 18 rows or fewer, and then T20 to T24 are hidden
            ' as well.
            PuntoVenta.T19.Visible = False
            PuntoVenta.T19.Text = ""
            INFO19 = ""
        Else
            PuntoVenta.T19.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T19.BackgroundImage = Nothing
                    PuntoVenta.T19.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T19.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T19.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T19.BackgroundImage = Nothing
                PuntoVenta.T19.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            INFO19 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 20 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T20.Visible = False
            PuntoVenta.T20.Text = ""
            INFO20 = ""
        Else
            PuntoVenta.T20.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T20.BackgroundImage = Nothing
                    PuntoVenta.T20.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T20.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T20.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T20.BackgroundImage = Nothing
                PuntoVenta.T20.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' With 20 rows, T20 shows row 19, the last row, and T21 to T24 are hidden.
            INFO20 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 21 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T21.Visible = False
            PuntoVenta.T21.Text = ""
            INFO21 = ""
        Else
            PuntoVenta.T21.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T21.BackgroundImage = Nothing
                    PuntoVenta.T21.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T21.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T21.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T21.BackgroundImage = Nothing
                PuntoVenta.T21.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' With start 0, INFO21 holds the ID of row 20.
            INFO21 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 22 boton
        If listandot > TOTALCAT Then
            PuntoVenta.T22.Visible = False
            PuntoVenta.T22.Text = ""
            INFO22 = ""
        Else
            PuntoVenta.T22.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T22.BackgroundImage = Nothing
                    PuntoVenta.T22.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T22.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T22.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T22.BackgroundImage = Nothing
                PuntoVenta.T22.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            INFO22 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 23 boton
        If listandot > TOTALCAT Then
            ' T23 is hidden only for a result of 22 rows or fewer.
            PuntoVenta.T23.Visible = False
            PuntoVenta.T23.Text = ""
            INFO23 = ""
        Else
            PuntoVenta.T23.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T23.BackgroundImage = Nothing
                    PuntoVenta.T23.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T23.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T23.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T23.BackgroundImage = Nothing
                PuntoVenta.T23.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' With 23 rows, T23 is the last shown slot and LASTnumCAT ends at "22".
            INFO23 = TablaCategorias.Rows(listandot)("ID").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 24 boton
        If listandot > TOTALCAT Then
            ' T24 is hidden only when the result has 23 rows or fewer. For any larger result the
            ' start rule guarantees a full page.
            PuntoVenta.T24.Visible = False
            PuntoVenta.T24.Text = ""
            INFO24 = ""
        Else
            PuntoVenta.T24.Visible = True

            Try
                If TablaCategorias.Rows(listandot)("ImagenCat").ToString = "" Then
                    PuntoVenta.T24.BackgroundImage = Nothing
                    PuntoVenta.T24.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
                Else
                    PuntoVenta.T24.Text = ""
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("ImagenCat"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    PuntoVenta.T24.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                End If
            Catch ex As Exception
                PuntoVenta.T24.BackgroundImage = Nothing
                PuntoVenta.T24.Text = TablaCategorias.Rows(listandot)("nombre").ToString()
            End Try

            ' On a full page INFO24 holds the ID of row start + 23: row 59 when the start is 36 on
            ' a 60-row result.
            INFO24 = TablaCategorias.Rows(listandot)("ID").ToString()
            ' This is the last write in the routine. On a full page LASTnumCAT ends as start + 23,
            ' for example "59" for the last page of 60 rows.
            LASTnumCAT = listandot
            ' The final advance leaves listandot one past the last shown row; it is local and not
            ' kept after the routine returns.
            listandot = listandot + 1
        End If

    End Sub
    ''' <summary>
    ''' Shows one page of the active products (activo = '1') whose categoria equals INFOQUERY,
    ''' sorted by Descripcion, and fills INFO1 to INFO24 with their codigo values. It pages with the
    ''' same newnumcat and LASTnumCAT fields as getcategory, so whatever newnumcat holds when this
    ''' runs also sets the product page.
    ''' </summary>
    Public Sub getarticulos()
        ' Last valid product row index: -1 when the category has no active products, which hides
        ' every button.
        Dim totalartrows As Int32
        Dim actuales As Int32
        ' Holds product rows here despite its name.
        Dim TablaCategorias As New DataTable
        Dim listandot As Int32

        If TIPCON = 1 Then 'acces
            ' TIPCON 1 selects OleDb over DBACC, any other value SqlClient over BDEXP, as in
            ' getcategory.
            Dim comcategorias As New OleDbCommand
            Dim CATsDA As New OleDbDataAdapter
            ' OleDb binds parameters by position, so the ? placeholder receives the single
            ' parameter added next. The @categoria name given to it plays no part in binding.
            comcategorias.CommandText = "SELECT * from t_productos where categoria = ? and activo = '1' order by Descripcion asc"
            ' If() returns INFOQUERY unless it is Nothing, in which case an empty string is bound.
            comcategorias.Parameters.AddWithValue("@categoria", If(INFOQUERY, ""))
            comcategorias.Connection = DBACC
            CATsDA = New OleDbDataAdapter(comcategorias)
            CATsDA.Fill(TablaCategorias)
        Else 'sql
            Dim comcategorias As New SqlCommand
            Dim CATsDA As New SqlDataAdapter
            ' SqlClient binds by name, so the parameter added below must keep the name @categoria
            ' to match this text.
            comcategorias.CommandText = "SELECT * from t_productos where categoria = @categoria and activo = '1' order by Descripcion asc"
            ' AddWithValue takes the parameter's type from the String value, so the category is
            ' always sent as text.
            comcategorias.Parameters.AddWithValue("@categoria", If(INFOQUERY, ""))
            comcategorias.Connection = BDEXP
            CATsDA = New SqlDataAdapter(comcategorias)
            ' Products with equal descriptions have no defined order between them, so their
            ' positions on the page may differ between calls.
            CATsDA.Fill(TablaCategorias)
        End If
        ' Worked case: 30 active products give totalartrows 29.
        totalartrows = TablaCategorias.Rows.Count - 1
        listandot = 0
        ' Start row from the shared newnumcat, the same field getcategory pages with.
        listandot = newnumcat
        'TOTAL = 24
        actuales = totalartrows - newnumcat
        ' Same adjustment as in getcategory. With 12 products, 11 - 23 = -12 is clamped to 0, T1
        ' to T12 are filled and T13 to T24 are hidden.
        If actuales < 24 Then
            ' Worked case: 30 products give totalartrows 29; with newnumcat 24, actuales is 5, so
            ' the start becomes 6 and rows 6 to 29 fill all 24 buttons.
            listandot = totalartrows - 23
            If listandot <= 0 Then
                listandot = 0
            End If
        End If
        'setea 1 boton
        If listandot > totalartrows Then
            ' As in getcategory, slot n is hidden exactly when the query returned fewer than n
            ' active products, and every slot after a hidden one is hidden too.
            PuntoVenta.T1.Visible = False
            PuntoVenta.T1.Text = ""
            INFO1 = ""
        Else
            ' For T1 the image is tried whatever TIPCON holds. From T2 on, only TIPCON 1 tries it.
            PuntoVenta.T1.Visible = True
            Try
                ' IMAGEN holding DBNull reads as an empty string, so a product without a picture
                ' shows its description.
                If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                    PuntoVenta.T1.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                    PuntoVenta.T1.BackgroundImage = Nothing
                Else
                    ' The cast expects a byte array; any other type throws and goes to the Catch.
                    Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                    Dim ms1 As New System.IO.MemoryStream(data1)
                    ' ms1 stays open because the bitmap keeps reading from it.
                    PuntoVenta.T1.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                    ' Unlike getcategory, the text is cleared after the bitmap is set, so a
                    ' decoding failure skips this line and the Catch writes the description.
                    PuntoVenta.T1.Text = ""
                End If

            Catch ex As Exception
                ' Fallback for bytes that are not a readable image: no picture, and the
                ' description as text.
                PuntoVenta.T1.BackgroundImage = Nothing
                PuntoVenta.T1.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
            End Try

            ' INFO1 receives codigo, the product key, where the category listing stores ID.
            INFO1 = TablaCategorias.Rows(listandot)("codigo").ToString()
            ' LASTnumCAT is written by each shown product slot, exactly as in getcategory.
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 2 boton
        If listandot > totalartrows Then
            PuntoVenta.T2.Visible = False
            PuntoVenta.T2.Text = ""
            INFO2 = ""
        Else
            PuntoVenta.T2.Visible = True
            ' From T2 onward the image path depends on TIPCON: 1 tries IMAGEN, any other value
            ' shows the description only. With SqlClient, T1 may therefore show a picture while T2
            ' to T24 show text.
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T2.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T2.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T2.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T2.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T2.BackgroundImage = Nothing
                    PuntoVenta.T2.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                ' With any other TIPCON only the description is written and BackgroundImage is
                ' cleared in this branch.
                PuntoVenta.T2.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T2.BackgroundImage = Nothing
            End If

            ' INFO2 takes codigo on both TIPCON paths.
            INFO2 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 3 boton
        If listandot > totalartrows Then
            ' T3 is hidden when the category has two active products or fewer.
            PuntoVenta.T3.Visible = False
            PuntoVenta.T3.Text = ""
            INFO3 = ""
        Else
            PuntoVenta.T3.Visible = True
            ' The same TIPCON test is repeated for each slot from T2 to T24.
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T3.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T3.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T3.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T3.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T3.BackgroundImage = Nothing
                    PuntoVenta.T3.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T3.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T3.BackgroundImage = Nothing
            End If

            ' With start 6, T3 shows product row 8 and INFO3 holds its codigo.
            INFO3 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 4 boton
        If listandot > totalartrows Then
            PuntoVenta.T4.Visible = False
            PuntoVenta.T4.Text = ""
            INFO4 = ""
        Else
            PuntoVenta.T4.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T4.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T4.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T4.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T4.Text = ""
                    End If

                Catch ex As Exception
                    PuntoVenta.T4.BackgroundImage = Nothing
                    PuntoVenta.T4.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                ' Text-only path for T4: the description is shown and any old picture is cleared.
                PuntoVenta.T4.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T4.BackgroundImage = Nothing
            End If

            INFO4 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 5 boton
        If listandot > totalartrows Then
            PuntoVenta.T5.Visible = False
            PuntoVenta.T5.Text = ""
            INFO5 = ""
        Else
            PuntoVenta.T5.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T5.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T5.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T5.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T5.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T5.BackgroundImage = Nothing
                    PuntoVenta.T5.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T5.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T5.BackgroundImage = Nothing
            End If

            INFO5 = TablaCategorias.Rows(listandot)("codigo").ToString()
            ' After T5, LASTnumCAT is start + 4 when all five slots are shown.
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 6 boton
        If listandot > totalartrows Then
            PuntoVenta.T6.Visible = False
            PuntoVenta.T6.Text = ""
            INFO6 = ""
        Else
            PuntoVenta.T6.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T6.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T6.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T6.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T6.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T6.BackgroundImage = Nothing
                    PuntoVenta.T6.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                ' With TIPCON other than 1, T6 never reads IMAGEN.
                PuntoVenta.T6.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T6.BackgroundImage = Nothing
            End If

            INFO6 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 7 boton
        If listandot > totalartrows Then
            PuntoVenta.T7.Visible = False
            PuntoVenta.T7.Text = ""
            INFO7 = ""
        Else
            PuntoVenta.T7.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T7.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T7.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T7.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T7.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T7.BackgroundImage = Nothing
                    PuntoVenta.T7.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T7.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T7.BackgroundImage = Nothing
            End If


            ' With start 0, INFO7 holds the codigo of row 6.
            INFO7 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 8 boton
        If listandot > totalartrows Then
            ' Eight slots need eight active products; with seven, T8 and every later slot are
            ' hidden.
            PuntoVenta.T8.Visible = False
            PuntoVenta.T8.Text = ""
            INFO8 = ""
        Else
            PuntoVenta.T8.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T8.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T8.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T8.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T8.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T8.BackgroundImage = Nothing
                    PuntoVenta.T8.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T8.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T8.BackgroundImage = Nothing
            End If

            INFO8 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 9 boton
        If listandot > totalartrows Then
            PuntoVenta.T9.Visible = False
            PuntoVenta.T9.Text = ""
            INFO9 = ""
        Else
            PuntoVenta.T9.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T9.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T9.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T9.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T9.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T9.BackgroundImage = Nothing
                    PuntoVenta.T9.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T9.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T9.BackgroundImage = Nothing
            End If

            ' A category of nine products fills T1 to T9 and ends with LASTnumCAT "8".
            INFO9 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 10 boton
        If listandot > totalartrows Then
            PuntoVenta.T10.Visible = False
            PuntoVenta.T10.Text = ""
            INFO10 = ""
        Else
            PuntoVenta.T10.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T10.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T10.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T10.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T10.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T10.BackgroundImage = Nothing
                    PuntoVenta.T10.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T10.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T10.BackgroundImage = Nothing
            End If

            INFO10 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 11 boton
        If listandot > totalartrows Then
            ' Ten products leave listandot at 10, past totalartrows 9, so T11 is the first hidden
            ' slot.
            PuntoVenta.T11.Visible = False
            PuntoVenta.T11.Text = ""
            INFO11 = ""
        Else
            PuntoVenta.T11.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T11.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T11.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T11.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T11.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T11.BackgroundImage = Nothing
                    PuntoVenta.T11.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T11.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T11.BackgroundImage = Nothing
            End If

            ' With start 6, INFO11 holds the codigo of row 16.
            INFO11 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 12 boton
        If listandot > totalartrows Then
            PuntoVenta.T12.Visible = False
            PuntoVenta.T12.Text = ""
            INFO12 = ""
        Else
            PuntoVenta.T12.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T12.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T12.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T12.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T12.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T12.BackgroundImage = Nothing
                    PuntoVenta.T12.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T12.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T12.BackgroundImage = Nothing
            End If

            ' INFO12 holds the codigo of row start + 11; with 12 products that is the final row
            ' 11.
            INFO12 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 13 boton
        If listandot > totalartrows Then
            ' With the 12 products of the earlier example, T13 is where hiding begins.
            PuntoVenta.T13.Visible = False
            PuntoVenta.T13.Text = ""
            INFO13 = ""
        Else
            PuntoVenta.T13.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T13.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T13.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T13.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T13.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T13.BackgroundImage = Nothing
                    PuntoVenta.T13.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T13.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T13.BackgroundImage = Nothing
            End If

            INFO13 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 14 boton
        If listandot > totalartrows Then
            PuntoVenta.T14.Visible = False
            PuntoVenta.T14.Text = ""
            INFO14 = ""
        Else
            PuntoVenta.T14.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T14.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T14.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T14.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T14.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T14.BackgroundImage = Nothing
                    PuntoVenta.T14.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T14.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T14.BackgroundImage = Nothing
            End If

            ' A shown slot always sets both Text and BackgroundImage, so values from a category
            ' page do not survive on T14.
            INFO14 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 15 boton
        If listandot > totalartrows Then
            PuntoVenta.T15.Visible = False
            PuntoVenta.T15.Text = ""
            INFO15 = ""
        Else
            PuntoVenta.T15.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T15.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T15.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T15.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T15.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T15.BackgroundImage = Nothing
                    PuntoVenta.T15.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T15.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T15.BackgroundImage = Nothing
            End If

            INFO15 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 16 boton
        If listandot > totalartrows Then
            PuntoVenta.T16.Visible = False
            PuntoVenta.T16.Text = ""
            INFO16 = ""
        Else
            PuntoVenta.T16.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T16.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T16.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T16.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T16.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T16.BackgroundImage = Nothing
                    PuntoVenta.T16.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T16.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T16.BackgroundImage = Nothing
            End If

            ' With start 6, T16 shows row 21.
            INFO16 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 17 boton
        If listandot > totalartrows Then
            PuntoVenta.T17.Visible = False
            PuntoVenta.T17.Text = ""
            INFO17 = ""
        Else
            PuntoVenta.T17.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T17.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T17.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T17.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T17.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T17.BackgroundImage = Nothing
                    PuntoVenta.T17.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T17.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T17.BackgroundImage = Nothing
            End If

            INFO17 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 18 boton
        If listandot > totalartrows Then
            ' T18 is hidden when the category has 17 active products or fewer.
            PuntoVenta.T18.Visible = False
            PuntoVenta.T18.Text = ""
            INFO18 = ""
        Else
            PuntoVenta.T18.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T18.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T18.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T18.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T18.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T18.BackgroundImage = Nothing
                    PuntoVenta.T18.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T18.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T18.BackgroundImage = Nothing
            End If

            INFO18 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 19 boton
        If listandot > totalartrows Then
            PuntoVenta.T19.Visible = False
            PuntoVenta.T19.Text = ""
            INFO19 = ""
        Else
            PuntoVenta.T19.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T19.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T19.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T19.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T19.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T19.BackgroundImage = Nothing
                    PuntoVenta.T19.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T19.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T19.BackgroundImage = Nothing
            End If

            ' With 19 products, T19 shows the last row, 18.
            INFO19 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 20 boton
        If listandot > totalartrows Then
            PuntoVenta.T20.Visible = False
            PuntoVenta.T20.Text = ""
            INFO20 = ""
        Else
            PuntoVenta.T20.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T20.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T20.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T20.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T20.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T20.BackgroundImage = Nothing
                    PuntoVenta.T20.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T20.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T20.BackgroundImage = Nothing
            End If

            INFO20 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 21 boton
        If listandot > totalartrows Then
            ' With 20 products, listandot is 20 here, past totalartrows 19, so T21 to T24 are
            ' hidden.
            PuntoVenta.T21.Visible = False
            PuntoVenta.T21.Text = ""
            INFO21 = ""
        Else
            PuntoVenta.T21.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T21.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T21.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T21.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T21.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T21.BackgroundImage = Nothing
                    PuntoVenta.T21.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T21.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T21.BackgroundImage = Nothing
            End If

            INFO21 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 22 boton
        If listandot > totalartrows Then
            PuntoVenta.T22.Visible = False
            PuntoVenta.T22.Text = ""
            INFO22 = ""
        Else
            PuntoVenta.T22.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T22.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T22.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T22.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T22.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T22.BackgroundImage = Nothing
                    PuntoVenta.T22.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T22.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T22.BackgroundImage = Nothing
            End If

            ' With start 6, INFO22 holds the codigo of row 27.
            INFO22 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 23 boton
        If listandot > totalartrows Then
            PuntoVenta.T23.Visible = False
            PuntoVenta.T23.Text = ""
            INFO23 = ""
        Else
            PuntoVenta.T23.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T23.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T23.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T23.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T23.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T23.BackgroundImage = Nothing
                    PuntoVenta.T23.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T23.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T23.BackgroundImage = Nothing
            End If

            INFO23 = TablaCategorias.Rows(listandot)("codigo").ToString()
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If
        'setea 24 boton
        If listandot > totalartrows Then
            ' T24 is hidden only when the category has 23 active products or fewer. For larger
            ' categories the start rule always fills the page.
            PuntoVenta.T24.Visible = False
            PuntoVenta.T24.Text = ""
            INFO24 = ""
        Else
            PuntoVenta.T24.Visible = True
            If MODvariables.TIPCON = 1 Then
                Try
                    If TablaCategorias.Rows(listandot)("IMAGEN").ToString = "" Then
                        PuntoVenta.T24.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                        PuntoVenta.T24.BackgroundImage = Nothing
                    Else
                        Dim data1 As Byte() = CType(TablaCategorias.Rows(listandot)("IMAGEN"), Byte())
                        Dim ms1 As New System.IO.MemoryStream(data1)
                        PuntoVenta.T24.BackgroundImage = System.Drawing.Bitmap.FromStream(ms1)
                        PuntoVenta.T24.Text = ""
                    End If
                Catch ex As Exception
                    PuntoVenta.T24.BackgroundImage = Nothing
                    PuntoVenta.T24.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                End Try
            Else
                PuntoVenta.T24.Text = TablaCategorias.Rows(listandot)("Descripcion").ToString()
                PuntoVenta.T24.BackgroundImage = Nothing
            End If

            ' On a full page INFO24 holds the codigo of row start + 23: row 29 when 30 products
            ' start at row 6.
            INFO24 = TablaCategorias.Rows(listandot)("codigo").ToString()
            ' The last write leaves LASTnumCAT at start + 23 on a full page, "29" in that example,
            ' or at the index of the last shown product otherwise.
            LASTnumCAT = listandot
            listandot = listandot + 1
        End If

    End Sub
End Module
