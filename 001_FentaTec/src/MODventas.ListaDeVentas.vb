' Builds the sales list window for one cash register and date range. vlistaestruc lays out the
' thirteen ListView columns and resilistareg sizes the list and button from the form's size.
' vlista queries t_ventasDetalle through the Access or SQL Server connection chosen by TIPCON,
' adds one colored row per sale, and keeps running totals split by currency, cancelled versus
' active, paid versus on credit, and payment method. The totals are written to the form's text
' boxes. vlista's row arrays depend on the column order that vlistaestruc sets.
Imports System.Data
Imports System.Windows
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODventas
    Sub vlista()
        'VENTAS GENERALES PESOS/PESOS
        Dim ventaslista As New DataTable
        Dim ptem11 As String
        Dim ptem12 As String
        ptem11 = ""
        ptem12 = ""
        ' Dates are passed as the pickers' displayed text, not as DateTime values, so the database
        ' converts them; both bounds are inclusive in the query.
        ptem11 = Listareg.DateTimePicker1.Text
        ptem12 = Listareg.DateTimePicker2.Text
        Dim ptem1, ptem2, ptem3, ptem4, ptem5, ptem9, ptem10, ptem24, ptem25, ptem26, ptem27, ptem28 As String
        Dim ptem13, ptem14, ptem15, ptem16, ptem17, ptem18, ptem19, ptem20, ptem21, ptem22, ptem23 As Decimal
        Dim contaspala As Integer
        Dim pala As String
        Dim sta1, stt1, stc1, std1, stf1, stfd1, stn1, stnd1, stef1, stefd1, stcre1, stcred1, stchq1, stchqd1, stmon1, stmond1, stcom1, stcomd1 As Decimal
        Dim iden As String = ""
        Dim idven As String
        Dim caztu As String
        iden = Listareg.Label4.Text
        caztu = Listareg.TextBox1.Text
        ' With no register typed in, nothing is queried and the list and totals keep their
        ' previous contents.
        If caztu = "" Then
            Exit Sub
        End If
        ' TIPCON = 1 selects the OleDb connection, which binds parameters by position, so the
        ' three AddWithValue calls must stay in the same order as the question marks; the SQL
        ' Server branch binds them by name.
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            Dim DAdapter As New OleDbDataAdapter
            cmd.Connection = DBACC
            DAdapter = New OleDbDataAdapter(cmd)
            cmd.CommandText = "SELECT * from t_ventasDetalle where caja = ? AND Fechaventa >= ? AND Fechaventa <= ? Order by IDMOV ASC"
            cmd.Parameters.AddWithValue("@caja", caztu)
            cmd.Parameters.AddWithValue("@fecha1", ptem11)
            cmd.Parameters.AddWithValue("@fecha2", ptem12)
            DAdapter.Fill(ventaslista)
        Else
            Dim cmd5 As New SqlClient.SqlCommand
            Dim DAdapter As New SqlClient.SqlDataAdapter
            With cmd5
                .CommandText = "SELECT * from t_ventasDetalle where caja = @caja AND Fechaventa >= @fecha1 AND Fechaventa <= @fecha2 Order by IDMOV ASC"
                .Parameters.AddWithValue("@caja", caztu)
                .Parameters.AddWithValue("@fecha1", ptem11)
                .Parameters.AddWithValue("@fecha2", ptem12)
                .Connection = BDEXP
                DAdapter = New SqlClient.SqlDataAdapter(cmd5)
                DAdapter.Fill(ventaslista)
            End With
        End If
        ptem1 = ventaslista.Rows.Count
        ''llenar listview
        std1 = 0
        stf1 = 0
        stef1 = 0
        stcre1 = 0
        stn1 = 0
        ptem21 = 0
        ptem22 = 0
        ptem23 = 0
        ptem15 = 0
        ptem13 = 0
        stcom1 = 0
        stcomd1 = 0
        stfd1 = 0
        stefd1 = 0
        stcred1 = 0
        stnd1 = 0
        ptem16 = 0
        ptem19 = 0
        ptem17 = 0
        ptem18 = 0
        ptem20 = 0
        Dim ienc As String
        Dim fenc As String
        Dim canc As String
        '***
        ptem25 = ""
        ienc = ""
        idven = ""
        contaspala = 0
        '***
        Listareg.ListView1.Items.Clear()
        ' Each row adds to exactly one group of totals. Cancelled sales add only their Neto to the
        ' cancelled total. Active sales add to the tax, net and subtotal totals, to paid or
        ' credit, to invoiced when Facturada is 1, and to the payment-method totals, each kept
        ' separately for pesos and dollars.
        For Each rvento As DataRow In ventaslista.Rows
            ptem25 = ""
            idven = ""
            canc = rvento("Cancelada").ToString
            pala = rvento("MonedaPago").ToString
            ' Only MonedaPago "1" counts as dollars; any other value, including empty, is treated
            ' as pesos.
            If pala = "1" Then
                pala = "DOLARES"
            Else
                pala = "PESOS"
            End If
            ' Example: a cancelled peso sale with Neto 100 adds 100 to stchq1, shown in TextBox8,
            ' and is left out of every other total.
            If canc = 1 Then
                If pala = "DOLARES" Then
                    stchqd1 += Val(rvento("Neto").ToString)
                Else
                    stchq1 += Val(rvento("Neto").ToString)
                End If
                canc = "SI"
                fenc = rvento("Facturada").ToString
                ienc = rvento("Pagada").ToString
                If ienc = 1 Then
                    ienc = "SI"
                Else
                    ienc = "NO"
                End If
                'TIPO
                If rvento("Ticket").ToString = "1" Then
                    ptem25 = "TICKET"
                    idven = rvento("ID").ToString
                ElseIf rvento("Remision").ToString = "1" Then
                    ptem25 = "REMISION"
                    idven = rvento("IDRem").ToString
                ElseIf rvento("Facturada").ToString = "1" Then
                    ptem25 = "FACTURA"
                    idven = rvento("IDFact").ToString
                End If
                If fenc = 1 Then
                    fenc = "SI"
                Else
                    fenc = "NO"
                End If
            Else
                canc = "NO"
                If pala = "DOLARES" Then
                    stfd1 += Val(rvento("Impuesto").ToString)
                    stnd1 += Val(rvento("Neto").ToString)
                    stcomd1 += Val(rvento("Subtotal").ToString)
                Else
                    stf1 += Val(rvento("Impuesto").ToString)
                    stn1 += Val(rvento("Neto").ToString)
                    std1 += Val(rvento("Subtotal").ToString)
                End If

                fenc = rvento("Facturada").ToString
                ienc = rvento("Pagada").ToString
                ' Paid active sales add their Neto to the cash-collected total (stef1/stefd1);
                ' unpaid ones add it to the credit total (stcre1/stcred1), so the two together
                ' equal the active net total of each currency.
                If ienc = 1 Then
                    ienc = "SI"
                    If pala = "DOLARES" Then
                        stefd1 += Val(rvento("Neto").ToString)
                    Else
                        stef1 += Val(rvento("Neto").ToString)
                    End If
                Else
                    ienc = "NO"
                    If pala = "DOLARES" Then
                        stcred1 += Val(rvento("Neto").ToString)
                    Else
                        stcre1 += Val(rvento("Neto").ToString)
                    End If

                End If
                'TIPO
                If rvento("Ticket").ToString = "1" Then
                    ptem25 = "TICKET"
                    idven = rvento("ID").ToString
                ElseIf rvento("Remision").ToString = "1" Then
                    ptem25 = "REMISION"
                    idven = rvento("IDRem").ToString
                ElseIf rvento("Facturada").ToString = "1" Then
                    ptem25 = "FACTURA"
                    idven = rvento("IDFact").ToString
                End If

                ' Example: an active, paid, invoiced dollar sale with Neto 50 adds 50 to stnd1,
                ' stefd1 and stc1.
                If fenc = 1 Then
                    If pala = "DOLARES" Then
                        stc1 += Val(rvento("Neto").ToString)
                    Else
                        stt1 += Val(rvento("Neto").ToString)
                    End If
                    fenc = "SI"
                Else
                    fenc = "NO"
                End If
                ' Payment-method columns are summed per currency, but ComisionCobra is only
                ' accumulated for peso sales; dollar sales have no commission total.
                If pala = "DOLARES" Then
                    ptem16 += Val(rvento("Efectivo").ToString)
                    ptem19 += Val(rvento("Tcredito").ToString)
                    ptem17 += Val(rvento("Creditocli").ToString)
                    ptem18 += Val(rvento("Cheque").ToString)
                    ptem20 += Val(rvento("Monedero").ToString)
                Else
                    ptem21 += Val(rvento("Efectivo").ToString)
                    ptem22 += Val(rvento("Tcredito").ToString)
                    ptem23 += Val(rvento("Creditocli").ToString)
                    ptem15 += Val(rvento("Cheque").ToString)
                    ptem13 += Val(rvento("Monedero").ToString)
                    stcom1 += Val(rvento("ComisionCobra").ToString)
                End If
            End If

            ' The thirteen values follow the column order built by vlistaestruc: ID, type,
            ' cashier, payment form, date, item count, currency, discounts, subtotal, tax, net,
            ' paid, cancelled.
            Listareg.ListView1.Items.Add(New ListViewItem(New String() {idven, ptem25, rvento("Cajero").ToString, rvento("Formapago").ToString, rvento("Fechaventa").ToString, rvento("CantArticulos").ToString, pala, FormatCurrency(rvento("Descuentos").ToString), FormatCurrency(rvento("Subtotal").ToString), FormatCurrency(rvento("Impuesto").ToString), FormatCurrency(rvento("Neto").ToString), ienc, canc}))
            ' contaspala indexes the item just added. This works because the list was cleared
            ' before the loop and one item is added per row. Cancelled rows are coral, paid ones
            ' aqua, and unpaid ones yellow.
            If canc = "SI" Then
                Listareg.ListView1.Items(contaspala).BackColor = Color.Coral
            Else
                If ienc = "SI" Then
                    Listareg.ListView1.Items(contaspala).BackColor = Color.Aqua
                Else
                    Listareg.ListView1.Items(contaspala).BackColor = Color.Yellow
                End If
            End If
            contaspala = contaspala + 1
        Next
        '***
        Listareg.TextBox3.Text = FormatCurrency(std1)
        Listareg.TextBox4.Text = FormatCurrency(stf1)
        Listareg.TextBox5.Text = FormatCurrency(stef1)
        Listareg.TextBox6.Text = FormatCurrency(stcre1)
        Listareg.TextBox7.Text = FormatCurrency(stn1)
        Listareg.TextBox8.Text = FormatCurrency(stchq1)
        Listareg.TextBox9.Text = FormatCurrency(ptem21)
        Listareg.TextBox10.Text = FormatCurrency(ptem22)
        Listareg.TextBox11.Text = FormatCurrency(ptem23)
        Listareg.TextBox12.Text = FormatCurrency(ptem15)
        Listareg.TextBox13.Text = FormatCurrency(ptem13)
        Listareg.TextBox25.Text = FormatCurrency(stt1)
        Listareg.TextBox27.Text = FormatCurrency(stcom1)
        ''
        Listareg.TextBox14.Text = FormatCurrency(stcomd1)
        Listareg.TextBox15.Text = FormatCurrency(stfd1)
        Listareg.TextBox16.Text = FormatCurrency(stefd1)
        Listareg.TextBox17.Text = FormatCurrency(stcred1)
        Listareg.TextBox18.Text = FormatCurrency(stnd1)
        Listareg.TextBox19.Text = FormatCurrency(stchqd1)

        Listareg.TextBox20.Text = FormatCurrency(ptem16)
        Listareg.TextBox21.Text = FormatCurrency(ptem19)
        Listareg.TextBox22.Text = FormatCurrency(ptem17)
        Listareg.TextBox23.Text = FormatCurrency(ptem18)
        Listareg.TextBox24.Text = FormatCurrency(ptem20)
        Listareg.TextBox26.Text = FormatCurrency(stc1)
    End Sub
    ''' <summary>
    ''' Rebuilds the ListView's columns from scratch. Clear removes both items and columns, so any
    ''' listed sales are lost until vlista runs again.
    ''' </summary>
    Sub vlistaestruc()
        Dim t1 As Integer
        Listareg.ListView1.Clear()
        Dim ptem01 As New ColumnHeader
        Dim ptem02 As ColumnHeader
        Dim ptem03 As ColumnHeader
        Dim ptem04 As ColumnHeader
        Dim ptem05 As New ColumnHeader
        Dim ptem06 As New ColumnHeader
        Dim ptem07 As New ColumnHeader
        Dim ptem08 As New ColumnHeader
        Dim ptem09 As New ColumnHeader
        Dim ptem010 As New ColumnHeader
        Dim ptem011 As New ColumnHeader
        Dim ptem012 As New ColumnHeader
        Dim ptem013 As ColumnHeader
        ptem02 = New ColumnHeader
        ptem03 = New ColumnHeader
        ptem013 = New ColumnHeader
        ptem04 = New ColumnHeader
        t1 = Listareg.ListView1.Width
        Dim v2 As Integer
        ' The width is split into thirteen equal shares; the division gives a Double that is
        ' rounded when stored in the Integer. Example: a 1300-pixel list gives 100 per column.
        v2 = (t1 / 13)

        ptem01.Text = "ID"
        ' The ID column is narrower, about half a share: with v2 = 100 it gets 100 / 1.9 ≈ 52.6,
        ' stored as 53.
        ptem01.Width = (v2 / 1.9)
        ptem03.Text = "Tipo"
        ptem03.Width = v2
        ptem05.Text = "Cajero"
        ptem05.Width = v2
        ptem06.Text = "F.Pago"
        ptem06.Width = v2
        ptem07.Text = "Fecha"
        ptem07.Width = v2
        ptem08.Text = "Cant.Articulos"
        ptem08.Width = v2
        ptem04.Text = "Moneda"
        ptem04.Width = v2
        ptem09.Text = "Descuentos"
        ptem09.Width = v2
        ptem010.Text = "Subtotal"
        ptem010.Width = v2
        ptem011.Text = "Impuestos"
        ptem011.Width = v2
        ptem012.Text = "Neto"
        ptem012.Width = v2
        ptem02.Text = "Pagada"
        ptem02.Width = v2
        ptem013.Text = "Cancelada"
        ptem013.Width = v2
        ' The add order below sets the display order, which differs from the variable numbering
        ' (Tipo is ptem03, Moneda is ptem04, Pagada is ptem02). It must match the array built in
        ' vlista.
        Listareg.ListView1.Columns.Clear()
        Listareg.ListView1.Columns.Add(ptem01)
        Listareg.ListView1.Columns.Add(ptem03)
        Listareg.ListView1.Columns.Add(ptem05)
        Listareg.ListView1.Columns.Add(ptem06)
        Listareg.ListView1.Columns.Add(ptem07)
        Listareg.ListView1.Columns.Add(ptem08)
        Listareg.ListView1.Columns.Add(ptem04)
        Listareg.ListView1.Columns.Add(ptem09)
        Listareg.ListView1.Columns.Add(ptem010)
        Listareg.ListView1.Columns.Add(ptem011)
        Listareg.ListView1.Columns.Add(ptem012)
        Listareg.ListView1.Columns.Add(ptem02)
        Listareg.ListView1.Columns.Add(ptem013)
        ''fin lista ventas cobradas
        Listareg.ListView1.View = View.Details
    End Sub
    ''' <summary>
    ''' Sizes the sales list and places Button5 from the current form and GroupBox3 sizes, so it can
    ''' be rerun after each resize.
    ''' </summary>
    Sub resilistareg()
        Dim wri As Integer
        Dim htt As Integer
        wri = Listareg.Width
        htt = Listareg.Height
        ' The list gets 95 percent of the height left after GroupBox3. Example: a form 800 high
        ' with a 200-high group box gives 600 / 10 * 9.5 = 570.
        Listareg.ListView1.Height = ((htt - Listareg.GroupBox3.Height) / 10) * 9.5
        ' Button5 is placed from GroupBox3's width and height so that its right and bottom edges
        ' line up with those of the group box.
        Listareg.Button5.Left = Listareg.GroupBox3.Width - Listareg.Button5.Width
        Listareg.Button5.Top = Listareg.GroupBox3.Height - Listareg.Button5.Height
    End Sub

End Module
'****************************************************
