''' <summary>
''' Cancels a sale and reverses its effects in three parallel flows: tickets read from ticketalta,
''' remisiones from remisionesalta keyed by IDRem, and facturas from facturasalta keyed by IDFact.
''' Each entry routine asks the user to confirm and sets Cancelada = '1' in t_ventasDetalle and
''' t_ventasREG. It then calls helpers that lower Balance in t_clientes, return stock to
''' t_productos, adjust t_monedero (tickets only) and open ncreditoalta for a credit note. Every
''' statement exists twice: OleDb on DBACC when TIPCON is 1, SqlClient on BDEXP otherwise, so both
''' must change together. Helpers read the still-open alta form, and the note step, which may
''' dispose that form, runs last.
''' </summary>
Module MODCANCELACIONES
    ''' <summary>
    ''' Cancels the ticket whose ID is in ticketalta.TextBox19, for the register serial in
    ''' MODvariables.SERIAL. It then undoes credit, stock and monedero effects according to the
    ''' form's controls and opens the matching credit note. The steps run in a fixed order: both
    ''' cancel flags, credit, stock, monedero debit, monedero refund, then the note. Only a failure
    ''' of the first flag update aborts. Later failures are reported and the next step still runs,
    ''' so a cancellation can end partly applied.
    ''' </summary>
    Sub canventalist()
        Dim OPCION As String
        Dim SERIAL As String
        Dim IDVENTA As String
        SERIAL = MODvariables.SERIAL
        ' The helpers below do not receive this ID as a parameter; each rereads
        ' ticketalta.TextBox19 itself, so the form must stay open until the note step.
        IDVENTA = ticketalta.TextBox19.Text
        ' An empty serial or ID means no sale is selected, and the routine stops before any
        ' confirmation or write.
        If SERIAL = "" Or IDVENTA = "" Then
            MsgBox("Ocurrio un error no se puede encontrar el archivo, seleccione la venta de nuevo")
            Exit Sub
        End If
        ' MsgBox with vbOKCancel returns 1 for OK and 2 for Cancel or for closing the box. The
        ' result is stored in a String and compared with 1, so only OK continues; anything else
        ' exits with nothing changed.
        OPCION = MsgBox("Estas seguro que deseas borrar la venta " & IDVENTA & " de la caja con numero de serie " & SERIAL, vbOKCancel)
        If OPCION = 1 Then

        Else
            Exit Sub
        End If
        Try
            ' TIPCON = 1 selects the OleDb path on DBACC, and any other value selects the
            ' SqlClient path on BDEXP. OleDb binds ? placeholders by position and ignores
            ' parameter names, so the AddWithValue calls must stay in placeholder order. SqlClient
            ' binds by the @ names instead.
            If TIPCON = 1 Then
                Dim BDACCVE As New OleDb.OleDbCommand
                BDACCVE.Connection = DBACC

                ' Rows are flagged, not deleted: Cancelada becomes the text '1' on every row
                ' matching this register and sale ID. Later reads such as ticknotacredito, which
                ' do not filter on the flag, still find those rows.
                BDACCVE.CommandText = "UPDATE t_ventasDetalle SET Cancelada = '1' where Caja = ? AND ID = ?"
                BDACCVE.Parameters.AddWithValue("@CAJA", SERIAL)
                BDACCVE.Parameters.AddWithValue("@ID", IDVENTA)
                BDACCVE.ExecuteNonQuery()

            Else
                Dim BDSQLVE As New SqlClient.SqlCommand

                BDSQLVE.Connection = BDEXP

                BDSQLVE.CommandText = "UPDATE t_ventasDetalle SET Cancelada = '1' where Caja = @CAJA AND ID = @ID"
                BDSQLVE.Parameters.AddWithValue("@CAJA", SERIAL)
                BDSQLVE.Parameters.AddWithValue("@ID", IDVENTA)
                BDSQLVE.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ' This is the first write of the cancellation, so on failure nothing has changed yet,
            ' as the message says. The Exit Sub keeps the later steps from reversing credit or
            ' stock for a sale that is still active.
            ERR2 = "La venta no se pudo cancelar, Favor de reportarlo con soporte, no se hizo ningun cambio en sus registros"
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ' ERR2, ERR3 and ERRCAP are all set before capturapantalla and EnvioError.Show run.
            ' ERRCAP joins ERR3, the routine name and the exception text, with the exception text
            ' on a new line.
            ERRCAP = ERR3 & "canventalist" & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try
        ' Flags the item lines in t_ventasREG for the same register and sale. Unlike the step
        ' above, a failure here is reported without Exit Sub, so the sale can stay cancelled in
        ' t_ventasDetalle while its lines are not.
        Try
            If TIPCON = 1 Then
                Dim BDACCREG As New OleDb.OleDbCommand
                BDACCREG.Connection = DBACC

                BDACCREG.CommandText = "UPDATE t_ventasREG SET Cancelada = '1' where Caja = ? AND ID = ?"
                BDACCREG.Parameters.AddWithValue("@CAJA", SERIAL)
                BDACCREG.Parameters.AddWithValue("@ID", IDVENTA)
                BDACCREG.ExecuteNonQuery()

            Else
                Dim BDSQLREG As New SqlClient.SqlCommand

                BDSQLREG.Connection = BDEXP

                BDSQLREG.CommandText = "UPDATE t_ventasREG SET Cancelada = '1' where Caja = @CAJA AND ID = @ID"
                BDSQLREG.Parameters.AddWithValue("@CAJA", SERIAL)
                BDSQLREG.Parameters.AddWithValue("@ID", IDVENTA)
                BDSQLREG.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ERR2 = "Ocurrio un error en la cancelacion de los productos en t_ventasreg"
            ERR3 = "T_ventasREG situar cancelacion 0"
            ERRCAP = ERR3 & " canventalist" & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        Try
            ' Runs only when TextBox9 reads CREDITO. creditofix must come before the note step,
            ' because it flags the t_creditoDetalle row that tickncredito later reads for Abonos;
            ' that read does not filter on the flag.
            If ticketalta.TextBox9.Text = "CREDITO" Then
                creditofix()
            End If
        Catch ex As Exception
            ERR2 = "Ocurrio un error al tratar de rebajar el credito"
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        Try
            ' Stock is returned only when CheckBox1 is ticked. If it is left clear, the sold
            ' quantities stay out of inventory.
            If ticketalta.CheckBox1.Checked = True Then
                regresainvlist()
            End If
        Catch ex As Exception
            ERR2 = "Hubo un problema al regresar los articulos de la venta cancelada, posiblemente estos no se hayan actualizado, reportar a soporte."
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        Try
            ' The monedero debit needs two things: CheckBox2 ticked and a monedero code in
            ' Label21. An empty label skips the call even when the box is ticked.
            If ticketalta.CheckBox2.Checked = True Then
                If ticketalta.Label21.Text = "" Then
                Else
                    borrasaldomon()
                End If
            End If
        Catch ex As Exception
            ERR2 = "Hubo un problema al quitar el dinero electronico que se genero al monedero, Posiblemente no se hayan rebajado con exito. Reportar a soporte."
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try

        Try
            ' A monedero code in Label25 triggers aumsaldomon with no checkbox involved. An empty
            ' label means no refund.
            If ticketalta.Label25.Text = "" Then
            Else
                aumsaldomon()
            End If
        Catch ex As Exception
            ERR2 = "Hubo un problema al restablecer el dinero electronico que se pago por la venta que se cancelo. Reportar a soporte."
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        Try
            ' The payment type in TextBox9 picks the note. CREDITO goes to tickncredito, which
            ' looks at payments already made on the credit. MONEDERO creates no note. Any other
            ' text, including an empty box, goes to ticknotacredito, which builds a note for the
            ' sale's Neto.
            If ticketalta.TextBox9.Text = "CREDITO" Then
                tickncredito()
            ElseIf ticketalta.TextBox9.Text = "MONEDERO" Then
            Else
                ticknotacredito()
            End If
        Catch ex As Exception
            ERR2 = "Hubo un problema al dar de alta la nota de credito"
            ERR3 = "Cancelticket"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        ' Reached whenever the first update succeeded, whatever happened in the later steps. The
        ' note routines may already have disposed ticketalta. Here it is disposed, and the tickets
        ' list is shown and reloaded through MODtickets.ticketlist.
        ticketalta.Dispose()
        tickets.Show()
        MODtickets.ticketlist()
    End Sub
    ''' <summary>
    ''' Adds the quantities of the cancelled ticket back into one branch stock column of
    ''' t_productos. It reads the sale lines, then for each line reads the product and writes back
    ''' old stock plus quantity, one product per pair of queries. Called only from canventalist,
    ''' when ticketalta.CheckBox1 is ticked.
    ''' </summary>
    Sub regresainvlist()
        Dim SERIAL As String
        Dim IDVENTA As String
        Dim INVSUC As New DataTable
        Dim PRODATA As New DataTable
        Dim OLDSTOCK, NEWSTOCK, CANTSVP As Decimal
        Dim IDCOD As String
        SERIAL = MODvariables.SERIAL
        IDVENTA = ticketalta.TextBox19.Text
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            ' Only lines whose tipo is '2' or '4' are returned, so lines with any other tipo never
            ' change stock. The query ignores Cancelada, so it still finds the lines canventalist
            ' has just flagged.
            BDACC.CommandText = "SELECT * from t_ventasREG where Caja = ? and id = ? and (tipo = '2' or tipo = '4')"
            BDACC.Parameters.AddWithValue("@CAJA", SERIAL)
            BDACC.Parameters.AddWithValue("@ID", IDVENTA)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(INVSUC)
        Else

            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_ventasREG where Caja = @CAJA and id = @ID and (tipo = '2' or tipo = '4')"
            BDSQL.Parameters.AddWithValue("@CAJA", SERIAL)
            BDSQL.Parameters.AddWithValue("@ID", IDVENTA)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(INVSUC)
        End If
        ' An empty result means the loop body never runs and no stock changes.
        For Each DTR As DataRow In INVSUC.Rows
            OLDSTOCK = 0
            NEWSTOCK = 0
            IDCOD = DTR("codigoart").ToString
            ' Val reads the leading number of the text with a period as decimal point and gives 0
            ' for empty or non-numeric text. So "3" gives 3, "2.5" gives 2.5, and a blank or "abc"
            ' cantidad adds nothing.
            CANTSVP = Val(DTR("cantidad").ToString)
            ' PRODATA is reused for every line, and Clear drops the previous product's rows.
            ' Without it, Fill would append, Rows(0) would stay the first product, and every
            ' line's quantity would be added to that product's stock.
            PRODATA.Clear()

            If TIPCON = 1 Then
                Dim BDACC As New OleDb.OleDbCommand
                Dim ADACC As New OleDb.OleDbDataAdapter
                BDACC.CommandText = "SELECT * from t_productos where Codigo = ?"
                BDACC.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDACC.Connection = DBACC
                ADACC = New OleDb.OleDbDataAdapter(BDACC)
                ADACC.Fill(PRODATA)
            Else
                Dim BDSQL As New SqlClient.SqlCommand
                Dim ADSQL As New SqlClient.SqlDataAdapter
                BDSQL.CommandText = "SELECT * from t_productos where Codigo = @CODIGO"
                BDSQL.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDSQL.Connection = BDEXP
                ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
                ADSQL.Fill(PRODATA)
            End If
            ' The stock column is chosen from ticketalta.Label29: with Label29 = "3", the column
            ' read is suc3. If the code is not in t_productos, Rows(0) throws and the loop stops.
            ' Lines already processed keep their new stock, and canventalist's Catch reports the
            ' error.
            OLDSTOCK = Val(PRODATA.Rows(0)("suc" & ticketalta.Label29.Text & "").ToString)
            ' Example: suc3 holds "10" and the line's cantidad is "2.5", so NEWSTOCK is 12.5 and
            ' 12.5 is written back.
            NEWSTOCK = OLDSTOCK + CANTSVP
            If TIPCON = 1 Then
                Dim BDACC As New OleDb.OleDbCommand
                BDACC.Connection = DBACC

                ' The same Label29 text is spliced into the column name, so the read and the write
                ' address the same suc column. Only the stock value and the code are passed as
                ' parameters.
                BDACC.CommandText = "UPDATE t_productos SET suc" & ticketalta.Label29.Text & " = ? where Codigo = ?"
                ' The new stock is sent as text through CStr, as are the other amounts this module
                ' writes back.
                BDACC.Parameters.AddWithValue("@STOCK", CStr(NEWSTOCK))
                BDACC.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDACC.ExecuteNonQuery()
            Else
                Dim BDSQL As New SqlClient.SqlCommand
                BDSQL.Connection = BDEXP

                BDSQL.CommandText = "UPDATE t_productos SET suc" & ticketalta.Label29.Text & " = @STOCK where Codigo = @CODIGO"
                BDSQL.Parameters.AddWithValue("@STOCK", CStr(NEWSTOCK))
                BDSQL.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDSQL.ExecuteNonQuery()
            End If

        Next
    End Sub
    ''' <summary>
    ''' Removes from a monedero the amount it earned on the cancelled ticket. The monedero code
    ''' comes from ticketalta.Label21 and the amount from TextBox18, and both Saldo and SaldoAcu
    ''' drop by that amount. canventalist calls it only when CheckBox2 is ticked and Label21 is not
    ''' empty.
    ''' </summary>
    Sub borrasaldomon()
        Dim OLDSALDOA As Decimal
        Dim OLDSALDO As Decimal
        Dim SERIALMON As String
        Dim SALDONT As Decimal
        Dim NEWSALDO As Decimal
        Dim NEWSALDOACU As Decimal
        Dim LEER As New DataTable
        SERIALMON = ticketalta.Label21.Text
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            BDACC.CommandText = "SELECT * from t_monedero where Codigo = ?"
            BDACC.Parameters.AddWithValue("@CODIGO", SERIALMON)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(LEER)
        Else

            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_monedero where Codigo = @CODIGO"
            BDSQL.Parameters.AddWithValue("@CODIGO", SERIALMON)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(LEER)
        End If
        ' No monedero has that code, so there is nothing to reverse and the routine returns
        ' without writing.
        If LEER.Rows.Count = 0 Then
            Exit Sub
        End If
        ' Balances are read as text and parsed with Val, so a null or non-numeric value counts as
        ' 0.
        OLDSALDOA = Val(LEER.Rows(0)("SaldoAcu").ToString)
        OLDSALDO = Val(LEER.Rows(0)("Saldo").ToString)
        SALDONT = Val(ticketalta.TextBox18.Text)
        ' A zero or blank TextBox18 means nothing was earned. The routine returns here, so no
        ' update is issued.
        If SALDONT = 0 Then
            Exit Sub
        Else

        End If
        ' Example: Saldo 50, SaldoAcu 200 and TextBox18 "15" give 35 and 185. No lower bound is
        ' applied, so an amount larger than Saldo is written as a negative balance.
        NEWSALDO = OLDSALDO - SALDONT
        NEWSALDOACU = OLDSALDOA - SALDONT
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            BDACC.Connection = DBACC

            ' The OleDb parameters are added in placeholder order: Saldo, SaldoAcu, then Codigo.
            BDACC.CommandText = "UPDATE t_monedero SET Saldo = ?, SaldoAcu = ? where Codigo = ?"
            BDACC.Parameters.AddWithValue("@SALDO", CStr(NEWSALDO))
            BDACC.Parameters.AddWithValue("@SALDOACU", CStr(NEWSALDOACU))
            BDACC.Parameters.AddWithValue("@CODIGO", SERIALMON)
            BDACC.ExecuteNonQuery()
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            BDSQL.Connection = BDEXP

            BDSQL.CommandText = "UPDATE t_monedero SET Saldo = @SALDO, SaldoAcu = @SALDOACU where Codigo = @CODIGO"
            BDSQL.Parameters.AddWithValue("@SALDO", CStr(NEWSALDO))
            BDSQL.Parameters.AddWithValue("@SALDOACU", CStr(NEWSALDOACU))
            BDSQL.Parameters.AddWithValue("@CODIGO", SERIALMON)
            BDSQL.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Gives back to a monedero what the cancelled ticket took from it. The code comes from
    ''' ticketalta.Label25. Saldo grows by TextBox28, SaldoAcu by TextBox20 and SaldoAbo by
    ''' TextBox24, each parsed with Val. canventalist calls it whenever Label25 is not empty.
    ''' </summary>
    Sub aumsaldomon()
        Dim OLDSALDOA As Decimal
        Dim OLDSALDO As Decimal
        Dim SALDONT As Decimal
        Dim NEWSALDO As Decimal
        Dim NEWSALDOACU As Decimal
        Dim NEWSALDOabo As Decimal
        Dim LEER As New DataTable
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            BDACC.CommandText = "SELECT * from t_monedero where Codigo = ?"
            BDACC.Parameters.AddWithValue("@CODIGO", ticketalta.Label25.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(LEER)
        Else

            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_monedero where Codigo = @CODIGO"
            BDSQL.Parameters.AddWithValue("@CODIGO", ticketalta.Label25.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(LEER)
        End If
        ' Unknown monedero code: the routine returns without writing.
        If LEER.Rows.Count = 0 Then
            Exit Sub
        End If
        OLDSALDO = Val(LEER.Rows(0)("Saldo").ToString)
        SALDONT = Val(ticketalta.TextBox28.Text)

        ' Example: Saldo "40" and TextBox28 "25" give 65. Unlike borrasaldomon, there is no zero
        ' check, so blank boxes still cause an update that rewrites the same values.
        NEWSALDO = OLDSALDO + SALDONT
        ' SaldoAcu and SaldoAbo are each raised by their own box, which may hold an amount
        ' different from TextBox28. A blank box adds 0.
        NEWSALDOACU = Val(LEER.Rows(0)("SaldoAcu").ToString) + Val(ticketalta.TextBox20.Text)
        NEWSALDOabo = Val(LEER.Rows(0)("SaldoAbo").ToString) + Val(ticketalta.TextBox24.Text)
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            BDACC.Connection = DBACC

            ' Four positional placeholders, filled in the order Saldo, SaldoAcu, SaldoAbo, Codigo.
            BDACC.CommandText = "UPDATE t_monedero SET Saldo = ?, SaldoAcu = ?, SaldoAbo = ? where Codigo = ?"
            BDACC.Parameters.AddWithValue("@SALDO", CStr(NEWSALDO))
            BDACC.Parameters.AddWithValue("@SALDOACU", CStr(NEWSALDOACU))
            BDACC.Parameters.AddWithValue("@SALDOABO", CStr(NEWSALDOabo))
            BDACC.Parameters.AddWithValue("@CODIGO", ticketalta.Label25.Text)
            BDACC.ExecuteNonQuery()
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            BDSQL.Connection = BDEXP

            BDSQL.CommandText = "UPDATE t_monedero SET Saldo = @SALDO, SaldoAcu = @SALDOACU, SaldoAbo = @SALDOABO where Codigo = @CODIGO"
            BDSQL.Parameters.AddWithValue("@SALDO", CStr(NEWSALDO))
            BDSQL.Parameters.AddWithValue("@SALDOACU", CStr(NEWSALDOACU))
            BDSQL.Parameters.AddWithValue("@SALDOABO", CStr(NEWSALDOabo))
            BDSQL.Parameters.AddWithValue("@CODIGO", ticketalta.Label25.Text)
            BDSQL.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Takes the cancelled ticket's amount off the customer's credit and flags the credit record.
    ''' The client ID comes from ticketalta.Label19 and the amount from TextBox23, and Balance
    ''' becomes the old balance minus that amount. Then the t_creditoDetalle rows for this register
    ''' and sale are flagged cancelled. Runs only for CREDITO tickets, before tickncredito.
    ''' </summary>
    Sub creditofix()
        Dim OLDBALANCE, NEWBALANCE, CANTABO As Decimal
        Dim READCLI As New DataTable
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter
            BDACC.CommandText = "SELECT * from t_clientes where ID = ?"
            BDACC.Parameters.AddWithValue("@ID", ticketalta.Label19.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(READCLI)
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_clientes where ID = @ID"
            BDSQL.Parameters.AddWithValue("@ID", ticketalta.Label19.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(READCLI)
        End If
        ' If the client is not found, the routine returns before either update, so the
        ' t_creditoDetalle row also stays unflagged.
        If READCLI.Rows.Count = 0 Then

            Exit Sub
        End If
        OLDBALANCE = Val(READCLI.Rows(0)("balance").ToString)
        CANTABO = Val(ticketalta.TextBox23.Text)
        ' Example: Balance "1000" and TextBox23 "250" give 750, written back as text. A blank
        ' TextBox23 gives 0, so the balance is rewritten unchanged.
        NEWBALANCE = OLDBALANCE - CANTABO

        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            BDACC.Connection = DBACC
            BDACC.CommandText = "UPDATE t_clientes SET Balance = ? where ID = ?"
            BDACC.Parameters.AddWithValue("@BALANCE", CStr(NEWBALANCE))
            BDACC.Parameters.AddWithValue("@ID", ticketalta.Label19.Text)
            BDACC.ExecuteNonQuery()
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            BDSQL.Connection = BDEXP
            BDSQL.CommandText = "UPDATE t_clientes SET Balance = @BALANCE where ID = @ID"
            BDSQL.Parameters.AddWithValue("@BALANCE", CStr(NEWBALANCE))
            BDSQL.Parameters.AddWithValue("@ID", ticketalta.Label19.Text)
            BDSQL.ExecuteNonQuery()
        End If

        ' The credit record is flagged only after the balance write succeeds. If that write
        ' throws, this update is skipped and canventalist's Catch reports the credit error.
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            BDACC.Connection = DBACC
            BDACC.CommandText = "UPDATE t_creditoDetalle SET cancelada = '1' where Caja = ? AND IDventa = ?"
            ' SERIAL is not declared in this method, so it is not canventalist's local copy. It
            ' must hold the same register serial for this update to reach the cancelled sale.
            BDACC.Parameters.AddWithValue("@CAJA", SERIAL)
            BDACC.Parameters.AddWithValue("@IDVENTA", ticketalta.TextBox19.Text)
            BDACC.ExecuteNonQuery()
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            BDSQL.Connection = BDEXP
            BDSQL.CommandText = "UPDATE t_creditoDetalle SET cancelada = '1' where Caja = @CAJA AND IDventa = @IDVENTA"
            BDSQL.Parameters.AddWithValue("@CAJA", SERIAL)
            BDSQL.Parameters.AddWithValue("@IDVENTA", ticketalta.TextBox19.Text)
            BDSQL.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Decides the credit note for a cancelled CREDITO ticket from the payments already made. It
    ''' reads the t_creditoDetalle row for this register and sale and takes Abonos from the first
    ''' row. Zero means nothing was paid, so no note is made and the user goes back to the ticket
    ''' list. A nonzero amount opens ncreditoalta for exactly that amount.
    ''' </summary>
    Sub tickncredito()
        Dim CANTABO As Decimal
        Dim READNOTACREDITO As New DataTable
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            BDACC.CommandText = "SELECT * from t_creditoDetalle where Caja = ? and IDventa = ?"
            BDACC.Parameters.AddWithValue("@CAJA", SERIAL)
            BDACC.Parameters.AddWithValue("@IDVENTA", ticketalta.TextBox19.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(READNOTACREDITO)
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_creditoDetalle where Caja = @CAJA and IDventa = @IDVENTA"
            BDSQL.Parameters.AddWithValue("@CAJA", SERIAL)
            BDSQL.Parameters.AddWithValue("@IDVENTA", ticketalta.TextBox19.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(READNOTACREDITO)
        End If
        ' No credit record: the routine returns without changing any form, and canventalist then
        ' disposes ticketalta.
        If READNOTACREDITO.Rows.Count = 0 Then

            Exit Sub
        End If
        ' Example: Abonos "300" opens a note for 300, while a blank or "0" takes the list branch.
        ' Only the first matching row is read.
        CANTABO = Val(READNOTACREDITO.Rows(0)("Abonos").ToString)
        If CANTABO = 0 Then
            Dim FECHA2 As Date
            Dim FECHA1 As Date
            Dim FHACEUNMES, FHOY As String
            FHACEUNMES = ""
            FHOY = ""
            ' Today is formatted as yyyy/MM/dd, where / is the current culture's date separator,
            ' and then parsed back into a Date. The same string later fills DateTimePicker2.
            FHOY = Date.Today.ToString("yyyy/MM/dd")
            FECHA1 = FHOY
            ' AddMonths(-1) keeps the day number where it can and moves to the last day of the
            ' earlier month when that day does not exist there. The result is the start of a
            ' one-month window ending today.
            FECHA2 = FECHA1.AddMonths(-1)
            FHACEUNMES = FECHA2.ToString("yyyy/MM/dd")
            salirclick()
            ' MainMenu.TextBox1 is set to "tickets". Buttons 1, 2 and 4 are enabled and Button3 is
            ' disabled, whereas the note branch below disables all four.
            MainMenu.TextBox1.Text = "tickets"
            MainMenu.Button1.Enabled = True
            MainMenu.Button2.Enabled = True
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = True
            tickets.Hide()
            ' The pickers are filled while tickets is hidden and before ticketlist runs.
            tickets.DateTimePicker1.Text = FHACEUNMES
            tickets.DateTimePicker2.Text = FHOY
            monestatus()
            tickets.MdiParent = MainMenu
            tickets.StartPosition = "0,0"
            ' Left and Top of 0 place the form at the top-left corner of MainMenu's MDI area.
            tickets.Left = 0
            tickets.Top = 0
            tickets.Show()
            MODtickets.ticketlist()
            ' ticketalta is disposed after the list is shown. When this returns, canventalist
            ' disposes it again and reloads the list once more.
            ticketalta.Dispose()
        Else
            ' Payments exist, so all four menu buttons are disabled while the note form is open.
            ' ncredito is hidden before ncreditoalta is shown as an MDI child at the top-left
            ' corner.
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            ncredito.Hide()
            ncreditoalta.MdiParent = MainMenu
            ncreditoalta.StartPosition = "0,0"
            ncreditoalta.Left = 0
            ncreditoalta.Top = 0
            ncreditoalta.Show()
            ' ncreditoidgen runs after the form is shown and before its fields are filled.
            MODncredito.ncreditoidgen()
            ' The note amount is the paid Abonos, not the sale total; the Decimal becomes text
            ' through implicit conversion.
            ncreditoalta.TextBox3.Text = CANTABO
            ncreditoalta.TextBox5.Text = "Por cancelacion de ticket N°: " & ticketalta.TextBox19.Text
            ' The concept, the amount and CheckBox1 are disabled and Button1 is hidden, so the
            ' prefilled values cannot be edited on the form.
            ncreditoalta.TextBox5.Enabled = False
            ncreditoalta.TextBox3.Enabled = False
            ncreditoalta.CheckBox1.Enabled = False
            ncreditoalta.Button1.Visible = False
            ' ticketalta is disposed once its ID has been copied into the concept text. Nothing
            ' after this line in the method reads it.
            ticketalta.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Opens a credit note for the whole cancelled ticket when it was neither CREDITO nor MONEDERO.
    ''' It reads the ticket's t_ventasDetalle row by register and sale ID and takes Neto from the
    ''' first row. It then fills and locks ncreditoalta with that amount, the same way tickncredito
    ''' does for payments.
    ''' </summary>
    Sub ticknotacredito()
        Dim VENNETA As Decimal
        Dim read As New DataTable

        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            ' Cancelada is not filtered, so the row that canventalist flagged moments earlier is
            ' still read.
            BDACC.CommandText = "SELECT * from t_ventasDetalle where Caja = ? and  ID = ?"
            BDACC.Parameters.AddWithValue("@CAJA", SERIAL)
            BDACC.Parameters.AddWithValue("@ID", ticketalta.TextBox19.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(read)
        Else

            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_ventasDetalle where Caja = @CAJA and ID = @ID"
            BDSQL.Parameters.AddWithValue("@CAJA", SERIAL)
            BDSQL.Parameters.AddWithValue("@ID", ticketalta.TextBox19.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(read)
        End If
        ' No row means no note: the routine returns and no form changes.
        If read.Rows.Count = 0 Then

            Exit Sub
        End If
        ' Example: Neto "1160.50" fills the note with 1160.5, and a blank Neto gives a note of 0.
        VENNETA = Val(read.Rows(0)("Neto").ToString)
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        ncredito.Hide()
        ncreditoalta.MdiParent = MainMenu
        ncreditoalta.StartPosition = "0,0"
        ncreditoalta.Left = 0
        ncreditoalta.Top = 0
        ncreditoalta.Show()
        MODncredito.ncreditoidgen()
        ncreditoalta.TextBox3.Text = VENNETA
        ncreditoalta.TextBox5.Text = "Por cancelacion de ticket N°: " & ticketalta.TextBox19.Text
        ncreditoalta.TextBox5.Enabled = False
        ncreditoalta.TextBox3.Enabled = False
        ncreditoalta.CheckBox1.Enabled = False
        ncreditoalta.Button1.Visible = False
        ' ticketalta is disposed here and again by canventalist after this returns.
        ticketalta.Dispose()

    End Sub
    ''' <summary>
    ''' Cancels a remision using the same sequence as canventalist. Every statement matches the sale
    ''' by register serial and IDRem, and all inputs come from remisionesalta: TextBox8 holds the
    ''' payment type and CheckBox3 controls stock. There are no monedero steps and no list reload at
    ''' the end, so closing the form is left to the note routines.
    ''' </summary>
    Sub canventarem()
        Dim OPCION As String
        Dim SERIAL As String
        Dim IDVENTA As String
        SERIAL = MODvariables.SERIAL
        IDVENTA = remisionesalta.TextBox19.Text
        ' The serial and the remision ID in TextBox19 must both be present; otherwise the routine
        ' stops before asking.
        If SERIAL = "" Or IDVENTA = "" Then
            MsgBox("Ocurrio un error no se puede encontrar el archivo, seleccione la venta de nuevo")
            Exit Sub
        End If
        OPCION = MsgBox("Estas seguro que deseas borrar la venta " & IDVENTA & " de la caja con numero de serie " & SERIAL, vbOKCancel)
        ' OK returns 1 and continues; Cancel returns 2 and exits before any write.
        If OPCION = 1 Then

        Else
            Exit Sub
        End If
        Try
            If TIPCON = 1 Then
                Dim BDACCVE As New OleDb.OleDbCommand
                BDACCVE.Connection = DBACC

                ' Flags every t_ventasDetalle row with this register and IDRem. As in the ticket
                ' flow, a failure here is the only one that aborts the cancellation.
                BDACCVE.CommandText = "UPDATE t_ventasDetalle SET Cancelada = '1' where Caja = ? AND IDRem = ?"
                BDACCVE.Parameters.AddWithValue("@CAJA", SERIAL)
                BDACCVE.Parameters.AddWithValue("@IDREM", IDVENTA)
                BDACCVE.ExecuteNonQuery()

            Else
                Dim BDSQLVE As New SqlClient.SqlCommand

                BDSQLVE.Connection = BDEXP

                BDSQLVE.CommandText = "UPDATE t_ventasDetalle SET Cancelada = '1' where Caja = @CAJA AND IDRem = @IDREM"
                BDSQLVE.Parameters.AddWithValue("@CAJA", SERIAL)
                BDSQLVE.Parameters.AddWithValue("@IDREM", IDVENTA)
                BDSQLVE.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ERR2 = "La venta no se pudo cancelar, Favor de reportarlo con soporte, no se hizo ningun cambio en sus registros"
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try
        ' Flags the lines in t_ventasREG. A failure is reported and the remaining steps still run.
        Try
            If TIPCON = 1 Then
                Dim BDACCREG As New OleDb.OleDbCommand
                BDACCREG.Connection = DBACC

                BDACCREG.CommandText = "UPDATE t_ventasREG SET Cancelada = '1' where Caja = ? AND IDRem = ?"
                BDACCREG.Parameters.AddWithValue("@CAJA", SERIAL)
                BDACCREG.Parameters.AddWithValue("@IDREM", IDVENTA)
                BDACCREG.ExecuteNonQuery()

            Else
                Dim BDSQLREG As New SqlClient.SqlCommand

                BDSQLREG.Connection = BDEXP

                BDSQLREG.CommandText = "UPDATE t_ventasREG SET Cancelada = '1' where Caja = @CAJA AND IDRem = @IDREM"
                BDSQLREG.Parameters.AddWithValue("@CAJA", SERIAL)
                BDSQLREG.Parameters.AddWithValue("@IDREM", IDVENTA)
                BDSQLREG.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ERR2 = "Ocurrio un error en la cancelacion de los productos en t_ventasreg"
            ERR3 = "T_ventasREG situar cancelacion 0"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        Try
            ' For CREDITO, creditofixrem runs before tickncreditorem, so the balance drops before
            ' the note is decided. Both read the same t_creditoDetalle row by IDRem.
            If remisionesalta.TextBox8.Text = "CREDITO" Then
                creditofixrem()
            End If
        Catch ex As Exception
            ERR2 = "Ocurrio un error al tratar de rebajar el credito"
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        Try
            ' CheckBox3 on remisionesalta controls the stock return here, where the ticket flow
            ' uses CheckBox1.
            If remisionesalta.CheckBox3.Checked = True Then
                regresainvlistrem()
            End If
        Catch ex As Exception
            ERR2 = "Hubo un problema al regresar los articulos de la venta cancelada, posiblemente estos no se hayan actualizado, reportar a soporte."
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try

        Try
            ' Same three-way choice as for tickets: CREDITO goes to tickncreditorem, MONEDERO does
            ' nothing further, and anything else goes to ticknotacreditorem. With MONEDERO,
            ' remisionesalta stays open because nothing in this routine disposes it.
            If remisionesalta.TextBox8.Text = "CREDITO" Then
                tickncreditorem()
            ElseIf remisionesalta.TextBox8.Text = "MONEDERO" Then
            Else
                ticknotacreditorem()
            End If
        Catch ex As Exception
            ERR2 = "Hubo un problema al dar de alta la nota de credito"
            ERR3 = "Cancelticket"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Returns a remision's stock with the same loop as regresainvlist. It selects t_ventasREG
    ''' lines by register and IDRem and takes the branch suffix from remisionesalta.Label33.
    ''' </summary>
    Sub regresainvlistrem()
        Dim SERIAL As String
        Dim IDVENTA As String
        Dim INVSUC As New DataTable
        Dim PRODATA As New DataTable
        Dim OLDSTOCK, NEWSTOCK, CANTSVP As Decimal
        Dim IDCOD As String
        SERIAL = MODvariables.SERIAL
        IDVENTA = remisionesalta.TextBox19.Text
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            ' Only tipo '2' and '4' lines are returned, whatever their Cancelada value.
            BDACC.CommandText = "SELECT * from t_ventasREG where Caja = ? and IDRem = ? and (tipo = '2' or tipo = '4')"
            BDACC.Parameters.AddWithValue("@CAJA", SERIAL)
            BDACC.Parameters.AddWithValue("@IDREM", IDVENTA)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(INVSUC)
        Else

            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_ventasREG where Caja = @CAJA and IDRem = @IDREM and (tipo = '2' or tipo = '4')"
            BDSQL.Parameters.AddWithValue("@CAJA", SERIAL)
            BDSQL.Parameters.AddWithValue("@IDREM", IDVENTA)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(INVSUC)
        End If
        For Each DTR As DataRow In INVSUC.Rows
            OLDSTOCK = 0
            NEWSTOCK = 0
            IDCOD = DTR("codigoart").ToString
            CANTSVP = Val(DTR("cantidad").ToString)
            ' Clear keeps the current product in Rows(0) on each pass, for the same reason as in
            ' regresainvlist.
            PRODATA.Clear()

            If TIPCON = 1 Then
                Dim BDACC As New OleDb.OleDbCommand
                Dim ADACC As New OleDb.OleDbDataAdapter
                BDACC.CommandText = "SELECT * from t_productos where Codigo = ?"
                BDACC.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDACC.Connection = DBACC
                ADACC = New OleDb.OleDbDataAdapter(BDACC)
                ADACC.Fill(PRODATA)
            Else
                Dim BDSQL As New SqlClient.SqlCommand
                Dim ADSQL As New SqlClient.SqlDataAdapter
                BDSQL.CommandText = "SELECT * from t_productos where Codigo = @CODIGO"
                BDSQL.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDSQL.Connection = BDEXP
                ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
                ADSQL.Fill(PRODATA)
            End If
            ' Example: Label33 "1" reads and writes suc1, and stock "7" plus cantidad "3" is
            ' written as 10. A code missing from t_productos throws at Rows(0) and stops the loop.
            OLDSTOCK = Val(PRODATA.Rows(0)("suc" & remisionesalta.Label33.Text & "").ToString)
            NEWSTOCK = OLDSTOCK + CANTSVP
            If TIPCON = 1 Then
                Dim BDACC As New OleDb.OleDbCommand
                BDACC.Connection = DBACC

                BDACC.CommandText = "UPDATE t_productos SET suc" & remisionesalta.Label33.Text & " = ? where Codigo = ?"
                BDACC.Parameters.AddWithValue("@STOCK", CStr(NEWSTOCK))
                BDACC.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDACC.ExecuteNonQuery()
            Else
                Dim BDSQL As New SqlClient.SqlCommand
                BDSQL.Connection = BDEXP

                BDSQL.CommandText = "UPDATE t_productos SET suc" & remisionesalta.Label33.Text & " = @STOCK where Codigo = @CODIGO"
                BDSQL.Parameters.AddWithValue("@STOCK", CStr(NEWSTOCK))
                BDSQL.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDSQL.ExecuteNonQuery()
            End If

        Next
    End Sub

    ''' <summary>
    ''' Works like creditofix for a remision. The client ID comes from remisionesalta.Label30 and
    ''' the amount from its TextBox23, and t_creditoDetalle is then flagged by register and IDRem.
    ''' </summary>
    Sub creditofixrem()
        Dim OLDBALANCE, NEWBALANCE, CANTABO As Decimal
        Dim READCLI As New DataTable
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter
            BDACC.CommandText = "SELECT * from t_clientes where ID = ?"
            BDACC.Parameters.AddWithValue("@ID", remisionesalta.Label30.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(READCLI)
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_clientes where ID = @ID"
            BDSQL.Parameters.AddWithValue("@ID", remisionesalta.Label30.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(READCLI)
        End If
        If READCLI.Rows.Count = 0 Then

            Exit Sub
        End If
        OLDBALANCE = Val(READCLI.Rows(0)("balance").ToString)
        CANTABO = Val(remisionesalta.TextBox23.Text)
        ' Example: Balance "500" minus TextBox23 "120" is 380.
        NEWBALANCE = OLDBALANCE - CANTABO

        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            BDACC.Connection = DBACC
            BDACC.CommandText = "UPDATE t_clientes SET Balance = ? where ID = ?"
            BDACC.Parameters.AddWithValue("@BALANCE", CStr(NEWBALANCE))
            BDACC.Parameters.AddWithValue("@ID", remisionesalta.Label30.Text)
            BDACC.ExecuteNonQuery()
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            BDSQL.Connection = BDEXP
            BDSQL.CommandText = "UPDATE t_clientes SET Balance = @BALANCE where ID = @ID"
            BDSQL.Parameters.AddWithValue("@BALANCE", CStr(NEWBALANCE))
            BDSQL.Parameters.AddWithValue("@ID", remisionesalta.Label30.Text)
            BDSQL.ExecuteNonQuery()
        End If

        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            BDACC.Connection = DBACC
            ' As in creditofix, SERIAL is not declared in this method and must match the
            ' remision's register.
            BDACC.CommandText = "UPDATE t_creditoDetalle SET cancelada = '1' where Caja = ? AND IDRem = ?"
            BDACC.Parameters.AddWithValue("@CAJA", SERIAL)
            BDACC.Parameters.AddWithValue("@IDREM", remisionesalta.TextBox19.Text)
            BDACC.ExecuteNonQuery()
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            BDSQL.Connection = BDEXP
            BDSQL.CommandText = "UPDATE t_creditoDetalle SET cancelada = '1' where Caja = @CAJA AND IDRem = @IDREM"
            BDSQL.Parameters.AddWithValue("@CAJA", SERIAL)
            BDSQL.Parameters.AddWithValue("@IDREM", remisionesalta.TextBox19.Text)
            BDSQL.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Decides the credit note for a remision, keyed by register and IDRem. Abonos of zero returns
    ''' to the remisiones list, and any other amount opens the locked note form.
    ''' </summary>
    Sub tickncreditorem()
        Dim CANTABO As Decimal
        Dim READNOTACREDITO As New DataTable
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            BDACC.CommandText = "SELECT * from t_creditoDetalle where Caja = ? and IDRem = ?"
            BDACC.Parameters.AddWithValue("@CAJA", SERIAL)
            BDACC.Parameters.AddWithValue("@IDREM", remisionesalta.TextBox19.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(READNOTACREDITO)
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_creditoDetalle where Caja = @CAJA and IDRem = @IDREM"
            BDSQL.Parameters.AddWithValue("@CAJA", SERIAL)
            BDSQL.Parameters.AddWithValue("@IDREM", remisionesalta.TextBox19.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(READNOTACREDITO)
        End If
        If READNOTACREDITO.Rows.Count = 0 Then

            Exit Sub
        End If
        CANTABO = Val(READNOTACREDITO.Rows(0)("Abonos").ToString)
        ' The zero branch rebuilds the one-month window and reopens remisiones through
        ' remisionlist. Unlike the ticket flow, remisionesalta is not disposed in this branch.
        If CANTABO = 0 Then
            Dim FECHA2 As Date
            Dim FECHA1 As Date
            Dim FHACEUNMES, FHOY As String
            FHACEUNMES = ""
            FHOY = ""
            FHOY = Date.Today.ToString("yyyy/MM/dd")
            FECHA1 = FHOY
            FECHA2 = FECHA1.AddMonths(-1)
            FHACEUNMES = FECHA2.ToString("yyyy/MM/dd")
            salirclick()
            MainMenu.TextBox1.Text = "remisiones"
            MainMenu.Button1.Enabled = True
            MainMenu.Button2.Enabled = True
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = True
            ' remid is set to 0 and remdelettemp runs before the list form is refreshed;
            ' tickncreditofact does the same with factid and factdelettemp.
            remid = 0
            remdelettemp()
            remisiones.Hide()
            remisiones.DateTimePicker1.Text = FHACEUNMES
            remisiones.DateTimePicker2.Text = FHOY
            monestatus()
            remisiones.MdiParent = MainMenu
            remisiones.StartPosition = "0,0"
            remisiones.Left = 0
            remisiones.Top = 0
            remisiones.Show()
            remisionlist()

        Else
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            ncredito.Hide()
            ncreditoalta.MdiParent = MainMenu
            ncreditoalta.StartPosition = "0,0"
            ncreditoalta.Left = 0
            ncreditoalta.Top = 0
            ncreditoalta.Show()
            MODncredito.ncreditoidgen()
            ncreditoalta.TextBox3.Text = CANTABO
            ' The concept text names a Remision rather than a ticket; the rest of the note setup
            ' matches tickncredito.
            ncreditoalta.TextBox5.Text = "Por cancelacion de Remision N°: " & remisionesalta.TextBox19.Text
            ncreditoalta.TextBox5.Enabled = False
            ncreditoalta.TextBox3.Enabled = False
            ncreditoalta.CheckBox1.Enabled = False
            ncreditoalta.Button1.Visible = False
            remisionesalta.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Opens a full-amount note for a remision that was neither CREDITO nor MONEDERO. It reads Neto
    ''' from the first t_ventasDetalle row with this register and IDRem and fills the locked
    ''' ncreditoalta.
    ''' </summary>
    Sub ticknotacreditorem()
        Dim VENNETA As Decimal
        Dim read As New DataTable

        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            BDACC.CommandText = "SELECT * from t_ventasDetalle where Caja = ? and  IDRem = ?"
            BDACC.Parameters.AddWithValue("@CAJA", SERIAL)
            BDACC.Parameters.AddWithValue("@IDREM", remisionesalta.TextBox19.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(read)
        Else

            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_ventasDetalle where Caja = @CAJA and IDRem = @IDREM"
            BDSQL.Parameters.AddWithValue("@CAJA", SERIAL)
            BDSQL.Parameters.AddWithValue("@IDREM", remisionesalta.TextBox19.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(read)
        End If
        If read.Rows.Count = 0 Then

            ' No matching row: the routine returns with remisionesalta still open.
            Exit Sub
        End If
        VENNETA = Val(read.Rows(0)("Neto").ToString)
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        ncredito.Hide()
        ncreditoalta.MdiParent = MainMenu
        ncreditoalta.StartPosition = "0,0"
        ncreditoalta.Left = 0
        ncreditoalta.Top = 0
        ncreditoalta.Show()
        MODncredito.ncreditoidgen()
        ' Neto becomes the note amount, and Val turns a blank Neto into a note of 0.
        ncreditoalta.TextBox3.Text = VENNETA
        ncreditoalta.TextBox5.Text = "Por cancelacion de Remision N°: " & remisionesalta.TextBox19.Text
        ncreditoalta.TextBox5.Enabled = False
        ncreditoalta.TextBox3.Enabled = False
        ncreditoalta.CheckBox1.Enabled = False
        ncreditoalta.Button1.Visible = False
        remisionesalta.Dispose()
    End Sub
    ''' <summary>
    ''' Cancels a factura. Matching uses IDFact alone, with no register serial in any statement, so
    ''' the check below requires only the ID. Otherwise it follows canventarem: both cancel flags,
    ''' credit reversal, stock return and note, all read from facturasalta.
    ''' </summary>
    Sub canventafac()
        Dim OPCION As String
        Dim IDVENTA As String
        IDVENTA = facturasalta.TextBox19.Text
        ' Only the invoice ID in facturasalta.TextBox19 is checked; MODvariables.SERIAL plays no
        ' part in this flow.
        If IDVENTA = "" Then
            MsgBox("Ocurrio un error no se puede encontrar el archivo, seleccione la venta de nuevo")
            Exit Sub
        End If
        ' OK returns 1 and continues; Cancel returns 2 and exits before any write.
        OPCION = MsgBox("Estas seguro que deseas borrar la Factura " & IDVENTA & "", vbOKCancel)
        If OPCION = 1 Then

        Else
            Exit Sub
        End If
        Try
            If TIPCON = 1 Then
                Dim BDACCVE As New OleDb.OleDbCommand
                BDACCVE.Connection = DBACC

                ' Every t_ventasDetalle row with this IDFact is flagged, whatever register it
                ' belongs to. A failure aborts the cancellation, as in the other flows.
                BDACCVE.CommandText = "UPDATE t_ventasDetalle SET Cancelada = '1' where IDFact = ?"
                BDACCVE.Parameters.AddWithValue("@IDFACT", IDVENTA)
                BDACCVE.ExecuteNonQuery()

            Else
                Dim BDSQLVE As New SqlClient.SqlCommand

                BDSQLVE.Connection = BDEXP

                BDSQLVE.CommandText = "UPDATE t_ventasDetalle SET Cancelada = '1' where IDFact = @IDFACT"
                BDSQLVE.Parameters.AddWithValue("@IDFACT", IDVENTA)
                BDSQLVE.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ERR2 = "La venta no se pudo cancelar, Favor de reportarlo con soporte, no se hizo ningun cambio en sus registros"
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
            Exit Sub
        End Try
        Try
            If TIPCON = 1 Then
                Dim BDACCREG As New OleDb.OleDbCommand
                BDACCREG.Connection = DBACC

                ' Flags the lines in t_ventasREG with the same IDFact. A failure here does not
                ' stop the following steps.
                BDACCREG.CommandText = "UPDATE t_ventasREG SET Cancelada = '1' where IDFact = ?"
                BDACCREG.Parameters.AddWithValue("@IDFACT", IDVENTA)
                BDACCREG.ExecuteNonQuery()

            Else
                Dim BDSQLREG As New SqlClient.SqlCommand

                BDSQLREG.Connection = BDEXP

                BDSQLREG.CommandText = "UPDATE t_ventasREG SET Cancelada = '1' where IDFact = @IDFACT"
                BDSQLREG.Parameters.AddWithValue("@IDFACT", IDVENTA)
                BDSQLREG.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ERR2 = "Ocurrio un error en la cancelacion de los productos en t_ventasreg"
            ERR3 = "T_ventasREG situar cancelacion 0"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        Try
            ' facturasalta.TextBox8 holds the payment type. For CREDITO, creditofixfact runs
            ' before tickncreditofact, and both use the same t_creditoDetalle row.
            If facturasalta.TextBox8.Text = "CREDITO" Then
                creditofixfact()
            End If
        Catch ex As Exception
            ERR2 = "Ocurrio un error al tratar de rebajar el credito"
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
        Try
            ' CheckBox3 on facturasalta decides whether stock goes back.
            If facturasalta.CheckBox3.Checked = True Then
                regresainvlistfact()
            End If
        Catch ex As Exception
            ERR2 = "Hubo un problema al regresar los articulos de la venta cancelada, posiblemente estos no se hayan actualizado, reportar a soporte."
            ERR3 = "Cancelventalist - cancelamiento de venta"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try

        Try
            ' CREDITO leads to tickncreditofact, MONEDERO to no note, and anything else to
            ' ticknotacreditofac.
            If facturasalta.TextBox8.Text = "CREDITO" Then
                tickncreditofact()
            ElseIf facturasalta.TextBox8.Text = "MONEDERO" Then
            Else
                ticknotacreditofac()
            End If
        Catch ex As Exception
            ERR2 = "Hubo un problema al dar de alta la nota de credito"
            ERR3 = "Cancelticket"
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
    End Sub
    ''' <summary>
    ''' Returns a factura's stock and otherwise matches regresainvlist. Lines come from t_ventasREG
    ''' by IDFact only, and the branch column suffix comes from facturasalta.Label33.
    ''' </summary>
    Sub regresainvlistfact()
        Dim IDVENTA As String
        Dim INVSUC As New DataTable
        Dim PRODATA As New DataTable
        Dim OLDSTOCK, NEWSTOCK, CANTSVP As Decimal
        Dim IDCOD As String
        IDVENTA = facturasalta.TextBox19.Text
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            BDACC.CommandText = "SELECT * from t_ventasREG where IDFact = ? and (tipo = '2' or tipo = '4')"
            BDACC.Parameters.AddWithValue("@IDFACT", IDVENTA)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(INVSUC)
        Else

            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_ventasREG where IDFact = @IDFACT and (tipo = '2' or tipo = '4')"
            BDSQL.Parameters.AddWithValue("@IDFACT", IDVENTA)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(INVSUC)
        End If
        For Each DTR As DataRow In INVSUC.Rows
            OLDSTOCK = 0
            NEWSTOCK = 0
            IDCOD = DTR("codigoart").ToString
            CANTSVP = Val(DTR("cantidad").ToString)
            ' Clear keeps each lookup's product in Rows(0), as in regresainvlist.
            PRODATA.Clear()

            If TIPCON = 1 Then
                Dim BDACC As New OleDb.OleDbCommand
                Dim ADACC As New OleDb.OleDbDataAdapter
                BDACC.CommandText = "SELECT * from t_productos where Codigo = ?"
                BDACC.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDACC.Connection = DBACC
                ADACC = New OleDb.OleDbDataAdapter(BDACC)
                ADACC.Fill(PRODATA)
            Else
                Dim BDSQL As New SqlClient.SqlCommand
                Dim ADSQL As New SqlClient.SqlDataAdapter
                BDSQL.CommandText = "SELECT * from t_productos where Codigo = @CODIGO"
                BDSQL.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDSQL.Connection = BDEXP
                ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
                ADSQL.Fill(PRODATA)
            End If
            ' Example: Label33 "2" targets suc2, and stock "0" plus cantidad "4" writes 4.
            OLDSTOCK = Val(PRODATA.Rows(0)("suc" & facturasalta.Label33.Text & "").ToString)
            NEWSTOCK = OLDSTOCK + CANTSVP
            If TIPCON = 1 Then
                Dim BDACC As New OleDb.OleDbCommand
                BDACC.Connection = DBACC

                BDACC.CommandText = "UPDATE t_productos SET suc" & facturasalta.Label33.Text & " = ? where Codigo = ?"
                BDACC.Parameters.AddWithValue("@STOCK", CStr(NEWSTOCK))
                BDACC.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDACC.ExecuteNonQuery()
            Else
                Dim BDSQL As New SqlClient.SqlCommand
                BDSQL.Connection = BDEXP

                BDSQL.CommandText = "UPDATE t_productos SET suc" & facturasalta.Label33.Text & " = @STOCK where Codigo = @CODIGO"
                BDSQL.Parameters.AddWithValue("@STOCK", CStr(NEWSTOCK))
                BDSQL.Parameters.AddWithValue("@CODIGO", IDCOD)
                BDSQL.ExecuteNonQuery()
            End If

        Next
    End Sub
    ''' <summary>
    ''' Lowers Balance by facturasalta.TextBox23 for the client ID in facturasalta.Label30, then
    ''' flags t_creditoDetalle by IDFact alone.
    ''' </summary>
    Sub creditofixfact()
        Dim OLDBALANCE, NEWBALANCE, CANTABO As Decimal
        Dim READCLI As New DataTable
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter
            BDACC.CommandText = "SELECT * from t_clientes where ID = ?"
            BDACC.Parameters.AddWithValue("@ID", facturasalta.Label30.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(READCLI)
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_clientes where ID = @ID"
            BDSQL.Parameters.AddWithValue("@ID", facturasalta.Label30.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(READCLI)
        End If
        ' Unknown client: the routine returns before both updates, so the credit record stays
        ' unflagged.
        If READCLI.Rows.Count = 0 Then

            Exit Sub
        End If
        OLDBALANCE = Val(READCLI.Rows(0)("balance").ToString)
        CANTABO = Val(facturasalta.TextBox23.Text)
        ' Example: Balance "2000" minus TextBox23 "2000" leaves 0.
        NEWBALANCE = OLDBALANCE - CANTABO

        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            BDACC.Connection = DBACC
            BDACC.CommandText = "UPDATE t_clientes SET Balance = ? where ID = ?"
            BDACC.Parameters.AddWithValue("@BALANCE", CStr(NEWBALANCE))
            BDACC.Parameters.AddWithValue("@ID", facturasalta.Label30.Text)
            BDACC.ExecuteNonQuery()
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            BDSQL.Connection = BDEXP
            BDSQL.CommandText = "UPDATE t_clientes SET Balance = @BALANCE where ID = @ID"
            BDSQL.Parameters.AddWithValue("@BALANCE", CStr(NEWBALANCE))
            BDSQL.Parameters.AddWithValue("@ID", facturasalta.Label30.Text)
            BDSQL.ExecuteNonQuery()
        End If

        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            BDACC.Connection = DBACC
            ' Only IDFact limits this update, so every credit row for the invoice is flagged.
            BDACC.CommandText = "UPDATE t_creditoDetalle SET cancelada = '1' where IDFact = ?"
            BDACC.Parameters.AddWithValue("@IDFACT", facturasalta.TextBox19.Text)
            BDACC.ExecuteNonQuery()
        Else
            Dim BDSQL As New SqlClient.SqlCommand
            BDSQL.Connection = BDEXP
            BDSQL.CommandText = "UPDATE t_creditoDetalle SET cancelada = '1' where IDFact = @IDFACT"
            BDSQL.Parameters.AddWithValue("@IDFACT", facturasalta.TextBox19.Text)
            BDSQL.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Decides the credit note for a factura, reading t_creditoDetalle by IDFact. Zero Abonos
    ''' reopens the facturas list for the last month, and any other amount opens the locked note
    ''' with that amount.
    ''' </summary>
    Sub tickncreditofact()
        Dim CANTABO As Decimal
        Dim READNOTACREDITO As New DataTable
        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            BDACC.CommandText = "SELECT * from t_creditoDetalle where IDFact = ?"
            BDACC.Parameters.AddWithValue("@IDFACT", facturasalta.TextBox19.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(READNOTACREDITO)
        Else

            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_creditoDetalle where IDFact = @IDFACT"
            BDSQL.Parameters.AddWithValue("@IDFACT", facturasalta.TextBox19.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(READNOTACREDITO)
        End If
        If READNOTACREDITO.Rows.Count = 0 Then

            Exit Sub
        End If
        ' Only the first matching row's Abonos counts; other rows for the same IDFact are not
        ' summed.
        CANTABO = Val(READNOTACREDITO.Rows(0)("Abonos").ToString)
        If CANTABO = 0 Then
            Dim FECHA2 As Date
            Dim FECHA1 As Date
            Dim FHACEUNMES, FHOY As String
            FHACEUNMES = ""
            FHOY = ""
            FHOY = Date.Today.ToString("yyyy/MM/dd")
            FECHA1 = FHOY
            FECHA2 = FECHA1.AddMonths(-1)
            FHACEUNMES = FECHA2.ToString("yyyy/MM/dd")
            salirclick()
            MainMenu.TextBox1.Text = "facturas"
            MainMenu.Button1.Enabled = True
            MainMenu.Button2.Enabled = True
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = True
            ' factid is reset and factdelettemp runs before the facturas form is refreshed and
            ' facturaslist runs. facturasalta is not disposed in this branch.
            factid = 0
            factdelettemp()
            facturas.Hide()
            facturas.DateTimePicker1.Text = FHACEUNMES
            facturas.DateTimePicker2.Text = FHOY
            monestatus()
            facturas.MdiParent = MainMenu
            facturas.StartPosition = "0,0"
            facturas.Left = 0
            facturas.Top = 0
            facturas.Show()
            facturaslist()
        Else
            MainMenu.Button1.Enabled = False
            MainMenu.Button2.Enabled = False
            MainMenu.Button3.Enabled = False
            MainMenu.Button4.Enabled = False
            ncredito.Hide()
            ncreditoalta.MdiParent = MainMenu
            ncreditoalta.StartPosition = "0,0"
            ncreditoalta.Left = 0
            ncreditoalta.Top = 0
            ncreditoalta.Show()
            MODncredito.ncreditoidgen()
            ' Example: Abonos "850" prefills 850, with the concept naming the factura.
            ncreditoalta.TextBox3.Text = CANTABO
            ncreditoalta.TextBox5.Text = "Por cancelacion de Factura N°: " & facturasalta.TextBox19.Text
            ncreditoalta.TextBox5.Enabled = False
            ncreditoalta.TextBox3.Enabled = False
            ncreditoalta.CheckBox1.Enabled = False
            ncreditoalta.Button1.Visible = False
            facturasalta.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Opens a full-amount note for a factura that was neither CREDITO nor MONEDERO. Neto from the
    ''' first t_ventasDetalle row with this IDFact fills the locked ncreditoalta form.
    ''' </summary>
    Sub ticknotacreditofac()
        Dim VENNETA As Decimal
        Dim read As New DataTable

        If TIPCON = 1 Then
            Dim BDACC As New OleDb.OleDbCommand
            Dim ADACC As New OleDb.OleDbDataAdapter

            BDACC.CommandText = "SELECT * from t_ventasDetalle where IDFact = ?"
            BDACC.Parameters.AddWithValue("@IDFACT", facturasalta.TextBox19.Text)
            BDACC.Connection = DBACC
            ADACC = New OleDb.OleDbDataAdapter(BDACC)
            ADACC.Fill(read)
        Else

            Dim BDSQL As New SqlClient.SqlCommand
            Dim ADSQL As New SqlClient.SqlDataAdapter

            BDSQL.CommandText = "SELECT * from t_ventasDetalle where IDFact = @IDFACT"
            BDSQL.Parameters.AddWithValue("@IDFACT", facturasalta.TextBox19.Text)
            BDSQL.Connection = BDEXP
            ADSQL = New SqlClient.SqlDataAdapter(BDSQL)
            ADSQL.Fill(read)
        End If
        If read.Rows.Count = 0 Then

            Exit Sub
        End If
        ' Example: Neto "99.9" becomes a note of 99.9, and a blank Neto gives 0.
        VENNETA = Val(read.Rows(0)("Neto").ToString)
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = False
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = False
        ncredito.Hide()
        ncreditoalta.MdiParent = MainMenu
        ' Among the note-opening branches in this module, only this one sets MainMenu.TextBox1, to
        ' "ncredito".
        MainMenu.TextBox1.Text = "ncredito"
        ncreditoalta.StartPosition = "0,0"
        ncreditoalta.Left = 0
        ncreditoalta.Top = 0
        ncreditoalta.Show()
        MODncredito.ncreditoidgen()
        ncreditoalta.TextBox3.Text = VENNETA
        ncreditoalta.TextBox5.Text = "Por cancelacion de Factura N°: " & facturasalta.TextBox19.Text
        ncreditoalta.TextBox5.Enabled = False
        ncreditoalta.TextBox3.Enabled = False
        ncreditoalta.CheckBox1.Enabled = False
        ncreditoalta.Button1.Visible = False
        ' facturasalta is disposed after its ID has been copied into the concept.
        facturasalta.Dispose()

    End Sub
End Module
