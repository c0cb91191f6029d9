' Adds products to a remission, lists its lines, and then turns the remission into an invoice.
' Every statement runs on either an OleDb connection (DBACC, when TIPCON is 1) or SQL Server
' (BDEXP, otherwise), with the same SQL in each dialect. addprodrem writes the line for the code
' in TextBox13 to t_ventasTEMP, either inserting it or adding to its quantity. It then calls the
' totals routines and ventalistarem, which refills remisionesalta.ListView1 in the column layout
' built by remestruclista. makeremfact stamps the remission's sale, register and credit rows with
' factid, stores factid in t_ids, prints, and closes both forms. Every query is filtered by SERIAL
' as Caja and by remid.
Imports System.Data.OleDb
Partial Module MODRemisiones
    ''' <summary>
    ''' Expects factid and remid to be set and both forms to still be open. ExecuteNonQuery does not
    ''' open a connection, so DBACC or BDEXP must already be open, or the Catch path runs.
    ''' </summary>
    Sub makeremfact()
        'SITUAR REMISION COMO FACTURADA COMO VENTAS DIRECTAS EN t_ventasdetalle
        Dim facfecha As String = remisionfact.DateTimePicker1.Text
        Dim venletra As String
        ' RadioButton1 selects Letras or Letras2 to spell the amount. Val reads only a leading
        ' number with '.' as the decimal point, so "1,250.00" becomes 1.
        If remisionesalta.RadioButton1.Checked Then
            venletra = Letras(Val(remisionesalta.TextBox23.Text))
        Else
            venletra = Letras2(Val(remisionesalta.TextBox23.Text))
        End If
        ' The spelled amount is stored wrapped in brackets, for example "[ text ]".
        venletra = "[ " & venletra & " ]"


        ' Both branches run the same three updates. Only the provider and the parameter syntax
        ' differ.
        If TIPCON = 1 Then
            Dim cmd2 As New OleDbCommand
            cmd2.Connection = DBACC
            Try
                ' OleDb ignores parameter names and binds by position, so the AddWithValue calls
                ' must follow the order of the ? marks: IDFact, FechaFact, ventaletra, Caja,
                ' IDRem.
                cmd2.CommandText = "UPDATE t_ventasDetalle SET IDFact=?,FechaFact=?,Facturada = '1',ventaletra = ? where Caja = ? and IDRem = ?"
                cmd2.Parameters.AddWithValue("@IDFact", CStr(factid))
                cmd2.Parameters.AddWithValue("@FechaFact", facfecha)
                cmd2.Parameters.AddWithValue("@ventaletra", venletra)
                ' If SERIAL is Nothing, the Caja filter uses an empty string and matches only rows
                ' stored with an empty Caja.
                cmd2.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@IDRem", CStr(remid))
                ' Stamps every detail row of this remission for this Caja, not just one row.
                cmd2.ExecuteNonQuery()
                ' Clearing the collection lets the next statement bind only its own values from
                ' the first position.
                cmd2.Parameters.Clear()
                cmd2.CommandText = "UPDATE t_ventasREG SET IDFact=? where Caja = ? and IDRem = ?"
                cmd2.Parameters.AddWithValue("@IDFact", CStr(factid))
                cmd2.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@IDRem", CStr(remid))
                cmd2.ExecuteNonQuery()
                ' Credit detail rows are touched only when TextBox8 holds exactly "CREDITO".
                If remisionesalta.TextBox8.Text = "CREDITO" Then
                    cmd2.Parameters.Clear()
                    cmd2.CommandText = "UPDATE t_creditoDetalle SET IDFact=? where Caja = ? and IDRem = ?"
                    cmd2.Parameters.AddWithValue("@IDFact", CStr(factid))
                    cmd2.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                    cmd2.Parameters.AddWithValue("@IDRem", CStr(remid))
                    cmd2.ExecuteNonQuery()
                End If
            Catch ex As Exception
                ' Each statement commits on its own with no transaction, so if the second or third
                ' update fails, the earlier ones stay applied. Exit Sub then skips the t_ids
                ' update, printing and form disposal, and MainMenu is not re-enabled here.
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                ' ERR2, ERR3 and ERRCAP are filled before capturapantalla and EnvioError.Show run.
                capturapantalla() ' Captura la pantalla
                EnvioError.Show()
                Exit Sub
            End Try
        Else
            Dim cmd2 As New SqlClient.SqlCommand
            cmd2.Connection = BDEXP
            Try
                ' SqlClient binds by name, so the order of AddWithValue does not matter here, but
                ' each name must match one in the text.
                cmd2.CommandText = "UPDATE t_ventasDetalle SET IDFact=@IDFact,FechaFact=@FechaFact,Facturada = '1',ventaletra = @ventaletra where Caja = @Caja and IDRem = @IDRem"
                cmd2.Parameters.AddWithValue("@IDFact", CStr(factid))
                cmd2.Parameters.AddWithValue("@FechaFact", facfecha)
                cmd2.Parameters.AddWithValue("@ventaletra", venletra)
                cmd2.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@IDRem", CStr(remid))
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()
                cmd2.CommandText = "UPDATE t_ventasREG SET IDFact=@IDFact where Caja = @Caja and IDRem = @IDRem"
                cmd2.Parameters.AddWithValue("@IDFact", CStr(factid))
                cmd2.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@IDRem", CStr(remid))
                cmd2.ExecuteNonQuery()
                If remisionesalta.TextBox8.Text = "CREDITO" Then
                    cmd2.Parameters.Clear()
                    cmd2.CommandText = "UPDATE t_creditoDetalle SET IDFact=@IDFact where Caja = @Caja and IDRem = @IDRem"
                    cmd2.Parameters.AddWithValue("@IDFact", CStr(factid))
                    cmd2.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
                    cmd2.Parameters.AddWithValue("@IDRem", CStr(remid))
                    cmd2.ExecuteNonQuery()
                End If
            Catch ex As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla() ' Captura la pantalla
                EnvioError.Show()
                Exit Sub
            End Try
        End If

        ' Reached only if every stamping update above succeeded, because each Catch leaves the
        ' method.
        If TIPCON = 1 Then
            Dim cmd2 As New OleDbCommand
            cmd2.Connection = DBACC
            Try
                ' Writes factid, as text, into Num of the single t_ids row whose ID is '3'.
                cmd2.CommandText = "UPDATE t_ids SET Num=? where ID = '3'"
                cmd2.Parameters.AddWithValue("@Num", CStr(factid))
                cmd2.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla() ' Captura la pantalla
                EnvioError.Show()
                Exit Sub
            End Try
        Else
            Dim cmd2 As New SqlClient.SqlCommand
            cmd2.Connection = BDEXP
            Try
                cmd2.CommandText = "UPDATE t_ids SET Num=@Num where ID = '3'"
                cmd2.Parameters.AddWithValue("@Num", CStr(factid))
                cmd2.ExecuteNonQuery()
            Catch ex As Exception
                ERR2 = "Error al tratar de actualizar el registro para facturar."
                ERR3 = "Ocurrio un error al situar la remision como factura"
                ERRCAP = ERR3 & vbNewLine & ex.Message
                capturapantalla() ' Captura la pantalla
                EnvioError.Show()
                Exit Sub
            End Try
        End If

        'IMPRIMIR FACTURA
        idfact = factid
        ' idfact receives factid just before SETPRINTFACT is called.
        SETPRINTFACT()

        'TERMINAR PROCESO
        remisionfact.Dispose()
        ' The forms are disposed only after the last read of their controls above. No later line
        ' touches them.
        remisionesalta.Dispose()
        MainMenu.Enabled = True
    End Sub
    ''' <summary>
    ''' Builds the nine columns that ventalistarem fills. The order in which they are added must
    ''' match the order of the string array built there.
    ''' </summary>
    Sub remestruclista()
        ' ListView.Clear removes both the items and the columns, so the layout is rebuilt from
        ' scratch on every call.
        remisionesalta.ListView1.Clear()
        Dim colcant As New ColumnHeader()
        Dim coldesc As New ColumnHeader()
        Dim colprec As New ColumnHeader()
        Dim coldescprod As New ColumnHeader()
        Dim coldescliente As New ColumnHeader()
        Dim coliva As New ColumnHeader()
        Dim coltot As New ColumnHeader()
        Dim colcod As New ColumnHeader()
        Dim colsubt As New ColumnHeader()


        'COLUMNAS
        colcant.Text = "Cantidad"
        ' Widths are in pixels, and the nine columns add up to 720.
        colcant.Width = 80

        coldesc.Text = "Descripcion"
        coldesc.Width = 190

        colprec.Text = "Precio"
        colprec.Width = 60

        coldescprod.Text = "D.Prod"
        coldescprod.Width = 60

        coldescliente.Text = "D.Cliente"
        coldescliente.Width = 60

        coliva.Text = "IVA"
        coliva.Width = 60

        coltot.Text = "Total"
        coltot.Width = 80

        colcod.Text = "Codigo"
        colcod.Width = 50

        colsubt.Text = "Subtotal"
        colsubt.Width = 80

        'AGREAR COLUMNAS AL LISTVIEW
        remisionesalta.ListView1.Columns.Clear()
        ' The order of Add sets the display position, so Codigo comes first even though it is
        ' declared later. Subtotal sits before Total.
        remisionesalta.ListView1.Columns.Add(colcod)
        remisionesalta.ListView1.Columns.Add(colcant)
        remisionesalta.ListView1.Columns.Add(coldesc)
        remisionesalta.ListView1.Columns.Add(colprec)
        remisionesalta.ListView1.Columns.Add(coldescprod)
        remisionesalta.ListView1.Columns.Add(coldescliente)
        remisionesalta.ListView1.Columns.Add(coliva)
        remisionesalta.ListView1.Columns.Add(colsubt)
        remisionesalta.ListView1.Columns.Add(coltot)
        ' The headers and sub-items are shown only in Details view.
        remisionesalta.ListView1.View = View.Details
    End Sub
    ''' <summary>
    ''' Reloads the list rows for this Caja and remission from c_ventaTEMP. That table must expose
    ''' codigoart, cantidad, descripcion, precio, descuento, descliente, iva, subtotal and neto.
    ''' </summary>
    Sub ventalistarem()
        Dim dt As New DataTable
        If TIPCON = 1 Then

            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            Dim row As DataRow
            cmd.Connection = DBACC
            ' The adapter keeps a reference to the command, so setting CommandText and the
            ' parameters after building it still takes effect at Fill.
            da = New OleDbDataAdapter(cmd)
            cmd.CommandText = "SELECT * from c_ventaTEMP where caja = ? and IDRem = ?"
            cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd.Parameters.AddWithValue("@IDRem", CStr(remid))
            ' DataAdapter.Fill opens and closes the connection itself if it is closed.
            da.Fill(dt)
            remisionesalta.ListView1.Items.Clear()
            For Each row In dt.Rows
                ' ToString turns DBNull into an empty cell. descuento fills D.Prod and neto fills
                ' Total, following remestruclista's column order.
                remisionesalta.ListView1.Items.Add(New ListViewItem(New String() {row("codigoart").ToString, row("cantidad").ToString, row("descripcion").ToString, row("precio").ToString, row("descuento").ToString, row("descliente").ToString, row("iva").ToString, row("subtotal").ToString, row("neto").ToString}))
            Next
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim row As DataRow
            ' Same query as the OleDb branch, but with named parameters.
            cmd.CommandText = "SELECT * from c_ventaTEMP where caja = @caja and IDRem = @IDRem"
            cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd.Parameters.AddWithValue("@IDRem", CStr(remid))
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
            remisionesalta.ListView1.Items.Clear()
            For Each row In dt.Rows
                remisionesalta.ListView1.Items.Add(New ListViewItem(New String() {row("codigoart").ToString, row("cantidad").ToString, row("descripcion").ToString, row("precio").ToString, row("descuento").ToString, row("descliente").ToString, row("iva").ToString, row("subtotal").ToString, row("neto").ToString}))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Looks for an existing line for this code, Caja and remission. If one exists it adds the new
    ''' quantity to it; otherwise it inserts a line built from the product record. After either
    ''' write it runs the totals routines and refreshes the list.
    ''' </summary>
    Sub addprodrem()
        Dim dt As New DataTable
        Dim tipo As String = ""
        If TIPCON = 1 Then

            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cmd.Connection = DBACC
            da = New OleDbDataAdapter(cmd)
            ' Only the first row is used, even if the table holds several matches.
            cmd.CommandText = "SELECT * from t_ventasTEMP where caja = ? and codigoart = ? and IDRem = ?"
            cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd.Parameters.AddWithValue("@codigoart", remisionesalta.TextBox13.Text)
            cmd.Parameters.AddWithValue("@IDRem", CStr(remid))
            da.Fill(dt)
            ' Zero rows means the code is not yet on this remission, so a new line is inserted.
            If dt.Rows.Count = 0 Then

                cmd.Parameters.Clear()
                cmd.CommandText = "SELECT * from t_productos where codigo = ?"
                cmd.Parameters.AddWithValue("@codigo", remisionesalta.TextBox13.Text)
                ' The same DataTable is filled again. Because it held no rows, row 0 is now the
                ' product row.
                da.Fill(dt)
                If dt.Rows.Count = 0 Then
                    ' An unknown code returns silently, with no insert and no refresh.
                    Exit Sub
                End If
                tipo = dt.Rows.Item(0).Item("Tipo").ToString
                Dim canti As Decimal
                ' Tipo is a string compared with the number 4, so it is converted to a number. An
                ' empty or non-numeric Tipo makes this comparison throw.
                If tipo = 4 Then
                    Dim flag3 As String = ""
                    ' The flag is set when any character is not a digit. "250" leaves it empty,
                    ' while "0.25" sets it.
                    For Each charx As Char In remisionesalta.TextBox15.Text
                        If Char.IsDigit(charx) Then

                        Else
                            flag3 = "normal"
                        End If
                    Next
                    If flag3 = "normal" Then
                        canti = Val(remisionesalta.TextBox15.Text)
                    Else
                        ' An all-digit entry is divided by 1000, so "1500" becomes 1.5 and "250"
                        ' becomes 0.25. An empty box gives 0.
                        canti = Val(remisionesalta.TextBox15.Text) / 1000
                    End If
                Else
                    ' Other types are whole quantities. The Double from Val is converted to
                    ' Integer with round-half-to-even, so "2.5" becomes 2 and "3.5" becomes 4.
                    Dim tempcant As Integer = Val(remisionesalta.TextBox15.Text)
                    canti = CDec(tempcant)
                End If

                Dim preci As Decimal = Val(remisionesalta.TextBox16.Text)
                ' Math.Round on a Decimal uses round-half-to-even by default, so 10.125 becomes
                ' 10.12.
                preci = Math.Round(preci, 2)
                cmd.Parameters.Clear()
                ' desglobal is always written as '0'. The remaining nine values are bound in the
                ' order the columns are listed.
                cmd.CommandText = " INSERT INTO t_ventasTEMP ([caja],[IDRem], [codigoart], [Tipo], [cantidad], [precio], [descuento], [iva], [desglobal], [descliente]) Values (?,?,?,?,?,?,?,?,'0',?)"
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@IDRem", CStr(remid))
                ' The stored code comes from the product record, not from the text typed in
                ' TextBox13.
                cmd.Parameters.AddWithValue("@codigoart", dt.Rows.Item(0).Item("codigo").ToString)
                cmd.Parameters.AddWithValue("@Tipo", tipo)
                cmd.Parameters.AddWithValue("@cantidad", CStr(canti))
                cmd.Parameters.AddWithValue("@precio", CStr(preci))
                cmd.Parameters.AddWithValue("@descuento", remisionesalta.ComboBox4.Text)
                cmd.Parameters.AddWithValue("@iva", remisionesalta.TextBox18.Text)
                cmd.Parameters.AddWithValue("@descliente", remisionesalta.TextBox20.Text)
                cmd.ExecuteNonQuery()
                ' The recalculations run after the write so they see the new line. The list is
                ' reloaded last.
                calcularventarem()
                calcularnetorem()
                ventalistarem()

            Else
                tipo = dt.Rows.Item(0).Item("Tipo").ToString
                ' cantprev is the quantity already on the line. It goes through ToString and is
                ' converted to Decimal.
                Dim cantprev As Decimal = dt.Rows.Item(0).Item("cantidad").ToString
                Dim canti As Decimal


                If tipo = 4 Then
                    Dim flag1 As String = ""
                    For Each charx As Char In remisionesalta.TextBox15.Text
                        If Char.IsDigit(charx) Then

                        Else
                            flag1 = "normal"
                        End If
                    Next
                    If flag1 = "normal" Then
                        canti = Val(remisionesalta.TextBox15.Text)
                    Else
                        canti = Val(remisionesalta.TextBox15.Text) / 1000
                    End If
                Else
                    Dim templ As Integer = Val(remisionesalta.TextBox15.Text)
                    canti = CDec(templ)
                End If
                ' For example, an existing 1.5 plus a type-4 entry of "500" (which becomes 0.5) is
                ' stored as 2.0.
                canti = canti + cantprev
                cmd.Parameters.Clear()
                ' Only the quantity changes. The price, discount, IVA and client discount on the
                ' form are ignored for an existing line.
                cmd.CommandText = "UPDATE t_ventasTEMP SET cantidad = ? where caja = ? and codigoart = ? and IDRem = ?"
                cmd.Parameters.AddWithValue("@cantidad", CStr(canti))
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@codigoart", remisionesalta.TextBox13.Text)
                cmd.Parameters.AddWithValue("@IDRem", CStr(remid))
                cmd.ExecuteNonQuery()
                calcularventarem()
                calcularnetorem()
                ventalistarem()
            End If

        Else
            ' Mirrors the OleDb path step for step, using named parameters on BDEXP.
            Dim cmd As New SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and codigoart = @codigoart and IDRem = @IDRem"
            cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd.Parameters.AddWithValue("@codigoart", remisionesalta.TextBox13.Text)
            cmd.Parameters.AddWithValue("@IDRem", CStr(remid))
            cmd.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
            If dt.Rows.Count = 0 Then

                cmd.Parameters.Clear()
                cmd.CommandText = "SELECT * from t_productos where codigo = @codigo"
                cmd.Parameters.AddWithValue("@codigo", remisionesalta.TextBox13.Text)
                ' As in the OleDb branch, the empty table is reused, so row 0 is the product.
                da.Fill(dt)
                If dt.Rows.Count = 0 Then
                    Exit Sub
                End If

                tipo = dt.Rows.Item(0).Item("Tipo").ToString
                Dim canti As Decimal
                ' Same quantity rule as above: for type 4, digit-only input is read as
                ' thousandths, and any other type is rounded to a whole number.
                If tipo = 4 Then
                    Dim flag3 As String = ""
                    For Each charx As Char In remisionesalta.TextBox15.Text
                        If Char.IsDigit(charx) Then

                        Else
                            flag3 = "normal"
                        End If
                    Next
                    If flag3 = "normal" Then
                        canti = Val(remisionesalta.TextBox15.Text)
                    Else
                        canti = Val(remisionesalta.TextBox15.Text) / 1000
                    End If
                Else
                    Dim tempcant As Integer = Val(remisionesalta.TextBox15.Text)
                    canti = CDec(tempcant)
                End If

                Dim preci As Decimal = Val(remisionesalta.TextBox16.Text)
                ' Round-half-to-even to two decimals, as in the OleDb branch.
                preci = Math.Round(preci, 2)
                cmd.Parameters.Clear()
                cmd.CommandText = " INSERT INTO t_ventasTEMP ([caja],[IDRem], [codigoart], [Tipo], [cantidad], [precio], [descuento], [iva], [desglobal], [descliente]) Values (@caja,@IDRem,@codigoart,@Tipo,@cantidad,@precio,@descuento,@iva,'0',@descliente)"
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@IDRem", CStr(remid))
                cmd.Parameters.AddWithValue("@codigoart", dt.Rows.Item(0).Item("codigo").ToString)
                cmd.Parameters.AddWithValue("@Tipo", tipo)
                cmd.Parameters.AddWithValue("@cantidad", CStr(canti))
                cmd.Parameters.AddWithValue("@precio", CStr(preci))
                cmd.Parameters.AddWithValue("@descuento", remisionesalta.ComboBox4.Text)
                cmd.Parameters.AddWithValue("@iva", remisionesalta.TextBox18.Text)
                cmd.Parameters.AddWithValue("@descliente", remisionesalta.TextBox20.Text)
                cmd.ExecuteNonQuery()
                calcularventarem()
                calcularnetorem()
                ventalistarem()
            Else
                tipo = dt.Rows.Item(0).Item("Tipo").ToString
                ' The quantity already on the line, which the new entry is added to below.
                Dim cantprev As Decimal = dt.Rows.Item(0).Item("cantidad").ToString
                Dim canti As Decimal
                If tipo = 4 Then
                    Dim flag1 As String = ""
                    For Each charx As Char In remisionesalta.TextBox15.Text
                        If Char.IsDigit(charx) Then

                        Else
                            flag1 = "normal"
                        End If
                    Next
                    If flag1 = "normal" Then
                        canti = Val(remisionesalta.TextBox15.Text)
                    Else
                        canti = Val(remisionesalta.TextBox15.Text) / 1000
                    End If
                Else
                    Dim tempcan As Integer = Val(remisionesalta.TextBox15.Text)
                    canti = CDec(tempcan)
                End If
                ' The new quantity is added to the existing one rather than replacing it.
                canti = canti + cantprev
                cmd.Parameters.Clear()
                ' Matches on the typed code in TextBox13, just as the lookup above did.
                cmd.CommandText = "UPDATE t_ventasTEMP SET cantidad = @cantidad where caja = @caja and codigoart = @codigoart and IDRem = @IDRem"
                cmd.Parameters.AddWithValue("@cantidad", CStr(canti))
                cmd.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd.Parameters.AddWithValue("@codigoart", remisionesalta.TextBox13.Text)
                cmd.Parameters.AddWithValue("@IDRem", CStr(remid))
                cmd.ExecuteNonQuery()
                calcularventarem()
                calcularnetorem()
                ventalistarem()
            End If
        End If
    End Sub
End Module
