' Adds a scanned or chosen article to the current sale: each routine first looks in t_ventasTEMP
' for a row with the same register (SERIAL), article code and sale id (ventaid), and either raises
' that row's cantidad or, if there is none, copies the active product from t_productos into a new
' row. TIPCON = 1 sends every query through OleDb on DBACC; any other value sends the same SQL,
' with named parameters, through SqlClient on BDEXP. agregaprod takes the code from
' PuntoVenta.TextBox2 and uses the shared granelpeso for type "4" rows, while agregaprodX takes
' the code from CA and builds granelpeso from KG and GR. agregaprodlisttipo works from
' PVAdmin.TextBox21: for type "4" items it opens Granel, and for other items it passes control to
' agregaprodlist. After a successful write, every path disposes Granel, clears the code box and
' recalculates through calcularventa, calcularneto and ventalista, in that order.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Stimulsoft.Report


Partial Module MODventas

    ''' <summary>
    ''' Runs once per code read at the point of sale: one read adds a new line or raises the
    ''' quantity of an existing line in the sale, and the totals and list are refreshed afterwards.
    ''' </summary>
    Sub agregaprod()
        'funcion ejecutada cada que se lee un codigo en punto de venta al agregar un producto o elevar su cantidad en la tabla cantidad
        Dim xcode As String 'obtiene el codigo y lo reemplaza en caso de existir (').  esto para evitar errores al buscarlo
        ' One table holds both lookups; when the sale lookup returns no rows, the product lookup
        ' is filled into the same, still empty table, so Rows(0) is then the product row and its
        ' columns are added next to Tipo and cantidad.
        Dim DTX As New DataTable
        Dim TIP As String = ""
        xcode = PuntoVenta.TextBox2.Text 'obtiene el codigo 
        ' Only the OleDb branch uses this altered code; the SqlClient branch below reads
        ' TextBox2.Text as typed, so a code containing an apostrophe is looked up differently in
        ' each backend.
        xcode = xcode.Replace("'", "-") ' en caso de existir (') lo reemplaza por (-)

        ' TIPCON = 1 selects the OleDb path with positional ? markers; there the parameters must
        ' be added in the same order as the markers appear in the SQL.
        If TIPCON = 1 Then
            Dim MSB As New OleDbCommand
            Dim MDA As New OleDbDataAdapter
            MSB.Connection = DBACC
            MDA = New OleDbDataAdapter(MSB)
            'busca si el producto existe y esta activo
            MSB.CommandText = "SELECT Tipo,cantidad from t_ventasTEMP where caja = ? and codigoart = ?  and ID = ?"
            ' A Nothing SERIAL is sent as an empty string, so every lookup and write for this
            ' register uses the same key text.
            MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            MSB.Parameters.AddWithValue("@codigoart", xcode)
            MSB.Parameters.AddWithValue("@ID", CStr(ventaid))
            MDA.Fill(DTX)
            If DTX.Rows.Count = 0 Then
                MSB.Parameters.Clear()
                ' Reached only when the sale has no line for this code; the activo = '1' filter
                ' keeps inactive products out of the sale.
                MSB.CommandText = "SELECT Tipo,pre_venta,codigo,impuesto from t_productos where codigo = ? and activo = '1'"
                MSB.Parameters.AddWithValue("@codigo", xcode)
                MDA.Fill(DTX)
                If DTX.Rows.Count = 0 Then
                    ' This early exit clears and refocuses the code box but returns before
                    ' TimerCOD is set again at the end of the routine.
                    MsgBox("El articulo no se encuentra registrado", MsgBoxStyle.Exclamation)
                    PuntoVenta.TextBox2.Clear()
                    PuntoVenta.TextBox2.Focus()
                    Exit Sub
                End If
                'cuando no existe en la tabla se mantiene la cantidad en 1
                TIP = DTX.Rows(0).Item("Tipo").ToString()
                ' Type "4" keeps whatever granelpeso already holds as the first quantity; every
                ' other type starts at 1.
                If TIP = "4" Then
                Else
                    granelpeso = "1"
                End If

                ' Rounded with Math.Round's default to-even rule, so a pre_venta of 12.345 is
                ' stored as 12.34 and one of 12.355 as 12.36.
                Dim pre As Decimal = CDec(DTX.Rows(0).Item("pre_venta").ToString())
                pre = Math.Round(pre, 2)
                MSB.Parameters.Clear()
                ' All values go in as text; cantidad is the granelpeso chosen above, and desglobal
                ' and descliente fall back to empty text when the globals are Nothing.
                MSB.CommandText = " INSERT INTO t_ventasTEMP ([caja],[ID],[CorteX], [codigoart], [Tipo], [cantidad], [precio], [iva], [desglobal], [descliente]) Values (?,?,?,?,?,?,?,?,?,?)"
                MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                MSB.Parameters.AddWithValue("@ID", CStr(ventaid))
                MSB.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                ' The code is taken from the product row rather than from xcode, so the stored
                ' code is the one held in t_productos.
                MSB.Parameters.AddWithValue("@codigoart", DTX.Rows(0).Item("codigo").ToString())
                MSB.Parameters.AddWithValue("@Tipo", TIP)
                MSB.Parameters.AddWithValue("@cantidad", CStr(granelpeso))
                MSB.Parameters.AddWithValue("@precio", CStr(pre))
                MSB.Parameters.AddWithValue("@iva", DTX.Rows(0).Item("impuesto").ToString())
                MSB.Parameters.AddWithValue("@desglobal", If(desglob, ""))
                MSB.Parameters.AddWithValue("@descliente", If(descli, ""))

                MSB.ExecuteNonQuery()
                ' Re-enables the sale form and disposes Granel, the form that agregaprodlisttipo
                ' shows for type "4" items, before the box is reset and totals are recomputed from
                ' the updated table.
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
                calcularventa()
                calcularneto()
                ventalista()
            Else
                'aqui checamos si el producto es de granel para sumarle la cantidad de granel

                Dim xcant As Decimal
                ' Tipo here comes from the existing sale line, not from t_productos, so the type
                ' stored when the line was inserted decides how the line grows.
                TIP = DTX.Rows(0).Item("Tipo").ToString()
                If TIP = "4" Then
                    ' The stored text is read with the current culture's decimal separator, and an empty
                    ' text counts as 0. For example, a stored "1.5" plus a granelpeso of 0.25 gives 1.75.
                    xcant = If(DTX.Rows(0).Item("cantidad").ToString() = "", 0D, CDec(DTX.Rows(0).Item("cantidad").ToString())) + granelpeso
                Else
                    ' Val reads the leading number with a period as separator whatever the
                    ' culture, so a stored "3" becomes 4 and an empty cantidad becomes 1.
                    xcant = CDec(Val(DTX.Rows(0).Item("cantidad").ToString()) + 1)
                End If
                MSB.Parameters.Clear()
                ' The update uses the same three-part key as the first lookup, so it changes
                ' exactly the line that was found.
                MSB.CommandText = "UPDATE t_ventasTEMP SET cantidad = ? where caja = ? and codigoart = ? and ID = ?"
                ' CStr writes the decimal with the current culture's separator, which is the form
                ' the CDec reading on later scans expects.
                MSB.Parameters.AddWithValue("@cantidad", CStr(xcant))
                MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                MSB.Parameters.AddWithValue("@codigoart", xcode)
                MSB.Parameters.AddWithValue("@ID", CStr(ventaid))

                MSB.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
                calcularventa()
                calcularneto()
                ventalista()
            End If
        Else

            Dim MSB As New SqlCommand
            Dim MDA As New SqlDataAdapter
            MSB.Connection = BDEXP
            MDA = New SqlDataAdapter(MSB)
            'busca si existe el producto
            MSB.CommandText = "SELECT Tipo,cantidad from t_ventasTEMP where caja = @caja and codigoart = @codigoart and ID = @ID"
            MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            ' The SqlClient branch binds the raw text from TextBox2 in both the lookup and the
            ' update, without the apostrophe replacement.
            MSB.Parameters.AddWithValue("@codigoart", PuntoVenta.TextBox2.Text)
            MSB.Parameters.AddWithValue("@ID", CStr(ventaid))
            MDA.Fill(DTX)
            If DTX.Rows.Count = 0 Then
                'si no existe se agrega a la tabla
                MSB.Parameters.Clear()
                ' If the sale has no line for this code, the product lookup is filled into the
                ' same empty table, as in the OleDb branch.
                MSB.CommandText = "SELECT Tipo,pre_venta,codigo,impuesto from t_productos where codigo = @codigo and activo = '1'"
                MSB.Parameters.AddWithValue("@codigo", PuntoVenta.TextBox2.Text)

                MDA.Fill(DTX)
                If DTX.Rows.Count = 0 Then
                    MsgBox("El articulo no se encuentra registrado", MsgBoxStyle.Exclamation)
                    PuntoVenta.TextBox2.Clear()
                    PuntoVenta.TextBox2.Focus()
                    Exit Sub
                End If
                TIP = DTX.Rows(0).Item("Tipo").ToString()
                If TIP = "4" Then
                Else
                    ' Non-type-"4" items overwrite the shared granelpeso with 1 here, so the value
                    ' does not carry over to later type "4" reads.
                    granelpeso = "1"
                End If
                Dim pre As Decimal = CDec(DTX.Rows(0).Item("pre_venta").ToString())
                pre = Math.Round(pre, 2)
                MSB.Parameters.Clear()
                MSB.CommandText = " INSERT INTO t_ventasTEMP ([caja],[ID],[CorteX], [codigoart], [Tipo], [cantidad], [precio], [iva], [desglobal], [descliente]) Values (@caja,@ID,@CorteX,@codigoart,@Tipo,@cantidad,@precio,@iva,@desglobal,@descliente)"
                MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                MSB.Parameters.AddWithValue("@ID", CStr(ventaid))
                MSB.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                MSB.Parameters.AddWithValue("@codigoart", DTX.Rows(0).Item("codigo").ToString())
                MSB.Parameters.AddWithValue("@Tipo", TIP)
                MSB.Parameters.AddWithValue("@cantidad", CStr(granelpeso))
                MSB.Parameters.AddWithValue("@precio", CStr(pre))
                MSB.Parameters.AddWithValue("@iva", DTX.Rows(0).Item("impuesto").ToString())
                MSB.Parameters.AddWithValue("@desglobal", If(desglob, ""))
                MSB.Parameters.AddWithValue("@descliente", If(descli, ""))

                MSB.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
                calcularventa()
                calcularneto()
                ventalista()
            Else
                'elevamos la cantidad si ya existe en la tabla
                Dim xcant As Decimal
                TIP = DTX.Rows(0).Item("Tipo").ToString()
                If TIP = "4" Then
                    xcant = If(DTX.Rows(0).Item("cantidad").ToString() = "", 0D, CDec(DTX.Rows(0).Item("cantidad").ToString())) + granelpeso

                Else
                    ' For non-type-"4" lines each read adds exactly one unit, whatever granelpeso
                    ' holds.
                    xcant = CDec(Val(DTX.Rows(0).Item("cantidad").ToString()) + 1)

                End If

                MSB.Parameters.Clear()
                ' Named parameters are matched by name here, so their order does not matter on
                ' this path.
                MSB.CommandText = "UPDATE t_ventasTEMP SET cantidad = @cantidad where caja = @caja and codigoart = @codigoart and ID = @ID"
                MSB.Parameters.AddWithValue("@cantidad", CStr(xcant))
                MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                MSB.Parameters.AddWithValue("@codigoart", PuntoVenta.TextBox2.Text)
                MSB.Parameters.AddWithValue("@ID", CStr(ventaid))

                MSB.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
                calcularventa()
                calcularneto()
                ventalista()

            End If

        End If
        ' Reached after any insert or update on either backend; both not-found exits return before
        ' this line.
        PuntoVenta.TimerCOD.Enabled = True
    End Sub
    ''' <summary>
    ''' Same flow as agregaprod, but the article code comes from CA (Nothing becomes "") and the
    ''' quantity comes from the KG and GR strings, not from the code box.
    ''' </summary>
    Sub agregaprodX()
        'funcion ejecutada cada que se lee un codigo en punto de venta al agregar un producto o elevar su cantidad en la tabla cantidad
        Dim DTX As New DataTable
        Dim TIP As String = ""

        If TIPCON = 1 Then
            Dim MSB As New OleDbCommand
            Dim MDA As New OleDbDataAdapter
            MSB.Connection = DBACC
            MDA = New OleDbDataAdapter(MSB)
            'busca si el producto existe y esta activo
            MSB.CommandText = "SELECT * from t_ventasTEMP where caja = ? and codigoart = ?  and ID = ?"
            MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            ' CA is bound as is, without the apostrophe replacement applied in agregaprod.
            MSB.Parameters.AddWithValue("@codigoart", If(CA, ""))
            MSB.Parameters.AddWithValue("@ID", CStr(ventaid))
            MDA.Fill(DTX)
            If DTX.Rows.Count = 0 Then
                MSB.Parameters.Clear()
                ' SELECT * brings in every product column next to the sale-table columns from the
                ' first fill; only Tipo, pre_venta, codigo and impuesto are read below.
                MSB.CommandText = "SELECT * from t_productos where codigo = ? and activo = '1'"
                MSB.Parameters.AddWithValue("@codigo", If(CA, ""))
                MDA.Fill(DTX)
                If DTX.Rows.Count = 0 Then
                    MsgBox("El articulo no se encuentra registrado", MsgBoxStyle.Exclamation)
                    PuntoVenta.TextBox2.Clear()
                    PuntoVenta.TextBox2.Focus()
                    Exit Sub
                End If
                'cuando no existe en la tabla se mantiene la cantidad en 1
                TIP = DTX.Rows(0).Item("Tipo").ToString()
                ' The pair "00" and "001" is treated as one unit; otherwise KG and GR are joined
                ' with a period, so KG "01" and GR "250" give "01.250", which becomes 1.25.
                If KG = "00" And GR = "001" Then
                    granelpeso = "1"
                Else
                    Dim MSSGR As String = KG & "." & GR
                    ' Val parses up to the first character it cannot read, so a non-numeric KG or
                    ' GR gives a shorter number or 0.
                    granelpeso = CDec(Val(MSSGR))
                End If

                ' On insert the KG/GR quantity is used for every product type, unlike agregaprod,
                ' where non-type-"4" items always start at 1.
                Dim pre As Decimal = CDec(DTX.Rows(0).Item("pre_venta").ToString())
                pre = Math.Round(pre, 2)

                MSB.Parameters.Clear()
                MSB.CommandText = " INSERT INTO t_ventasTEMP ([caja],[ID],[CorteX], [codigoart], [Tipo], [cantidad], [precio], [iva], [desglobal], [descliente]) Values (?,?,?,?,?,?,?,?,?,?)"
                MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                MSB.Parameters.AddWithValue("@ID", CStr(ventaid))
                MSB.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                MSB.Parameters.AddWithValue("@codigoart", DTX.Rows(0).Item("codigo").ToString())
                MSB.Parameters.AddWithValue("@Tipo", TIP)
                MSB.Parameters.AddWithValue("@cantidad", CStr(granelpeso))
                MSB.Parameters.AddWithValue("@precio", CStr(pre))
                MSB.Parameters.AddWithValue("@iva", DTX.Rows(0).Item("impuesto").ToString())
                MSB.Parameters.AddWithValue("@desglobal", If(desglob, ""))
                MSB.Parameters.AddWithValue("@descliente", If(descli, ""))

                MSB.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
                calcularventa()
                calcularneto()
                ventalista()
            Else
                'aqui checamos si el producto es de granel para sumarle la cantidad de granel
                If KG = "00" And GR = "001" Then
                    granelpeso = "1"
                Else
                    Dim MSSGR As String = KG & "." & GR
                    granelpeso = CDec(Val(MSSGR))
                End If

                Dim xcant As Decimal
                TIP = DTX.Rows(0).Item("Tipo").ToString()
                ' Type "4" adds the KG/GR quantity to the stored text quantity, with an empty
                ' cantidad counting as 0.
                If TIP = "4" Then
                    xcant = If(DTX.Rows(0).Item("cantidad").ToString() = "", 0D, CDec(DTX.Rows(0).Item("cantidad").ToString())) + granelpeso
                Else
                    xcant = CDec(Val(DTX.Rows(0).Item("cantidad").ToString()) + 1)
                End If
                MSB.Parameters.Clear()
                MSB.CommandText = "UPDATE t_ventasTEMP SET cantidad = ? where caja = ? and codigoart = ? and ID = ?"
                MSB.Parameters.AddWithValue("@cantidad", CStr(xcant))
                MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                ' The update key uses CA just as the lookup did, so the row found is the row that
                ' gets changed.
                MSB.Parameters.AddWithValue("@codigoart", If(CA, ""))
                MSB.Parameters.AddWithValue("@ID", CStr(ventaid))

                MSB.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
                calcularventa()
                calcularneto()
                ventalista()
            End If
        Else

            Dim MSB As New SqlCommand
            Dim MDA As New SqlDataAdapter
            MSB.Connection = BDEXP
            MDA = New SqlDataAdapter(MSB)
            'busca si existe el producto
            MSB.CommandText = "SELECT * from t_ventasTEMP where caja = @caja and codigoart = @codigoart and ID = @ID"
            MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            MSB.Parameters.AddWithValue("@codigoart", If(CA, ""))
            MSB.Parameters.AddWithValue("@ID", CStr(ventaid))

            MDA.Fill(DTX)
            If DTX.Rows.Count = 0 Then
                'si no existe se agrega a la tabla
                MSB.Parameters.Clear()
                ' Filled into the still empty table, so Rows(0) is the product row for the insert
                ' below.
                MSB.CommandText = "SELECT * from t_productos where codigo = @codigo and activo = '1'"
                MSB.Parameters.AddWithValue("@codigo", If(CA, ""))

                MDA.Fill(DTX)
                If DTX.Rows.Count = 0 Then
                    MsgBox("El articulo no se encuentra registrado", MsgBoxStyle.Exclamation)
                    PuntoVenta.TextBox2.Clear()
                    PuntoVenta.TextBox2.Focus()
                    Exit Sub
                End If
                TIP = DTX.Rows(0).Item("Tipo").ToString()
                ' Same KG/GR rule as the OleDb branch, so both backends store the same quantity
                ' for the same input.
                If KG = "00" And GR = "001" Then
                    granelpeso = "1"
                Else
                    Dim MSSGR As String = KG & "." & GR
                    granelpeso = CDec(Val(MSSGR))
                End If
                Dim pre As Decimal = CDec(DTX.Rows(0).Item("pre_venta").ToString())

                pre = Math.Round(pre, 2)
                MSB.Parameters.Clear()
                MSB.CommandText = " INSERT INTO t_ventasTEMP ([caja],[ID],[CorteX], [codigoart], [Tipo], [cantidad], [precio], [iva], [desglobal], [descliente]) Values (@caja,@ID,@CorteX,@codigoart,@Tipo,@cantidad,@precio,@iva,@desglobal,@descliente)"
                MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                MSB.Parameters.AddWithValue("@ID", CStr(ventaid))
                MSB.Parameters.AddWithValue("@CorteX", CStr(CorteXid))
                MSB.Parameters.AddWithValue("@codigoart", DTX.Rows(0).Item("codigo").ToString())
                MSB.Parameters.AddWithValue("@Tipo", TIP)
                MSB.Parameters.AddWithValue("@cantidad", CStr(granelpeso))
                MSB.Parameters.AddWithValue("@precio", CStr(pre))
                MSB.Parameters.AddWithValue("@iva", DTX.Rows(0).Item("impuesto").ToString())
                MSB.Parameters.AddWithValue("@desglobal", If(desglob, ""))
                MSB.Parameters.AddWithValue("@descliente", If(descli, ""))

                MSB.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
                calcularventa()
                calcularneto()
                ventalista()
            Else
                'elevamos la cantidad si ya existe en la tabla
                If KG = "00" And GR = "001" Then
                    granelpeso = "1"
                Else
                    Dim MSSGR As String = KG & "." & GR
                    granelpeso = CDec(Val(MSSGR))
                End If

                Dim xcant As Decimal
                TIP = DTX.Rows(0).Item("Tipo").ToString()
                If TIP = "4" Then
                    ' An existing type "4" quantity of 2 with KG "00" and GR "500" gives 2.5.
                    xcant = If(DTX.Rows(0).Item("cantidad").ToString() = "", 0D, CDec(DTX.Rows(0).Item("cantidad").ToString())) + granelpeso

                Else
                    xcant = CDec(Val(DTX.Rows(0).Item("cantidad").ToString()) + 1)

                End If

                MSB.Parameters.Clear()
                MSB.CommandText = "UPDATE t_ventasTEMP SET cantidad = @cantidad where caja = @caja and codigoart = @codigoart and ID = @ID"
                MSB.Parameters.AddWithValue("@cantidad", CStr(xcant))
                MSB.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                MSB.Parameters.AddWithValue("@codigoart", If(CA, ""))
                MSB.Parameters.AddWithValue("@ID", CStr(ventaid))

                MSB.ExecuteNonQuery()
                PuntoVenta.Enabled = True
                Granel.Dispose()
                PuntoVenta.TextBox2.Clear()
                PuntoVenta.TextBox2.Focus()
                calcularventa()
                calcularneto()
                ventalista()

            End If

        End If
        ' The code timer restarts only after a successful write; the not-found exits skip this
        ' line.
        PuntoVenta.TimerCOD.Enabled = True
    End Sub
    ''' <summary>
    ''' Checks the code typed in PVAdmin.TextBox21 against active products and routes by type: type
    ''' "4" items open Granel, and others go straight to agregaprodlist.
    ''' </summary>
    Sub agregaprodlisttipo()

        Dim DTX As New DataTable
        Dim TIP As String = ""
        If TIPCON = 1 Then
            'proceso es para bases de datos MS ACCESS
            Dim MSB As New OleDbCommand
            Dim MDA As New OleDbDataAdapter
            MSB.Connection = DBACC
            MDA = New OleDbDataAdapter(MSB)
            ' Only the product's existence and its Tipo are used here; the sale table is not
            ' touched by this routine.
            MSB.CommandText = "SELECT * from t_productos where codigo = ? and activo = '1'"
            MSB.Parameters.AddWithValue("@codigo", PVAdmin.TextBox21.Text)

            MDA.Fill(DTX)
            ' An unknown or inactive code clears TextBox21 and stops here, with no form hidden or
            ' shown.
            If DTX.Rows.Count = 0 Then
                MsgBox("El articulo no se encuentra registrado", MsgBoxStyle.Exclamation)
                PVAdmin.TextBox21.Clear()
                Exit Sub
            End If
            TIP = DTX.Rows(0).Item("Tipo").ToString()
            ' For type "4" the sale form is disabled and PVAdmin hidden while Granel is open;
            ' isgranel = "LIST" marks that Granel was opened from this list path.
            If TIP = "4" Then
                PuntoVenta.Enabled = False
                PVAdmin.Hide()
                isgranel = "LIST"
                Granel.Show()


            Else
                ' isgranel is set to 0 before agregaprodlist runs, so the other routines that read
                ' this shared variable see that no Granel step is involved.
                isgranel = 0
                agregaprodlist()


            End If

        Else
            'proceso es para base de datos MS SQL SERVER
            Dim MSB As New SqlCommand
            Dim MDA As New SqlDataAdapter
            MSB.Connection = BDEXP
            MDA = New SqlDataAdapter(MSB)
            MSB.CommandText = "SELECT * from t_productos where codigo = @codigo and activo = '1'"
            MSB.Parameters.AddWithValue("@codigo", PVAdmin.TextBox21.Text)

            MDA.Fill(DTX)
            If DTX.Rows.Count = 0 Then
                MsgBox("El articulo no se encuentra registrado", MsgBoxStyle.Exclamation)
                PVAdmin.TextBox21.Clear()
                Exit Sub
            End If
            TIP = DTX.Rows(0).Item("Tipo").ToString()
            ' The SqlClient branch makes the same type decision, so both backends open Granel or
            ' call agregaprodlist under the same rule.
            If TIP = "4" Then
                PuntoVenta.Enabled = False
                PVAdmin.Hide()
                isgranel = "LIST"
                Granel.Show()

            Else
                isgranel = 0
                agregaprodlist()


            End If
        End If
    End Sub

End Module
