Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Components
Imports System.Drawing.Printing
''' <summary>
''' Customer-credit screen logic. Every routine reads and writes the pagoscliente form directly.
''' TIPCON = 1 selects the OleDb connection DBACC; any other value uses the SqlClient connection
''' BDEXP.
''' </summary>
Module MODreppagos
#Region "TEMPFXP"
    ''' <summary>
    ''' These fields carry the arguments for regresasaldocliente. SITPAGADOSALL sets both right
    ''' before each call.
    ''' </summary>
    Private idcliente As String
    ''' <summary>
    ''' Both fields are module-level, so they keep their values after SITPAGADOSALL finishes.
    ''' regresasaldocliente reads whatever was assigned last, so only the assign-then-call order in
    ''' the loop ties each amount to the right client.
    ''' </summary>
    Private montocliente As Decimal
#End Region
    ''' <summary>
    ''' Records one payment against the credit selected on the form. TextBox3 is the Caja, TextBox4
    ''' the document ID, and TextBox9 the type text. TextBox5 is the sale total, TextBox6 the amount
    ''' already paid, and TextBox2 the client balance.
    ''' </summary>
    Public Sub makeabon()
        ' The year-first pattern keeps stored dates in chronological order when sorted as text.
        ' The '/' in a .NET custom format becomes the current culture's date separator.
        Dim sfecha As String = Date.Today.ToString("yyyy/MM/dd")
        ' A non-numeric entry clears the box and stops before any database work.
        If IsNumeric(pagoscliente.TextBox8.Text) Then
        Else
            ' IsNumeric accepts signed and decimal text. An entry such as -5 therefore passes this
            ' test and is refused later by the zero-or-negative check, not here.
            MsgBox("Favor de solo escribir valores numericos", MsgBoxStyle.Exclamation)
            pagoscliente.TextBox8.Focus()
            ' Clearing after Focus leaves the caret in an empty box, so the cashier retypes the
            ' whole amount instead of editing the rejected text.
            pagoscliente.TextBox8.Clear()
            Exit Sub
        End If
        Dim mabon As Decimal
        ' Val reads only the leading numeric part of the text and always treats '.' as the decimal
        ' point, whatever the culture. CDec then turns its Double result into a Decimal for the
        ' exact arithmetic that follows.
        mabon = CDec(Val(pagoscliente.TextBox8.Text))
        ' Math.Round rounds half to even by default, so 10.125 becomes 10.12 and 10.135 becomes
        ' 10.14.
        mabon = Math.Round(mabon, 2)
        ' The rounded amount is written back so the cashier sees the value that will be stored.
        pagoscliente.TextBox8.Text = mabon
        ' mape is the amount already paid on this credit, as last loaded into TextBox6.
        Dim mape As Decimal
        ' mtotal is the full sale total from TextBox5. Every comparison below uses it, and so does
        ' the balance reduction on settlement.
        Dim mtotal As Decimal
        ' The new running total is built from what the form shows, not from a fresh read.
        ' creditopaglist must have filled TextBox5 and TextBox6 for the selected credit first.
        mape = CDec(Val(pagoscliente.TextBox6.Text))
        mtotal = CDec(Val(pagoscliente.TextBox5.Text))
        ' mnuevoabon is the running total after this payment. Comparing it with mtotal chooses
        ' between refusing, a partial payment and settlement.
        Dim mnuevoabon As Decimal
        ' Example: total 100, already paid 60. A payment of 30 gives 90 and stays open, 40 gives
        ' exactly 100 and settles, and 50 gives 110 and is refused.
        mnuevoabon = mabon + mape
        ' Zero and negative amounts are refused before any row is written.
        If mabon <= 0 Then
            ' This check comes after mnuevoabon is computed but before any branch that writes, so
            ' a zero or negative entry never reaches the database.
            MsgBox("No se puede abonar valores en cero o negativos.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only one write path runs. The "greater" case exits, the "less" case writes a partial
        ' payment, and the separate equality test below handles settlement.
        If mnuevoabon > mtotal Then
            ' Nothing has been written on this path yet. Exiting here also skips the form reset at
            ' the end, so the cashier can correct the amount in place.
            MsgBox("No se puede realizar la transaccion ya que el monto que se especifico es mayor al Total de venta")
            Exit Sub
        ElseIf mnuevoabon < mtotal Then
            ' OleDb matches '?' placeholders by position, so the AddWithValue calls must stay in
            ' the same order as the placeholders. The "?" names are not used.
            If TIPCON = 1 Then
                ' One command object serves both statements of the chosen branch, and its text and
                ' parameters are replaced between them.
                Dim cmdprod As New OleDbCommand
                cmdprod.Connection = DBACC
                ' The three texts are the same values pagoslist puts in the Tipo column. Each one
                ' picks the ID column (IDventa, IDRem or IDFact) used in both t_abonos and
                ' t_creditoDetalle.
                If pagoscliente.TextBox9.Text = "TICKET" Then
                    ' The payment row goes into t_abonos first, then the running total on the
                    ' credit row is replaced. That column is overwritten with mnuevoabon, not
                    ' incremented.
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDventa],[Abono], [Fecha]) Values (?,?,?,?)"
                    ' On this fresh command the list is already empty. The matching Clear before
                    ' the second statement is the one that stops the insert's four values from
                    ' being bound to the update.
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    ' CStr formats the Decimal with the current culture, so the payment goes to
                    ' the database as a string parameter rather than a numeric one.
                    cmdprod.Parameters.AddWithValue("?", CStr(mabon))
                    ' The date also goes as text, in the yyyy/MM/dd form built at the top of the
                    ' routine.
                    cmdprod.Parameters.AddWithValue("?", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = ? where Caja = ? AND IDventa = ?"
                    ' Without this Clear the four insert parameters would stay first in the list,
                    ' and the update's three placeholders would take Caja, ID and the payment in
                    ' that order.
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                ElseIf pagoscliente.TextBox9.Text = "REMISION" Then
                    ' The remision branch runs the same two statements as the ticket branch, keyed
                    ' on IDRem instead of IDventa.
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDRem],[Abono], [Fecha]) Values (?,?,?,?)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("?", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("?", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = ? where Caja = ? AND IDRem = ?"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                ElseIf pagoscliente.TextBox9.Text = "FACTURA" Then
                    ' The factura branch keys both statements on IDFact. Apart from that column it
                    ' matches the other two branches.
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDFact],[Abono], [Fecha]) Values (?,?,?,?)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("?", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("?", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = ? where Caja = ? AND IDFact = ?"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                End If
            Else
                ' SqlClient binds parameters by name, so here the names must match the @ markers
                ' in each statement, and the add order does not decide the binding.
                Dim cmdprod As New SqlCommand
                cmdprod.Connection = BDEXP
                If pagoscliente.TextBox9.Text = "TICKET" Then
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDventa],[Abono], [Fecha]) Values (@caja,@id,@abono,@fecha)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("@abono", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("@fecha", sfecha)
                    cmdprod.ExecuteNonQuery()
                    ' As in the OleDb branch, abonos receives the new running total rather than an
                    ' increment.
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = @abonos where Caja = @caja AND IDventa = @id"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@abonos", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                ElseIf pagoscliente.TextBox9.Text = "REMISION" Then
                    ' Same pair of statements as above, keyed on IDRem.
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDRem],[Abono], [Fecha]) Values (@caja,@id,@abono,@fecha)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("@abono", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("@fecha", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = @abonos where Caja = @caja AND IDRem = @id"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@abonos", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                ElseIf pagoscliente.TextBox9.Text = "FACTURA" Then
                    ' Same pair of statements, keyed on IDFact.
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDFact],[Abono], [Fecha]) Values (@caja,@id,@abono,@fecha)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("@abono", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("@fecha", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = @abonos where Caja = @caja AND IDFact = @id"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@abonos", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                End If
            End If
        End If
        ' Settlement path. It records the last payment, marks the credit paid with estado '1', and
        ' lowers the client balance.
        If mnuevoabon = mtotal Then
            ' This test is separate from the If above. It can only be true when neither the
            ' refusal nor the partial-payment branch ran, because those two cover the greater and
            ' less cases.
            If TIPCON = 1 Then
                Dim cmdprod As New OleDbCommand
                cmdprod.Connection = DBACC
                If pagoscliente.TextBox9.Text = "TICKET" Then
                    ' The final payment row is written exactly as on the partial path, so the
                    ' ListView2 history from abonolist shows it like any other payment.
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDventa],[Abono], [Fecha]) Values (?,?,?,?)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("?", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("?", sfecha)
                    cmdprod.ExecuteNonQuery()
                    ' Setting estado to '1' moves the credit from the open list built by pagoslist
                    ' to the history built by pagoshistorial.
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = ?, estado = '1' where Caja = ? AND IDventa = ?"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                    ' For tickets the sale table is keyed by its ID column. Credit and payment
                    ' rows use IDventa for the same value.
                    cmdprod.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = ? AND ID = ?"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                ElseIf pagoscliente.TextBox9.Text = "REMISION" Then
                    ' For remisiones the sale table is matched on IDRem, the same column name the
                    ' credit and payment rows use.
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDRem],[Abono], [Fecha]) Values (?,?,?,?)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("?", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("?", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = ?, estado = '1' where Caja = ? AND IDRem = ?"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                    ' Pagada = '1' flags the sale itself as paid, alongside estado = '1' on the
                    ' credit row.
                    cmdprod.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = ? AND IDRem = ?"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                ElseIf pagoscliente.TextBox9.Text = "FACTURA" Then
                    ' The factura branch follows the same three steps, keyed on IDFact in all
                    ' three tables.
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDFact],[Abono], [Fecha]) Values (?,?,?,?)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("?", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("?", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = ?, estado = '1' where Caja = ? AND IDFact = ?"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = ? AND IDFact = ?"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("?", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                End If
                ' The client balance changes only when a credit is fully paid, and it drops by the
                ' whole sale total. Example: balance 1500, sale total 400 gives 1100.
                Dim bala As Decimal
                Dim balan As Decimal
                ' TextBox2 holds the balance that clienteidsrch loaded and rounded. The new
                ' balance is computed from that shown figure, not from a fresh read of t_clientes.
                bala = CDec(Val(pagoscliente.TextBox2.Text))
                balan = bala - mtotal
                ' This update sits after the type checks, so it runs whenever the settlement path
                ' is taken. The same command object is reused with new text and parameters.
                cmdprod.CommandText = " UPDATE t_clientes SET Balance = ? where ID = ?"
                cmdprod.Parameters.Clear()
                ' Unlike regresasaldocliente, this path does not clamp the result at zero.
                ' Example: a shown balance of 300 and a sale total of 400 store -100.
                cmdprod.Parameters.AddWithValue("?", CStr(balan))
                ' Label4 holds the client ID that clienteidsrch set.
                cmdprod.Parameters.AddWithValue("?", pagoscliente.Label4.Text)
                cmdprod.ExecuteNonQuery()
            Else
                ' The SqlClient settlement path repeats the OleDb one with named parameters:
                ' payment row, credit row, sale flag, then client balance.
                Dim cmdprod As New SqlCommand
                cmdprod.Connection = BDEXP
                If pagoscliente.TextBox9.Text = "TICKET" Then
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDventa],[Abono], [Fecha]) Values (@caja,@id,@abono,@fecha)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("@abono", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("@fecha", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = @abonos, estado = '1' where Caja = @caja AND IDventa = @id"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@abonos", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                    ' As in the OleDb branch, tickets match t_ventasDetalle on its ID column.
                    cmdprod.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = @caja AND ID = @id"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                ElseIf pagoscliente.TextBox9.Text = "REMISION" Then
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDRem],[Abono], [Fecha]) Values (@caja,@id,@abono,@fecha)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("@abono", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("@fecha", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = @abonos, estado = '1' where Caja = @caja AND IDRem = @id"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@abonos", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                    ' Remision sales are matched on IDRem in t_ventasDetalle.
                    cmdprod.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = @caja AND IDRem = @id"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                ElseIf pagoscliente.TextBox9.Text = "FACTURA" Then
                    cmdprod.CommandText = " INSERT INTO t_abonos ([Caja],[IDFact],[Abono], [Fecha]) Values (@caja,@id,@abono,@fecha)"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.Parameters.AddWithValue("@abono", CStr(mabon))
                    cmdprod.Parameters.AddWithValue("@fecha", sfecha)
                    cmdprod.ExecuteNonQuery()
                    cmdprod.CommandText = " UPDATE t_creditoDetalle SET abonos = @abonos, estado = '1' where Caja = @caja AND IDFact = @id"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@abonos", CStr(mnuevoabon))
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                    ' Factura sales are matched on IDFact in t_ventasDetalle.
                    cmdprod.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = @caja AND IDFact = @id"
                    cmdprod.Parameters.Clear()
                    cmdprod.Parameters.AddWithValue("@caja", pagoscliente.TextBox3.Text)
                    cmdprod.Parameters.AddWithValue("@id", pagoscliente.TextBox4.Text)
                    cmdprod.ExecuteNonQuery()
                End If
                Dim bala As Decimal
                Dim balan As Decimal
                ' Same arithmetic as the OleDb path: the shown balance minus the full sale total.
                bala = CDec(Val(pagoscliente.TextBox2.Text))
                balan = bala - mtotal
                cmdprod.CommandText = " UPDATE t_clientes SET Balance = @balance where ID = @idcli"
                cmdprod.Parameters.Clear()
                cmdprod.Parameters.AddWithValue("@balance", CStr(balan))
                ' The client ID comes from Label4, set by clienteidsrch when the client was
                ' picked.
                cmdprod.Parameters.AddWithValue("@idcli", pagoscliente.Label4.Text)
                cmdprod.ExecuteNonQuery()
            End If
        End If
        ' The form is reset after either write path. It is also reset when TextBox9 holds none of
        ' the three types, in which case nothing was written. The refused "greater than total"
        ' case exits above and keeps the form as it was.
        pagoscliente.ListView1.Items.Clear()
        pagoscliente.ListView2.Items.Clear()
        pagoscliente.ComboBox1.Text = ""
        pagoscliente.TextBox1.Clear()
        pagoscliente.TextBox2.Clear()
        pagoscliente.TextBox3.Clear()
        pagoscliente.TextBox4.Clear()
        pagoscliente.TextBox5.Clear()
        pagoscliente.TextBox6.Clear()
        pagoscliente.TextBox7.Clear()
        pagoscliente.TextBox8.Clear()
        ' GroupBox2 stays disabled until creditopaglist has loaded totals for a newly selected
        ' credit.
        pagoscliente.GroupBox2.Enabled = False
        ' Assigning 0 to the Boolean Visible property converts to False.
        pagoscliente.GroupBox3.Visible = 0
    End Sub
    ''' <summary>
    ''' Lists the selected client's open credits, meaning those neither paid nor cancelled, then
    ''' refreshes the history list.
    ''' </summary>
    Public Sub pagoslist()
        Dim dtbprod As New DataTable
        ' The value read from Label4 is the client ID, and it filters t_creditoDetalle on
        ' IDCliente.
        Dim NAMCLI As String = pagoscliente.Label4.Text
        ' An empty label or its "ID" text means no client has been chosen.
        If NAMCLI = "" Or NAMCLI = "ID" Then
            ' On this exit the lists and totals are left as they were, and pagoshistorial is not
            ' called.
            MsgBox("No se encontro cliente")
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim cmdprod As New OleDbCommand
            Dim dataadaprod As New OleDbDataAdapter
            ' Oldest credits come first, by the autonumber IDAUTO.
            cmdprod.CommandText = "SELECT * from t_creditoDetalle where IDCliente = ? AND estado = '0' AND cancelada = '0' ORDER BY IDAUTO asc"
            ' The single positional parameter binds the client ID to IDCliente.
            cmdprod.Parameters.AddWithValue("?", NAMCLI)
            cmdprod.Connection = DBACC
            dataadaprod = New OleDbDataAdapter(cmdprod)
            ' Fill opens the connection if it is closed and closes it again afterwards, so the
            ' routine works whether or not DBACC is already open.
            dataadaprod.Fill(dtbprod)
        Else
            Dim cmdprod As New SqlCommand
            Dim dataadaprod As New SqlDataAdapter
            cmdprod.CommandText = "SELECT * from t_creditoDetalle where IDCliente = @idcli AND estado = '0' AND cancelada = '0' ORDER BY IDAUTO asc"
            cmdprod.Parameters.AddWithValue("@idcli", NAMCLI)
            cmdprod.Connection = BDEXP
            dataadaprod = New SqlDataAdapter(cmdprod)
            ' Same query through SqlClient, with the client ID bound by name.
            dataadaprod.Fill(dtbprod)
        End If
        ' Columns are added in the same order as the values in each item array below, with Caja
        ' first. Keep the two in step.
        pagoscliente.ListView1.Clear()
        Dim numberCol As New System.Windows.Forms.ColumnHeader
        Dim centrCol As New System.Windows.Forms.ColumnHeader
        Dim totalCol As New System.Windows.Forms.ColumnHeader
        Dim numberATM As New System.Windows.Forms.ColumnHeader
        Dim totalSist As New System.Windows.Forms.ColumnHeader
        Dim diference As New System.Windows.Forms.ColumnHeader
        numberCol.Text = "IDVenta"
        numberCol.Width = 90
        centrCol.Text = "Tipo"
        centrCol.Width = 90
        totalCol.Text = "Abonos"
        totalCol.Width = 90
        numberATM.Text = "Monto"
        numberATM.Width = 90
        totalSist.Text = "Fecha de Compra"
        totalSist.Width = 110
        diference.Text = "Caja"
        diference.Width = 110
        pagoscliente.ListView1.Columns.Clear()
        pagoscliente.ListView1.Columns.Add(diference)
        pagoscliente.ListView1.Columns.Add(numberCol)
        pagoscliente.ListView1.Columns.Add(centrCol)
        pagoscliente.ListView1.Columns.Add(totalCol)
        pagoscliente.ListView1.Columns.Add(numberATM)
        pagoscliente.ListView1.Columns.Add(totalSist)
        ' Columns and subitems are shown only in Details view.
        pagoscliente.ListView1.View = View.Details
        Dim mxmidprod As String
        Dim newabon As Decimal
        Dim mytotal As Decimal
        Dim tipoventa As String
        ' mxmidprod is declared outside the loop. A row whose ventatip is none of 0, 1 or 2 keeps
        ' the previous row's ID, or the empty string on the first row, and shows its raw ventatip
        ' text as the type.
        mxmidprod = ""
        pagoscliente.ListView1.Items.Clear()
        For Each dr As DataRow In dtbprod.Rows
            ' A null Abonos gives an empty string from ToString, and Val of that is 0, so an
            ' unpaid credit shows 0 rather than failing.
            newabon = CDec(Val(dr.Item("Abonos").ToString))
            newabon = Math.Round(newabon, 2)
            mytotal = CDec(Val(dr.Item("Monto").ToString))
            mytotal = Math.Round(mytotal, 2)
            ' The tests below compare this text with the numbers 0, 1 and 2, which converts the
            ' text to a number, so ventatip must hold numeric text.
            tipoventa = dr.Item("ventatip").ToString
            ' ventatip 0, 1 and 2 choose which ID column identifies the document: IDventa, IDRem
            ' or IDFact. TextBox9 later carries the matching text.
            If tipoventa = 0 Then
                mxmidprod = dr.Item("IDventa").ToString
                tipoventa = "TICKET"
            ElseIf tipoventa = 1 Then
                mxmidprod = dr.Item("IDRem").ToString
                tipoventa = "REMISION"
            ElseIf tipoventa = 2 Then
                mxmidprod = dr.Item("IDFact").ToString
                tipoventa = "FACTURA"
            End If
            ' newabon and mytotal are Decimal and become text here using the current culture.
            ' Fecha is shown exactly as stored.
            pagoscliente.ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {dr.Item("Caja").ToString, mxmidprod, tipoventa, newabon, mytotal, dr.Item("Fecha").ToString}))
        Next
        ' The totals are blanked so makeabon cannot use amounts from a credit that is no longer
        ' selected.
        pagoscliente.TextBox5.Text = ""
        pagoscliente.TextBox6.Text = ""
        pagoscliente.TextBox7.Text = ""
        ' pagoshistorial runs on the same Label4 value and also blanks TextBox5 to TextBox7.
        pagoshistorial()
    End Sub
    ''' <summary>
    ''' Lists the payments of the selected credit, then reloads its totals.
    ''' </summary>
    Public Sub abonolist()
        Dim dtbprod As New DataTable
        ' mdidventa holds the Caja from TextBox3 and middc the document ID from TextBox4. Both
        ' must belong to the credit picked in ListView1.
        Dim mdidventa As String = pagoscliente.TextBox3.Text
        Dim middc As String = pagoscliente.TextBox4.Text
        ' Without a document ID there is nothing to list, and the totals are not reloaded.
        If middc = "" Then
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim cmdprod As New OleDbCommand
            Dim dataadaprod As New OleDbDataAdapter
            ' TextBox9 picks the ID column in the same way as in makeabon.
            If pagoscliente.TextBox9.Text = "TICKET" Then
                ' Newest payments come first. With the yyyy/MM/dd text dates from makeabon, this
                ' order is chronological.
                cmdprod.CommandText = "SELECT * from t_abonos where Caja = ? AND IDventa = ? ORDER BY Fecha desc"
            ElseIf pagoscliente.TextBox9.Text = "REMISION" Then
                cmdprod.CommandText = "SELECT * from t_abonos where Caja = ? AND IDRem = ? ORDER BY Fecha desc"
            ElseIf pagoscliente.TextBox9.Text = "FACTURA" Then
                cmdprod.CommandText = "SELECT * from t_abonos where Caja = ? AND IDFact= ? ORDER BY Fecha desc"
            End If
            ' Caja is added first and the document ID second, matching the placeholder order in
            ' each of the three queries.
            cmdprod.Parameters.AddWithValue("?", mdidventa)
            cmdprod.Parameters.AddWithValue("?", middc)
            cmdprod.Connection = DBACC
            dataadaprod = New OleDbDataAdapter(cmdprod)
            dataadaprod.Fill(dtbprod)
        Else
            Dim cmdprod As New SqlCommand
            Dim dataadaprod As New SqlDataAdapter
            If pagoscliente.TextBox9.Text = "TICKET" Then
                cmdprod.CommandText = "SELECT * from t_abonos where Caja = @caja AND IDventa = @id ORDER BY Fecha desc"
            ElseIf pagoscliente.TextBox9.Text = "REMISION" Then
                cmdprod.CommandText = "SELECT * from t_abonos where Caja = @caja AND IDRem = @id ORDER BY Fecha desc"
            ElseIf pagoscliente.TextBox9.Text = "FACTURA" Then
                cmdprod.CommandText = "SELECT * from t_abonos where Caja = @caja AND IDFact= @id ORDER BY Fecha desc"
            End If
            cmdprod.Parameters.AddWithValue("@caja", mdidventa)
            cmdprod.Parameters.AddWithValue("@id", middc)
            cmdprod.Connection = BDEXP
            dataadaprod = New SqlDataAdapter(cmdprod)
            dataadaprod.Fill(dtbprod)
        End If
        ' Clear drops items and columns, and the two headers are rebuilt below.
        pagoscliente.ListView2.Clear()
        Dim numberCol As New System.Windows.Forms.ColumnHeader
        Dim centrCol As New System.Windows.Forms.ColumnHeader
        numberCol.Text = "Fecha"
        numberCol.Width = 90
        centrCol.Text = "Abono"
        centrCol.Width = 90
        pagoscliente.ListView2.Columns.Clear()
        pagoscliente.ListView2.Columns.Add(numberCol)
        pagoscliente.ListView2.Columns.Add(centrCol)
        pagoscliente.ListView2.View = View.Details
        Dim newabon As Decimal
        pagoscliente.ListView2.Items.Clear()
        For Each dr As DataRow In dtbprod.Rows
            ' A null Abono becomes 0 through Val, the same as in the credit lists.
            newabon = CDec(Val(dr.Item("Abono").ToString))
            newabon = Math.Round(newabon, 2)
            ' Fecha shows the stored text. For rows written by makeabon that is the yyyy/MM/dd
            ' date.
            pagoscliente.ListView2.Items.Add(New System.Windows.Forms.ListViewItem(New String() {dr.Item("Fecha").ToString, newabon}))
        Next
        ' Reloading the totals here keeps TextBox5 and TextBox6 current for the next makeabon.
        creditopaglist()
    End Sub
    ''' <summary>
    ''' Loads the total, paid amount and remaining balance of the selected credit into TextBox5,
    ''' TextBox6 and TextBox7.
    ''' </summary>
    Public Sub creditopaglist()
        Dim dtbprod As New DataTable
        ' TextBox3 supplies the Caja and TextBox4 the document ID. Together with TextBox9 they
        ' identify one credit.
        Dim miduid As String = pagoscliente.TextBox3.Text
        Dim midcredito As String = pagoscliente.TextBox4.Text
        If TIPCON = 1 Then
            Dim cmdprod As New OleDbCommand
            Dim dataadaprod As New OleDbDataAdapter
            ' This type selection mirrors abonolist but reads t_creditoDetalle instead of
            ' t_abonos.
            If pagoscliente.TextBox9.Text = "TICKET" Then
                ' Sorting by IDAUTO descending makes Rows(0) the newest row if a document has more
                ' than one credit row.
                cmdprod.CommandText = "SELECT * from t_creditoDetalle where Caja = ? AND IDventa = ? ORDER BY IDAUTO desc"
            ElseIf pagoscliente.TextBox9.Text = "REMISION" Then
                cmdprod.CommandText = "SELECT * from t_creditoDetalle where Caja = ? AND IDRem = ? ORDER BY IDAUTO desc"
            ElseIf pagoscliente.TextBox9.Text = "FACTURA" Then
                cmdprod.CommandText = "SELECT * from t_creditoDetalle where Caja = ? AND IDFact= ? ORDER BY IDAUTO desc"
            End If
            ' Caja binds first and the document ID second, in placeholder order.
            cmdprod.Parameters.AddWithValue("?", miduid)
            cmdprod.Parameters.AddWithValue("?", midcredito)
            cmdprod.Connection = DBACC
            dataadaprod = New OleDbDataAdapter(cmdprod)
            dataadaprod.Fill(dtbprod)
        Else
            Dim cmdprod As New SqlCommand
            Dim dataadaprod As New SqlDataAdapter
            If pagoscliente.TextBox9.Text = "TICKET" Then
                cmdprod.CommandText = "SELECT * from t_creditoDetalle where Caja = @caja AND IDventa = @id ORDER BY IDAUTO desc"
            ElseIf pagoscliente.TextBox9.Text = "REMISION" Then
                cmdprod.CommandText = "SELECT * from t_creditoDetalle where Caja = @caja AND IDRem = @id ORDER BY IDAUTO desc"
            ElseIf pagoscliente.TextBox9.Text = "FACTURA" Then
                cmdprod.CommandText = "SELECT * from t_creditoDetalle where Caja = @caja AND IDFact= @id ORDER BY IDAUTO desc"
            End If
            cmdprod.Parameters.AddWithValue("@caja", miduid)
            cmdprod.Parameters.AddWithValue("@id", midcredito)
            cmdprod.Connection = BDEXP
            dataadaprod = New SqlDataAdapter(cmdprod)
            dataadaprod.Fill(dtbprod)
        End If
        Dim myapprod As Decimal
        Dim mytotal As Decimal
        Dim mysaldo As Decimal
        ' Assumes at least one credit row matches the Caja, document ID and type shown on the
        ' form.
        myapprod = CDec(Val(dtbprod.Rows(0).Item("Abonos").ToString))
        ' Both figures are read from Rows(0) and are not rounded, unlike the values shown in the
        ' lists.
        mytotal = CDec(Val(dtbprod.Rows(0).Item("Monto").ToString))
        ' Example: Monto 500 and Abonos 200 leave a remaining balance of 300 in TextBox7.
        mysaldo = mytotal - myapprod
        ' The Decimal values are converted to text with the current culture, and makeabon later
        ' reads these boxes back with Val.
        pagoscliente.TextBox5.Text = mytotal
        pagoscliente.TextBox6.Text = myapprod
        ' TextBox7 is for display only here, because makeabon works from TextBox5 and TextBox6.
        pagoscliente.TextBox7.Text = mysaldo
        ' Payment entry is enabled only once the totals it depends on have been loaded.
        pagoscliente.GroupBox2.Enabled = True
    End Sub
    ''' <summary>
    ''' Fills the client picker with names in alphabetical order.
    ''' </summary>
    Public Sub combopagos()
        Dim dataprod As New DataTable
        If TIPCON = 1 Then
            Dim cmdprod As New OleDbCommand
            Dim dataadaprod As New OleDbDataAdapter
            ' All client rows come back sorted by name, and the loop below uses only ID and
            ' nombre.
            cmdprod.CommandText = "SELECT * from t_clientes order by Nombre asc"
            cmdprod.Connection = DBACC
            dataadaprod = New OleDbDataAdapter(cmdprod)
            dataadaprod.Fill(dataprod)
        Else
            Dim cmdprod As New SqlCommand
            Dim dataadaprod As New SqlDataAdapter
            cmdprod.CommandText = "SELECT * from t_clientes order by Nombre asc"
            cmdprod.Connection = BDEXP
            dataadaprod = New SqlDataAdapter(cmdprod)
            dataadaprod.Fill(dataprod)
        End If
        ' Items are cleared first so repeated calls do not add the same names twice.
        pagoscliente.ComboBox1.Items.Clear()
        For Each dr As DataRow In dataprod.Rows
            ' The client row with ID "0" is never offered in the picker.
            If dr.Item("ID").ToString = "0" Then

            Else
                ' The added text is just the name, and clienteidsrch later looks the client up by
                ' this exact text.
                pagoscliente.ComboBox1.Items.Add("" & dr.Item("nombre").ToString & "")
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resolves the picked name to a client, shows the credit limit and balance, and lists the
    ''' client's credits.
    ''' </summary>
    Public Sub clienteidsrch()
        Dim dataprod As New DataTable
        ' ComboBox1.Text is the picked or typed name.
        Dim bcliente As String = pagoscliente.ComboBox1.Text
        ' An empty name leaves the form as it is, with no message.
        If bcliente = "" Then
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim cmdprod As New OleDbCommand
            Dim dataadaprod As New OleDbDataAdapter
            ' The lookup is by name, so when names repeat, the first returned row decides the
            ' client. Text typed into the combo that matches no client leaves the table empty.
            cmdprod.CommandText = "SELECT * from t_clientes where nombre = ?"
            ' The name binds to the single placeholder.
            cmdprod.Parameters.AddWithValue("?", bcliente)
            cmdprod.Connection = DBACC
            dataadaprod = New OleDbDataAdapter(cmdprod)
            dataadaprod.Fill(dataprod)
        Else
            Dim cmdprod As New SqlCommand
            Dim dataadaprod As New SqlDataAdapter
            cmdprod.CommandText = "SELECT * from t_clientes where nombre = @nombre"
            cmdprod.Parameters.AddWithValue("@nombre", bcliente)
            cmdprod.Connection = BDEXP
            dataadaprod = New SqlDataAdapter(cmdprod)
            dataadaprod.Fill(dataprod)
        End If
        ' An empty result stops here before Label4 or the totals change, so the previously chosen
        ' client stays in effect.
        If dataprod.Rows.Count = 0 Then
            MsgBox("No se encontro cliente")
            Exit Sub
        End If
        ' Label4 must be set before pagoslist, which reads the client ID from it.
        pagoscliente.Label4.Text = dataprod.Rows(0).Item("ID").ToString
        Dim llimit As Decimal
        Dim tobal As Decimal
        ' Both figures are rounded to two decimals before display. makeabon later subtracts the
        ' sale total from the shown balance.
        llimit = CDec(Val(dataprod.Rows(0).Item("LimiteCredito").ToString))
        tobal = CDec(Val(dataprod.Rows(0).Item("Balance").ToString))
        llimit = Math.Round(llimit, 2)
        tobal = Math.Round(tobal, 2)
        ' TextBox1 gets the credit limit and TextBox2 the balance.
        pagoscliente.TextBox1.Text = llimit
        pagoscliente.TextBox2.Text = tobal
        ' The lists are filled before the terminal check, so a linked client's credits are still
        ' shown even though Button1 and Button5 are then disabled.
        pagoslist()
        ' A client tied to a portable terminal cannot have credit changes made here. Button1 and
        ' Button5 stay disabled until the IDTERMINAL field is empty.
        Dim idt As String = dataprod.Rows(0).Item("IDTERMINAL").ToString
        ' A null IDTERMINAL gives an empty string from ToString and so counts as not linked.
        If Not idt = "" Then
            MsgBox("Este cliente esta ligado a una terminal portatil, se requiere que sea desligado de ella para poder hacer cambios al credito", MsgBoxStyle.Information)
            ' Assigning 0 and 1 to the Boolean Enabled property converts to False and True.
            pagoscliente.Button1.Enabled = 0
            pagoscliente.Button5.Enabled = 0
        Else
            pagoscliente.Button1.Enabled = 1
            pagoscliente.Button5.Enabled = 1
        End If
    End Sub
    ''' <summary>
    ''' Lists the client's credits that are paid or cancelled. This complements the open list from
    ''' pagoslist.
    ''' </summary>
    Public Sub pagoshistorial()
        Dim dtbprod As New DataTable
        Dim NAMCLI As String = pagoscliente.Label4.Text
        ' When called from pagoslist this guard has already passed. It matters only when the
        ' routine is called on its own.
        If NAMCLI = "" Or NAMCLI = "ID" Then
            MsgBox("No se encontro cliente")
            Exit Sub
        End If
        If TIPCON = 1 Then
            Dim cmdprod As New OleDbCommand
            Dim dataadaprod As New OleDbDataAdapter
            ' The parentheses keep the OR inside the status test, so the client filter applies to
            ' both paid and cancelled rows.
            cmdprod.CommandText = "SELECT * from t_creditoDetalle where IDCliente = ? AND (estado = '1' OR cancelada = '1') ORDER BY IDAUTO asc"
            cmdprod.Parameters.AddWithValue("?", NAMCLI)
            cmdprod.Connection = DBACC
            dataadaprod = New OleDbDataAdapter(cmdprod)
            dataadaprod.Fill(dtbprod)
        Else
            Dim cmdprod As New SqlCommand
            Dim dataadaprod As New SqlDataAdapter
            cmdprod.CommandText = "SELECT * from t_creditoDetalle where IDCliente = @idcli AND (estado = '1' OR cancelada = '1') ORDER BY IDAUTO asc"
            cmdprod.Parameters.AddWithValue("@idcli", NAMCLI)
            cmdprod.Connection = BDEXP
            dataadaprod = New SqlDataAdapter(cmdprod)
            dataadaprod.Fill(dtbprod)
        End If
        ' Clear drops the previous items and columns, and eight headers are rebuilt below.
        pagoscliente.ListView3.Clear()
        Dim numberCol As New System.Windows.Forms.ColumnHeader
        Dim centrCol As New System.Windows.Forms.ColumnHeader
        Dim totalCol As New System.Windows.Forms.ColumnHeader
        Dim numberATM As New System.Windows.Forms.ColumnHeader
        Dim totalSist As New System.Windows.Forms.ColumnHeader
        Dim diference As New System.Windows.Forms.ColumnHeader
        Dim diferenc1 As New System.Windows.Forms.ColumnHeader
        Dim diferenc2 As New System.Windows.Forms.ColumnHeader
        numberCol.Text = "IDVenta"
        numberCol.Width = 70
        centrCol.Text = "Tipo"
        centrCol.Width = 80
        totalCol.Text = "Abonos"
        totalCol.Width = 90
        numberATM.Text = "Monto"
        numberATM.Width = 90
        totalSist.Text = "Fecha de Compra"
        totalSist.Width = 100
        diference.Text = "Caja"
        diference.Width = 150
        diferenc1.Text = "Pagada"
        diferenc1.Width = 80
        diferenc2.Text = "Cancelada"
        diferenc2.Width = 80
        pagoscliente.ListView3.Columns.Clear()
        pagoscliente.ListView3.Columns.Add(diference)
        pagoscliente.ListView3.Columns.Add(numberCol)
        pagoscliente.ListView3.Columns.Add(centrCol)
        pagoscliente.ListView3.Columns.Add(totalCol)
        pagoscliente.ListView3.Columns.Add(numberATM)
        pagoscliente.ListView3.Columns.Add(totalSist)
        ' The Pagada and Cancelada columns come last, matching the last two values in each item.
        pagoscliente.ListView3.Columns.Add(diferenc1)
        pagoscliente.ListView3.Columns.Add(diferenc2)
        pagoscliente.ListView3.View = View.Details
        Dim mxmidprod As String
        Dim newabon As Decimal
        Dim mytotal As Decimal
        Dim tipoventa As String
        Dim xxestado As String
        Dim xxcancelada As String
        mxmidprod = ""
        pagoscliente.ListView3.Items.Clear()
        For Each dr As DataRow In dtbprod.Rows
            newabon = CDec(Val(dr.Item("Abonos").ToString))
            newabon = Math.Round(newabon, 2)
            mytotal = CDec(Val(dr.Item("Monto").ToString))
            mytotal = Math.Round(mytotal, 2)
            tipoventa = dr.Item("ventatip").ToString
            ' estado and cancelada are read as text. The comparisons with 0 below convert them to
            ' numbers.
            xxestado = dr.Item("estado").ToString
            xxcancelada = dr.Item("cancelada").ToString
            ' Only a value of 0 shows as "NO". Any other stored value shows as "SI".
            If xxestado = 0 Then
                xxestado = "NO"
            Else
                xxestado = "SI"
            End If
            If xxcancelada = 0 Then
                xxcancelada = "NO"
            Else
                xxcancelada = "SI"
            End If
            ' The same ventatip mapping as pagoslist turns the code into a type name and picks the
            ' matching ID column.
            If tipoventa = 0 Then
                mxmidprod = dr.Item("IDventa").ToString
                tipoventa = "TICKET"
            ElseIf tipoventa = 1 Then
                mxmidprod = dr.Item("IDRem").ToString
                tipoventa = "REMISION"
            ElseIf tipoventa = 2 Then
                mxmidprod = dr.Item("IDFact").ToString
                tipoventa = "FACTURA"
            End If
            ' Each row carries the six pagoslist values plus the SI/NO texts for paid and
            ' cancelled.
            pagoscliente.ListView3.Items.Add(New System.Windows.Forms.ListViewItem(New String() {dr.Item("Caja").ToString, mxmidprod, tipoventa, newabon, mytotal, dr.Item("Fecha").ToString, xxestado, xxcancelada}))
        Next
        ' Because totals are blanked again here, a pagoslist call always ends with TextBox5 to
        ' TextBox7 empty until a credit is picked and creditopaglist runs.
        pagoscliente.TextBox5.Text = ""
        pagoscliente.TextBox6.Text = ""
        pagoscliente.TextBox7.Text = ""
    End Sub
    ''' <summary>
    ''' Marks every open credit of every client as paid. For each one it flags the sale, sets Abonos
    ''' to Monto, and lowers that client's balance.
    ''' </summary>
    Public Sub SITPAGADOSALL()
        ' idcajita holds the Caja of the current credit row.
        Dim idcajita As String
        ' contar counts credits fully processed. noactualizados counts rows skipped by type or by
        ' a failed sale update.
        Dim contar As Integer
        Dim noactualizados As Integer
        Dim FINME As New DataTable
        If TIPCON = 1 Then
            Dim cmdprod As New OleDbCommand
            Dim dataadaprod As New OleDbDataAdapter
            ' The query has no client filter, so every open credit in the table is settled in one
            ' run.
            cmdprod.CommandText = "SELECT * from t_creditoDetalle where estado='0' and cancelada='0'"
            cmdprod.Connection = DBACC
            dataadaprod = New OleDbDataAdapter(cmdprod)
            dataadaprod.Fill(FINME)
        Else
            Dim cmdprod As New SqlCommand
            Dim dataadaprod As New SqlDataAdapter
            cmdprod.CommandText = "SELECT * from t_creditoDetalle where estado='0' and cancelada='0'"
            cmdprod.Connection = BDEXP
            dataadaprod = New SqlDataAdapter(cmdprod)
            dataadaprod.Fill(FINME)
        End If
        ' reallyid keeps the document ID chosen by ventatip for the current row.
        Dim reallyid As String = ""
        Dim numberring As String
        Dim moneyring As Decimal
        noactualizados = 0
        contar = 0
        For Each dr As DataRow In FINME.Rows
            ' Here ventatip is compared as text with "0", "1" and "2". Any other text, such as an
            ' empty value, sends the row to the skip count.
            numberring = dr.Item("ventatip").ToString
            idcajita = dr.Item("Caja").ToString
            ' The full Monto becomes both the new Abonos and the amount taken off the client
            ' balance.
            moneyring = FormatCurrency(dr.Item("Monto").ToString)
            If numberring = "0" Then
                ' DataRow column lookup by name is case-insensitive, so IDVenta finds the IDventa
                ' column.
                reallyid = dr.Item("IDVenta").ToString
            ElseIf numberring = "1" Then
                reallyid = dr.Item("IDRem").ToString
            ElseIf numberring = "2" Then
                reallyid = dr.Item("IDFact").ToString
            Else
                ' Continue For skips the rest of the body, so contar is not incremented for this
                ' row.
                noactualizados = noactualizados + 1
                Continue For
            End If
            If TIPCON = 1 Then
                ' A new command is made for each credit row and reused for all of its statements.
                Dim accequip As New OleDbCommand
                accequip.Connection = DBACC
                ' The sale row is flagged first. If that fails, this credit is skipped before its
                ' credit row or the balance is touched.
                Try
                    ' The sale table is updated under the same ventatip choice as the credit
                    ' update below.
                    If numberring = "0" Then
                        ' Tickets match the sale table's ID column, while remisiones and facturas
                        ' match IDRem and IDFact.
                        accequip.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = ? AND ID = ?"
                        accequip.Parameters.Clear()
                        accequip.Parameters.AddWithValue("?", idcajita)
                        accequip.Parameters.AddWithValue("?", reallyid)
                        accequip.ExecuteNonQuery()
                    ElseIf numberring = "1" Then
                        accequip.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = ? AND IDRem = ?"
                        accequip.Parameters.Clear()
                        accequip.Parameters.AddWithValue("?", idcajita)
                        accequip.Parameters.AddWithValue("?", reallyid)
                        accequip.ExecuteNonQuery()
                    ElseIf numberring = "2" Then
                        accequip.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = ? AND IDFact = ?"
                        accequip.Parameters.Clear()
                        accequip.Parameters.AddWithValue("?", idcajita)
                        accequip.Parameters.AddWithValue("?", reallyid)
                        accequip.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    ' Only the sale update is inside the Try. An exception from the credit update
                    ' or from regresasaldocliente is not caught here and ends the whole run
                    ' without the summary message.
                    noactualizados = noactualizados + 1
                    Continue For
                End Try
                If numberring = "0" Then
                    ' Setting Abonos equal to Monto makes creditopaglist show a remaining balance
                    ' of zero for this credit.
                    accequip.CommandText = " UPDATE t_creditoDetalle SET estado = '1', Abonos = ?  where Caja = ? AND IDventa = ?"
                    accequip.Parameters.Clear()
                    ' The amount goes as text, as elsewhere in this module.
                    accequip.Parameters.AddWithValue("?", CStr(moneyring))
                    accequip.Parameters.AddWithValue("?", idcajita)
                    accequip.Parameters.AddWithValue("?", reallyid)
                    accequip.ExecuteNonQuery()
                ElseIf numberring = "1" Then
                    accequip.CommandText = " UPDATE t_creditoDetalle SET estado = '1', Abonos = ?  where Caja = ? AND IDRem = ?"
                    accequip.Parameters.Clear()
                    accequip.Parameters.AddWithValue("?", CStr(moneyring))
                    accequip.Parameters.AddWithValue("?", idcajita)
                    accequip.Parameters.AddWithValue("?", reallyid)
                    accequip.ExecuteNonQuery()
                ElseIf numberring = "2" Then
                    accequip.CommandText = " UPDATE t_creditoDetalle SET estado = '1', Abonos = ?  where Caja = ? AND IDFact = ?"
                    accequip.Parameters.Clear()
                    accequip.Parameters.AddWithValue("?", CStr(moneyring))
                    accequip.Parameters.AddWithValue("?", idcajita)
                    accequip.Parameters.AddWithValue("?", reallyid)
                    accequip.ExecuteNonQuery()
                End If
                ' These fields must be set before the call, because regresasaldocliente takes no
                ' parameters.
                idcliente = dr.Item("IDCliente").ToString
                montocliente = moneyring
                ' regresasaldocliente looks the client up again by ID and stores the reduced
                ' balance, clamped at zero.
                regresasaldocliente()

            Else
                ' The SqlClient branch follows the same order: sale flag inside a Try, then the
                ' credit row, then the client balance.
                Dim accequip As New SqlCommand
                accequip.Connection = BDEXP
                Try
                    If numberring = "0" Then
                        accequip.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = @caja AND ID = @id"
                        accequip.Parameters.Clear()
                        accequip.Parameters.AddWithValue("@caja", idcajita)
                        accequip.Parameters.AddWithValue("@id", reallyid)
                        accequip.ExecuteNonQuery()
                    ElseIf numberring = "1" Then
                        accequip.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = @caja AND IDRem = @id"
                        accequip.Parameters.Clear()
                        accequip.Parameters.AddWithValue("@caja", idcajita)
                        accequip.Parameters.AddWithValue("@id", reallyid)
                        accequip.ExecuteNonQuery()
                    ElseIf numberring = "2" Then
                        accequip.CommandText = " UPDATE t_ventasDetalle SET Pagada = '1' where Caja = @caja AND IDFact = @id"
                        accequip.Parameters.Clear()
                        accequip.Parameters.AddWithValue("@caja", idcajita)
                        accequip.Parameters.AddWithValue("@id", reallyid)
                        accequip.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    ' A failed sale update here is counted and the credit is left open, exactly as
                    ' in the OleDb branch.
                    noactualizados = noactualizados + 1
                    Continue For
                End Try
                If numberring = "0" Then
                    ' Abonos is set to the full Monto, the same as in the OleDb branch.
                    accequip.CommandText = " UPDATE t_creditoDetalle SET estado = '1', Abonos = @abonos  where Caja = @caja AND IDventa = @id"
                    accequip.Parameters.Clear()
                    accequip.Parameters.AddWithValue("@abonos", CStr(moneyring))
                    accequip.Parameters.AddWithValue("@caja", idcajita)
                    accequip.Parameters.AddWithValue("@id", reallyid)
                    accequip.ExecuteNonQuery()
                ElseIf numberring = "1" Then
                    accequip.CommandText = " UPDATE t_creditoDetalle SET estado = '1', Abonos = @abonos  where Caja = @caja AND IDRem = @id"
                    accequip.Parameters.Clear()
                    accequip.Parameters.AddWithValue("@abonos", CStr(moneyring))
                    accequip.Parameters.AddWithValue("@caja", idcajita)
                    accequip.Parameters.AddWithValue("@id", reallyid)
                    accequip.ExecuteNonQuery()
                ElseIf numberring = "2" Then
                    accequip.CommandText = " UPDATE t_creditoDetalle SET estado = '1', Abonos = @abonos  where Caja = @caja AND IDFact = @id"
                    accequip.Parameters.Clear()
                    accequip.Parameters.AddWithValue("@abonos", CStr(moneyring))
                    accequip.Parameters.AddWithValue("@caja", idcajita)
                    accequip.Parameters.AddWithValue("@id", reallyid)
                    accequip.ExecuteNonQuery()
                End If
                ' The fields are set just before the call, as in the OleDb branch.
                idcliente = dr.Item("IDCliente").ToString
                montocliente = moneyring
                regresasaldocliente()
            End If
            ' This line is reached only after the sale, credit and balance updates have all run
            ' for this row.
            contar = contar + 1
        Next
        ' Example: with ten open credits and one failed sale update, the skip message shows 1. The
        ' nine credits that did update are not counted in that message.
        If noactualizados = 0 Then
            MsgBox("Se Actualizaron " & contar & " Registros.", MsgBoxStyle.Information)
        Else
            MsgBox("Se omitieron la actualizacion de " & noactualizados & " Registros. Favor de Verificar...", MsgBoxStyle.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Subtracts montocliente from the balance of client idcliente. When no client matches, nothing
    ''' is updated.
    ''' </summary>
    Public Sub regresasaldocliente()
        ' FINME here holds the matching client rows and is separate from the table of the same
        ' name in SITPAGADOSALL.
        Dim FINME As New DataTable
        If TIPCON = 1 Then
            Dim cmdprod As New OleDbCommand
            Dim dataadaprod As New OleDbDataAdapter
            ' The client is found by idcliente, which the caller sets before the call.
            cmdprod.CommandText = "SELECT * from t_clientes where ID=?"
            cmdprod.Parameters.AddWithValue("?", idcliente)
            cmdprod.Connection = DBACC
            dataadaprod = New OleDbDataAdapter(cmdprod)
            dataadaprod.Fill(FINME)
        Else
            Dim cmdprod As New SqlCommand
            Dim dataadaprod As New SqlDataAdapter
            cmdprod.CommandText = "SELECT * from t_clientes where ID=@idcli"
            cmdprod.Parameters.AddWithValue("@idcli", idcliente)
            cmdprod.Connection = BDEXP
            dataadaprod = New SqlDataAdapter(cmdprod)
            dataadaprod.Fill(FINME)
        End If
        Dim xnewb As Decimal
        Dim newbalance As Decimal
        ' With no matching row the loop body never runs. If more than one row shares the ID, each
        ' computes from its own balance, and the last update stored wins.
        For Each dr As DataRow In FINME.Rows
            ' FormatCurrency turns the balance into currency text, which is then converted back to
            ' a Decimal for the subtraction.
            xnewb = FormatCurrency(dr.Item("Balance").ToString)
            newbalance = xnewb - montocliente
            ' The balance never goes below zero. Example: a balance of 300 minus 450 is stored as
            ' 0, not -150.
            If newbalance < 0 Then
                newbalance = 0
            End If
            If TIPCON = 1 Then
                Dim accequip As New OleDbCommand
                accequip.Connection = DBACC
                accequip.CommandText = " UPDATE t_clientes SET Balance = ?  where ID = ?"
                ' Balance binds first and the client ID second, in placeholder order.
                accequip.Parameters.AddWithValue("?", CStr(newbalance))
                accequip.Parameters.AddWithValue("?", idcliente)
                accequip.ExecuteNonQuery()
            Else
                Dim accequip As New SqlCommand
                accequip.Connection = BDEXP
                ' Same update through SqlClient, with named parameters.
                accequip.CommandText = " UPDATE t_clientes SET Balance = @balance  where ID = @idcli"
                accequip.Parameters.AddWithValue("@balance", CStr(newbalance))
                accequip.Parameters.AddWithValue("@idcli", idcliente)
                accequip.ExecuteNonQuery()
            End If
        Next
    End Sub

End Module
