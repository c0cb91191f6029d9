' Recalculates and totals the lines of the current sale held in t_ventasTEMP, and lays out the
' grid that shows them. calcularventa reads each line for the register in SERIAL and the sale in
' ventaid, applies three chained percentage discounts and the IVA rate, and writes subtotal,
' subdescuento and neto back to the same rows. calcularneto then sums those stored columns into
' labels on PagosMIXPV and PuntoVenta, so it shows current figures only after calcularventa has
' run. TIPCON picks the engine for both: 1 uses OleDb over DBACC, anything else uses SqlClient
' over BDEXP. ventaestruclista only rebuilds the columns of ListView4.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODventas
    ''' <summary>
    ''' Works line by line: gross = quantity × price, then the product, client and global discounts
    ''' each apply to what the previous one left, then IVA is added on top. The three discounts
    ''' compound rather than add, so 10% and 10% give 19% off, not 20%.
    ''' </summary>
    Sub calcularventa()

        ' Both branches run the same arithmetic; only the provider, the connection and the
        ' parameter syntax differ.
        If TIPCON = 1 Then
            Dim DBCOMM As New OleDbCommand
            Dim DBDA As New OleDbDataAdapter

            Dim CMD As OleDbCommand = DBCOMM
            CMD.CommandText = "SELECT cantidad,precio,descuento,descliente,desglobal,iva,codigoart from t_ventasTEMP where caja = ? and id = ?"
            ' OleDb binds "?" placeholders by position, so these two values must stay in the order
            ' of caja then id in the SQL. A Nothing SERIAL is sent as an empty string.
            CMD.Parameters.AddWithValue("?", If(SERIAL, ""))
            CMD.Parameters.AddWithValue("?", CStr(ventaid))
            DBCOMM.Connection = DBACC
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(DBCOMM)
            Dim dt As DataTable = New DataTable
            ' Fill opens the connection if it is closed and restores its earlier state afterwards,
            ' so the loop runs over an in-memory copy and the UPDATEs below cannot disturb the
            ' rows being read.
            da.Fill(dt)
            For Each dr As System.Data.DataRow In dt.Rows
                Dim cant As Decimal
                ' Val reads only the leading numeric part of the text and gives 0 for an empty or
                ' non-numeric field, so a blank quantity or price yields a zero line.
                cant = Val(dr("cantidad").ToString)
                Dim precio As Decimal
                precio = Val(dr("precio").ToString)
                Dim desc As String
                desc = dr("descuento").ToString
                Dim descliente As String
                descliente = dr("descliente").ToString
                Dim desglobal As String
                desglobal = dr("desglobal").ToString
                Dim ivat As String
                ivat = dr("iva").ToString
                Dim iva As Decimal
                Dim desctot As Decimal
                Dim subtot As Decimal
                Dim subdesc As Decimal
                Dim uno As Decimal
                Dim tres As Decimal
                Dim cuarto As Decimal

                ' The gross is rounded to cents before any discount, e.g. 3 × 33.335 = 100.005,
                ' which Math.Round on a Decimal rounds half to even, giving 100.00.
                subtot = cant * precio
                subtot = Math.Round(subtot, 2)

                ' Turns a whole-number percentage into a fraction as text: "100" becomes 1, a
                ' single digit "5" becomes ".05", and anything else just gets a leading point, so
                ' "15" becomes ".15". An empty field becomes ".", which Val reads as 0, meaning no
                ' discount.
                If desc = "100" Then
                    desc = 1
                ElseIf desc = "1" Then
                    desc = ".01"
                ElseIf desc = "2" Then
                    desc = ".02"
                ElseIf desc = "3" Then
                    desc = ".03"
                ElseIf desc = "4" Then
                    desc = ".04"
                ElseIf desc = "5" Then
                    desc = ".05"
                ElseIf desc = "6" Then
                    desc = ".06"
                ElseIf desc = "7" Then
                    desc = ".07"
                ElseIf desc = "8" Then
                    desc = ".08"
                ElseIf desc = "9" Then
                    desc = ".09"
                Else
                    desc = "." & desc
                End If

                uno = Val(desc)

                ' With gross 100.00 and a product discount of "10", uno is 0.1, so desctot is
                ' 10.00 and subdesc is 90.00.
                desctot = subtot * uno


                subdesc = subtot - desctot


                ' The client discount is applied to the already discounted amount: continuing the
                ' example with "5", tres is 0.05, 4.50 comes off and subdesc becomes 85.50.
                If descliente = "100" Then
                    descliente = 1
                ElseIf descliente = "1" Then
                    descliente = ".01"
                ElseIf descliente = "2" Then
                    descliente = ".02"
                ElseIf descliente = "3" Then
                    descliente = ".03"
                ElseIf descliente = "4" Then
                    descliente = ".04"
                ElseIf descliente = "5" Then
                    descliente = ".05"
                ElseIf descliente = "6" Then
                    descliente = ".06"
                ElseIf descliente = "7" Then
                    descliente = ".07"
                ElseIf descliente = "8" Then
                    descliente = ".08"
                ElseIf descliente = "9" Then
                    descliente = ".09"
                Else
                    descliente = "." & descliente
                End If

                tres = Val(descliente)

                ' desctot is reused as scratch for each stage's discount amount; only subdesc
                ' carries forward.
                desctot = subdesc * tres


                subdesc = subdesc - desctot


                ' The global discount is the third and last stage: with "20", cuarto is 0.2, 17.10
                ' comes off and subdesc becomes 68.40.
                If desglobal = "100" Then
                    desglobal = 1
                ElseIf desglobal = "1" Then
                    desglobal = ".01"
                ElseIf desglobal = "2" Then
                    desglobal = ".02"
                ElseIf desglobal = "3" Then
                    desglobal = ".03"
                ElseIf desglobal = "4" Then
                    desglobal = ".04"
                ElseIf desglobal = "5" Then
                    desglobal = ".05"
                ElseIf desglobal = "6" Then
                    desglobal = ".06"
                ElseIf desglobal = "7" Then
                    desglobal = ".07"
                ElseIf desglobal = "8" Then
                    desglobal = ".08"
                ElseIf desglobal = "9" Then
                    desglobal = ".09"
                Else
                    desglobal = "." & desglobal
                End If

                cuarto = Val(desglobal)

                desctot = subdesc * cuarto


                subdesc = subdesc - desctot

                ' Rounding happens only once, after all three discounts, so intermediate fractions
                ' of a cent carry through the chain.
                subdesc = Math.Round(subdesc, 2)

                ' The stored IVA is a whole percentage: "16" becomes ".16", and a single digit
                ' such as "8" is padded to "08" first so it becomes ".08" rather than ".8".
                If ivat.Length = 1 Then ivat = "0" & ivat
                ivat = "." & ivat
                iva = CDec(ivat)

                desctot = subdesc * iva


                ' iva ends up holding the line total including tax, not the tax itself: 68.40 +
                ' 68.40 × 0.16 = 79.344, rounded to 79.34, which is written to neto.
                iva = subdesc + desctot

                iva = Math.Round(iva, 2)

                ' CMDs is the same command object that ran the SELECT, so its old parameters must
                ' be cleared before the six update values are added.
                Dim CMDs As OleDbCommand = DBCOMM
                ' This matches on register, article code and sale id, so the lines of a parked sale
                ' or of another document on this register keep their own values.
                CMDs.CommandText = "UPDATE t_ventasTEMP SET subtotal = ?,subdescuento = ?,neto = ? where caja = ? and codigoart = ? and id = ?"
                CMDs.Parameters.Clear()
                ' All three amounts are sent as text produced by CStr, so the column types decide
                ' how they are stored.
                CMDs.Parameters.AddWithValue("?", CStr(subtot))
                CMDs.Parameters.AddWithValue("?", CStr(subdesc))
                CMDs.Parameters.AddWithValue("?", CStr(iva))
                CMDs.Parameters.AddWithValue("?", If(SERIAL, ""))
                CMDs.Parameters.AddWithValue("?", dr("codigoart").ToString)
                CMDs.Parameters.AddWithValue("?", CStr(ventaid))
                ' Unlike Fill, ExecuteNonQuery does not open the connection itself, so DBACC must
                ' already be open when this method is called.
                DBCOMM.ExecuteNonQuery()
            Next
        Else
            ' Same calculation for the SQL Server connection; only the provider classes and named
            ' parameters differ.
            Dim DBCOMM As New SqlClient.SqlCommand
            Dim DBDA As New SqlClient.SqlDataAdapter

            Dim CMD As SqlClient.SqlCommand = DBCOMM
            ' Named parameters here bind by name, so the order of the AddWithValue calls does not
            ' have to match the SQL.
            CMD.CommandText = "SELECT cantidad,precio,descuento,descliente,desglobal,iva,codigoart from t_ventasTEMP where caja = @caja and id = @id"
            CMD.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            CMD.Parameters.AddWithValue("@id", CStr(ventaid))
            DBCOMM.Connection = BDEXP
            Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(DBCOMM)
            Dim dt As DataTable = New DataTable
            da.Fill(dt)
            For Each dr As System.Data.DataRow In dt.Rows
                Dim cant As Decimal
                cant = Val(dr("cantidad").ToString)
                Dim precio As Decimal
                precio = Val(dr("precio").ToString)
                Dim desc As String
                desc = dr("descuento").ToString
                Dim descliente As String
                descliente = dr("descliente").ToString
                Dim desglobal As String
                desglobal = dr("desglobal").ToString
                Dim ivat As String
                ivat = dr("iva").ToString
                Dim iva As Decimal
                Dim desctot As Decimal
                Dim subtot As Decimal
                Dim subdesc As Decimal
                Dim uno As Decimal
                Dim tres As Decimal
                Dim cuarto As Decimal

                subtot = cant * precio
                subtot = Math.Round(subtot, 2)

                ' Same percentage-to-fraction mapping as the OleDb branch; any change to the rule
                ' must be made in both places.
                If desc = "100" Then
                    desc = 1
                ElseIf desc = "1" Then
                    desc = ".01"
                ElseIf desc = "2" Then
                    desc = ".02"
                ElseIf desc = "3" Then
                    desc = ".03"
                ElseIf desc = "4" Then
                    desc = ".04"
                ElseIf desc = "5" Then
                    desc = ".05"
                ElseIf desc = "6" Then
                    desc = ".06"
                ElseIf desc = "7" Then
                    desc = ".07"
                ElseIf desc = "8" Then
                    desc = ".08"
                ElseIf desc = "9" Then
                    desc = ".09"
                Else
                    desc = "." & desc
                End If

                uno = Val(desc)

                desctot = subtot * uno


                subdesc = subtot - desctot


                If descliente = "100" Then
                    descliente = 1
                ElseIf descliente = "1" Then
                    descliente = ".01"
                ElseIf descliente = "2" Then
                    descliente = ".02"
                ElseIf descliente = "3" Then
                    descliente = ".03"
                ElseIf descliente = "4" Then
                    descliente = ".04"
                ElseIf descliente = "5" Then
                    descliente = ".05"
                ElseIf descliente = "6" Then
                    descliente = ".06"
                ElseIf descliente = "7" Then
                    descliente = ".07"
                ElseIf descliente = "8" Then
                    descliente = ".08"
                ElseIf descliente = "9" Then
                    descliente = ".09"
                Else
                    descliente = "." & descliente
                End If

                tres = Val(descliente)

                desctot = subdesc * tres


                subdesc = subdesc - desctot


                If desglobal = "100" Then
                    desglobal = 1
                ElseIf desglobal = "1" Then
                    desglobal = ".01"
                ElseIf desglobal = "2" Then
                    desglobal = ".02"
                ElseIf desglobal = "3" Then
                    desglobal = ".03"
                ElseIf desglobal = "4" Then
                    desglobal = ".04"
                ElseIf desglobal = "5" Then
                    desglobal = ".05"
                ElseIf desglobal = "6" Then
                    desglobal = ".06"
                ElseIf desglobal = "7" Then
                    desglobal = ".07"
                ElseIf desglobal = "8" Then
                    desglobal = ".08"
                ElseIf desglobal = "9" Then
                    desglobal = ".09"
                Else
                    desglobal = "." & desglobal
                End If

                cuarto = Val(desglobal)

                desctot = subdesc * cuarto


                subdesc = subdesc - desctot

                subdesc = Math.Round(subdesc, 2)

                ' Same IVA parsing as above: "16" gives 0.16 and "8" gives 0.08.
                If ivat.Length = 1 Then ivat = "0" & ivat
                ivat = "." & ivat
                iva = CDec(ivat)

                desctot = subdesc * iva


                iva = subdesc + desctot

                iva = Math.Round(iva, 2)

                Dim CMDs As SqlClient.SqlCommand = DBCOMM
                CMDs.CommandText = "UPDATE t_ventasTEMP SET subtotal = @subtotal,subdescuento = @subdescuento,neto = @neto where caja = @caja and codigoart = @codigoart and id = @id"
                ' Clearing is required because the SELECT's @caja and @id are still attached to
                ' this shared command.
                CMDs.Parameters.Clear()
                CMDs.Parameters.AddWithValue("@subtotal", CStr(subtot))
                CMDs.Parameters.AddWithValue("@subdescuento", CStr(subdesc))
                CMDs.Parameters.AddWithValue("@neto", CStr(iva))
                CMDs.Parameters.AddWithValue("@caja", If(SERIAL, ""))
                CMDs.Parameters.AddWithValue("@codigoart", dr("codigoart").ToString)
                CMDs.Parameters.AddWithValue("@id", CStr(ventaid))
                ' BDEXP must already be open, for the same reason as in the OleDb branch.
                DBCOMM.ExecuteNonQuery()
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reads back the stored figures of every line of the current sale rather than recomputing
    ''' them, so calcularventa must run first for the totals to be current.
    ''' </summary>
    Sub calcularneto()
        Dim dt As DataTable = New DataTable
        If TIPCON = 1 Then
            Dim DBCOMM As New OleDbCommand
            Dim DBDA As New OleDbDataAdapter

            Dim CMD As OleDbCommand = DBCOMM
            CMD.CommandText = "SELECT neto,subdescuento from t_ventasTEMP where caja = ? and id = ?"
            CMD.Parameters.AddWithValue("?", If(SERIAL, ""))
            CMD.Parameters.AddWithValue("?", CStr(ventaid))
            DBCOMM.Connection = DBACC
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(DBCOMM)
            Dim pago As Decimal
            Dim sdescuent As Decimal
            Dim tpago As Decimal
            da.Fill(dt)
            For Each dr As System.Data.DataRow In dt.Rows
                ' tpago sums the tax-inclusive totals, sdescuent the discounted pre-tax amounts,
                ' and pago their difference, which is the total tax. With one line of neto 79.34
                ' and subdescuento 68.40, these give 79.34, 68.40 and 10.94.
                tpago = tpago + Val(dr("neto").ToString)
                sdescuent = sdescuent + Val(dr("subdescuento").ToString)
                pago = pago + Val(dr("neto").ToString) - Val(dr("subdescuento").ToString)
            Next
            ' Each sum is rounded to cents only after the loop; with no rows for this sale all
            ' three stay 0.
            pago = Math.Round(pago, 2)
            sdescuent = Math.Round(sdescuent, 2)
            tpago = Math.Round(tpago, 2)
            ' The two PagosMIXPV labels get currency formatting, while Label14 on PuntoVenta
            ' receives the bare decimal converted implicitly to text.
            PagosMIXPV.Label12.Text = FormatCurrency(sdescuent)
            PagosMIXPV.Label13.Text = FormatCurrency(pago)
            PuntoVenta.Label14.Text = tpago
        Else
            Dim DBCOMM As New SqlClient.SqlCommand
            Dim DBDA As New SqlClient.SqlDataAdapter

            Dim CMD As SqlClient.SqlCommand = DBCOMM
            CMD.CommandText = "SELECT neto,subdescuento from t_ventasTEMP where caja = @caja and id = @id"
            CMD.Parameters.AddWithValue("@caja", If(SERIAL, ""))
            CMD.Parameters.AddWithValue("@id", CStr(ventaid))
            ' Same totals computed through the SQL Server connection.
            DBCOMM.Connection = BDEXP
            Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(DBCOMM)
            Dim pago As Decimal
            Dim sdescuent As Decimal
            Dim tpago As Decimal
            da.Fill(dt)
            For Each dr As System.Data.DataRow In dt.Rows
                ' Same three running sums as the OleDb branch, taken from the same two columns.
                tpago = tpago + Val(dr("neto").ToString)
                sdescuent = sdescuent + Val(dr("subdescuento").ToString)
                pago = pago + Val(dr("neto").ToString) - Val(dr("subdescuento").ToString)
            Next
            pago = Math.Round(pago, 2)
            sdescuent = Math.Round(sdescuent, 2)
            tpago = Math.Round(tpago, 2)
            PagosMIXPV.Label12.Text = FormatCurrency(sdescuent)
            PagosMIXPV.Label13.Text = FormatCurrency(pago)
            PuntoVenta.Label14.Text = tpago
        End If
    End Sub
    ''' <summary>
    ''' Chooses between a compact four-column layout while Panel2 is visible and a nine-column
    ''' layout showing each discount and the IVA otherwise; widths are fractions of the list's
    ''' current width.
    ''' </summary>
    Sub ventaestruclista()
        If PuntoVenta.Panel2.Visible = True Then
            ' ListView.Clear removes both items and column headers, so the layout is rebuilt from
            ' nothing each time.
            PuntoVenta.ListView4.Clear()
            PuntoVenta.ListView4.Items.Clear()

            Dim colum1 As New ColumnHeader
            Dim colum2 As New ColumnHeader
            Dim colum3 As New ColumnHeader
            Dim colum4 As New ColumnHeader

            Dim bar As Integer

            bar = PuntoVenta.ListView4.Width

            colum1.Text = "Codigo"
            ' Widths come from dividing the list width and are converted to whole pixels: for a
            ' width of 690, Codigo gets 10, Descripcion 406, Cantidad 108 and Total 150, about 98%
            ' of the width.
            colum1.Width = bar / 69
            colum2.Text = "Descripcion"
            colum2.Width = bar / 1.7
            colum3.Text = "Cantidad"
            colum3.Width = bar / 6.4
            colum4.Text = "Total"
            colum4.Width = bar / 4.6

            PuntoVenta.ListView4.Columns.Clear()
            ' The on-screen order comes from these Add calls, not from the variable numbers:
            ' Codigo, Cantidad, Descripcion, Total.
            PuntoVenta.ListView4.Columns.Add(colum1)
            PuntoVenta.ListView4.Columns.Add(colum3)
            PuntoVenta.ListView4.Columns.Add(colum2)
            PuntoVenta.ListView4.Columns.Add(colum4)

            PuntoVenta.ListView4.View = View.Details

        Else
            PuntoVenta.ListView4.Clear()
            PuntoVenta.ListView4.Items.Clear()

            Dim colum1 As New ColumnHeader
            Dim colum2 As New ColumnHeader
            Dim colum3 As New ColumnHeader
            Dim colum4 As New ColumnHeader
            Dim colum5 As New ColumnHeader
            Dim colum6 As New ColumnHeader
            Dim colum7 As New ColumnHeader
            Dim colum8 As New ColumnHeader

            Dim bar As Integer

            bar = PuntoVenta.ListView4.Width

            colum1.Text = "Cantidad"
            ' In this layout Cantidad takes 1/8.62, Descripcion 1/3.7 and each of the seven
            ' remaining columns 1/11.5, which together fill about 99.5% of the list width.
            colum1.Width = bar / 8.62
            colum2.Text = "Descripcion"
            colum2.Width = bar / 3.7
            colum3.Text = "Precio"
            colum3.Width = bar / 11.5
            colum4.Text = "D.Prod"
            colum4.Width = bar / 11.5
            colum5.Text = "D.Cliente"
            colum5.Width = bar / 11.5
            colum6.Text = "D.Global"
            colum6.Width = bar / 11.5
            colum7.Text = "IVA"
            colum7.Width = bar / 11.5
            colum8.Text = "Total"
            colum8.Width = bar / 11.5


            ' Codigo is created last but added first, so it becomes the leftmost column, followed
            ' by the other eight in numbering order.
            Dim colum9 As New ColumnHeader
            colum9.Text = "Codigo"
            colum9.Width = bar / 11.5

            PuntoVenta.ListView4.Columns.Clear()
            PuntoVenta.ListView4.Columns.Add(colum9)
            PuntoVenta.ListView4.Columns.Add(colum1)
            PuntoVenta.ListView4.Columns.Add(colum2)
            PuntoVenta.ListView4.Columns.Add(colum3)
            PuntoVenta.ListView4.Columns.Add(colum4)
            PuntoVenta.ListView4.Columns.Add(colum5)
            PuntoVenta.ListView4.Columns.Add(colum6)
            PuntoVenta.ListView4.Columns.Add(colum7)
            PuntoVenta.ListView4.Columns.Add(colum8)
            PuntoVenta.ListView4.View = View.Details

        End If
    End Sub
End Module
