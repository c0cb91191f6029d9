' Adds a product to the current sale's temporary lines in t_ventasTEMP, running the same queries
' against an OLE DB connection when TIPCON = 1 and against SQL Server otherwise. Each add first
' looks for an existing line keyed by register serial, product code and sale ID. If that line
' exists, its quantity grows. If not, the active product is read from t_productos and a new line
' is inserted with its rounded price, tax and the current discounts. agregaprodlist takes the code
' from PVAdmin.TextBox21, while agregaprodTOUCHtipo and agregaprodTOUCH use INFOQUERYART; after a
' write, totals and the list are rebuilt through calcularventa, calcularneto and ventalista.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Module MODventas

    ''' <summary>
    ''' Reads the product code from PVAdmin.TextBox21 and uses the module state ventaid, CorteXid,
    ''' SERIAL, desglob and descli as they are when called, plus granelpeso for type "4" products.
    ''' On an unknown or inactive code it only clears the text box and returns, without re-enabling
    ''' TimerCOD.
    ''' </summary>
    Sub agregaprodlist()

        ' One table serves both lookups. The product query fills it only after the sale-line query
        ' returned no rows, so Rows(0) then holds the product row, and the adapter adds the
        ' product columns to the table's schema.
        Dim smta1 As New DataTable
        Dim tpro As String
        ' TIPCON = 1 selects DBACC with positional ? placeholders; any other value selects BDEXP
        ' with named @ parameters.
        If TIPCON = 1 Then
            Dim comand As New OleDbCommand
            Dim estado As New OleDbDataAdapter ' estado de SQL
            Dim precioVENTAFORM_prod As Decimal
            comand.Connection = DBACC
            estado = New OleDbDataAdapter(comand)
            ' With OLE DB the parameter names are ignored and values bind by position, so the
            ' AddWithValue calls must follow the order of the ? marks in each statement. A null
            ' SERIAL is sent as an empty string.
            comand.CommandText = "SELECT * from t_ventasTEMP where caja = ? and codigoart = ? and ID = ?"
            comand.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            comand.Parameters.AddWithValue("@codigoart", PVAdmin.TextBox21.Text)
            comand.Parameters.AddWithValue("@ID", CStr(ventaid))
            estado.Fill(smta1)
            ' No line for this code, register and sale yet, so a new line is inserted; otherwise
            ' the Else branch raises the existing quantity instead of adding a second line.
            If smta1.Rows.Count = 0 Then
                comand.Parameters.Clear()
                ' The command and adapter are reused, and clearing the parameters first keeps the
                ' previous three values from binding to this query's single placeholder.
                comand.CommandText = "SELECT * from t_productos where codigo = ? and activo = '1'"
                comand.Parameters.AddWithValue("@codigo", PVAdmin.TextBox21.Text)
                estado.Fill(smta1)
                If smta1.Rows.Count = 0 Then
                    PVAdmin.TextBox21.Clear()
                    Exit Sub
                Else
                    ' For type "4", granelpeso keeps the value it already holds; every other type
                    ' is inserted with a quantity of 1, and the global itself is overwritten with
                    ' 1.
                    tpro = smta1.Rows(0).Item("Tipo").ToString
                    If tpro = "4" Then
                    Else
                        granelpeso = CDec("1")
                    End If
                End If
                ' An empty or non-numeric pre_venta makes CDec throw before the insert runs.
                ' Math.Round to two digits rounds midpoints to even, so 12.345 becomes 12.34 and
                ' 12.355 becomes 12.36.
                precioVENTAFORM_prod = CDec(smta1.Rows(0).Item("pre_venta").ToString)
                precioVENTAFORM_prod = Math.Round(precioVENTAFORM_prod, 2)

                comand.Parameters.Clear()
                ' Quantity, price and IDs are sent as text produced by CStr with the current
                ' culture. The code column takes the value read from t_productos rather than the
                ' typed text.
                comand.CommandText = " INSERT INTO t_ventasTEMP ([caja],[ID],[CorteX], [codigoart], [Tipo], [cantidad], [precio], [iva], [desglobal], [descliente]) Values (?,?,?,?,?,?,?,?,?,?)"
                comand.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                comand.Parameters.AddWithValue("@ID", CStr(ventaid))
                comand.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                comand.Parameters.AddWithValue("@codigoart", smta1.Rows(0).Item("codigo").ToString)
                comand.Parameters.AddWithValue("@Tipo", If(tpro, ""))
                comand.Parameters.AddWithValue("@cantidad", CStr(granelpeso))
                comand.Parameters.AddWithValue("@precio", CStr(precioVENTAFORM_prod))
                comand.Parameters.AddWithValue("@iva", smta1.Rows(0).Item("impuesto").ToString)
                ' A null global discount or client discount is stored as an empty string.
                comand.Parameters.AddWithValue("@desglobal", If(desglob, ""))
                comand.Parameters.AddWithValue("@descliente", If(descli, ""))
                comand.ExecuteNonQuery()

                ' After either write the sale form is re-enabled and the weighing and admin forms
                ' are disposed, then calcularventa, calcularneto and ventalista run in that order.
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PVAdmin.Dispose()
                PVAdmin.TextBox21.Clear()
                calcularventa()
                calcularneto()
                ventalista()
            Else
                ' The type comes from the existing sale line, not from t_productos, so the stored
                ' Tipo decides how the quantity grows.
                tpro = smta1.Rows(0).Item("Tipo").ToString
                Dim sumacant1 As Decimal
                If tpro = "4" Then
                    ' The stored text is read with the current culture's decimal separator, and
                    ' an empty value counts as 0. Example: a stored "2.5" plus a granelpeso of
                    ' 0.75 gives 3.25.
                    sumacant1 = If(smta1.Rows(0).Item("cantidad").ToString = "", 0D, CDec(smta1.Rows(0).Item("cantidad").ToString)) + granelpeso
                Else
                    ' Val reads the leading number with a dot as decimal separator regardless of
                    ' culture and gives 0 for empty text, so "2" becomes 3 and an empty quantity
                    ' becomes 1.
                    sumacant1 = CDec(Val(smta1.Rows(0).Item("cantidad").ToString) + 1)
                End If
                comand.Parameters.Clear()
                ' Only cantidad changes; price, tax and discounts keep the values stored when the
                ' line was first inserted.
                comand.CommandText = "UPDATE t_ventasTEMP SET cantidad = ? where caja = ? and codigoart = ? and ID = ?"
                comand.Parameters.AddWithValue("@cantidad", CStr(sumacant1))
                comand.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                comand.Parameters.AddWithValue("@codigoart", PVAdmin.TextBox21.Text)
                comand.Parameters.AddWithValue("@ID", CStr(ventaid))
                comand.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PVAdmin.Dispose()
                PVAdmin.TextBox21.Clear()
                calcularventa()
                calcularneto()
                ventalista()
            End If
        Else
            ' SQL Server branch with the same steps as above; here parameters bind by name, so
            ' their order does not matter.
            Dim cmd2 As New SqlCommand
            Dim ventas2 As New SqlDataAdapter
            cmd2.Connection = BDEXP
            ventas2 = New SqlDataAdapter(cmd2)
            cmd2.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and codigoart = @codigoart and ID = @ID"
            cmd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd2.Parameters.AddWithValue("@codigoart", PVAdmin.TextBox21.Text)
            cmd2.Parameters.AddWithValue("@ID", CStr(ventaid))
            ventas2.Fill(smta1)

            If smta1.Rows.Count = 0 Then
                cmd2.Parameters.Clear()
                cmd2.CommandText = "SELECT * from t_productos where codigo = @codigo and activo = '1'"
                cmd2.Parameters.AddWithValue("@codigo", PVAdmin.TextBox21.Text)
                ' Reusing the adapter and table works as in the OLE DB branch, because the first
                ' fill returned no rows.
                ventas2.Fill(smta1)
                If smta1.Rows.Count = 0 Then
                    PVAdmin.TextBox21.Clear()
                    Exit Sub
                Else
                    tpro = smta1.Rows(0).Item("Tipo").ToString
                    If tpro = "4" Then
                    Else
                        granelpeso = CDec("1")
                    End If
                End If

                Dim precioVENTAFORM_prod As Decimal
                precioVENTAFORM_prod = CDec(smta1.Rows(0).Item("pre_venta").ToString)
                precioVENTAFORM_prod = Math.Round(precioVENTAFORM_prod, 2)
                cmd2.Parameters.Clear()
                ' The column list and values match the OLE DB insert one for one, so both back
                ' ends store the same line.
                cmd2.CommandText = " INSERT INTO t_ventasTEMP ([caja],[ID],[CorteX], [codigoart], [Tipo], [cantidad], [precio], [iva], [desglobal], [descliente]) Values (@caja,@ID,@CorteX,@codigoart,@Tipo,@cantidad,@precio,@iva,@desglobal,@descliente)"
                cmd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@ID", CStr(ventaid))
                cmd2.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                cmd2.Parameters.AddWithValue("@codigoart", smta1.Rows(0).Item("codigo").ToString)
                cmd2.Parameters.AddWithValue("@Tipo", If(tpro, ""))
                cmd2.Parameters.AddWithValue("@cantidad", CStr(granelpeso))
                cmd2.Parameters.AddWithValue("@precio", CStr(precioVENTAFORM_prod))
                cmd2.Parameters.AddWithValue("@iva", smta1.Rows(0).Item("impuesto").ToString)
                cmd2.Parameters.AddWithValue("@desglobal", If(desglob, ""))
                cmd2.Parameters.AddWithValue("@descliente", If(descli, ""))

                cmd2.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PVAdmin.Dispose()
                PVAdmin.TextBox21.Clear()
                calcularventa()
                calcularneto()
                ventalista()
            Else
                Dim sumacant1 As Decimal
                tpro = smta1.Rows(0).Item("Tipo").ToString
                If tpro = "4" Then
                    ' Same accumulation as in the OLE DB branch; CDec here follows the current
                    ' culture, unlike the Val call used for other types.
                    sumacant1 = If(smta1.Rows(0).Item("cantidad").ToString = "", 0D, CDec(smta1.Rows(0).Item("cantidad").ToString)) + granelpeso
                Else
                    sumacant1 = CDec(Val(smta1.Rows(0).Item("cantidad").ToString) + 1)

                End If
                cmd2.Parameters.Clear()
                ' The update is keyed by the typed code, which must equal the codigoart the line
                ' was stored with for any row to change.
                cmd2.CommandText = "UPDATE t_ventasTEMP SET cantidad = @cantidad where caja = @caja and codigoart = @codigoart and ID = @ID"
                cmd2.Parameters.AddWithValue("@cantidad", CStr(sumacant1))
                cmd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@codigoart", PVAdmin.TextBox21.Text)
                cmd2.Parameters.AddWithValue("@ID", CStr(ventaid))

                cmd2.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PVAdmin.Dispose()
                PVAdmin.TextBox21.Clear()
                calcularventa()
                calcularneto()
                ventalista()
            End If
        End If
        ' Reached after every insert or update; the early Exit Sub for an unknown code skips it.
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

    ''' <summary>
    ''' Handles a touch selection by checking INFOQUERYART against active products and choosing
    ''' between opening Granel and adding the product at once.
    ''' </summary>
    Sub agregaprodTOUCHtipo()
        Dim smtaTOUCH As New DataTable
        Dim tpro As String = ""

        If TIPCON = 1 Then
            Dim comand As New OleDbCommand
            Dim estado As New OleDbDataAdapter
            comand.Connection = DBACC
            estado = New OleDbDataAdapter(comand)
            comand.CommandText = "SELECT * from t_productos where codigo = ? and activo = '1'"
            ' A null INFOQUERYART is looked up as an empty code.
            comand.Parameters.AddWithValue("@codigo", If(INFOQUERYART, ""))
            estado.Fill(smtaTOUCH)
            If smtaTOUCH.Rows.Count = 0 Then
                ' An unknown code warns the user and returns without touching TimerCOD.
                MsgBox("El articulo no se encuentra registrado", MsgBoxStyle.Exclamation, Nothing)
                Exit Sub
            Else
                tpro = smtaTOUCH.Rows(0).Item("Tipo").ToString
                ' Type "4" disables PuntoVenta, sets isgranel to "TOUCH" and opens Granel; this
                ' path adds no line to t_ventasTEMP.
                If tpro = "4" Then
                    PuntoVenta.Enabled = False
                    isgranel = "TOUCH"
                    Granel.Show()
                Else
                    ' Other types go straight to agregaprodTOUCH, which sets granelpeso to 1 when
                    ' it inserts.
                    isgranel = 0
                    agregaprodTOUCH()
                End If
            End If
        Else
            Dim cmd2 As New SqlCommand
            Dim ventas2 As New SqlDataAdapter
            cmd2.Connection = BDEXP
            ventas2 = New SqlDataAdapter(cmd2)
            cmd2.CommandText = "SELECT * from t_productos where codigo = @codigo and activo = '1'"
            cmd2.Parameters.AddWithValue("@codigo", If(INFOQUERYART, ""))
            ventas2.Fill(smtaTOUCH)
            If smtaTOUCH.Rows.Count = 0 Then
                MsgBox("El articulo no se encuentra registrado", MsgBoxStyle.Exclamation, Nothing)
                Exit Sub
            Else
                tpro = smtaTOUCH.Rows(0).Item("Tipo").ToString
                If tpro = "4" Then
                    PuntoVenta.Enabled = False
                    isgranel = "TOUCH"
                    Granel.Show()
                Else
                    isgranel = 0
                    agregaprodTOUCH()
                End If
            End If
        End If
        ' Runs for both outcomes of the type check, including after agregaprodTOUCH has already
        ' enabled the timer.
        PuntoVenta.TimerCOD.Enabled = True
    End Sub
    ''' <summary>
    ''' Does the add for a touch selection, keyed by INFOQUERYART instead of the text box. A missing
    ''' product returns silently, leaving PVAdmin and TimerCOD as they were. Unlike agregaprodlist,
    ''' the OLE DB paths and the SQL Server update keep PVAdmin open; only the SQL Server insert
    ''' disposes it and clears TextBox21.
    ''' </summary>
    Sub agregaprodTOUCH()

        Dim smta1 As New DataTable
        Dim tpro As String
        If TIPCON = 1 Then
            Dim comand As New OleDbCommand
            Dim estado As New OleDbDataAdapter ' estado de SQL
            Dim precioVENTAFORM_prod As Decimal
            comand.Connection = DBACC
            estado = New OleDbDataAdapter(comand)
            comand.CommandText = "SELECT * from t_ventasTEMP where caja = ? and codigoart = ? and ID = ?"
            comand.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            ' The same INFOQUERYART value is the key of the later UPDATE, so lookup and update
            ' always target the same line.
            comand.Parameters.AddWithValue("@codigoart", If(INFOQUERYART, ""))
            comand.Parameters.AddWithValue("@ID", CStr(ventaid))
            estado.Fill(smta1)
            If smta1.Rows.Count = 0 Then
                comand.Parameters.Clear()
                comand.CommandText = "SELECT * from t_productos where codigo = ? and activo = '1'"
                comand.Parameters.AddWithValue("@codigo", If(INFOQUERYART, ""))
                estado.Fill(smta1)
                If smta1.Rows.Count = 0 Then
                    Exit Sub
                Else
                    ' As in agregaprodlist, non-"4" types overwrite granelpeso with 1, while type
                    ' "4" uses whatever granelpeso holds.
                    tpro = smta1.Rows(0).Item("Tipo").ToString
                    If tpro = "4" Then
                    Else
                        granelpeso = CDec("1")
                    End If


                End If
                ' Rounded to two decimals with midpoint-to-even, as in agregaprodlist.
                precioVENTAFORM_prod = CDec(smta1.Rows(0).Item("pre_venta").ToString)
                precioVENTAFORM_prod = Math.Round(precioVENTAFORM_prod, 2)

                comand.Parameters.Clear()
                comand.CommandText = " INSERT INTO t_ventasTEMP ([caja],[ID],[CorteX], [codigoart], [Tipo], [cantidad], [precio], [iva], [desglobal], [descliente]) Values (?,?,?,?,?,?,?,?,?,?)"
                comand.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                comand.Parameters.AddWithValue("@ID", CStr(ventaid))
                comand.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                comand.Parameters.AddWithValue("@codigoart", smta1.Rows(0).Item("codigo").ToString)
                comand.Parameters.AddWithValue("@Tipo", If(tpro, ""))
                comand.Parameters.AddWithValue("@cantidad", CStr(granelpeso))
                comand.Parameters.AddWithValue("@precio", CStr(precioVENTAFORM_prod))
                comand.Parameters.AddWithValue("@iva", smta1.Rows(0).Item("impuesto").ToString)
                comand.Parameters.AddWithValue("@desglobal", If(desglob, ""))
                comand.Parameters.AddWithValue("@descliente", If(descli, ""))
                comand.ExecuteNonQuery()

                PuntoVenta.Enabled = True
                Granel.Dispose()
                calcularventa()
                calcularneto()
                ventalista()
            Else
                tpro = smta1.Rows(0).Item("Tipo").ToString
                Dim sumacant1 As Decimal
                If tpro = "4" Then
                    ' A weighed product already on the sale adds the new weight to the stored one:
                    ' with a dot-decimal culture, a stored "1.2" and a granelpeso of 0.3 give 1.5.
                    sumacant1 = If(smta1.Rows(0).Item("cantidad").ToString = "", 0D, CDec(smta1.Rows(0).Item("cantidad").ToString)) + granelpeso
                Else
                    ' Each touch on a non-"4" line adds one unit, whatever type
                    ' agregaprodTOUCHtipo saw in t_productos.
                    sumacant1 = CDec(Val(smta1.Rows(0).Item("cantidad").ToString) + 1)
                End If
                comand.Parameters.Clear()
                comand.CommandText = "UPDATE t_ventasTEMP SET cantidad = ? where caja = ? and codigoart = ? and ID = ?"
                comand.Parameters.AddWithValue("@cantidad", CStr(sumacant1))
                comand.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                comand.Parameters.AddWithValue("@codigoart", If(INFOQUERYART, ""))
                comand.Parameters.AddWithValue("@ID", CStr(ventaid))
                comand.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                calcularventa()
                calcularneto()
                ventalista()
            End If
        Else
            Dim cmd2 As New SqlCommand
            Dim ventas2 As New SqlDataAdapter
            cmd2.Connection = BDEXP
            ventas2 = New SqlDataAdapter(cmd2)
            ' SQL Server branch of the touch add, binding by name against BDEXP.
            cmd2.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and codigoart = @codigoart and ID = @ID"
            cmd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            cmd2.Parameters.AddWithValue("@codigoart", If(INFOQUERYART, ""))
            cmd2.Parameters.AddWithValue("@ID", CStr(ventaid))
            ventas2.Fill(smta1)

            If smta1.Rows.Count = 0 Then
                cmd2.Parameters.Clear()
                cmd2.CommandText = "SELECT * from t_productos where codigo = @codigo and activo = '1'"
                cmd2.Parameters.AddWithValue("@codigo", If(INFOQUERYART, ""))
                ' Runs only when no sale line matched, so Rows(0) is the product row.
                ventas2.Fill(smta1)
                If smta1.Rows.Count = 0 Then

                    Exit Sub
                Else
                    tpro = smta1.Rows(0).Item("Tipo").ToString
                    If tpro = "4" Then
                    Else
                        granelpeso = CDec("1")
                    End If
                End If
                Dim precioVENTAFORM_prod As Decimal
                precioVENTAFORM_prod = CDec(smta1.Rows(0).Item("pre_venta").ToString)
                precioVENTAFORM_prod = Math.Round(precioVENTAFORM_prod, 2)

                cmd2.Parameters.Clear()
                cmd2.CommandText = " INSERT INTO t_ventasTEMP ([caja],[ID],[CorteX], [codigoart], [Tipo], [cantidad], [precio], [iva], [desglobal], [descliente]) Values (@caja,@ID,@CorteX,@codigoart,@Tipo,@cantidad,@precio,@iva,@desglobal,@descliente)"
                cmd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@ID", CStr(ventaid))
                cmd2.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                cmd2.Parameters.AddWithValue("@codigoart", smta1.Rows(0).Item("codigo").ToString)
                cmd2.Parameters.AddWithValue("@Tipo", If(tpro, ""))
                cmd2.Parameters.AddWithValue("@cantidad", CStr(granelpeso))
                cmd2.Parameters.AddWithValue("@precio", CStr(precioVENTAFORM_prod))
                cmd2.Parameters.AddWithValue("@iva", smta1.Rows(0).Item("impuesto").ToString)
                cmd2.Parameters.AddWithValue("@desglobal", If(desglob, ""))
                cmd2.Parameters.AddWithValue("@descliente", If(descli, ""))

                cmd2.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PVAdmin.Dispose()
                PVAdmin.TextBox21.Clear()
                calcularventa()
                calcularneto()
                ventalista()
            Else
                Dim sumacant1 As Decimal
                tpro = smta1.Rows(0).Item("Tipo").ToString
                If tpro = "4" Then
                    ' Same weight accumulation as the OLE DB branch, parsed with the current
                    ' culture.
                    sumacant1 = If(smta1.Rows(0).Item("cantidad").ToString = "", 0D, CDec(smta1.Rows(0).Item("cantidad").ToString)) + granelpeso
                Else
                    sumacant1 = CDec(Val(smta1.Rows(0).Item("cantidad").ToString) + 1)

                End If
                cmd2.Parameters.Clear()
                cmd2.CommandText = "UPDATE t_ventasTEMP SET cantidad = @cantidad where caja = @caja and codigoart = @codigoart and ID = @ID"
                cmd2.Parameters.AddWithValue("@cantidad", CStr(sumacant1))
                cmd2.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                cmd2.Parameters.AddWithValue("@codigoart", If(INFOQUERYART, ""))
                cmd2.Parameters.AddWithValue("@ID", CStr(ventaid))

                cmd2.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                calcularventa()
                calcularneto()
                ventalista()
            End If
        End If
        ' Re-enabled on every path that writes; the silent Exit Sub for an unknown product skips
        ' it.
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

End Module
