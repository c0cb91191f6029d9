''' <summary>
''' Backs the cheque form: it loads the supplier filter, builds and fills the cheque list with
''' per-currency totals, marks cheques as collected, reprints a policy, and reads or writes a
''' cheque's observation note through a password form. Every query goes to one of two back ends
''' chosen by TIPCON: OleDb on DBACC when it is 1, SqlClient on BDEXP otherwise, with the same SQL
''' apart from positional ? versus named parameters. The column order set by chlistestru is the
''' layout that CHlist, colorlistCH and makecobrado depend on: PolizaNum at subitem 0, Cancelado at
''' 9 and Cobrado at 10. Reprinting passes the policy number and its order id between methods
''' through the shared numpoli and numOCpoli variables. Note editing passes the policy number from
''' leecomentarioCH to escribecomentarioCH through the password form's first text box.
''' </summary>
Module MODcheques
    Public CHdid As Integer

    Sub prov2CHlist()
        Dim dt As New DataTable
        ' TIPCON 1 selects the OleDb connection and any other value uses SqlClient. The adapter's
        ' Fill opens and closes the connection itself when it is closed.
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim adaptador As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_proveedores Order by Nombre ASC"
            cmd.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(cmd)
            adaptador.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adaptador As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_proveedores Order by Nombre ASC"
            cmd.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(cmd)
            adaptador.Fill(dt)
        End If

        Fcheques.ComboBox1.Items.Clear()
        Fcheques.ComboBox1.Items.Add("Mostrar Todos")

        'aqui es donde recorre los registros del datatable y me imprime cada uno en cada vuelta que da
        For Each row As DataRow In dt.Rows
            ' Each supplier's Nombre text is added as is, so a selection passed to CHlist must
            ' match t_polizas.AFavor exactly. Duplicate names appear twice.
            Fcheques.ComboBox1.Items.Add("" & row.Item("Nombre").ToString & "")
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the list with eleven detail columns sized from the form's current size.
    ''' ListView.Clear removes both items and columns, so calling this after CHlist empties the
    ''' list.
    ''' </summary>
    Sub chlistestru()
        Fcheques.ListView1.Clear()
        ' Reserves 1.25 times the combined header group and bottom panel heights. For example, an
        ' 800-pixel form with a 100 and a 60 pixel pair gives 800 - 160 * 1.25 = 600.
        Fcheques.ListView1.Height = Fcheques.Height - ((Fcheques.GroupBox1.Height + Fcheques.Panel4.Height) * 1.25)
        Dim x As Integer
        Dim col1 As New ColumnHeader()
        Dim col2 As New ColumnHeader()
        Dim col3 As New ColumnHeader()
        Dim col4 As New ColumnHeader()
        Dim col5 As New ColumnHeader()
        Dim col6 As New ColumnHeader()
        Dim col7 As New ColumnHeader()
        Dim col8 As New ColumnHeader()
        Dim col9 As New ColumnHeader()
        Dim col10 As New ColumnHeader()
        Dim col11 As New ColumnHeader()
        ' Widths are fractions of the form width, rounded when assigned to the Integer Width. A
        ' 1185-pixel form gives 100 for each 11.85 column and 1185 / 5.53 ≈ 214 for A Favor.
        x = Fcheques.Width
        col1.Text = "N°Poliza"
        col1.Width = (x / 11.85)
        col2.Text = "N°Cheque"
        col2.Width = (x / 11.85)
        col3.Text = "Banco"
        col3.Width = (x / 8.3)
        col4.Text = "A Favor"
        col4.Width = (x / 5.53)
        col5.Text = "Moneda"
        col5.Width = (x / 11.85)
        col6.Text = "Monto"
        col6.Width = (x / 11.85)
        col7.Text = "Creado"
        col7.Width = (x / 11.85)
        col8.Text = "Vence"
        col8.Width = (x / 11.85)
        col9.Text = "Concepto"
        col9.Width = (x / 9.22)
        ' Column positions matter: Cancelado is subitem 9 and Cobrado is subitem 10, matching the
        ' array order in CHlist and the indices read by colorlistCH and makecobrado.
        col10.Text = "Cancelado"
        col10.Width = (x / 11.85)
        col11.Text = "Cobrado"
        col11.Width = (x / 11.85)

        Fcheques.ListView1.Columns.Clear()
        Fcheques.ListView1.Columns.Add(col1)
        Fcheques.ListView1.Columns.Add(col2)
        Fcheques.ListView1.Columns.Add(col3)
        Fcheques.ListView1.Columns.Add(col4)
        Fcheques.ListView1.Columns.Add(col5)
        Fcheques.ListView1.Columns.Add(col6)
        Fcheques.ListView1.Columns.Add(col7)
        Fcheques.ListView1.Columns.Add(col8)
        Fcheques.ListView1.Columns.Add(col9)
        Fcheques.ListView1.Columns.Add(col10)
        Fcheques.ListView1.Columns.Add(col11)
        Fcheques.ListView1.View = View.Details
    End Sub
    ''' <summary>
    ''' Recolours every row from its status text. Cancelled (subitem 9 is SI) wins over collected
    ''' (subitem 10 is SI), and anything else shows as pending in yellow. cont advances with the
    ''' loop, so it always indexes the same item as r.
    ''' </summary>
    Sub colorlistCH()
        Dim cont As Integer = 0
        For Each r As ListViewItem In Fcheques.ListView1.Items
            If r.SubItems(9).Text = "SI" Then
                Fcheques.ListView1.Items.Item(cont).BackColor = Color.Coral
            Else
                If r.SubItems(10).Text = "SI" Then
                    Fcheques.ListView1.Items.Item(cont).BackColor = Color.Aqua
                Else
                    Fcheques.ListView1.Items.Item(cont).BackColor = Color.Yellow
                End If
            End If
            cont = cont + 1
        Next
    End Sub
    ''' <summary>
    ''' Reloads the cheque list for the chosen date range and supplier, applies the two checkbox
    ''' filters to what is shown, and writes six totals split by status and currency. The totals
    ''' cover every fetched row, including rows the checkboxes hide.
    ''' </summary>
    Sub CHlist()
        Dim cancelados, cobrados, pendientes, canceladosD, cobradosD, pendientesD As Decimal
        Dim cancel, cobr As String
        Dim dt As New DataTable
        Dim factual, finicial As String
        factual = ""
        finicial = ""
        ' Dates are passed as the pickers' display text, so the comparison against Fechahecho
        ' depends on how each back end converts that text.
        factual = Fcheques.DateTimePicker2.Text
        finicial = Fcheques.DateTimePicker1.Text
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim adaptador As New OleDb.OleDbDataAdapter
            ' Either the fixed entry or an empty box drops the supplier condition. Any other text
            ' must equal AFavor exactly.
            If Fcheques.ComboBox1.Text = "Mostrar Todos" Or Fcheques.ComboBox1.Text = "" Then
                cmd.CommandText = "SELECT * from t_polizas where Fechahecho>= ? AND Fechahecho <= ? ORDER BY IDAUTO DESC"
                ' OleDb binds ? markers by position, so parameters must be added in the order the
                ' markers appear. The names given here are ignored.
                cmd.Parameters.AddWithValue("@finicial", finicial)
                cmd.Parameters.AddWithValue("@factual", factual)
            Else
                cmd.CommandText = "SELECT * from t_polizas where Fechahecho>= ? AND Fechahecho <= ? AND AFavor = ? ORDER BY IDAUTO DESC"
                cmd.Parameters.AddWithValue("@finicial", finicial)
                cmd.Parameters.AddWithValue("@factual", factual)
                cmd.Parameters.AddWithValue("@afavor", Fcheques.ComboBox1.Text)
            End If
            cmd.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(cmd)
            adaptador.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adaptador As New SqlClient.SqlDataAdapter
            If Fcheques.ComboBox1.Text = "Mostrar Todos" Or Fcheques.ComboBox1.Text = "" Then
                cmd.CommandText = "SELECT * from t_polizas where Fechahecho>= @finicial AND Fechahecho <= @factual ORDER BY IDAUTO DESC"
                cmd.Parameters.AddWithValue("@finicial", finicial)
                cmd.Parameters.AddWithValue("@factual", factual)
            Else
                cmd.CommandText = "SELECT * from t_polizas where Fechahecho>= @finicial AND Fechahecho <= @factual AND AFavor = @afavor ORDER BY IDAUTO DESC"
                cmd.Parameters.AddWithValue("@finicial", finicial)
                cmd.Parameters.AddWithValue("@factual", factual)
                cmd.Parameters.AddWithValue("@afavor", Fcheques.ComboBox1.Text)
            End If
            cmd.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(cmd)
            adaptador.Fill(dt)
        End If

        Fcheques.ListView1.Items.Clear()

        'aqui es donde recorre los registros del datatable y me imprime cada uno en cada vuelta que da
        Dim cont_list As Integer = 0
        For Each row As DataRow In dt.Rows
            cobr = row.Item("cobrado").ToString
            cancel = row.Item("Cancelada").ToString
            ' A TipoMoneda of 1 means dollars. Every other value, including empty, is counted and
            ' shown as pesos.
            Dim moneda As String = row.Item("TipoMoneda").ToString
            If moneda = "1" Then
                moneda = "DOLARES"
            Else
                moneda = "PESOS"
            End If

            ' A cancelled cheque counts only toward the cancelled total, whatever its Cobrado
            ' flag. Only uncancelled cheques are split into collected and pending.
            If cancel = "1" Then
                If moneda = "DOLARES" Then
                    ' Each running total adds Val of the Monto text and passes the sum through
                    ' FormatCurrency, and that string is converted back to Decimal on assignment.
                    ' Val reads the number at the start of the text and stops at the first
                    ' character it cannot use.
                    canceladosD = FormatCurrency(System.Convert.ToDouble(canceladosD) + Val(row.Item("Monto").ToString))
                Else
                    cancelados = FormatCurrency(System.Convert.ToDouble(cancelados) + Val(row.Item("Monto").ToString))
                End If
                ' For cancelled rows cobr keeps the raw Cobrado value rather than becoming SI or
                ' NO, and that raw text is what appears in the Cobrado column.
                cancel = "SI"
            Else
                cancel = "NO"
                If cobr = "1" Then
                    If moneda = "DOLARES" Then
                        cobradosD = FormatCurrency(System.Convert.ToDouble(cobradosD) + Val(row.Item("Monto").ToString))
                    Else
                        cobrados = FormatCurrency(System.Convert.ToDouble(cobrados) + Val(row.Item("Monto").ToString))
                    End If
                    cobr = "SI"
                Else
                    If moneda = "DOLARES" Then
                        pendientesD = FormatCurrency(System.Convert.ToDouble(pendientesD) + Val(row.Item("Monto").ToString))
                    Else
                        pendientes = FormatCurrency(System.Convert.ToDouble(pendientes) + Val(row.Item("Monto").ToString))
                    End If
                    cobr = "NO"
                End If
            End If

            ' The four checkbox blocks below never overlap. With neither box checked, only pending
            ' cheques (not cancelled, not collected) are listed. CheckBox1 adds cancelled ones,
            ' CheckBox2 adds collected ones, and both together list every row.
            If Fcheques.CheckBox1.Checked = False And Fcheques.CheckBox2.Checked = False Then

                If cancel = "SI" Then
                Else
                    If cobr = "NO" Then
                        ' cont_list equals the number of rows added so far, so it indexes the item
                        ' just added when its colour is set.
                        Fcheques.ListView1.Items.Add(New ListViewItem({row.Item("PolizaNum").ToString, row.Item("ChequeNum").ToString, row.Item("Chequebanco").ToString, row.Item("Afavor").ToString, moneda, FormatCurrency(row.Item("Monto").ToString), row.Item("Fechahecho").ToString, row.Item("Fechavence").ToString, row.Item("Concepto").ToString, cancel, cobr}))
                        If cancel = "SI" Then
                            Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Coral
                        Else
                            If cobr = "SI" Then
                                Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Aqua
                            Else
                                Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Yellow
                            End If
                        End If
                        cont_list = cont_list + 1
                    End If
                End If

            End If

            ' Lists cancelled rows plus pending rows; collected, uncancelled rows are skipped.
            If Fcheques.CheckBox1.Checked = True And Fcheques.CheckBox2.Checked = False Then
                If cancel = "SI" Then
                    Fcheques.ListView1.Items.Add(New ListViewItem({row.Item("PolizaNum").ToString, row.Item("ChequeNum").ToString, row.Item("Chequebanco").ToString, row.Item("Afavor").ToString, moneda, FormatCurrency(row.Item("Monto").ToString), row.Item("Fechahecho").ToString, row.Item("Fechavence").ToString, row.Item("Concepto").ToString, cancel, cobr}))
                    If cancel = "SI" Then
                        Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Coral
                    Else
                        If cobr = "SI" Then
                            Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Aqua
                        Else
                            Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Yellow
                        End If
                    End If
                    cont_list = cont_list + 1
                Else
                    If cobr = "NO" Then
                        Fcheques.ListView1.Items.Add(New ListViewItem({row.Item("PolizaNum").ToString, row.Item("ChequeNum").ToString, row.Item("Chequebanco").ToString, row.Item("Afavor").ToString, moneda, FormatCurrency(row.Item("Monto").ToString), row.Item("Fechahecho").ToString, row.Item("Fechavence").ToString, row.Item("Concepto").ToString, cancel, cobr}))
                        If cancel = "SI" Then
                            Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Coral
                        Else
                            If cobr = "SI" Then
                                Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Aqua
                            Else
                                Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Yellow
                            End If
                        End If
                        cont_list = cont_list + 1
                    End If
                End If
            End If

            ' Lists all uncancelled rows, whether collected or pending.
            If Fcheques.CheckBox1.Checked = False And Fcheques.CheckBox2.Checked = True Then
                If cancel = "SI" Then
                Else
                    Fcheques.ListView1.Items.Add(New ListViewItem({row.Item("PolizaNum").ToString, row.Item("ChequeNum").ToString, row.Item("Chequebanco").ToString, row.Item("Afavor").ToString, moneda, FormatCurrency(row.Item("Monto").ToString), row.Item("Fechahecho").ToString, row.Item("Fechavence").ToString, row.Item("Concepto").ToString, cancel, cobr}))
                    If cancel = "SI" Then
                        Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Coral
                    Else
                        If cobr = "SI" Then
                            Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Aqua
                        Else
                            Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Yellow
                        End If
                    End If
                    cont_list = cont_list + 1
                End If
            End If

            ' Every fetched row is listed.
            If Fcheques.CheckBox1.Checked = True And Fcheques.CheckBox2.Checked = True Then
                Fcheques.ListView1.Items.Add(New ListViewItem({row.Item("PolizaNum").ToString, row.Item("ChequeNum").ToString, row.Item("Chequebanco").ToString, row.Item("Afavor").ToString, moneda, FormatCurrency(row.Item("Monto").ToString), row.Item("Fechahecho").ToString, row.Item("Fechavence").ToString, row.Item("Concepto").ToString, cancel, cobr}))
                If cancel = "SI" Then
                    Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Coral
                Else
                    If cobr = "SI" Then
                        Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Aqua
                    Else
                        Fcheques.ListView1.Items.Item(cont_list).BackColor = Color.Yellow
                    End If
                End If
                cont_list = cont_list + 1
            End If

        Next
        ' Recolouring repeats what each block already set. Any exception it raises is shown
        ' instead of stopping the totals below from being written.
        Try
            colorlistCH()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Labels 9, 10 and 13 hold pesos pending, collected and cancelled. Labels 14, 15 and 16
        ' hold the same three totals for dollars.
        Fcheques.Label9.Text = FormatCurrency(pendientes)
        Fcheques.Label10.Text = FormatCurrency(cobrados)

        Fcheques.Label13.Text = FormatCurrency(cancelados)
        Fcheques.Label14.Text = FormatCurrency(pendientesD)

        Fcheques.Label15.Text = FormatCurrency(cobradosD)
        Fcheques.Label16.Text = FormatCurrency(canceladosD)
    End Sub
    ''' <summary>
    ''' Marks the checked, uncancelled cheques as collected, with one UPDATE per row keyed by the
    ''' PolizaNum in subitem 0. It then reloads the list, which also clears the check marks.
    ''' </summary>
    Sub makecobrado()
        If Fcheques.ListView1.CheckedItems.Count = 0 Then
            MsgBox("Selecciona los cheques de la lista que se desean situar como cobrados.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Anything other than OK on the confirmation leaves the data unchanged.
        Dim opcion = MsgBox("Estas seguro de situar los " & Fcheques.ListView1.CheckedItems.Count & " seleccionados como cobrados?", MsgBoxStyle.OkCancel)
        If opcion = vbOK Then

        Else
            Exit Sub
        End If

        For Each r As ListViewItem In Fcheques.ListView1.Items
            ' Rows whose Cancelado column reads SI are never marked collected, even when checked,
            ' so the count in the confirmation can exceed the number of rows updated.
            If r.SubItems(9).Text = "SI" Then
            Else
                If r.Checked = True Then
                    ' ExecuteNonQuery needs an open connection, unlike the adapter Fill used
                    ' elsewhere, so DBACC or BDEXP must already be open here.
                    If TIPCON = 1 Then
                        Dim REGpro2 As New OleDb.OleDbCommand
                        REGpro2.Connection = DBACC
                        REGpro2.CommandText = "UPDATE t_polizas SET Cobrado = '1' where PolizaNum = ?"
                        ' The WHERE clause updates every t_polizas row with this PolizaNum, not
                        ' only the listed one.
                        REGpro2.Parameters.AddWithValue("@pol", r.SubItems(0).Text)
                        REGpro2.ExecuteNonQuery()
                    Else
                        Dim REGpro2 As New SqlClient.SqlCommand
                        REGpro2.Connection = BDEXP
                        REGpro2.CommandText = "UPDATE t_polizas SET Cobrado = '1' where PolizaNum = @pol"
                        REGpro2.Parameters.AddWithValue("@pol", r.SubItems(0).Text)
                        REGpro2.ExecuteNonQuery()
                    End If
                End If
            End If
        Next
        CHlist()
    End Sub
    ''' <summary>
    ''' Looks up the policy typed in Fcheques.TextBox1, stores its number in numpoli and its order
    ''' id in numOCpoli, then hands over to reimprimirpoliza2.
    ''' </summary>
    Sub reimprimirpoliza()
        Dim dt As New DataTable
        numpoli = Fcheques.TextBox1.Text
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim adaptador As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_polizas where PolizaNum= ?"
            cmd.Parameters.AddWithValue("@pol", numpoli)
            cmd.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(cmd)
            adaptador.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adaptador As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_polizas where PolizaNum= @pol"
            cmd.Parameters.AddWithValue("@pol", numpoli)
            cmd.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(cmd)
            adaptador.Fill(dt)
        End If

        ' If several rows match, the last IDOC wins. If none match, nothing is printed.
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If
        For Each row As DataRow In dt.Rows
            numOCpoli = row.Item("IDOC").ToString
        Next
        reimprimirpoliza2()
    End Sub
    ''' <summary>
    ''' Finds the order detail rows whose ID equals numOCpoli, which reimprimirpoliza sets first,
    ''' and calls one print routine per row. A GYO of 1 selects SETPRINTPOLIZA and any other value
    ''' selects SETPRINTPOLIZAGASTO. No matching row prints nothing, and several matching rows print
    ''' once each.
    ''' </summary>
    Sub reimprimirpoliza2()
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim adaptador As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_OCDetalle where ID= ?"
            cmd.Parameters.AddWithValue("@id", numOCpoli)
            cmd.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(cmd)
            adaptador.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adaptador As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_OCDetalle where ID= @id"
            cmd.Parameters.AddWithValue("@id", numOCpoli)
            cmd.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(cmd)
            adaptador.Fill(dt)
        End If

        For Each row As DataRow In dt.Rows
            If row.Item("GYO").ToString = "1" Then
                SETPRINTPOLIZA()
            Else
                SETPRINTPOLIZAGASTO()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the note from the password form over the policy's Observaciones. It relies on
    ''' leecomentarioCH having put the policy number in TextBox1 and the current note in TextBox2,
    ''' which the user then edits.
    ''' </summary>
    Sub escribecomentarioCH()
        Dim pass As String = "<PASSWORD>"
        Dim dt As New DataTable
        Dim obs2, complem, pol As String
        pol = ""
        pol = PasswordCheques.TextBox1.Text
        If pol = "" Then
            MsgBox("Selecciona un registro primero", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim adaptador As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_polizas where  PolizaNum=?"
            cmd.Parameters.AddWithValue("@pol", pol)
            cmd.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(cmd)
            adaptador.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adaptador As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_polizas where  PolizaNum=@pol"
            cmd.Parameters.AddWithValue("@pol", pol)
            cmd.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(cmd)
            adaptador.Fill(dt)
        End If

        obs2 = dt.Rows(0).Item("Observaciones").ToString
        Dim PASS2 As String = PasswordCheques.TextBox3.Text
        ' A password is required only when the policy already has a note; a first note is written
        ' without one.
        If obs2 <> "" Then
            If pass <> PASS2 Then
                MsgBox("WRONG! Password", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' The stored text replaces the old note instead of appending to it: a timestamp line
        ' followed by the upper-cased note. Because TextBox2 starts out holding the old note, any
        ' earlier timestamp line stays in the new text, upper-cased.
        complem = "Fecha: " & System.DateTime.Now
        Dim nota As String
        nota = ""
        nota = PasswordCheques.TextBox2.Text
        ' An empty note box stores an empty string, which clears the observation.
        If nota = "" Then
            complem = ""
        Else
            complem = complem & vbCrLf & UCase(nota)
        End If
        Try
            If TIPCON = 1 Then
                Dim REGpro As New OleDb.OleDbCommand
                REGpro.Connection = DBACC
                REGpro.CommandText = "UPDATE t_polizas SET Observaciones = ? where PolizaNum = ?"
                REGpro.Parameters.AddWithValue("@obs", complem)
                REGpro.Parameters.AddWithValue("@pol", pol)
                REGpro.ExecuteNonQuery()
            Else
                Dim REGpro As New SqlClient.SqlCommand
                REGpro.Connection = BDEXP
                REGpro.CommandText = "UPDATE t_polizas SET Observaciones = @obs where PolizaNum = @pol"
                REGpro.Parameters.AddWithValue("@obs", complem)
                REGpro.Parameters.AddWithValue("@pol", pol)
                REGpro.ExecuteNonQuery()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The form is disposed after the update attempt even if the update failed. The earlier
        ' exits for a missing policy or a wrong password leave the form open for another try.
        PasswordCheques.Dispose()
    End Sub
    ''' <summary>
    ''' Loads the note of the policy typed in Fcheques.TextBox1 into the password form. It puts the
    ''' policy number in TextBox1 for escribecomentarioCH to use, clears the password box, and shows
    ''' the form.
    ''' </summary>
    Sub leecomentarioCH()
        Dim obs As String
        Dim dt As New DataTable
        Dim pol As String = ""
        pol = Fcheques.TextBox1.Text
        If pol = "" Then
            MsgBox("Selecciona un registro primero", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            Dim adaptador As New OleDb.OleDbDataAdapter
            cmd.CommandText = "SELECT * from t_polizas where  PolizaNum=?"
            cmd.Parameters.AddWithValue("@pol", pol)
            cmd.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(cmd)
            adaptador.Fill(dt)
        Else
            Dim cmd As New SqlClient.SqlCommand
            Dim adaptador As New SqlClient.SqlDataAdapter
            cmd.CommandText = "SELECT * from t_polizas where  PolizaNum=@pol"
            cmd.Parameters.AddWithValue("@pol", pol)
            cmd.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(cmd)
            adaptador.Fill(dt)
        End If
        ' An empty box and an unknown number both give the same message. When several rows match,
        ' only the first row's note is shown.
        If dt.Rows.Count = 0 Then
            MsgBox("Selecciona un registro primero", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        obs = dt.Rows(0).Item("Observaciones").ToString
        PasswordCheques.TextBox1.Text = pol
        PasswordCheques.TextBox2.Text = obs
        PasswordCheques.TextBox3.Text = ""
        PasswordCheques.Show()
    End Sub
End Module
