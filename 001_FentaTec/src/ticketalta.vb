''' <summary>
''' Reprints a stored sale ticket and offers follow-up actions on it: invoicing for a chosen client,
''' cancelling the sale, and returning to the tickets form. The four PrintPage handlers draw the
''' same store header, item rows and totals block, and differ only in the payment lines near the
''' bottom. Each handler reads the sale's rows from c_ventasrem, filtered by the register number
''' SERIAL and the sale number in TextBox19, using OleDb on DBACC or SqlClient on BDEXP depending on
''' TIPCON. Subtotal, tax, total and the global and client discounts come from the form's text boxes
''' rather than being recomputed. The shared tsubtAC is reset and rebuilt on every print, and
''' Button3 passes the sale number to SETPOSMIX through the shared ventaid.
''' </summary>
Public Class ticketalta

    ''' <summary>
    ''' Closes this form and reopens the tickets form inside MainMenu with its date range running
    ''' from one month back up to today.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim lafecha As String = ""
        Dim Fecha As String = ""
        ' Fecha is today's date as yyyy/MM/dd text; it is converted back to a Date on the next
        ' line so AddMonths can do the arithmetic.
        Fecha = Date.Today.ToString("yyyy/MM/dd")
        Dim salufech As Date = Fecha
        ' AddMonths(-1) steps back one calendar month and clamps the day to the last day of a
        ' shorter month, so the start date always falls within the previous month.
        salufech = salufech.AddMonths(-1)
        ' lafecha holds the earlier date in the same yyyy/MM/dd format as Fecha, so both pickers
        ' receive text of the same shape.
        lafecha = salufech.ToString("yyyy/MM/dd")
        ' salirclick runs before any MainMenu state changes. The lines after it put "tickets" in
        ' MainMenu's TextBox1 and leave Button2 and Button4 as the only enabled ones of its four
        ' buttons.
        salirclick()
        MainMenu.TextBox1.Text = "tickets"
        MainMenu.Button1.Enabled = False
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        ' The pickers are filled while tickets is hidden and ahead of monestatus, the MDI
        ' attachment and ticketlist, so each of those later calls runs with the one-month range
        ' already set.
        tickets.Hide()
        tickets.DateTimePicker1.Text = lafecha
        tickets.DateTimePicker2.Text = Fecha
        monestatus()
        ' Making MainMenu the MDI parent keeps the tickets form inside the main window. Left and
        ' Top of 0 then place it at the parent's top-left corner once it is shown.
        tickets.MdiParent = MainMenu
        tickets.StartPosition = "0,0"

        tickets.Left = 0
        tickets.Top = 0
        tickets.Show()
        ' ticketlist is called only after the tickets form is visible and its date range is in
        ' place.
        ticketlist()
        ' Disposing this reprint form is the last step of the hand-off. Any code added after this
        ' line would run against a disposed form.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Every change of client selection calls fillclitic. The event also fires when code sets
    ''' SelectedIndex, not only when the user picks a client.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        fillclitic()
    End Sub

    ''' <summary>
    ''' Opens the invoicing dialog for this ticket. A Label30 value of "0" is treated as no client
    ''' selected and stops here with a prompt.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Label30.Text = "0" Then
            MsgBox("Selecciona un cliente", MsgBoxStyle.Information)
        Else
            ' makeidfact runs first. The shared factid and tickid are read right after it and
            ' placed in ticketfact's TextBox4 and TextBox2.
            makeidfact()
            ticketfact.TextBox1.Text = "El ticket esta listo para su facturacion"
            ticketfact.TextBox4.Text = factid
            ticketfact.TextBox2.Text = tickid
            ticketfact.Show()
            ' MainMenu is disabled once ticketfact is shown. Nothing in this class enables it
            ' again.
            MainMenu.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Draws the reprint for a sale paid in cash and/or by card: store header, optional client
    ''' line, item rows, discount and total lines, then card, cash and change amounts. lugar is the
    ''' running y-coordinate. It starts at 10 and moves down by dist (15) after each printed line,
    ''' and the x values are fixed columns for a narrow ticket.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim Descripcion As String
        Dim des2 As String
        Dim importe As Decimal
        Dim transtotalAC As Decimal
        Dim descu As String
        Dim deinv As Decimal 'Decimal para realizar descuentos a productos en el ticket

        Dim fuente As New Font("Arial", 8, FontStyle.Bold) 'aqui se cambia los tamaños de letra normal
        Dim fuente1 As New Font("Arial", 6, FontStyle.Bold) 'aqui se cambia los tamaños de letra cuando es mas de un renglon
        Dim fuente2 As New Font("Arial", 15, FontStyle.Bold) 'aqui se cambia los tamaños de letra mas grande cuando es letra numerica

        Dim lugar As Integer = 10
        Dim dist As Integer = 15

        'aqui comienza a imprimir las lineas 

        e.Graphics.DrawString("" & tnombre & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("RFC: " & trfc & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("" & tdireccion & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("" & tcolonia & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist


        e.Graphics.DrawString("TEL: " & ttelefono & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("-------------[ REIMPRESION DE TICKET ]--------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist


        ' A Label19 value of "0" suppresses the client line; any other value prints ComboBox1's
        ' text. lugar only advances when the line is printed, so everything below shifts up when
        ' it is left out.
        If Label19.Text = "0" Then

        Else
            e.Graphics.DrawString("Cliente: " & ComboBox1.Text & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If


        ' The ticket number, in the 15-point font, shares one y-position with the date, so lugar
        ' is not advanced between the two calls. The extra 8 on the next step clears the taller
        ' number text.
        e.Graphics.DrawString("N°" & TextBox19.Text & "", fuente2, Brushes.Black, 170, lugar)

        e.Graphics.DrawString("Fecha: " & DateTimePicker1.Text & "", fuente, Brushes.Black, 0, lugar)

        lugar += dist + 8

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' These column headings line up with the row draws below: x 0 for quantity and
        ' description, 115 for unit price, 170 for discount percent and 205 for line total.
        e.Graphics.DrawString("[Cant.]  [Descripcion]    [P.U.]    [Desc.]    [P.T.]", fuente, Brushes.Black, 0, lugar)

        lugar += dist
        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' TIPCON = 1 selects OleDb on DBACC, whose ? placeholders are bound by position, so Caja
        ' must be added before id. Any other value uses SqlClient on BDEXP with @Caja and @id
        ' bound by name. Fill opens a closed connection itself and closes it again afterwards.
        Dim salts As New DataTable
        If TIPCON = 1 Then
            Dim Command As OleDb.OleDbCommand
            Dim adaptador As OleDb.OleDbDataAdapter
            Command = New OleDb.OleDbCommand
            adaptador = New OleDb.OleDbDataAdapter
            Command.CommandText = "SELECT * from c_ventasrem where Caja = ? and id = ?"
            Command.Parameters.AddWithValue("@Caja", SERIAL)
            Command.Parameters.AddWithValue("@id", TextBox19.Text)
            Command.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(Command)
            adaptador.Fill(salts)
        Else
            Dim Command As SqlClient.SqlCommand
            Dim adaptador As SqlClient.SqlDataAdapter
            Command = New SqlClient.SqlCommand
            adaptador = New SqlClient.SqlDataAdapter
            Command.CommandText = "SELECT * from c_ventasrem where Caja = @Caja and id = @id"
            Command.Parameters.AddWithValue("@Caja", SERIAL)
            Command.Parameters.AddWithValue("@id", TextBox19.Text)
            Command.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(Command)
            adaptador.Fill(salts)
        End If
        ' tsubtAC lives outside this method, so it must be zeroed here. Otherwise a second print
        ' would add the rows onto the previous total.
        transtotalAC = 0
        tsubtAC = 0

        For Each rs As DataRow In salts.Rows
            ' The description is split at 45 characters: the first part prints beside the quantity
            ' and the next 20 go on the line below. Mid returns an empty string when the text is
            ' 45 characters or shorter.
            Descripcion = (Mid(rs.Item("descripcion").ToString, 1, 45))
            des2 = (Mid(rs.Item("descripcion").ToString, 46, 20))
            ' importe is quantity times unit price, both parsed with Val and rounded to two
            ' places; for example, 3 × 12.50 = 37.50. It is the pre-discount line total, and it is
            ' summed into tsubtAC.
            importe = ((Val(rs.Item("cantidad").ToString)) * (Val(rs.Item("precio").ToString)))
            importe = Math.Round(importe, 2)
            tsubtAC = tsubtAC + Convert.ToDouble(importe)
            ' descuento holds a whole percent as text and is turned into a fraction by putting a
            ' decimal point in front. One-digit values need the explicit 0 (5 becomes .05, not
            ' .5), two-digit values reach the Else branch (15 becomes .15), and 100 becomes 1. An
            ' empty value gives ".", which Val reads as 0.
            descu = rs.Item("descuento").ToString
            If descu = "100" Then
                descu = 1
            ElseIf descu = "1" Then
                descu = ".01"
            ElseIf descu = "2" Then
                descu = ".02"
            ElseIf descu = "3" Then
                descu = ".03"
            ElseIf descu = "4" Then
                descu = ".04"
            ElseIf descu = "5" Then
                descu = ".05"
            ElseIf descu = "6" Then
                descu = ".06"
            ElseIf descu = "7" Then
                descu = ".07"
            ElseIf descu = "8" Then
                descu = ".08"
            ElseIf descu = "9" Then
                descu = ".09"
            Else
                descu = "." & descu
            End If
            deinv = (Val(descu))
            ' With importe 37.50 and a discount of 10, deinv is 0.10 and 3.75 is added here.
            ' transtotalAC only collects the product-level discount for printing; it is never
            ' subtracted from the totals, which come from the text boxes.
            transtotalAC = transtotalAC + (importe * (deinv))
            transtotalAC = Math.Round(transtotalAC, 2)
            ' Rows with tipo "4" print their quantity with three decimals, so 1.5 prints as 1.500.
            ' Other rows print the stored quantity text unchanged.
            If rs.Item("tipo").ToString = "4" Then
                Dim cantid As String
                cantid = Format(Val(rs.Item("cantidad").ToString), "0.000")
                e.Graphics.DrawString("" & cantid & "   " & Descripcion & "", fuente1, Brushes.Black, 0, lugar)
                lugar += dist
            Else
                e.Graphics.DrawString("" & rs.Item("cantidad").ToString & "   " & Descripcion & "", fuente1, Brushes.Black, 0, lugar)
                lugar += dist
            End If

            ' The second description line, price, discount and line total share one y-position,
            ' and lugar advances once after them, so each item takes exactly two lines.
            e.Graphics.DrawString("" & des2 & "", fuente1, Brushes.Black, 0, lugar)

            e.Graphics.DrawString("$" & rs.Item("precio").ToString & "", fuente, Brushes.Black, 115, lugar)
            e.Graphics.DrawString("" & rs.Item("descuento").ToString & "%", fuente, Brushes.Black, 170, lugar)
            e.Graphics.DrawString("$" & importe & "", fuente, Brushes.Black, 205, lugar)
            lugar += dist
        Next
        Dim letri As String
        ' Letras receives the total text from TextBox23. Its result is printed in brackets in the
        ' small font after the payment lines.
        letri = Letras(TextBox23.Text)


        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' TextBox8 and TextBox10 are compared with the number 0, so their text must hold a number
        ' for these tests. The pre-discount subtotal line prints when any of the three discounts
        ' is nonzero; for example, a product discount of 0, a global discount of 5 and a client
        ' discount of 0 still prints it.
        If (transtotalAC = 0) And (TextBox8.Text = 0) And (TextBox10.Text = 0) Then
        Else
            e.Graphics.DrawString("Subt Antes de Descuentos: $" & tsubtAC & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If (transtotalAC = 0) Then
        Else
            e.Graphics.DrawString("Descuento Producto: $" & transtotalAC & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        ' The global and client discounts are printed as the percentages shown on the form, each
        ' only when it is not 0.
        If TextBox8.Text = 0 Then
        Else
            e.Graphics.DrawString("Descuento Global: " & TextBox8.Text & "%", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If TextBox10.Text = 0 Then
        Else
            e.Graphics.DrawString("Descuento Cliente: " & TextBox10.Text & "%", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        ' Subtotal, tax and total are printed exactly as they appear in TextBox21, TextBox22 and
        ' TextBox23, not recomputed from the rows above.
        e.Graphics.DrawString("Subtotal: $" & TextBox21.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Impuestos: $" & TextBox22.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Total: $" & TextBox23.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Forma de Pago: " & TextBox9.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' Card and cash amounts print only when nonzero, so a sale paid one way shows a single
        ' line. The change line below is always printed.
        If TextBox12.Text = 0 Then
        Else
            e.Graphics.DrawString("T.Credito: $" & TextBox12.Text & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If TextBox11.Text = 0 Then
        Else
            e.Graphics.DrawString("Efectivo: $" & TextBox11.Text & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        Dim vamcambio As Decimal
        ' Val reads the leading numeric part of TextBox13 and gives 0 for empty text. Math.Round
        ' then uses banker's rounding by default, so 12.345 becomes 12.34.
        vamcambio = CDec(Val(TextBox13.Text)) 'SE SACA EL CAMBIO O DIFERENCIA
        vamcambio = Math.Round(vamcambio, 2)

        e.Graphics.DrawString("Cambio: $" & vamcambio & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("[" & letri & "]", fuente1, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' The footer records the current Usuario and the register SERIAL alongside the closing
        ' message.
        e.Graphics.DrawString("Reimpresion por: " & Usuario & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("N° de Caja: " & SERIAL & "", fuente1, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("GRACIAS POR SU PREFERENCIA", fuente, Brushes.Black, 30, lugar)
        lugar += dist


        ' The three fonts are created on every page call and released here. HasMorePages is never
        ' set, so the whole ticket is drawn as a single page.
        fuente.Dispose()
        fuente1.Dispose()
        fuente2.Dispose()
    End Sub

    ''' <summary>
    ''' Requires a ticket printer configured in imppos; an empty value stops with a warning.
    ''' Otherwise the sale number goes into the shared ventaid before SETPOSMIX is called.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If imppos = "" Then
            MsgBox("No existe impresora de tickets, favor de seleccionarla en configuracion", MsgBoxStyle.Exclamation)
        Else
            ventaid = TextBox19.Text
            SETPOSMIX()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same layout and row arithmetic as PrintDocument1_PrintPage; only the payment
    ''' section differs. Card, cash and change are replaced by a single credit-payment line taken
    ''' from TextBox14.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim Descripcion As String
        Dim des2 As String
        Dim importe As Decimal
        Dim transtotalAC As Decimal
        Dim descu As String
        Dim deinv As Decimal 'Decimal para realizar descuentos a productos en el ticket

        Dim fuente As New Font("Arial", 8, FontStyle.Bold) 'aqui se cambia los tamaños de letra normal
        Dim fuente1 As New Font("Arial", 6, FontStyle.Bold) 'aqui se cambia los tamaños de letra cuando es mas de un renglon
        Dim fuente2 As New Font("Arial", 15, FontStyle.Bold) 'aqui se cambia los tamaños de letra mas grande cuando es letra numerica

        Dim lugar As Integer = 10
        Dim dist As Integer = 15

        'aqui comienza a imprimir las lineas 

        e.Graphics.DrawString("" & tnombre & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("RFC: " & trfc & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("" & tdireccion & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("" & tcolonia & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist


        e.Graphics.DrawString("TEL: " & ttelefono & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("-------------[ REIMPRESION DE TICKET ]--------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist


        ' Label19 decides the client line here as well: "0" leaves it out and shifts the rest up
        ' one step.
        If Label19.Text = "0" Then

        Else
            e.Graphics.DrawString("Cliente: " & ComboBox1.Text & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If


        e.Graphics.DrawString("N°" & TextBox19.Text & "", fuente2, Brushes.Black, 170, lugar)

        e.Graphics.DrawString("Fecha: " & DateTimePicker1.Text & "", fuente, Brushes.Black, 0, lugar)

        lugar += dist + 8

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("[Cant.]  [Descripcion]    [P.U.]    [Desc.]    [P.T.]", fuente, Brushes.Black, 0, lugar)

        lugar += dist
        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' Uses the same c_ventasrem lookup by SERIAL and TextBox19, with positional OleDb or named
        ' SqlClient parameters chosen by TIPCON.
        Dim salts As New DataTable
        If TIPCON = 1 Then
            Dim Command As OleDb.OleDbCommand
            Dim adaptador As OleDb.OleDbDataAdapter
            Command = New OleDb.OleDbCommand
            adaptador = New OleDb.OleDbDataAdapter
            Command.CommandText = "SELECT * from c_ventasrem where Caja = ? and id = ?"
            Command.Parameters.AddWithValue("@Caja", SERIAL)
            Command.Parameters.AddWithValue("@id", TextBox19.Text)
            Command.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(Command)
            adaptador.Fill(salts)
        Else
            Dim Command As SqlClient.SqlCommand
            Dim adaptador As SqlClient.SqlDataAdapter
            Command = New SqlClient.SqlCommand
            adaptador = New SqlClient.SqlDataAdapter
            Command.CommandText = "SELECT * from c_ventasrem where Caja = @Caja and id = @id"
            Command.Parameters.AddWithValue("@Caja", SERIAL)
            Command.Parameters.AddWithValue("@id", TextBox19.Text)
            Command.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(Command)
            adaptador.Fill(salts)
        End If
        transtotalAC = 0
        ' Resets the shared subtotal so this print does not add onto a previous one.
        tsubtAC = 0

        For Each rs As DataRow In salts.Rows
            Descripcion = (Mid(rs.Item("descripcion").ToString, 1, 45))
            des2 = (Mid(rs.Item("descripcion").ToString, 46, 20))
            importe = ((Val(rs.Item("cantidad").ToString)) * (Val(rs.Item("precio").ToString)))
            importe = Math.Round(importe, 2)
            tsubtAC = tsubtAC + Convert.ToDouble(importe)
            descu = rs.Item("descuento").ToString
            ' The percent-to-fraction mapping is the same as above: 7 becomes .07, 25 becomes .25
            ' and 100 becomes 1.
            If descu = "100" Then
                descu = 1
            ElseIf descu = "1" Then
                descu = ".01"
            ElseIf descu = "2" Then
                descu = ".02"
            ElseIf descu = "3" Then
                descu = ".03"
            ElseIf descu = "4" Then
                descu = ".04"
            ElseIf descu = "5" Then
                descu = ".05"
            ElseIf descu = "6" Then
                descu = ".06"
            ElseIf descu = "7" Then
                descu = ".07"
            ElseIf descu = "8" Then
                descu = ".08"
            ElseIf descu = "9" Then
                descu = ".09"
            Else
                descu = "." & descu
            End If
            deinv = (Val(descu))
            transtotalAC = transtotalAC + (importe * (deinv))
            transtotalAC = Math.Round(transtotalAC, 2)
            ' Weighed items of tipo "4" show three decimal places here too.
            If rs.Item("tipo").ToString = "4" Then
                Dim cantid As String
                cantid = Format(Val(rs.Item("cantidad").ToString), "0.000")
                e.Graphics.DrawString("" & cantid & "   " & Descripcion & "", fuente1, Brushes.Black, 0, lugar)
                lugar += dist
            Else
                e.Graphics.DrawString("" & rs.Item("cantidad").ToString & "   " & Descripcion & "", fuente1, Brushes.Black, 0, lugar)
                lugar += dist
            End If

            e.Graphics.DrawString("" & des2 & "", fuente1, Brushes.Black, 0, lugar)

            e.Graphics.DrawString("$" & rs.Item("precio").ToString & "", fuente, Brushes.Black, 115, lugar)
            e.Graphics.DrawString("" & rs.Item("descuento").ToString & "%", fuente, Brushes.Black, 170, lugar)
            e.Graphics.DrawString("$" & importe & "", fuente, Brushes.Black, 205, lugar)
            lugar += dist
        Next
        Dim letri As String
        letri = Letras(TextBox23.Text)

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' The pre-discount subtotal again appears only when a product, global or client discount
        ' is nonzero.
        If (transtotalAC = 0) And (TextBox8.Text = 0) And (TextBox10.Text = 0) Then
        Else
            e.Graphics.DrawString("Subt Antes de Descuentos: $" & tsubtAC & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If (transtotalAC = 0) Then
        Else
            e.Graphics.DrawString("Descuento Producto: $" & transtotalAC & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If TextBox8.Text = 0 Then
        Else
            e.Graphics.DrawString("Descuento Global: " & TextBox8.Text & "%", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If TextBox10.Text = 0 Then
        Else
            e.Graphics.DrawString("Descuento Cliente: " & TextBox10.Text & "%", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        e.Graphics.DrawString("Subtotal: $" & TextBox21.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Impuestos: $" & TextBox22.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Total: $" & TextBox23.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Forma de Pago: " & TextBox9.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' The credit amount is printed even when TextBox14 is zero, unlike the cash and card lines
        ' in PrintDocument1_PrintPage.
        e.Graphics.DrawString("Pago a Credito: $" & TextBox14.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("[" & letri & "]", fuente1, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        ' The footer lines match the other layouts.
        lugar += dist

        e.Graphics.DrawString("Reimpresion por: " & Usuario & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("N° de Caja: " & SERIAL & "", fuente1, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("GRACIAS POR SU PREFERENCIA", fuente, Brushes.Black, 30, lugar)
        lugar += dist

        fuente.Dispose()
        fuente1.Dispose()
        fuente2.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same layout as the other reprint handlers. In the payment section, the amount paid
    ''' from the stored balance is printed from TextBox23, the same field as Total.
    ''' </summary>
    Private Sub PrintDocument4_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage

        Dim Descripcion As String
        Dim des2 As String
        Dim importe As Decimal
        Dim transtotalAC As Decimal
        Dim descu As String
        Dim deinv As Decimal 'Decimal para realizar descuentos a productos en el ticket

        Dim fuente As New Font("Arial", 8, FontStyle.Bold) 'aqui se cambia los tamaños de letra normal
        Dim fuente1 As New Font("Arial", 6, FontStyle.Bold) 'aqui se cambia los tamaños de letra cuando es mas de un renglon
        Dim fuente2 As New Font("Arial", 15, FontStyle.Bold) 'aqui se cambia los tamaños de letra mas grande cuando es letra numerica

        Dim lugar As Integer = 10
        Dim dist As Integer = 15

        'aqui comienza a imprimir las lineas 

        e.Graphics.DrawString("" & tnombre & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("RFC: " & trfc & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("" & tdireccion & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("" & tcolonia & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist


        e.Graphics.DrawString("TEL: " & ttelefono & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("-------------[ REIMPRESION DE TICKET ]--------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist


        If Label19.Text = "0" Then

        Else
            e.Graphics.DrawString("Cliente: " & ComboBox1.Text & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If


        e.Graphics.DrawString("N°" & TextBox19.Text & "", fuente2, Brushes.Black, 170, lugar)

        e.Graphics.DrawString("Fecha: " & DateTimePicker1.Text & "", fuente, Brushes.Black, 0, lugar)

        lugar += dist + 8

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("[Cant.]  [Descripcion]    [P.U.]    [Desc.]    [P.T.]", fuente, Brushes.Black, 0, lugar)

        lugar += dist
        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' Sale rows are fetched the same way, by register and sale number.
        Dim salts As New DataTable
        If TIPCON = 1 Then
            Dim Command As OleDb.OleDbCommand
            Dim adaptador As OleDb.OleDbDataAdapter
            Command = New OleDb.OleDbCommand
            adaptador = New OleDb.OleDbDataAdapter
            Command.CommandText = "SELECT * from c_ventasrem where Caja = ? and id = ?"
            Command.Parameters.AddWithValue("@Caja", SERIAL)
            Command.Parameters.AddWithValue("@id", TextBox19.Text)
            Command.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(Command)
            adaptador.Fill(salts)
        Else
            Dim Command As SqlClient.SqlCommand
            Dim adaptador As SqlClient.SqlDataAdapter
            Command = New SqlClient.SqlCommand
            adaptador = New SqlClient.SqlDataAdapter
            Command.CommandText = "SELECT * from c_ventasrem where Caja = @Caja and id = @id"
            Command.Parameters.AddWithValue("@Caja", SERIAL)
            Command.Parameters.AddWithValue("@id", TextBox19.Text)
            Command.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(Command)
            adaptador.Fill(salts)
        End If
        transtotalAC = 0
        ' Resets the shared subtotal before summing this print's rows.
        tsubtAC = 0

        For Each rs As DataRow In salts.Rows
            Descripcion = (Mid(rs.Item("descripcion").ToString, 1, 45))
            des2 = (Mid(rs.Item("descripcion").ToString, 46, 20))
            importe = ((Val(rs.Item("cantidad").ToString)) * (Val(rs.Item("precio").ToString)))
            importe = Math.Round(importe, 2)
            tsubtAC = tsubtAC + Convert.ToDouble(importe)
            descu = rs.Item("descuento").ToString
            ' 3 maps to .03, 40 to .40 and 100 to 1. deinv then scales importe into the product
            ' discount.
            If descu = "100" Then
                descu = 1
            ElseIf descu = "1" Then
                descu = ".01"
            ElseIf descu = "2" Then
                descu = ".02"
            ElseIf descu = "3" Then
                descu = ".03"
            ElseIf descu = "4" Then
                descu = ".04"
            ElseIf descu = "5" Then
                descu = ".05"
            ElseIf descu = "6" Then
                descu = ".06"
            ElseIf descu = "7" Then
                descu = ".07"
            ElseIf descu = "8" Then
                descu = ".08"
            ElseIf descu = "9" Then
                descu = ".09"
            Else
                descu = "." & descu
            End If
            deinv = (Val(descu))
            transtotalAC = transtotalAC + (importe * (deinv))
            transtotalAC = Math.Round(transtotalAC, 2)
            If rs.Item("tipo").ToString = "4" Then
                Dim cantid As String
                cantid = Format(Val(rs.Item("cantidad").ToString), "0.000")
                e.Graphics.DrawString("" & cantid & "   " & Descripcion & "", fuente1, Brushes.Black, 0, lugar)
                lugar += dist
            Else
                e.Graphics.DrawString("" & rs.Item("cantidad").ToString & "   " & Descripcion & "", fuente1, Brushes.Black, 0, lugar)
                lugar += dist
            End If

            e.Graphics.DrawString("" & des2 & "", fuente1, Brushes.Black, 0, lugar)

            e.Graphics.DrawString("$" & rs.Item("precio").ToString & "", fuente, Brushes.Black, 115, lugar)
            e.Graphics.DrawString("" & rs.Item("descuento").ToString & "%", fuente, Brushes.Black, 170, lugar)
            e.Graphics.DrawString("$" & importe & "", fuente, Brushes.Black, 205, lugar)
            lugar += dist
        Next
        Dim letri As String
        letri = Letras(TextBox23.Text)


        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' Whether to print the pre-discount subtotal follows the same three-discount test as the
        ' other handlers.
        If (transtotalAC = 0) And (TextBox8.Text = 0) And (TextBox10.Text = 0) Then
        Else
            e.Graphics.DrawString("Subt Antes de Descuentos: $" & tsubtAC & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If (transtotalAC = 0) Then
        Else
            e.Graphics.DrawString("Descuento Producto: $" & transtotalAC & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If TextBox8.Text = 0 Then
        Else
            e.Graphics.DrawString("Descuento Global: " & TextBox8.Text & "%", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If TextBox10.Text = 0 Then
        Else
            e.Graphics.DrawString("Descuento Cliente: " & TextBox10.Text & "%", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        e.Graphics.DrawString("Subtotal: $" & TextBox21.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Impuestos: $" & TextBox22.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Total: $" & TextBox23.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Forma de Pago: " & TextBox9.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' Because this reads TextBox23, the balance-payment line always shows the same figure as
        ' the Total line above it.
        e.Graphics.DrawString("Pago con Monedero: $" & TextBox23.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("[" & letri & "]", fuente1, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Reimpresion por: " & Usuario & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("N° de Caja: " & SERIAL & "", fuente1, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("GRACIAS POR SU PREFERENCIA", fuente, Brushes.Black, 30, lugar)
        ' lugar keeps growing after the last line, but nothing reads it; the page ends here.
        lugar += dist

        fuente.Dispose()
        fuente1.Dispose()
        fuente2.Dispose()
    End Sub

    ''' <summary>
    ''' Reprint layout for cheque payments. It matches the others except for a single cheque line
    ''' taken from TextBox15 and the ticket number drawn further right.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        Dim Descripcion As String
        Dim des2 As String
        Dim importe As Decimal
        Dim transtotalAC As Decimal
        Dim descu As String
        Dim deinv As Decimal 'Decimal para realizar descuentos a productos en el ticket

        Dim fuente As New Font("Arial", 8, FontStyle.Bold) 'aqui se cambia los tamaños de letra normal
        Dim fuente1 As New Font("Arial", 6, FontStyle.Bold) 'aqui se cambia los tamaños de letra cuando es mas de un renglon
        Dim fuente2 As New Font("Arial", 15, FontStyle.Bold) 'aqui se cambia los tamaños de letra mas grande cuando es letra numerica

        Dim lugar As Integer = 10
        Dim dist As Integer = 15

        'aqui comienza a imprimir las lineas

        e.Graphics.DrawString("" & tnombre & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("RFC: " & trfc & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("" & tdireccion & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("" & tcolonia & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist


        e.Graphics.DrawString("TEL: " & ttelefono & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("-------------[ REIMPRESION DE TICKET ]--------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist


        If Label19.Text = "0" Then

        Else
            e.Graphics.DrawString("Cliente: " & ComboBox1.Text & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If


        ' In this layout the large ticket number sits at x 190 rather than 170, while still
        ' sharing the date's y-position.
        e.Graphics.DrawString("N°" & TextBox19.Text & "", fuente2, Brushes.Black, 190, lugar)

        e.Graphics.DrawString("Fecha: " & DateTimePicker1.Text & "", fuente, Brushes.Black, 0, lugar)

        lugar += dist + 8

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("[Cant.]  [Descripcion]    [P.U.]    [Desc.]    [P.T.]", fuente, Brushes.Black, 0, lugar)

        lugar += dist
        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' The sale rows are looked up the same way as in the other handlers.
        Dim salts As New DataTable
        If TIPCON = 1 Then
            Dim Command As OleDb.OleDbCommand
            Dim adaptador As OleDb.OleDbDataAdapter
            Command = New OleDb.OleDbCommand
            adaptador = New OleDb.OleDbDataAdapter
            Command.CommandText = "SELECT * from c_ventasrem where Caja = ? and id = ?"
            Command.Parameters.AddWithValue("@Caja", SERIAL)
            Command.Parameters.AddWithValue("@id", TextBox19.Text)
            Command.Connection = DBACC
            adaptador = New OleDb.OleDbDataAdapter(Command)
            adaptador.Fill(salts)
        Else
            Dim Command As SqlClient.SqlCommand
            Dim adaptador As SqlClient.SqlDataAdapter
            Command = New SqlClient.SqlCommand
            adaptador = New SqlClient.SqlDataAdapter
            Command.CommandText = "SELECT * from c_ventasrem where Caja = @Caja and id = @id"
            Command.Parameters.AddWithValue("@Caja", SERIAL)
            Command.Parameters.AddWithValue("@id", TextBox19.Text)
            Command.Connection = BDEXP
            adaptador = New SqlClient.SqlDataAdapter(Command)
            adaptador.Fill(salts)
        End If
        transtotalAC = 0
        ' tsubtAC starts from zero for this print.
        tsubtAC = 0

        For Each rs As DataRow In salts.Rows
            Descripcion = (Mid(rs.Item("descripcion").ToString, 1, 45))
            des2 = (Mid(rs.Item("descripcion").ToString, 46, 20))
            importe = ((Val(rs.Item("cantidad").ToString)) * (Val(rs.Item("precio").ToString)))
            importe = Math.Round(importe, 2)
            tsubtAC = tsubtAC + Convert.ToDouble(importe)
            descu = rs.Item("descuento").ToString
            ' 100 maps to 1, one-digit values get a leading zero, and the rest are prefixed with a
            ' point.
            If descu = "100" Then
                descu = 1
            ElseIf descu = "1" Then
                descu = ".01"
            ElseIf descu = "2" Then
                descu = ".02"
            ElseIf descu = "3" Then
                descu = ".03"
            ElseIf descu = "4" Then
                descu = ".04"
            ElseIf descu = "5" Then
                descu = ".05"
            ElseIf descu = "6" Then
                descu = ".06"
            ElseIf descu = "7" Then
                descu = ".07"
            ElseIf descu = "8" Then
                descu = ".08"
            ElseIf descu = "9" Then
                descu = ".09"
            Else
                descu = "." & descu
            End If
            deinv = (Val(descu))
            transtotalAC = transtotalAC + (importe * (deinv))
            transtotalAC = Math.Round(transtotalAC, 2)
            ' Quantities for tipo "4" rows print as three decimals, for example 2 as 2.000.
            If rs.Item("tipo").ToString = "4" Then
                Dim cantid As String
                cantid = Format(Val(rs.Item("cantidad").ToString), "0.000")
                e.Graphics.DrawString("" & cantid & "   " & Descripcion & "", fuente1, Brushes.Black, 0, lugar)
                lugar += dist
            Else
                e.Graphics.DrawString("" & rs.Item("cantidad").ToString & "   " & Descripcion & "", fuente1, Brushes.Black, 0, lugar)
                lugar += dist
            End If

            e.Graphics.DrawString("" & des2 & "", fuente1, Brushes.Black, 0, lugar)

            e.Graphics.DrawString("$" & rs.Item("precio").ToString & "", fuente, Brushes.Black, 115, lugar)
            e.Graphics.DrawString("" & rs.Item("descuento").ToString & "%", fuente, Brushes.Black, 170, lugar)
            e.Graphics.DrawString("$" & importe & "", fuente, Brushes.Black, 205, lugar)
            lugar += dist
        Next
        Dim letri As String
        letri = Letras(TextBox23.Text)

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' The pre-discount subtotal line prints only when at least one discount is nonzero.
        If (transtotalAC = 0) And (TextBox8.Text = 0) And (TextBox10.Text = 0) Then
        Else
            e.Graphics.DrawString("Subt Antes de Descuentos: $" & tsubtAC & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If (transtotalAC = 0) Then
        Else
            e.Graphics.DrawString("Descuento Producto: $" & transtotalAC & "", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If TextBox8.Text = 0 Then
        Else
            e.Graphics.DrawString("Descuento Global: " & TextBox8.Text & "%", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        If TextBox10.Text = 0 Then
        Else
            e.Graphics.DrawString("Descuento Cliente: " & TextBox10.Text & "%", fuente, Brushes.Black, 0, lugar)
            lugar += dist
        End If

        e.Graphics.DrawString("Subtotal: $" & TextBox21.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Impuestos: $" & TextBox22.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Total: $" & TextBox23.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("Forma de Pago: " & TextBox9.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        ' The cheque amount prints unconditionally, even when TextBox15 is zero.
        e.Graphics.DrawString("Pago con Cheque: $" & TextBox15.Text & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("[" & letri & "]", fuente1, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("----------------------------------------------------------------------------", fuente, Brushes.Black, 0, lugar)
        lugar += dist


        e.Graphics.DrawString("Reimpresion por: " & Usuario & "", fuente, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("N° de Caja: " & SERIAL & "", fuente1, Brushes.Black, 0, lugar)
        lugar += dist

        e.Graphics.DrawString("GRACIAS POR SU PREFERENCIA", fuente, Brushes.Black, 30, lugar)
        lugar += dist

        fuente.Dispose()
        fuente1.Dispose()
        fuente2.Dispose()
    End Sub

    ''' <summary>
    ''' Button4 and Button9 show and hide GroupBox5. Button8's Cancel path hides it as well.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        GroupBox5.Visible = False
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox5.Visible = True
    End Sub

    ''' <summary>
    ''' Asks for confirmation before cancelling the sale. MsgBox returns MsgBoxResult.Ok, whose
    ''' value is 1, for OK; the result is kept in a String and compared numerically with 1, so only
    ''' OK runs canventalist.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim respuesta As String
        respuesta = MsgBox("Estas seguro de continuar con la cancelacion de esta venta?, la accion es irreversible.", MsgBoxStyle.OkCancel)
        If respuesta = 1 Then
            canventalist()
        Else
            GroupBox5.Visible = False
        End If

    End Sub
End Class
