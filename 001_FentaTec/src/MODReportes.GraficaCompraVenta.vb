Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Management

Partial Module MODReportes

    ''' <summary>
    ''' Totals sales and purchases for each month of the year picked in graficayear. Each month's
    ''' totals go to row ID = month number in t_graficas1, and the yearly sums go to row ID 1 of
    ''' t_graficas. Each UPDATE is committed on its own. If any query fails partway, the months
    ''' already written keep their new values and the later rows keep whatever they held before.
    ''' </summary>
    Public Sub calculacompraventa()
        ' neto holds the running total for one month and one side at a time, first sales and then
        ' purchases. Val returns a Double, so each addition is done in Double and the result is
        ' converted back to Decimal when it is stored. The compiler allows that implicit narrowing
        ' only when Option Strict is off.
        Dim neto As Decimal = 0
        ' One DataTable is shared by all twenty-four queries. The first Fill creates its
        ' MonedaPago and Neto columns from the result set. Clear later removes only rows and keeps
        ' those columns, so each following Fill adds its rows into the same columns by name.
        Dim tablaprecios As New DataTable
        ' filprecios is the loop variable of every row loop below. It holds the current sales row
        ' or the current purchase row, depending on which query last filled the table.
        Dim filprecios As DataRow
        ' monedaventa holds the current row's currency code as text. The tests against "0" and "1"
        ' are therefore string comparisons, not numeric ones.
        Dim monedaventa As String
        ' These two sums run across all twelve months and are never reset inside the method. They
        ' reach the database only once, in the t_graficas updates at the end, after every month
        ' has been added.
        Dim sumaventas, sumacompras As Decimal
        sumaventas = 0
        sumacompras = 0
        ' f is set to t + 1 in each block. It is used to build the first day of the following
        ' month, and the current month's last day is taken from that.
        Dim f As Integer
        ' t is the month number. It sets the month in Fecha1 and the progress bar value. The
        ' literal ID in each UPDATE of that month's block is written by hand and is not built from
        ' t.
        Dim t As Integer
        ' sept holds the formatted last day of month t. It is the upper bound of both the sales
        ' query and the purchase query of that month.
        Dim sept As String
        ' Fecha1 is kept as text and holds the first day of month t. It is the lower bound of both
        ' queries of that month.
        Dim Fecha1 As String
        ' Fecha2 is the last day of month t as a Date. Its only use is to be formatted into sept.
        Dim Fecha2 As Date
        Dim ano As Integer
        ' Val reads only the leading number of the picker's text, so that text has to start with
        ' the year. If the text starts with anything that is not a digit, ano is 0 and every date
        ' string below starts with "0/".
        ano = Val(graficayear.DateTimePicker1.Text)
        ' January starts the sequence. Unlike the later months, there is no Clear or neto reset
        ' before its sales query, because tablaprecios is still new and neto was set to 0 where it
        ' was declared.
        t = 1
        ' For January f is 2, so the end date is built from the first of February minus one day.
        ' For ano 2024 that gives 2024/01/31.
        f = t + 1
        ' For months 1 to 9 a "0" is added by hand so the month has two digits, for example
        ' "2024/01/01". This matches the two-digit month that sept gets from its "MM" format.
        Fecha1 = ano.ToString & "/" & "0" & t.ToString & "/" & "01"

        ' The end of the month is the first day of the next month minus one day, so month length
        ' and leap years come from DateTime. For ano 2024 and t 2, "2024/3/01" becomes 2024/02/29.
        ' The string is parsed with the current culture, which has to read a year-first date.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        ' In a .NET custom format, "/" stands for the current culture's date separator. On a
        ' culture whose separator is "-", sept becomes "2024-02-29", while Fecha1 is built by hand
        ' and always uses "/". Both bounds are compared in the same query, so they only share a
        ' form where the culture's separator is "/".
        sept = Fecha2.ToString("yyyy/MM/dd")
        ' Setting ProgressBar.Value outside Minimum..Maximum throws ArgumentOutOfRangeException.
        ' The bar's range must cover 1 to 12 because t runs through every month.
        graficayear.ProgressBar1.Value = t
        ' TIPCON 1 selects the OleDb path on DBACC, and any other value selects SqlClient on
        ' BDEXP. Every query and update below keeps the same pair of branches with identical SQL,
        ' so a change to one branch has to be made in the other as well.
        If TIPCON = 1 Then
            ' The command and adapter are declared inside each branch, so each branch has its own
            ' cm and da, and both go out of scope at End If.
            Dim cm As New OleDbCommand

            Dim da As New OleDbDataAdapter
            ' Only rows whose Cancelada is '0' are counted. Both bounds include their end points,
            ' so the first and last day of the month both fall inside the range.
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            ' DBACC is the OleDb connection that this method shares with the rest of the program.
            ' This method never opens or closes it itself.
            cm.Connection = DBACC

            ' The adapter built from cm takes it as its SelectCommand, so Fill runs exactly the
            ' text and connection set on cm above.
            da = New OleDbDataAdapter(cm)
            ' Fill opens a closed connection itself and closes it again afterwards, so the SELECTs
            ' work with a closed connection. The UPDATEs below do not.
            da.Fill(tablaprecios)
        Else
            ' This branch takes the same steps as the OleDb branch, with SqlClient types against
            ' BDEXP.
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        ' When the month has no matching rows, the loop body never runs and neto stays 0. The
        ' UPDATE below then writes 0 into that month's row and replaces whatever it held before.
        For Each filprecios In tablaprecios.Rows
            ' ToString turns the code into text whatever the column's type. The value therefore
            ' has to render exactly as "0" or "1" to be counted.
            monedaventa = filprecios("MonedaPago").ToString
            ' With RadioButton1 checked, only rows with MonedaPago "0" are summed, and otherwise
            ' only rows with "1". A row with any other code, or with a null code, is counted under
            ' neither choice.
            If graficayear.RadioButton1.Checked = True Then
                ' The radio button is read again on every row. Nothing in this method changes it,
                ' so all rows and all months of one run use the same currency choice.
                If monedaventa = "0" Then


                    ' Neto is read through its text. A DBNull gives "" and Val turns that into 0,
                    ' so null amounts add nothing. Val always treats "." as the decimal point and
                    ' stops at a comma, so "1234,50" adds 1234 and not 1234.5.
                    neto = neto + Val(filprecios("Neto").ToString)

                End If
            Else
                ' Example: rows with MonedaPago "1" and Neto "200" and "50.5" add up to 250.5 when
                ' RadioButton1 is not checked. A row coded "0" in the same month is skipped.
                If monedaventa = "1" Then


                    neto = neto + Val(filprecios("Neto").ToString)

                End If
            End If
        Next
        ' The month's sales total is added to the yearly sum before neto is reset. This order
        ' keeps each month counted exactly once. For example, January 100 and February 250 give
        ' sumaventas 350.
        sumaventas = sumaventas + neto
        ' The month's sales figure is written as soon as it is known, before the purchase query
        ' runs. If the purchase query then fails, this sales value stays stored.
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' This is an UPDATE and not an insert, so t_graficas1 must already hold rows with IDs
            ' 1 to 12. Otherwise the month's value is silently not stored, and ExecuteNonQuery
            ' just affects 0 rows. ExecuteNonQuery also needs DBACC or BDEXP to be open already.
            ' neto is turned into text with the current culture, so the stored text may carry "."
            ' or "," as its decimal mark.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 1"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 1"
            cmd.ExecuteNonQuery()
        End If

        ' Fill appends rows to the table it is given. Without this Clear, the purchase query would
        ' add its rows to the sales rows still in tablaprecios, and the loop below would count
        ' sales as purchases.
        tablaprecios.Clear()


        ' neto is shared by sales and purchases, so it is reset here. Otherwise the sales total
        ' would be carried into the purchase total for the same month.
        neto = 0
        ' Purchases follow the same two-branch pattern as sales. Only the table, t_OCDETALLE, and
        ' its date column, FechaCompra, differ.
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            ' Purchases use the same Fecha1 and sept that were computed for this month's sales, so
            ' the two figures always cover the same days.
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            ' tablaprecios was emptied but kept its columns, so the purchase rows go into the same
            ' MonedaPago and Neto columns that the sales query created.
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        ' The purchase loop uses the same currency filter and the same Val parsing as the sales
        ' loop, so both figures of a month are in the same currency and parsed the same way.
        For Each filprecios In tablaprecios.Rows
            ' DataRow column lookup by name ignores case when no column matches exactly, so
            ' "Monedapago" finds the MonedaPago column returned by the query.
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        ' Example: purchases of 80 in January and 120 in February give sumacompras 200 once the
        ' February block has run this step.
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' The purchase total goes to COMPRAS in the same row that received VENTAS above. After
            ' this step, row 1 holds both January figures.
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 1"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 1"
            cmd.ExecuteNonQuery()
        End If
        ' From here on, the same steps repeat for each month t. Each month sets its date range,
        ' resets tablaprecios and neto, runs sales then purchases, and writes to row ID = t. The
        ' literal ID in each UPDATE has to match t.
        t = 2
        ' For February f is 3. The end date is the first of March minus one day, which gives
        ' February 28, or February 29 in a leap year.
        f = t + 1
        ' With t 2 and ano 2024 this gives "2024/02/01".
        Fecha1 = ano.ToString & "/" & "0" & t.ToString & "/" & "01"
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)
        sept = Fecha2.ToString("yyyy/MM/dd")
        ' This Clear removes January's purchase rows, which are still in the table. Without it
        ' those rows would be counted again as February sales.
        tablaprecios.Clear()
        ' At this point neto still holds January's purchase total. Resetting it keeps that amount
        ' out of February's sales.
        neto = 0
        ' From here on the bar shows 2 while February is being computed, so the value marks the
        ' month in progress and not the months already finished.
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        ' sumaventas now holds January's and February's sales together. For example, 100 and 250
        ' give 350.
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' The literal 2 here has to equal t. If it did not, February's sales would overwrite
            ' another month's row.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 2"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 2"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' After this step, row 2 holds both February figures, and sumacompras covers two
            ' months of purchases.
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 2"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 2"
            cmd.ExecuteNonQuery()
        End If
        ' The March block repeats February's steps with t 3. tablaprecios and neto are cleared
        ' before its queries, as in every block from February on.
        t = 3
        f = t + 1
        ' With ano 2024 this gives "2024/03/01", still with a "0" added because 3 has one digit.
        Fecha1 = ano.ToString & "/" & "0" & t.ToString & "/" & "01"

        ' f is 4, so "2024/4/01" minus one day gives 2024/03/31.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        ' The bar moves to 3, a quarter of the way through a 1 to 12 range.
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        ' With January 100, February 250 and no March sales, sumaventas stays at 350 here, and row
        ' 3 gets VENTAS '0'.
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' March's sales go to row 3. If that row does not exist, nothing is written and no
            ' error is raised.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 3"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 3"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' Row 3 receives March's purchases, counted over the same dates as March's sales.
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 3"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 3"
            cmd.ExecuteNonQuery()
        End If

        ' The April block repeats the same steps with t 4.
        t = 4
        f = t + 1
        ' With ano 2024 this gives "2024/04/01".
        Fecha1 = ano.ToString & "/" & "0" & t.ToString & "/" & "01"

        ' f is 5, so "2024/5/01" minus one day gives 2024/04/30. The 30-day length comes from
        ' DateTime, not from any month table in this code.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' April's sales go to row 4. The value written is neto as text, for example '1234.5'.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 4"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 4"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 4"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 4"
            cmd.ExecuteNonQuery()
        End If

        ' The May block repeats the same steps with t 5.
        t = 5
        f = t + 1
        Fecha1 = ano.ToString & "/" & "0" & t.ToString & "/" & "01"

        ' f is 6, so "2024/6/01" minus one day gives 2024/05/31.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' May's sales go to row 5. Rows 1 to 4 already hold their new values, whatever happens
            ' from here on.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 5"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 5"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 5"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 5"
            cmd.ExecuteNonQuery()
        End If


        ' The June block repeats the same steps with t 6. At the halfway point the bar shows 6.
        t = 6
        f = t + 1
        Fecha1 = ano.ToString & "/" & "0" & t.ToString & "/" & "01"

        ' f is 7, so "2024/7/01" minus one day gives 2024/06/30.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' June's sales go to row 6, and June's purchases go to the same row below.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 6"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 6"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 6"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 6"
            cmd.ExecuteNonQuery()
        End If


        ' The July block repeats the same steps with t 7.
        t = 7
        f = t + 1
        Fecha1 = ano.ToString & "/" & "0" & t.ToString & "/" & "01"

        ' f is 8, so "2024/8/01" minus one day gives 2024/07/31.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' July's sales go to row 7.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 7"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 7"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 7"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 7"
            cmd.ExecuteNonQuery()
        End If



        ' The August block repeats the same steps with t 8.
        t = 8
        f = t + 1
        Fecha1 = ano.ToString & "/" & "0" & t.ToString & "/" & "01"

        ' f is 9, so "2024/9/01" minus one day gives 2024/08/31. July and August both end on day
        ' 31 because DateTime supplies each month's length.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' August's sales go to row 8.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 8"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 8"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 8"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 8"
            cmd.ExecuteNonQuery()
        End If

        ' September is the last block that still adds a "0" to the month.
        t = 9
        f = t + 1
        ' With ano 2024 this gives "2024/09/01". A "0" is still needed because 9 has one digit.
        Fecha1 = ano.ToString & "/" & "0" & t.ToString & "/" & "01"

        ' f is 10, so "2024/10/01" minus one day gives 2024/09/30.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' September's sales go to row 9.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 9"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 9"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 9"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 9"
            cmd.ExecuteNonQuery()
        End If

        ' October is the first block whose month already has two digits.
        t = 10
        f = t + 1
        ' From October on, t already has two digits, so no "0" is added. This gives "2024/10/01"
        ' and not "2024/010/01". Any month code copied from the earlier blocks needs this change.
        Fecha1 = ano.ToString & "/" & t.ToString & "/" & "01"

        ' f is 11, so "2024/11/01" minus one day gives 2024/10/31.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' October's sales go to row 10.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 10"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 10"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 10"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 10"
            cmd.ExecuteNonQuery()
        End If

        ' The November block repeats the October form, with no "0" added to the month.
        t = 11
        f = t + 1
        ' With ano 2024 this gives "2024/11/01".
        Fecha1 = ano.ToString & "/" & t.ToString & "/" & "01"

        ' f is 12, so "2024/12/01" minus one day gives 2024/11/30. This is the last block whose
        ' end date is built from f.
        Fecha2 = Convert.ToDateTime((ano.ToString & "/" & f.ToString & "/" & "01")).AddDays(-1)

        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' November's sales go to row 11.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 11"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 11"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 11"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 11"
            cmd.ExecuteNonQuery()
        End If
        ' December is the last month and the only block whose end date uses the next year.
        t = 12
        f = t + 1
        ' With ano 2024 this gives "2024/12/01".
        Fecha1 = ano.ToString & "/" & t.ToString & "/" & "01"

        ' There is no month 13, so the December end date comes from January 1 of the next year
        ' minus one day. For 2024 this parses "2025/01/01" and gives 2024/12/31, so f is not part
        ' of this date.
        Fecha2 = Convert.ToDateTime(((ano + 1).ToString & "/01/" & "01")).AddDays(-1)

        ' On a culture whose date separator is "/", this gives "2024/12/31", which closes the
        ' year's range.
        sept = Fecha2.ToString("yyyy/MM/dd")
        tablaprecios.Clear()
        neto = 0
        ' The bar reaches 12 here, before December's queries run, so it shows full while the last
        ' month is still being computed.
        graficayear.ProgressBar1.Value = t
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_ventasDetalle where Cancelada = '0' AND Fechaventa >= '" & Fecha1 & "' AND Fechaventa <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("MonedaPago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        ' After this step sumaventas equals the sum of the twelve VENTAS values written in this
        ' run, for the chosen currency only.
        sumaventas = sumaventas + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' December's sales go to row 12, the last monthly row this method writes.
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 12"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET VENTAS = '" & neto & "' where ID = 12"
            cmd.ExecuteNonQuery()
        End If

        tablaprecios.Clear()


        neto = 0
        If TIPCON = 1 Then
            Dim cm As New OleDbCommand
            Dim da As New OleDbDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"
            cm.Connection = DBACC

            da = New OleDbDataAdapter(cm)
            da.Fill(tablaprecios)
        Else
            Dim cm As New SqlCommand
            Dim da As New SqlDataAdapter
            cm.CommandText = "SELECT MonedaPago,Neto from t_OCDETALLE where Cancelada = '0' AND FechaCompra >= '" & Fecha1 & "' AND FechaCompra <= '" & sept & "'"

            cm.Connection = BDEXP
            da = New SqlDataAdapter(cm)
            da.Fill(tablaprecios)
        End If
        For Each filprecios In tablaprecios.Rows
            monedaventa = filprecios("Monedapago").ToString
            If graficayear.RadioButton1.Checked = True Then
                If monedaventa = "0" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            Else
                If monedaventa = "1" Then
                    neto = neto + Val(filprecios("Neto").ToString)
                End If
            End If
        Next
        ' After this step sumacompras equals the sum of the twelve COMPRAS values written in this
        ' run.
        sumacompras = sumacompras + neto
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 12"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            cmd.CommandText = "UPDATE t_graficas1 SET COMPRAS = '" & neto & "' where ID = 12"
            cmd.ExecuteNonQuery()
        End If
        'guarda la sumatoria de las compras y las ventas

        Dim moneda As String
        ' The label follows the same radio button as the sums. PESOS goes with MonedaPago "0" and
        ' DOLARES with "1", so the label always names the currency that was totaled.
        If graficayear.RadioButton1.Checked = True Then
            ' PESOS goes with the "0" filter that every loop used while RadioButton1 was checked.
            moneda = "PESOS"
        Else
            ' DOLARES is chosen whenever RadioButton1 is not checked, which matches the "1" filter
            ' used in every loop in that case.
            moneda = "DOLARES"
        End If

        ' The yearly totals are written last. If any earlier query or update throws, these two
        ' statements never run, row ID '1' of t_graficas keeps its previous sums, and Timer1 is
        ' left as it was.
        If TIPCON = 1 Then
            Dim cmd As New OleDbCommand
            cmd.Connection = DBACC
            ' This also only updates, so t_graficas must already hold the row with ID '1'. Both
            ' statements write the same MONEDA value, so running them in either order leaves the
            ' same label.
            cmd.CommandText = "UPDATE t_graficas SET SUMAVENTAS = '" & sumaventas & "', MONEDA = '" & moneda & "' where ID = '1'"
            ' The sum is turned into text with the current culture, like the monthly values. For
            ' example, monthly sales of 100 and 250 with zero in the other months give SUMAVENTAS
            ' '350'.
            cmd.ExecuteNonQuery()
            ' The same command object is reused. Its connection is already set, so only
            ' CommandText has to change between the two statements.
            cmd.CommandText = "UPDATE t_graficas SET SUMACOMPRAS = '" & sumacompras & "', MONEDA = '" & moneda & "' where ID = '1'"
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = BDEXP
            ' This branch runs the same two statements through SqlClient on BDEXP, one after the
            ' other on the same command.
            cmd.CommandText = "UPDATE t_graficas SET SUMAVENTAS = '" & sumaventas & "', MONEDA = '" & moneda & "' where ID = '1'"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE t_graficas SET SUMACOMPRAS = '" & sumacompras & "', MONEDA = '" & moneda & "' where ID = '1'"
            cmd.ExecuteNonQuery()
        End If
        ' The timer is enabled only after every monthly and yearly row has been written, so its
        ' ticks read this run's figures and not a partial set.
        graficayear.Timer1.Enabled = True
    End Sub

End Module
