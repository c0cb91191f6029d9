Module MODrecibepago

    ''' <summary>
    ''' Copies of the poliza number and order ID of the last cheque payment; pagprovtcheque sets
    ''' them before it disposes pagoprov, so they still hold those values once the form has been
    ''' rebuilt.
    ''' </summary>
    Public numpoli As String
    Public numOCpoli As String
    ''' <summary>
    ''' Holds 1 after a cheque payment for an ORDEN and 0 for a GASTO; the String is compared with 1
    ''' at the end of pagprovtcheque to choose which poliza print routine runs.
    ''' </summary>
    Dim tipoimp As String
    ''' <summary>
    ''' Payment data of the order being cancelled, written by cancelacompraprov and read by
    ''' regncreditoOC (RNCN) and cancelCHEQUEOC (RpolizaOC). They keep their values between calls
    ''' and are overwritten only from the order rows that are found.
    ''' </summary>
    Private RNCN As String = ""
    Private Rpago As String
    Private Rpagomonto As Decimal
    Private RpolizaOC As String

    ''' <summary>
    ''' Fills ComboBox1 with the names of suppliers that have at least one order neither cancelled
    ''' nor paid. DISTINCT yields each supplier ID once, then a second query per ID reads the name
    ''' from t_proveedores, so N suppliers cost N+1 queries.
    ''' </summary>
    Public Sub provcombopago()
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter
        ' TIPCON 1 runs the query through OleDb on DBACC with positional ? markers; any other
        ' value runs the same query through SqlClient on BDEXP with named @ parameters. The module
        ' repeats this split for each statement it sends.
        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT DISTINCT IDProv from t_OCDetalle where cancelada = '0' and pagada = '0'"
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT DISTINCT IDProv from t_OCDetalle where cancelada = '0' and pagada = '0'"
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        ' Cleared first so calling the method again does not list a supplier twice.
        pagoprov.ComboBox1.Items.Clear()
        For Each row As DataRow In dt.Rows
            Dim idprov As String
            idprov = row.Item("IDPROV").ToString

            ' dt2 is reused on every pass, so its rows are emptied here; without this Rows(0)
            ' would keep returning the first supplier read.
            dt2.Rows.Clear()
            If TIPCON = 1 Then
                oleComando = New OleDb.OleDbCommand
                oleAdapta = New OleDb.OleDbDataAdapter

                oleComando.CommandText = "SELECT * from t_proveedores where ID = ?"
                oleComando.Parameters.AddWithValue("?", idprov)
                oleComando.Connection = DBACC
                oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
                oleAdapta.Fill(dt2)
            Else
                sqlcomando = New SqlClient.SqlCommand
                sqladapta = New SqlClient.SqlDataAdapter

                sqlcomando.CommandText = "SELECT * from t_proveedores where ID = @idprov"
                sqlcomando.Parameters.AddWithValue("@idprov", idprov)
                sqlcomando.Connection = BDEXP
                sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
                sqladapta.Fill(dt2)
            End If
            ' A supplier ID with no t_proveedores row makes Rows(0) throw; the message box shows
            ' the error and the loop goes on with the next ID, leaving that supplier out of the
            ' list.
            Try
                pagoprov.ComboBox1.Items.Add("" & dt2.Rows(0).Item("Nombre").ToString & "")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 as a seven-column details grid. Clear removes both items and columns, and
    ''' the column order here must match the seven-value array that selectprovOC adds for each
    ''' order.
    ''' </summary>
    Public Sub lispagoestruct()
        pagoprov.ListView1.Clear()
        Dim ch3 As New ColumnHeader
        Dim ch4 As New ColumnHeader
        Dim ch5 As New ColumnHeader
        Dim ch6 As New ColumnHeader
        Dim ch7 As New ColumnHeader
        Dim ch8 As New ColumnHeader
        Dim ch9 As New ColumnHeader
        ch3.Text = "Orden" : ch3.Width = 50
        ch4.Text = "Usuario" : ch4.Width = 100
        ch5.Text = "Fecha" : ch5.Width = 90
        ch6.Text = "Moneda" : ch6.Width = 60
        ch7.Text = "Subtotal" : ch7.Width = 60
        ch8.Text = "Impuesto" : ch8.Width = 60
        ch9.Text = "Neto" : ch9.Width = 60
        pagoprov.ListView1.Columns.Clear()
        pagoprov.ListView1.Columns.Add(ch3)
        pagoprov.ListView1.Columns.Add(ch4)
        pagoprov.ListView1.Columns.Add(ch5)
        pagoprov.ListView1.Columns.Add(ch6)
        pagoprov.ListView1.Columns.Add(ch7)
        pagoprov.ListView1.Columns.Add(ch8)
        pagoprov.ListView1.Columns.Add(ch9)
        pagoprov.ListView1.View = View.Details
    End Sub

    ''' <summary>
    ''' Turns the supplier name chosen in ComboBox1 into its ID in the idprov box, which
    ''' selectprovOC and provcombonotas then filter on. If several suppliers share the name, the
    ''' last row's ID is kept; with no match the box keeps its previous text.
    ''' </summary>
    Public Sub extractidprov()
        Dim dt As New DataTable
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter

        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT * from t_proveedores where Nombre = ?"
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox1.Text)
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT * from t_proveedores where Nombre = @nombre"
            sqlcomando.Parameters.AddWithValue("@nombre", pagoprov.ComboBox1.Text)
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        For Each row As DataRow In dt.Rows
            pagoprov.idprov.Text = row.Item("ID").ToString
        Next
    End Sub

    ''' <summary>
    ''' Lists the open, unpaid orders of the supplier in idprov. The summary labels are reset first
    ''' so no figures of an order picked earlier stay on screen until selectventaOC fills them for
    ''' the new choice.
    ''' </summary>
    Public Sub selectprovOC()
        pagoprov.Label6.Text = "0"
        pagoprov.Label7.Text = "0"
        pagoprov.Label8.Text = "0"
        pagoprov.Label9.Text = "0"
        pagoprov.Label17.Text = "0"
        pagoprov.Label26.Text = "-"
        pagoprov.Label39.Text = "-"
        Dim dt As New DataTable
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT * from t_OCDetalle where IDProv = ? and cancelada = '0' and pagada = '0'"
            oleComando.Parameters.AddWithValue("?", pagoprov.idprov.Text)
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT * from t_OCDetalle where IDProv = @idprov and cancelada = '0' and pagada = '0'"
            sqlcomando.Parameters.AddWithValue("@idprov", pagoprov.idprov.Text)
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        Dim moned, gyo As String
        pagoprov.ListView1.Items.Clear()
        ' Monedapago 0 shows PESOS; any other value, empty included, shows DOLARES. The module
        ' uses this same mapping wherever it reads Monedapago.
        For Each row As DataRow In dt.Rows
            moned = ""
            If row.Item("Monedapago").ToString = "0" Then
                moned = "PESOS"
            Else
                moned = "DOLARES"
            End If
            ' Subitems follow the columns built by lispagoestruct: ID, user, purchase date,
            ' currency, then subtotal, tax and net in the regional currency format.
            pagoprov.ListView1.Items.Add(New ListViewItem(New String() {(row.Item("ID").ToString), row.Item("Usuario").ToString, row.Item("FechaCompra").ToString, moned, FormatCurrency(row.Item("Subtotal").ToString), FormatCurrency(row.Item("Impuesto").ToString), FormatCurrency(row.Item("Neto").ToString)}))
        Next
    End Sub

    ''' <summary>
    ''' Loads the order whose ID is in Label9 into the summary labels. Label8 (net) and Label26
    ''' (currency) feed the later currency and payment steps, Label39 picks the print routine in
    ''' pagprovtcheque, and Label17 is the credit pagprovtnotacred deducts as already applied.
    ''' </summary>
    Public Sub selectventaOC()
        Dim dt As New DataTable
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT * from t_OCDetalle where ID = ?"
            oleComando.Parameters.AddWithValue("?", pagoprov.Label9.Text)
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT * from t_OCDetalle where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", pagoprov.Label9.Text)
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If

        For Each row As DataRow In dt.Rows
            pagoprov.Label6.Text = FormatCurrency(row.Item("Subtotal").ToString)
            pagoprov.Label7.Text = FormatCurrency(row.Item("Impuesto").ToString)
            pagoprov.Label8.Text = FormatCurrency(row.Item("Neto").ToString)
            ' Only UsoNCredito 2, the state pagprovtnotacred leaves when a note did not cover the
            ' whole order, carries NCMonto forward; every other state shows 0, so no earlier
            ' credit is deducted.
            If row.Item("UsoNCredito").ToString = "2" Then
                pagoprov.Label17.Text = FormatCurrency(row.Item("NCMonto").ToString)
            Else
                pagoprov.Label17.Text = "0"
            End If
            ' GYO 1 marks an ORDEN; any other value is treated as GASTO.
            If row.Item("GYO").ToString = "1" Then
                pagoprov.Label39.Text = "ORDEN"
            Else
                pagoprov.Label39.Text = "GASTO"
            End If
            If row.Item("Monedapago").ToString = "0" Then
                pagoprov.Label26.Text = "PESOS"
            Else
                pagoprov.Label26.Text = "DOLARES"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills ComboBox2 with the IDs of the supplier's credit notes whose estado is 0;
    ''' pagprovtnotacred sets a note to 1 once it has no balance left, so used-up notes stop
    ''' appearing.
    ''' </summary>
    Public Sub provcombonotas()
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT * from t_notacreditoprov where IDProv = ? and estado = '0'"
            oleComando.Parameters.AddWithValue("?", pagoprov.idprov.Text)
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT * from t_notacreditoprov where IDProv = @idprov and estado = '0'"
            sqlcomando.Parameters.AddWithValue("@idprov", pagoprov.idprov.Text)
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        pagoprov.ComboBox2.Items.Clear()
        For Each row As DataRow In dt.Rows
            Try
                pagoprov.ComboBox2.Items.Add("" & row.Item("ID").ToString & "")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Prices the credit note in ComboBox2 against the selected order. With matching currencies the
    ''' note remainder and order total go into that currency's boxes (TextBox4 and TextBox7 for
    ''' pesos, TextBox9 and TextBox8 for dollars) and the rest show N/A. With different currencies
    ''' it asks for the exchange rate, keeps it in TextBox6 and fills all four.
    ''' </summary>
    Public Sub divisaprovOC()
        Dim dt As New DataTable
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT * from t_notacreditoprov where ID = ?"
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox2.Text)
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT * from t_notacreditoprov where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", pagoprov.ComboBox2.Text)
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        ' An unknown note ID leaves every box as it was.
        If dt.Rows.Count = 0 Then Exit Sub
        Dim moned As String
        Dim cantrest As Decimal
        For Each row As DataRow In dt.Rows
            moned = ""
            If row.Item("Monedapago").ToString = "0" Then
                moned = "PESOS"
            Else
                moned = "DOLARES"
            End If
            ' The remainder is CantTotal minus CantUtilizada, each passed through FormatCurrency
            ' and converted back to Decimal, so the values are rounded to the regional currency
            ' format first. Example: 1000 total and 400 used leave 600.
            cantrest = FormatCurrency(row.Item("CantTotal").ToString) - FormatCurrency(row.Item("CantUtilizada").ToString)
            pagoprov.Label13.Text = FormatCurrency(row.Item("CantUtilizada").ToString)
            pagoprov.TextBox5.Text = moned
            ' Label26 holds the order's currency from selectventaOC, so this compares the note's
            ' currency with the order's.
            If moned = pagoprov.Label26.Text Then
                If moned = "PESOS" Then
                    pagoprov.TextBox4.Text = FormatCurrency(cantrest)
                    pagoprov.TextBox9.Text = "N/A"
                    pagoprov.TextBox6.Text = "N/A"
                    pagoprov.TextBox7.Text = FormatCurrency(pagoprov.Label8.Text)
                    pagoprov.TextBox8.Text = "N/A"
                Else
                    pagoprov.TextBox9.Text = FormatCurrency(cantrest)
                    pagoprov.TextBox4.Text = "N/A"
                    pagoprov.TextBox6.Text = "N/A"
                    pagoprov.TextBox7.Text = "N/A"
                    pagoprov.TextBox8.Text = FormatCurrency(pagoprov.Label8.Text)
                End If
            Else
                Dim tipocambio As String
                tipocambio = InputBox("Escribe el tipo de cambio del dia de hoy para Dolares.", "Tipo de Cambio de Moneda US")
                If IsNumeric(tipocambio) Then
                    Dim valortotechage As Decimal
                    valortotechage = FormatCurrency(tipocambio)
                    pagoprov.TextBox6.Text = FormatCurrency(valortotechage)
                    Dim valortotalorden As Decimal
                    ' Pesos are divided by the rate to give dollars and dollars are multiplied to
                    ' give pesos. With a rate of 20, a PESOS order of 1000 shows 50 in TextBox8,
                    ' and a DOLARES order of 50 shows 1000 in TextBox7.
                    If pagoprov.Label26.Text = "PESOS" Then
                        valortotalorden = FormatCurrency(pagoprov.Label8.Text)
                        pagoprov.TextBox7.Text = FormatCurrency(valortotalorden)
                        pagoprov.TextBox8.Text = FormatCurrency(valortotalorden / valortotechage)
                    ElseIf pagoprov.Label26.Text = "DOLARES" Then
                        Dim valortotal2 As Decimal
                        valortotal2 = FormatCurrency(pagoprov.Label8.Text)
                        pagoprov.TextBox7.Text = FormatCurrency(valortotal2 * valortotechage)
                        pagoprov.TextBox8.Text = FormatCurrency(valortotal2)
                    End If
                    ' The note remainder is converted the same way: a PESOS note with 600 left
                    ' shows 600 in TextBox4 and 30 in TextBox9 at a rate of 20.
                    If pagoprov.TextBox5.Text = "PESOS" Then
                        pagoprov.TextBox4.Text = cantrest
                        pagoprov.TextBox9.Text = FormatCurrency(cantrest / valortotechage)
                    Else
                        pagoprov.TextBox4.Text = FormatCurrency(cantrest * valortotechage)
                        pagoprov.TextBox9.Text = cantrest
                    End If
                Else
                    ' A non-numeric rate clears the note choice and sets every amount box,
                    ' TextBox5 included, to a zero currency string before leaving.
                    MsgBox("Solo valores numericos en el tipo de cambio.")
                    pagoprov.ComboBox2.Text = ""
                    pagoprov.TextBox4.Text = FormatCurrency(0)
                    pagoprov.TextBox5.Text = FormatCurrency(0)
                    pagoprov.TextBox6.Text = FormatCurrency(0)
                    pagoprov.TextBox7.Text = FormatCurrency(0)
                    pagoprov.TextBox8.Text = FormatCurrency(0)
                    pagoprov.TextBox9.Text = FormatCurrency(0)
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same pricing as divisaprovOC, but the exchange rate is read from TextBox6, where
    ''' divisaprovOC left it, instead of from a prompt, so pagprovtnotacred can recompute the boxes
    ''' without asking again.
    ''' </summary>
    Public Sub divisaprovOCCHECK()
        Dim dt As New DataTable
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT * from t_notacreditoprov where ID = ?"
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox2.Text)
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT * from t_notacreditoprov where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", pagoprov.ComboBox2.Text)
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        If dt.Rows.Count = 0 Then Exit Sub
        Dim moned As String
        Dim cantrest As Decimal
        For Each row As DataRow In dt.Rows
            moned = ""
            If row.Item("Monedapago").ToString = "0" Then
                moned = "PESOS"
            Else
                moned = "DOLARES"
            End If
            cantrest = FormatCurrency(row.Item("CantTotal").ToString) - FormatCurrency(row.Item("CantUtilizada").ToString)
            pagoprov.Label13.Text = FormatCurrency(row.Item("CantUtilizada").ToString)
            pagoprov.TextBox5.Text = moned
            If moned = pagoprov.Label26.Text Then
                If moned = "PESOS" Then
                    pagoprov.TextBox4.Text = FormatCurrency(cantrest)
                    pagoprov.TextBox9.Text = "N/A"
                    pagoprov.TextBox6.Text = "N/A"
                    pagoprov.TextBox7.Text = FormatCurrency(pagoprov.Label8.Text)
                    pagoprov.TextBox8.Text = "N/A"
                Else
                    pagoprov.TextBox9.Text = FormatCurrency(cantrest)
                    pagoprov.TextBox4.Text = "N/A"
                    pagoprov.TextBox6.Text = "N/A"
                    pagoprov.TextBox7.Text = "N/A"
                    pagoprov.TextBox8.Text = FormatCurrency(pagoprov.Label8.Text)
                End If
            Else
                Dim tipocambio, tipocambio2 As String
                ' When the currencies differ, TextBox6 must still hold the rate entered earlier;
                ' its text is passed through FormatCurrency and the result is checked with
                ' IsNumeric.
                tipocambio = FormatCurrency(pagoprov.TextBox6.Text)
                If IsNumeric(tipocambio) Then
                    Dim valortotechage As Decimal
                    valortotechage = FormatCurrency(tipocambio)
                    pagoprov.TextBox6.Text = FormatCurrency(valortotechage)
                    Dim valortotalorden As Decimal
                    If pagoprov.Label26.Text = "PESOS" Then
                        valortotalorden = FormatCurrency(pagoprov.Label8.Text)
                        pagoprov.TextBox7.Text = FormatCurrency(valortotalorden)
                        pagoprov.TextBox8.Text = FormatCurrency(valortotalorden / valortotechage)
                    ElseIf pagoprov.Label26.Text = "DOLARES" Then
                        Dim valortotal2 As Decimal
                        valortotal2 = FormatCurrency(pagoprov.Label8.Text)
                        pagoprov.TextBox7.Text = FormatCurrency(valortotal2 * valortotechage)
                        pagoprov.TextBox8.Text = FormatCurrency(valortotal2)
                    End If
                    If pagoprov.TextBox5.Text = "PESOS" Then
                        pagoprov.TextBox4.Text = cantrest
                        pagoprov.TextBox9.Text = FormatCurrency(cantrest / valortotechage)
                    Else
                        pagoprov.TextBox4.Text = FormatCurrency(cantrest * valortotechage)
                        pagoprov.TextBox9.Text = cantrest
                    End If
                Else
                    MsgBox("Solo valores numericos en el tipo de cambio.")
                    pagoprov.ComboBox2.Text = ""
                    pagoprov.TextBox4.Text = FormatCurrency(0)
                    pagoprov.TextBox5.Text = FormatCurrency(0)
                    pagoprov.TextBox6.Text = FormatCurrency(0)
                    pagoprov.TextBox7.Text = FormatCurrency(0)
                    pagoprov.TextBox8.Text = FormatCurrency(0)
                    pagoprov.TextBox9.Text = FormatCurrency(0)
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills ComboBox3 with the active banks whose Moneda matches the order's currency: 0 when
    ''' Label26 reads PESOS and 1 for anything else, the same codes as Monedapago.
    ''' </summary>
    Public Sub provcomboCHEQUE()
        Dim dt As New DataTable
        Dim monedaprov As String
        If pagoprov.Label26.Text = "PESOS" Then
            monedaprov = "0"
        Else
            monedaprov = "1"
        End If
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT * from t_bancos where Moneda = '" & monedaprov & "' and activo = '1'"
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT * from t_bancos where Moneda = '" & monedaprov & "' and activo = '1'"
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        ' Cleared first so changing orders does not keep banks of the other currency.
        pagoprov.ComboBox3.Items.Clear()
        For Each row As DataRow In dt.Rows
            Try
                pagoprov.ComboBox3.Items.Add("" & row.Item("Banco").ToString & "")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Shows in Label35 the next cheque number of the bank chosen in ComboBox3, its IDCheque plus
    ''' one: a stored 57 proposes 58, and an empty value proposes 1 because Val returns 0.
    ''' pagprovtcheque writes Label35 back into IDCheque.
    ''' </summary>
    Public Sub selectCHEQUEOC()
        Dim dt As New DataTable
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT * from t_bancos where Banco = ?"
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox3.Text)
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT * from t_bancos where Banco = @banco"
            sqlcomando.Parameters.AddWithValue("@banco", pagoprov.ComboBox3.Text)
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        For Each row As DataRow In dt.Rows
            pagoprov.Label35.Text = (Val(row.Item("IDCheque").ToString) + 1)
        Next
    End Sub

    ''' <summary>
    ''' Proposes the next poliza number in Label37 as the Num of the t_ids row with ID '7' plus one;
    ''' pagprovtcheque stores Label37 back into that row after inserting the poliza, so the counter
    ''' moves by one per cheque payment.
    ''' </summary>
    Public Sub selectpolizacheque()
        Dim dt As New DataTable
        Dim oleComando As OleDb.OleDbCommand
        Dim oleAdapta As OleDb.OleDbDataAdapter
        Dim sqlcomando As SqlClient.SqlCommand
        Dim sqladapta As SqlClient.SqlDataAdapter
        If TIPCON = 1 Then
            oleComando = New OleDb.OleDbCommand
            oleAdapta = New OleDb.OleDbDataAdapter

            oleComando.CommandText = "SELECT * from t_ids where ID = '7'"
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            sqlcomando = New SqlClient.SqlCommand
            sqladapta = New SqlClient.SqlDataAdapter

            sqlcomando.CommandText = "SELECT * from t_ids where ID = '7'"
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        For Each row As DataRow In dt.Rows
            pagoprov.Label37.Text = (Val(row.Item("Num").ToString) + 1)
        Next
    End Sub

    ''' <summary>
    ''' Records a cash payment for the order in Label9: FormaPago EFECTIVO, the TextBox1 amount as
    ''' Efectivo and Pagada 1, which drops the order from the open lists. Cancel on the prompt
    ''' leaves everything untouched.
    ''' </summary>
    Public Sub pagprovefectivo()
        Dim formpago As String = "EFECTIVO"
        Dim opcion As String
        opcion = MsgBox("Estas seguro de realizar el pago en Efectivo?", vbOKCancel)
        If opcion = vbOK Then
        Else
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            ' OleDb binds ? markers by position, so the amount has to be added before the order
            ' ID.
            oleComando.CommandText = "UPDATE t_OCDetalle SET FormaPago = '" & formpago & "', Efectivo = ?, Pagada = '1' where ID = ?"
            oleComando.Parameters.AddWithValue("?", FormatCurrency(pagoprov.TextBox1.Text))
            oleComando.Parameters.AddWithValue("?", pagoprov.Label9.Text)
            oleComando.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqlcomando.CommandText = "UPDATE t_OCDetalle SET FormaPago = '" & formpago & "', Efectivo = @efectivo, Pagada = '1' where ID = @id"
            sqlcomando.Parameters.AddWithValue("@efectivo", FormatCurrency(pagoprov.TextBox1.Text))
            sqlcomando.Parameters.AddWithValue("@id", pagoprov.Label9.Text)
            sqlcomando.ExecuteNonQuery()
        End If
        ' Dispose destroys the default pagoprov instance, and the next reference to pagoprov
        ' creates a fresh one, so the steps below reopen the payment form empty, with the supplier
        ' list reloaded and this order gone from it.
        pagoprov.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "pagosprov"
        MainMenu.Button1.Enabled = False 'Nuevo
        MainMenu.Button2.Enabled = False 'Modificar
        MainMenu.Button3.Enabled = False 'Eliminar
        MainMenu.Button4.Enabled = True 'Salir
        pagoprov.Hide()
        provcombopago()
        lispagoestruct()
        pagoprov.MdiParent = MainMenu
        pagoprov.StartPosition = "0,0"
        pagoprov.Left = 0
        pagoprov.Top = 0
        pagoprov.Show()
    End Sub

    ''' <summary>
    ''' Same flow as the cash payment, with FormaPago T.CREDITO, the amount from TextBox2 and the
    ''' card and authorization numbers from TextBox10 and TextBox11.
    ''' </summary>
    Public Sub pagprovtcredito()
        Dim formpago As String = "T.CREDITO"
        Dim opcion As String
        opcion = MsgBox("Estas seguro de realizar el pago con Tarjeta de Credito?", vbOKCancel)
        If opcion = vbOK Then
        Else
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            ' Four positional markers, filled below in the order amount, card number,
            ' authorization, order ID.
            oleComando.CommandText = "UPDATE t_OCDetalle SET FormaPago = '" & formpago & "', Tcredito = ?, NumTarjCredito = ?, NumAutoriza = ?, Pagada = '1' where ID = ?"
            oleComando.Parameters.AddWithValue("?", FormatCurrency(pagoprov.TextBox2.Text))
            oleComando.Parameters.AddWithValue("?", pagoprov.TextBox10.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.TextBox11.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.Label9.Text)
            oleComando.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqlcomando.CommandText = "UPDATE t_OCDetalle SET FormaPago = '" & formpago & "', Tcredito = @tcredito, NumTarjCredito = @tarjeta, NumAutoriza = @autoriza, Pagada = '1' where ID = @id"
            sqlcomando.Parameters.AddWithValue("@tcredito", FormatCurrency(pagoprov.TextBox2.Text))
            sqlcomando.Parameters.AddWithValue("@tarjeta", pagoprov.TextBox10.Text)
            sqlcomando.Parameters.AddWithValue("@autoriza", pagoprov.TextBox11.Text)
            sqlcomando.Parameters.AddWithValue("@id", pagoprov.Label9.Text)
            sqlcomando.ExecuteNonQuery()
        End If
        pagoprov.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "pagosprov"
        MainMenu.Button1.Enabled = False 'Nuevo
        MainMenu.Button2.Enabled = False 'Modificar
        MainMenu.Button3.Enabled = False 'Eliminar
        MainMenu.Button4.Enabled = True 'Salir
        pagoprov.Hide()
        provcombopago()
        lispagoestruct()
        pagoprov.MdiParent = MainMenu
        pagoprov.StartPosition = "0,0"
        pagoprov.Left = 0
        pagoprov.Top = 0
        pagoprov.Show()
    End Sub

    ''' <summary>
    ''' Pays the order in Label9 by cheque: marks it paid with the TextBox3 amount and the poliza
    ''' number, inserts the poliza into t_polizas, advances the bank's cheque counter and the poliza
    ''' counter, rebuilds the payment form and then prints the poliza.
    ''' </summary>
    Public Sub pagprovtcheque()
        Dim formpago As String = "CHEQUE"
        Dim opcion As String
        opcion = MsgBox("Estas seguro de realizar el pago con Cheque?", vbOKCancel)
        If opcion = vbOK Then
        Else
            Exit Sub
        End If

        ' Both counters are read again just before writing, so Label37 and Label35 hold the stored
        ' values plus one at this moment rather than what was shown when the bank was chosen.
        selectpolizacheque()
        selectCHEQUEOC()
        Dim tempfech, aFavor As String
        ' Today's date as yyyy/MM/dd goes into Fechahecho; the due date comes from
        ' DateTimePicker1.
        tempfech = DateTime.Today.ToString("yyyy/MM/dd")

        ' The value named aFavor is the currency code, 0 for PESOS and 1 otherwise, and fills
        ' TipoMoneda; the AFavor column gets the supplier name from ComboBox1.
        If pagoprov.Label26.Text = "PESOS" Then
            aFavor = "0"
        Else
            aFavor = "1"
        End If
        numpoli = pagoprov.Label37.Text
        numOCpoli = pagoprov.Label9.Text
        ' tipoimp follows Label39 from selectventaOC and decides, after the form is rebuilt,
        ' whether SETPRINTPOLIZA or SETPRINTPOLIZAGASTO runs.
        If pagoprov.Label39.Text = "ORDEN" Then
            tipoimp = 1
        Else
            tipoimp = 0
        End If

        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleComando.CommandText = "UPDATE t_OCDetalle SET FormaPago = '" & formpago & "', Cheque = ?, Poliza = ?, Pagada = '1' where ID = ?"
            oleComando.Parameters.AddWithValue("?", FormatCurrency(pagoprov.TextBox3.Text))
            oleComando.Parameters.AddWithValue("?", pagoprov.Label37.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.Label9.Text)
            oleComando.ExecuteNonQuery()
            ' The same command object is reused for the statements that follow, so its parameters
            ' are cleared between them.
            oleComando.Parameters.Clear()
            ' Fifteen columns: ten come from the ten ? markers, TipoMoneda and Fechahecho are
            ' written as literals, and Observaciones, cancelada and rebotado start as empty, 0 and
            ' 0. The AddWithValue calls below must stay in marker order.
            oleComando.CommandText = " INSERT INTO t_polizas (" &
            "[PolizaNum]," &
            "[IDOC]," &
            "[ChequeNum]," &
            "[ChequeBanco]," &
            " [AFavor]," &
            " [TipoMoneda]," &
            " [Fechahecho]," &
            " [Fechavence]," &
            " [Monto]," &
            " [Letra]," &
            " [RealizadoPor]," &
            " [Concepto]," &
            " [Observaciones]," &
            " [cancelada]," &
            " [rebotado]" &
            ") Values (" &
            "?," &
            "?," &
            "?," &
            "?," &
            "?," &
            " '" & aFavor & "'," &
            " '" & tempfech & "'," &
            " ?," &
            " ?," &
            " ?," &
            " ?," &
            " ?, '', '0', '0')"
            oleComando.Parameters.AddWithValue("?", pagoprov.Label37.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.Label9.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.Label35.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox3.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox1.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.DateTimePicker1.Text)
            oleComando.Parameters.AddWithValue("?", FormatCurrency(pagoprov.TextBox3.Text))
            oleComando.Parameters.AddWithValue("?", pagoprov.Label25.Text)
            ' A null UsuarioName is stored as an empty string.
            oleComando.Parameters.AddWithValue("?", If(UsuarioName, ""))
            oleComando.Parameters.AddWithValue("?", "Pago de Orden: " & pagoprov.Label9.Text)
            oleComando.ExecuteNonQuery()
            oleComando.Parameters.Clear()
            ' IDCheque takes the number just used, so selectCHEQUEOC proposes the next one on the
            ' following payment.
            oleComando.CommandText = "UPDATE t_bancos SET IDCheque = ? where Banco = ?"
            oleComando.Parameters.AddWithValue("?", pagoprov.Label35.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox3.Text)
            oleComando.ExecuteNonQuery()
            oleComando.Parameters.Clear()
            ' Num takes the poliza number just used; the next selectpolizacheque adds one to it.
            oleComando.CommandText = "UPDATE t_ids SET Num = ? where ID = '7'"
            oleComando.Parameters.AddWithValue("?", pagoprov.Label37.Text)
            oleComando.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqlcomando.CommandText = "UPDATE t_OCDetalle SET FormaPago = '" & formpago & "', Cheque = @cheque, Poliza = @poliza, Pagada = '1' where ID = @id"
            sqlcomando.Parameters.AddWithValue("@cheque", FormatCurrency(pagoprov.TextBox3.Text))
            sqlcomando.Parameters.AddWithValue("@poliza", pagoprov.Label37.Text)
            sqlcomando.Parameters.AddWithValue("@id", pagoprov.Label9.Text)
            sqlcomando.ExecuteNonQuery()
            sqlcomando.Parameters.Clear()
            ' SqlClient binds parameters by name, so the values below may be added in any order;
            ' the column mapping is the same as in the OleDb branch.
            sqlcomando.CommandText = " INSERT INTO t_polizas (" &
            "[PolizaNum]," &
            "[IDOC]," &
            "[ChequeNum]," &
            "[ChequeBanco]," &
            " [AFavor]," &
            " [TipoMoneda]," &
            " [Fechahecho]," &
            " [Fechavence]," &
            " [Monto]," &
            " [Letra]," &
            " [RealizadoPor]," &
            " [Concepto]," &
            " [Observaciones]," &
            " [cancelada]," &
            " [rebotado]" &
            ") Values (" &
            "@polizanum," &
            "@idoc," &
            "@chequenum," &
            "@banco," &
            "@afavor," &
            " '" & aFavor & "'," &
            " '" & tempfech & "'," &
            " @fechavence," &
            " @monto," &
            " @letra," &
            " @usuario," &
            " @concepto, '', '0', '0')"
            sqlcomando.Parameters.AddWithValue("@polizanum", pagoprov.Label37.Text)
            sqlcomando.Parameters.AddWithValue("@chequenum", pagoprov.Label35.Text)
            sqlcomando.Parameters.AddWithValue("@fechavence", pagoprov.DateTimePicker1.Text)
            sqlcomando.Parameters.AddWithValue("@monto", FormatCurrency(pagoprov.TextBox3.Text))
            sqlcomando.Parameters.AddWithValue("@idoc", pagoprov.Label9.Text)
            sqlcomando.Parameters.AddWithValue("@banco", pagoprov.ComboBox3.Text)
            sqlcomando.Parameters.AddWithValue("@afavor", pagoprov.ComboBox1.Text)
            sqlcomando.Parameters.AddWithValue("@letra", pagoprov.Label25.Text)
            sqlcomando.Parameters.AddWithValue("@usuario", If(UsuarioName, ""))
            sqlcomando.Parameters.AddWithValue("@concepto", "Pago de Orden: " & pagoprov.Label9.Text)
            sqlcomando.ExecuteNonQuery()
            sqlcomando.Parameters.Clear()
            sqlcomando.CommandText = "UPDATE t_bancos SET IDCheque = @idcheque where Banco = @banco"
            sqlcomando.Parameters.AddWithValue("@idcheque", pagoprov.Label35.Text)
            sqlcomando.Parameters.AddWithValue("@banco", pagoprov.ComboBox3.Text)
            sqlcomando.ExecuteNonQuery()
            sqlcomando.Parameters.Clear()
            sqlcomando.CommandText = "UPDATE t_ids SET Num = @num where ID = '7'"
            sqlcomando.Parameters.AddWithValue("@num", pagoprov.Label37.Text)
            sqlcomando.ExecuteNonQuery()
        End If
        pagoprov.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "pagosprov"
        MainMenu.Button1.Enabled = False 'Nuevo
        MainMenu.Button2.Enabled = False 'Modificar
        MainMenu.Button3.Enabled = False 'Eliminar
        MainMenu.Button4.Enabled = True 'Salir
        pagoprov.Hide()
        provcombopago()
        lispagoestruct()
        pagoprov.MdiParent = MainMenu
        pagoprov.StartPosition = "0,0"
        pagoprov.Left = 0
        pagoprov.Top = 0
        pagoprov.Show()
        ' tipoimp holds "1" or "0" as text; the comparison with 1 converts it to a number.
        If tipoimp = 1 Then
            SETPRINTPOLIZA()
        Else
            SETPRINTPOLIZAGASTO()
        End If
    End Sub

    ''' <summary>
    ''' Pays the order from the supplier credit note in ComboBox2, comparing amounts in the note's
    ''' currency. If the amount still owed on the order is larger than what is left on the note, the whole remainder is
    ''' applied: the note is closed (Estado 1) and the order stays unpaid with UsoNcredito 2.
    ''' Otherwise the order is paid with UsoNcredito 1, and the note stays open only while a balance
    ''' remains.
    ''' </summary>
    Public Sub pagprovtnotacred()
        Dim opcion As String
        opcion = MsgBox("Estas seguro de realizar el pago con Nota de credito?", vbOKCancel)
        If opcion = vbOK Then
        Else
            Exit Sub
        End If
        Dim estadoNC, pagadaNC, staticondso As String
        Dim cantrestante, montoNC, saldoNC As Decimal
        Dim cantutilitotal, montoapagar, conversion As Decimal
        ' Recomputes the boxes from the stored note and the rate already in TextBox6, so the
        ' amounts read below match the note as it is saved.
        divisaprovOCCHECK()
        ' Both sides are taken in the note's currency: a PESOS note compares TextBox4 (note
        ' remainder) with TextBox7 (order total in pesos), a dollar note compares TextBox9 with
        ' TextBox8.
        If pagoprov.TextBox5.Text = "PESOS" Then
            montoNC = FormatCurrency(pagoprov.TextBox4.Text)
            cantrestante = FormatCurrency(pagoprov.TextBox7.Text)
        Else
            montoNC = FormatCurrency(pagoprov.TextBox9.Text)
            cantrestante = FormatCurrency(pagoprov.TextBox8.Text)
        End If
        ' Label17 holds what earlier notes already covered, in the order's currency; it is
        ' converted to the note's currency and taken off the amount still owed.
        Dim ncprevio As Decimal = FormatCurrency(pagoprov.Label17.Text)
        Dim ncprevioNota As Decimal = ncprevio
        ' Example: 200 already covered on a PESOS order, paid now with a dollar note at a rate of
        ' 20, gives 10 to subtract from what is owed.
        If ncprevio <> 0 AndAlso pagoprov.TextBox5.Text <> pagoprov.Label26.Text Then
            Dim tcprevio As Decimal = FormatCurrency(pagoprov.TextBox6.Text)
            If pagoprov.Label26.Text = "PESOS" Then
                ncprevioNota = ncprevio / tcprevio
            Else
                ncprevioNota = ncprevio * tcprevio
            End If
        End If
        cantrestante = cantrestante - ncprevioNota
        ' Example in pesos with nothing covered before: 1000 owed and 600 left on the note take
        ' this branch, so CantUtilizada grows by 600 and 600 is logged as the amount applied.
        If cantrestante > montoNC Then
            ' Label13 holds CantUtilizada from divisaprovOCCHECK; adding a Double makes VB add
            ' numerically, so 400 already used plus 600 gives 1000.
            cantutilitotal = FormatCurrency(pagoprov.Label13.Text + CDbl(montoNC))
            staticondso = "2"
            estadoNC = 1
            pagadaNC = "0"
            saldoNC = FormatCurrency(0)
            conversion = FormatCurrency(montoNC)
        Else
            ' Example: 1000 owed and 1500 left on the note: CantUtilizada grows by 1000, saldoNC
            ' is 500 so the note stays open with Estado 0, and 1000 is logged.
            cantutilitotal = FormatCurrency(pagoprov.Label13.Text + CDbl(cantrestante))
            staticondso = "1"
            pagadaNC = "1"
            saldoNC = FormatCurrency(montoNC - cantrestante)
            conversion = FormatCurrency(cantrestante)
            If saldoNC = 0 Then
                estadoNC = 1
            Else
                estadoNC = 0
            End If
        End If
        ' NCMonto is stored in the order's own currency. It is the order total when the note
        ' covers it, otherwise the credit applied so far, shown in the order's currency. selectventaOC
        ' shows it back in Label17 when UsoNCredito is 2.
        If pagoprov.Label26.Text = "PESOS" Then
            If staticondso = "1" Then
                montoapagar = FormatCurrency(pagoprov.TextBox7.Text)
            Else
                montoapagar = FormatCurrency(pagoprov.TextBox4.Text)
            End If
        Else
            If staticondso = "1" Then
                montoapagar = FormatCurrency(pagoprov.TextBox8.Text)
            Else
                montoapagar = FormatCurrency(pagoprov.TextBox9.Text)
            End If
        End If
        ' After a partial use the earlier credit is added back, so NCMonto accumulates: 200
        ' covered before plus 600 now stores 800.
        If staticondso = "2" Then montoapagar = montoapagar + ncprevio
        ' With matching currencies TextBox6 shows N/A; it becomes 0 so the rate stored in the
        ' detail row is a number.
        If pagoprov.TextBox6.Text = "N/A" Then pagoprov.TextBox6.Text = "0"
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            ' UsoNcredito, NCMonto and Pagada are written as literals from the values worked out
            ' above; NotaCredito links the order to the note chosen in ComboBox2.
            oleComando.CommandText = "UPDATE t_OCDetalle SET UsoNcredito = '" & staticondso & "', NotaCredito = ?, NCMonto = '" & montoapagar & "', Pagada = '" & pagadaNC & "' where ID = ?"
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox2.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.Label9.Text)
            oleComando.ExecuteNonQuery()
            oleComando.Parameters.Clear()
            ' CantUtilizada becomes the new running total and Estado closes the note or keeps it
            ' open.
            oleComando.CommandText = "UPDATE t_notacreditoprov SET CantUtilizada = '" & cantutilitotal & "', Estado = '" & estadoNC & "' where ID = ?"
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox2.Text)
            oleComando.ExecuteNonQuery()
            oleComando.Parameters.Clear()
            ' One detail row per use stores SERIAL as Caja, the note and order IDs, the amount
            ' applied in the note's currency and the rate; its Estado starts at 0, and
            ' regncreditoOC sets it to 1 when the order is cancelled.
            oleComando.CommandText = " INSERT INTO t_notacreditoprovDETALLE (" &
        "[Caja]," &
        "[ID]," &
        "[IDOrdenCompra]," &
        " [Monto]," &
        " [TipoCambio]," &
        " [Estado]" &
        ") Values (" &
        "'" & SERIAL & "'," &
        "?," &
        "?,'" &
        "" & conversion & "'," &
        "?,'0')"
            oleComando.Parameters.AddWithValue("?", pagoprov.ComboBox2.Text)
            oleComando.Parameters.AddWithValue("?", pagoprov.Label9.Text)
            oleComando.Parameters.AddWithValue("?", FormatCurrency(pagoprov.TextBox6.Text))
            oleComando.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqlcomando.CommandText = "UPDATE t_OCDetalle SET UsoNcredito = '" & staticondso & "', NotaCredito = @nota, NCMonto = '" & montoapagar & "', Pagada = '" & pagadaNC & "' where ID = @id"
            sqlcomando.Parameters.AddWithValue("@nota", pagoprov.ComboBox2.Text)
            sqlcomando.Parameters.AddWithValue("@id", pagoprov.Label9.Text)
            sqlcomando.ExecuteNonQuery()
            sqlcomando.Parameters.Clear()
            sqlcomando.CommandText = "UPDATE t_notacreditoprov SET CantUtilizada = '" & cantutilitotal & "', Estado = '" & estadoNC & "' where ID = @nota"
            sqlcomando.Parameters.AddWithValue("@nota", pagoprov.ComboBox2.Text)
            sqlcomando.ExecuteNonQuery()
            sqlcomando.Parameters.Clear()
            sqlcomando.CommandText = " INSERT INTO t_notacreditoprovDETALLE (" &
        "[Caja]," &
        "[ID]," &
        "[IDOrdenCompra]," &
        " [Monto]," &
        " [TipoCambio]," &
        " [Estado]" &
        ") Values (" &
        "'" & SERIAL & "'," &
        "@nota," &
        "@orden,'" &
        "" & conversion & "'," &
        "@tipocambio,'0')"
            sqlcomando.Parameters.AddWithValue("@nota", pagoprov.ComboBox2.Text)
            sqlcomando.Parameters.AddWithValue("@orden", pagoprov.Label9.Text)
            sqlcomando.Parameters.AddWithValue("@tipocambio", FormatCurrency(pagoprov.TextBox6.Text))
            sqlcomando.ExecuteNonQuery()
        End If
        pagoprov.Dispose()
        salirclick()
        MainMenu.TextBox1.Text = "pagosprov"
        MainMenu.Button1.Enabled = False 'Nuevo
        MainMenu.Button2.Enabled = False 'Modificar
        MainMenu.Button3.Enabled = False 'Eliminar
        MainMenu.Button4.Enabled = True 'Salir
        pagoprov.Hide()
        provcombopago()
        lispagoestruct()
        pagoprov.MdiParent = MainMenu
        pagoprov.StartPosition = "0,0"
        pagoprov.Left = 0
        pagoprov.Top = 0
        pagoprov.Show()
    End Sub

    ''' <summary>
    ''' Cancels purchase order OCdid after confirmation. It reads the order's payment data into
    ''' module fields, gives back any credit-note use, marks the order and its lines cancelled, can
    ''' take received goods back out of stock, then either opens NCProveedor filled in with the paid
    ''' amount or returns to the order list.
    ''' </summary>
    Public Sub cancelacompraprov()
        Dim opcion As String
        opcion = MsgBox("Estas seguro de cancelar la Orden de Compra N° " & OCdid & "?", vbOKCancel)
        ' MsgBox returns OK as 1, so the String holds "1"; any other button leaves without
        ' changes.
        If opcion = "1" Then
        Else
            Exit Sub
        End If

        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.CommandText = "SELECT * from t_OCDetalle where ID = '" & OCdid & "'"
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_OCDetalle where ID = '" & OCdid & "'"
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        ' Starts as "0", so stock is left alone when no order row is found.
        Dim mercrecibe As String = 0
        For Each row As DataRow In dt.Rows
            ' RNCN gets the note used on the order, if any; the paid amount is read from the
            ' column that matches FormaPago, and an order with no recognised form of payment
            ' counts as 0.
            RNCN = row("NotaCredito").ToString
            mercrecibe = row("Mercrecibida").ToString
            Rpago = row("FormaPago").ToString
            If Rpago = "EFECTIVO" Then  'EFECTIVO REGRESA DINERO
                Rpagomonto = FormatCurrency(row("Efectivo").ToString)
            ElseIf Rpago = "T.CREDITO" Then 'TARJETA CREDITO REGRESA DINERO A LA TARJETA
                Rpagomonto = FormatCurrency(row("Tcredito").ToString)
            ElseIf Rpago = "CHEQUE" Then ' CHEQUE REGRESA DINERO A LA CUENTA BANCARIA Y SUSPENDE EL CHEQUE DE LA POLIZAS
                Rpagomonto = FormatCurrency(row("Cheque").ToString)
                ' The poliza number is kept for cancelCHEQUEOC.
                RpolizaOC = row("poliza").ToString
            Else
                Rpagomonto = FormatCurrency(0)
            End If
        Next
        ' An empty NotaCredito means no note was used, so there is no credit to give back.
        If RNCN = "" Then
        Else
            regncreditoOC()   'FUNCION PARA REGISTRAR LA NOTA DE CREDITO EN DEVOLUCION
        End If
        ' The order and its t_OCREG lines are marked cancelled whether or not it was paid.
        cancelOC() 'FUNCION PARA CANCELAR LA ORDEN DE COMPRA
        ' Stock is reversed only when goods were received (Mercrecibida 1) and CheckBox3 on
        ' ordencompraalta is ticked; reginvOC with its default sign subtracts the received
        ' quantities.
        If mercrecibe = "1" Then
            If ordencompraalta.CheckBox3.Checked = True Then
                reginvOC() 'FUNCION QUE REGRESA LOS PRODUCTOS AL INVENTARIO
            End If
        End If
        ' When CheckBox2 is ticked, each paid branch fills NCProveedor with the currency code (0
        ' when RadioButton1 is checked, else 1), order number, the supplier ID and name that
        ' regNCmakeOC stores as IDProv and NomProv, the paid amount and a concept text, then opens
        ' it so a refund note can be saved. With CheckBox2 clear no form is opened.
        If Rpago = "EFECTIVO" Then
            If ordencompraalta.CheckBox2.Checked = True Then
                If ordencompraalta.RadioButton1.Checked Then
                    NCProveedor.Label9.Text = "0"
                Else
                    NCProveedor.Label9.Text = "1"
                End If
                NCProveedor.TextBox4.Text = OCdid
                NCProveedor.Label8.Text = ordencompraalta.Label30.Text
                NCProveedor.TextBox2.Text = ordencompraalta.ComboBox1.Text
                NCProveedor.TextBox3.Text = Rpagomonto
                NCProveedor.TextBox5.Text = "Por Cancelacion de Orden N° " & OCdid.ToString
                salirclick()
                MainMenu.TextBox1.Text = "ordencompra"
                MainMenu.Button1.Enabled = False 'Nuevo
                MainMenu.Button2.Enabled = False 'Modificar
                MainMenu.Button3.Enabled = False 'Eliminar
                MainMenu.Button4.Enabled = False 'Salir

                ' OCdid is reset before ordencompraalta is disposed; the order number has already
                ' been copied into NCProveedor.
                OCdid = 0
                ordencompraalta.Dispose()
                NCProveedor.MdiParent = MainMenu
                NCProveedor.StartPosition = "0,0"
                NCProveedor.Left = 0
                NCProveedor.Top = 0
                NCProveedor.Show()
            End If
        ElseIf Rpago = "T.CREDITO" Then
            If ordencompraalta.CheckBox2.Checked = True Then
                If ordencompraalta.RadioButton1.Checked Then
                    NCProveedor.Label9.Text = "0"
                Else
                    NCProveedor.Label9.Text = "1"
                End If
                NCProveedor.TextBox4.Text = OCdid
                NCProveedor.Label8.Text = ordencompraalta.Label30.Text
                NCProveedor.TextBox2.Text = ordencompraalta.ComboBox1.Text
                NCProveedor.TextBox3.Text = Rpagomonto
                NCProveedor.TextBox5.Text = "Por Cancelacion de Orden N° " & OCdid.ToString
                salirclick()
                MainMenu.TextBox1.Text = "ordencompra"
                MainMenu.Button1.Enabled = False 'Nuevo
                MainMenu.Button2.Enabled = False 'Modificar
                MainMenu.Button3.Enabled = False 'Eliminar
                MainMenu.Button4.Enabled = False 'Salir

                OCdid = 0
                ordencompraalta.Dispose()
                NCProveedor.MdiParent = MainMenu
                NCProveedor.StartPosition = "0,0"
                NCProveedor.Left = 0
                NCProveedor.Top = 0
                NCProveedor.Show()
            End If
        ElseIf Rpago = "CHEQUE" Then
            If ordencompraalta.CheckBox2.Checked = True Then
                If ordencompraalta.RadioButton1.Checked Then
                    NCProveedor.Label9.Text = "0"
                Else
                    NCProveedor.Label9.Text = "1"
                End If
                NCProveedor.TextBox4.Text = OCdid
                NCProveedor.Label8.Text = ordencompraalta.Label30.Text
                NCProveedor.TextBox2.Text = ordencompraalta.ComboBox1.Text
                NCProveedor.TextBox3.Text = Rpagomonto
                NCProveedor.TextBox5.Text = "Por Cancelacion de Orden N° " & OCdid.ToString
                salirclick()
                MainMenu.TextBox1.Text = "ordencompra"
                MainMenu.Button1.Enabled = False 'Nuevo
                MainMenu.Button2.Enabled = False 'Modificar
                MainMenu.Button3.Enabled = False 'Eliminar
                MainMenu.Button4.Enabled = False 'Salir

                OCdid = 0
                ordencompraalta.Dispose()
                NCProveedor.MdiParent = MainMenu
                NCProveedor.StartPosition = "0,0"
                NCProveedor.Left = 0
                NCProveedor.Top = 0
                NCProveedor.Show()
            End If
            ' The cheque's poliza is cancelled whether or not a refund note is opened.
            cancelCHEQUEOC()
        Else
            ' An unpaid order has nothing to refund, so the order list reopens filtered from one
            ' month back to today; AddMonths keeps the day but clamps it to the last day of a
            ' shorter month.
            Dim fechatoday, fecha3 As String
            fechatoday = ""
            fecha3 = ""
            fechatoday = DateTime.Today.ToString("yyyy/MM/dd")
            Dim fecha2 As Date = CDate(fechatoday)
            fecha2 = fecha2.AddMonths(-1)
            fecha3 = fecha2.ToString("yyyy/MM/dd")

            salirclick()
            MainMenu.TextBox1.Text = "ordencompra"
            MainMenu.Button1.Enabled = True 'Nuevo
            MainMenu.Button2.Enabled = True 'Modificar
            MainMenu.Button3.Enabled = False 'Eliminar
            MainMenu.Button4.Enabled = True 'Salir

            OCdid = 0
            ordencompraalta.Dispose()
            ordencompra.Hide()
            ordencompra.DateTimePicker1.Text = fecha3
            ordencompra.DateTimePicker2.Text = fechatoday
            monestatus()
            ordencompra.MdiParent = MainMenu
            ordencompra.StartPosition = "0,0"
            ordencompra.Left = 0
            ordencompra.Top = 0
            ordencompra.Show()
            ordencompra.WindowState = FormWindowState.Maximized
            OClist()
        End If
    End Sub

    ''' <summary>
    ''' Gives back the note credit that order OCdid consumed: the amount logged in
    ''' t_notacreditoprovDETALLE is subtracted from the note's CantUtilizada, the detail rows are
    ''' marked 1 and the note is reopened with Estado 0. Example: 1000 used and 600 logged for this
    ''' order leave 400 used.
    ''' </summary>
    Public Sub regncreditoOC()
        Dim dt As New DataTable
        Dim montocanc, cantnc As Decimal
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.CommandText = "SELECT * from t_notacreditoprovDETALLE where IDOrdenCompra = '" & OCdid & "'"
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_notacreditoprovDETALLE where IDOrdenCompra = '" & OCdid & "'"
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        ' If several detail rows match, only the last one's Monto is kept; with none, montocanc
        ' stays 0.
        For Each row As DataRow In dt.Rows
            montocanc = FormatCurrency(row("Monto").ToString)
        Next
        ' dt is reused for the note query, so its rows are cleared first.
        dt.Rows.Clear()

        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.CommandText = "SELECT * from t_notacreditoprov where ID = ?"
            oleComando.Parameters.AddWithValue("?", RNCN)
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_notacreditoprov where ID = @nota"
            sqlcomando.Parameters.AddWithValue("@nota", RNCN)
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        ' A note ID that no longer exists leaves everything unchanged, the detail rows included.
        If dt.Rows.Count = 0 Then Exit Sub
        For Each row As DataRow In dt.Rows
            cantnc = FormatCurrency(row("CantUtilizada").ToString)
        Next

        Dim cantutil As Decimal = FormatCurrency(cantnc - montocanc)
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            oleComando.Connection = DBACC
            ' The same command runs both statements; the note parameter is added only for the
            ' second one, since the first has no markers.
            oleComando.CommandText = "UPDATE t_notacreditoprovDETALLE SET Estado = '1' where IDOrdenCompra = '" & OCdid & "'"
            oleComando.ExecuteNonQuery()
            oleComando.CommandText = "UPDATE t_notacreditoprov SET CantUtilizada = '" & cantutil & "', Estado = '0' where ID = ?"
            oleComando.Parameters.AddWithValue("?", RNCN)
            oleComando.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "UPDATE t_notacreditoprovDETALLE SET Estado = '1' where IDOrdenCompra = '" & OCdid & "'"
            sqlcomando.ExecuteNonQuery()
            sqlcomando.CommandText = "UPDATE t_notacreditoprov SET CantUtilizada = '" & cantutil & "', Estado = '0' where ID = @nota"
            sqlcomando.Parameters.AddWithValue("@nota", RNCN)
            sqlcomando.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Takes the received quantities of order OCdid (t_OCREG rows with tipo 2) back out of stock,
    ''' or with signo 1 puts them in as the goods arrive (recibeOC). It uses the branch column named
    ''' "suc" plus ordencompraalta.Label33. Example: stock 40 and received 12 leave 28, or 52.
    ''' </summary>
    Public Sub reginvOC(Optional signo As Integer = -1)
        Dim dt, dt2 As New DataTable
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.CommandText = "SELECT * from t_OCREG where ID = '" & OCdid & "' and tipo = '2'"
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_OCREG where ID = '" & OCdid & "' and tipo = '2'"
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        For Each row As DataRow In dt.Rows
            Dim cantterm, cantidadant, cantdev As Integer
            Dim codart As String
            cantterm = 0
            cantdev = 0
            codart = row("codigoart").ToString
            ' Val reads the leading number in the quantity text, and gives 0 when there is none.
            cantidadant = Val(row("cantidad").ToString)
            ' dt2 is reused for each product, so it is cleared before each lookup.
            dt2.Clear()
            If TIPCON = 1 Then
                Dim oleComando As New OleDb.OleDbCommand
                Dim oleAdapta As New OleDb.OleDbDataAdapter
                oleComando.CommandText = "SELECT * from t_productos where Codigo = ?"
                oleComando.Parameters.AddWithValue("?", codart)
                oleComando.Connection = DBACC
                oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
                oleAdapta.Fill(dt2)
            Else
                Dim sqlcomando As New SqlClient.SqlCommand
                Dim sqladapta As New SqlClient.SqlDataAdapter
                sqlcomando.CommandText = "SELECT * from t_productos where Codigo = @codigo"
                sqlcomando.Parameters.AddWithValue("@codigo", codart)
                sqlcomando.Connection = BDEXP
                sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
                sqladapta.Fill(dt2)
            End If
            ' Reads the stock in the branch column named suc plus Label33; the product code must
            ' exist in t_productos for Rows(0) to be there.
            cantterm = Val(dt2.Rows(0)("suc" & ordencompraalta.Label33.Text & "").ToString)
            cantdev = cantterm + signo * cantidadant
            ' The column name is taken from the loaded table, so only a column that exists in
            ' t_productos can be written, and any ] in the name is doubled inside the brackets.
            Dim columnasuc As String = "[" & dt2.Columns("suc" & ordencompraalta.Label33.Text & "").ColumnName.Replace("]", "]]") & "]"
            If TIPCON = 1 Then
                Dim oleComando As New OleDb.OleDbCommand
                oleComando.Connection = DBACC
                ' The new quantity is written as text, and the product row is chosen by the Codigo
                ' parameter.
                oleComando.CommandText = "UPDATE t_productos SET " & columnasuc & " = '" & cantdev & "' where Codigo = ?"
                oleComando.Parameters.AddWithValue("?", codart)
                oleComando.ExecuteNonQuery()
            Else
                Dim sqlcomando As New SqlClient.SqlCommand
                sqlcomando.Connection = BDEXP
                sqlcomando.CommandText = "UPDATE t_productos SET " & columnasuc & " = '" & cantdev & "' where Codigo = @codigo"
                sqlcomando.Parameters.AddWithValue("@codigo", codart)
                sqlcomando.ExecuteNonQuery()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores the note filled in on NCProveedor as a new t_notacreditoprov row with Cantutilizada 0
    ''' and Estado 0, so provcombonotas offers it, then reopens the order list for the last month
    ''' and disposes NCProveedor. nprovcreditoidCK calls it once the ID is known to be free.
    ''' </summary>
    Public Sub regNCmakeOC()
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleComando.CommandText = " INSERT INTO t_notacreditoprov (" &
     "[Caja]," &
     "[ID]," &
     "[IDProv]," &
     " [NomProv]," &
     " [Cantutilizada]," &
     " [CantTotal]," &
     " [Fecha]," &
     " [Concepto]," &
     " [Observaciones]," &
     " [Estado]," &
     " [MonedaPago]" &
     ") Values (" &
     "'" & SERIAL & "'," &
     "?," &
     "?," &
     "?," &
     "'0',?," &
     "?," &
     "?," &
     "?,'0',?)"
            ' The eight parameters follow the marker order: ID, IDProv, NomProv, CantTotal, Fecha,
            ' Concepto, Observaciones, MonedaPago.
            oleComando.Parameters.AddWithValue("?", NCProveedor.TextBox1.Text)
            oleComando.Parameters.AddWithValue("?", NCProveedor.Label8.Text)
            oleComando.Parameters.AddWithValue("?", NCProveedor.TextBox2.Text)
            oleComando.Parameters.AddWithValue("?", FormatCurrency(NCProveedor.TextBox3.Text))
            oleComando.Parameters.AddWithValue("?", NCProveedor.DateTimePicker1.Text)
            oleComando.Parameters.AddWithValue("?", NCProveedor.TextBox5.Text)
            oleComando.Parameters.AddWithValue("?", NCProveedor.TextBox6.Text)
            oleComando.Parameters.AddWithValue("?", NCProveedor.Label9.Text)
            oleComando.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqlcomando.CommandText = " INSERT INTO t_notacreditoprov (" &
     "[Caja]," &
     "[ID]," &
     "[IDProv]," &
     " [NomProv]," &
     " [Cantutilizada]," &
     " [CantTotal]," &
     " [Fecha]," &
     " [Concepto]," &
     " [Observaciones]," &
     " [Estado]," &
     " [MonedaPago]" &
     ") Values (" &
     "'" & SERIAL & "'," &
     "@id," &
     "@idprov," &
     "@nomprov," &
     "'0',@canttotal," &
     "@fecha," &
     "@concepto," &
     "@observaciones,'0',@monedapago)"
            sqlcomando.Parameters.AddWithValue("@canttotal", FormatCurrency(NCProveedor.TextBox3.Text))
            sqlcomando.Parameters.AddWithValue("@fecha", NCProveedor.DateTimePicker1.Text)
            sqlcomando.Parameters.AddWithValue("@monedapago", NCProveedor.Label9.Text)
            sqlcomando.Parameters.AddWithValue("@id", NCProveedor.TextBox1.Text)
            sqlcomando.Parameters.AddWithValue("@idprov", NCProveedor.Label8.Text)
            sqlcomando.Parameters.AddWithValue("@nomprov", NCProveedor.TextBox2.Text)
            sqlcomando.Parameters.AddWithValue("@concepto", NCProveedor.TextBox5.Text)
            sqlcomando.Parameters.AddWithValue("@observaciones", NCProveedor.TextBox6.Text)
            sqlcomando.ExecuteNonQuery()
        End If

        ' The order list reopens filtered from one month before today to today.
        Dim fechatoday, fecha3 As String
        fechatoday = ""
        fecha3 = ""
        fechatoday = DateTime.Today.ToString("yyyy/MM/dd")
        Dim fecha2 As Date = CDate(fechatoday)
        fecha2 = fecha2.AddMonths(-1)
        fecha3 = fecha2.ToString("yyyy/MM/dd")
        salirclick()
        MainMenu.TextBox1.Text = "ordencompra"
        MainMenu.Button1.Enabled = True 'Nuevo
        MainMenu.Button2.Enabled = True 'Modificar
        MainMenu.Button3.Enabled = False 'Eliminar
        MainMenu.Button4.Enabled = True 'Salir

        OCdid = 0
        ordencompra.Hide()
        ordencompra.DateTimePicker1.Text = fecha3
        ordencompra.DateTimePicker2.Text = fechatoday
        monestatus()
        ordencompra.MdiParent = MainMenu
        ordencompra.StartPosition = "0,0"
        ordencompra.Left = 0
        ordencompra.Top = 0
        ordencompra.Show()
        OClist()
        NCProveedor.Dispose()
    End Sub

    ''' <summary>
    ''' Marks order OCdid cancelled in t_OCDetalle and in its t_OCREG lines, which takes it out of
    ''' the queries that filter on cancelada 0.
    ''' </summary>
    Public Sub cancelOC()
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            oleComando.Connection = DBACC
            oleComando.CommandText = "UPDATE t_OCDetalle SET cancelada = '1' where ID = '" & OCdid & "'"
            oleComando.ExecuteNonQuery()
            oleComando.CommandText = "UPDATE t_OCREG SET cancelada = '1' where ID = '" & OCdid & "'"
            oleComando.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "UPDATE t_OCDetalle SET cancelada = '1' where ID = '" & OCdid & "'"
            sqlcomando.ExecuteNonQuery()
            sqlcomando.CommandText = "UPDATE t_OCREG SET cancelada = '1' where ID = '" & OCdid & "'"
            sqlcomando.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Saves the note from NCProveedor only when the ID in TextBox1 is not yet in
    ''' t_notacreditoprov; a taken ID shows a warning and leaves the form open so the ID can be
    ''' corrected.
    ''' </summary>
    Public Sub nprovcreditoidCK()
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            Dim oleAdapta As New OleDb.OleDbDataAdapter
            oleComando.CommandText = "SELECT * from t_notacreditoprov where ID = ?"
            oleComando.Parameters.AddWithValue("?", NCProveedor.TextBox1.Text)
            oleComando.Connection = DBACC
            oleAdapta = New OleDb.OleDbDataAdapter(oleComando)
            oleAdapta.Fill(dt)
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            Dim sqladapta As New SqlClient.SqlDataAdapter
            sqlcomando.CommandText = "SELECT * from t_notacreditoprov where ID = @id"
            sqlcomando.Parameters.AddWithValue("@id", NCProveedor.TextBox1.Text)
            sqlcomando.Connection = BDEXP
            sqladapta = New SqlClient.SqlDataAdapter(sqlcomando)
            sqladapta.Fill(dt)
        End If
        If dt.Rows.Count = 0 Then
            regNCmakeOC()
        Else

            MsgBox("El Numero de ID que se escribio ya existe en la base de datos, favor de verificarlo", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Marks the poliza of the cancelled cheque payment as cancelled. It uses RpolizaOC as set by
    ''' cancelacompraprov; if the field was never set, an empty string is matched.
    ''' </summary>
    Public Sub cancelCHEQUEOC()
        If TIPCON = 1 Then
            Dim oleComando As New OleDb.OleDbCommand
            oleComando.Connection = DBACC
            oleComando.CommandText = "UPDATE t_polizas SET cancelada = '1' where PolizaNum = ?"
            oleComando.Parameters.AddWithValue("?", If(RpolizaOC, ""))
            oleComando.ExecuteNonQuery()
        Else
            Dim sqlcomando As New SqlClient.SqlCommand
            sqlcomando.Connection = BDEXP
            sqlcomando.CommandText = "UPDATE t_polizas SET cancelada = '1' where PolizaNum = @poliza"
            sqlcomando.Parameters.AddWithValue("@poliza", If(RpolizaOC, ""))
            sqlcomando.ExecuteNonQuery()
        End If
    End Sub

End Module
