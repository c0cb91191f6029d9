' Rebuilds and prints a sales ticket for the sale shown on the ticketalta form. It loads an XML
' schema into a DataSet, then fills four tables: company header, item lines, totals and footer.
' Item lines come from c_ventasrem, read through OleDb or SqlClient depending on TIPCON. Totals
' and discount percentages are taken from the form's text boxes and from module-level values. The
' filled DataSet is bound to a report layout and sent straight to the printer without a dialog.
Partial Module MODREPORTESDATASET
    Public Sub SETPOSREIMP()
        'VAR COMPLETO 
        Dim BORRAR As String
        Dim ACARACTERES As String
        Dim CADADESCU As Decimal
        Dim CANTIDADPOS As String
        'FIN VARIABLES COMPLETO
        Dim DSETRECL As New DataSet("DataSource1")
        Try
            ' The schema supplies the TICKETPOS* tables used below, so a failed load shows the
            ' error and leaves before any row is built.
            DSETRECL.ReadXmlSchema(Application.StartupPath + "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim DRECLPOS As DataRow
        ' The header table gets exactly one row, with company data from module-level fields and
        ' the customer, ticket id and date from the form.
        DRECLPOS = DSETRECL.Tables("TICKETPOSEMPRESA").NewRow
        DRECLPOS("EmpNombre") = tnombre
        DRECLPOS("EmpRFC") = trfc
        DRECLPOS("EmpDireccion") = tdireccion
        DRECLPOS("EmpColonia") = tcolonia
        DRECLPOS("EmpTel") = ttelefono
        DRECLPOS("ClienteNombre") = ticketalta.ComboBox1.Text
        DRECLPOS("TicketID") = ticketalta.TextBox19.Text
        DRECLPOS("Fecha") = ticketalta.DateTimePicker1.Text
        DSETRECL.Tables("TICKETPOSEMPRESA").Rows.Add(DRECLPOS)
        Dim dtPOS As New DataTable
        ' Only TIPCON = 1 uses OleDb, whose "?" placeholders bind by position, so the Caja and id
        ' parameters must stay in this order; any other value uses SqlClient with named
        ' parameters.
        If TIPCON = 1 Then
            Dim dbcon As New OleDb.OleDbCommand
            Dim dbda As New OleDb.OleDbDataAdapter
            dbcon.CommandText = "SELECT * from c_ventasrem where Caja = ? and id = ?"
            dbcon.Parameters.AddWithValue("Caja", SERIAL)
            dbcon.Parameters.AddWithValue("id", ticketalta.TextBox19.Text)
            dbcon.Connection = DBACC
            dbda = New OleDb.OleDbDataAdapter(dbcon)
            dbda.Fill(dtPOS)
        Else
            Dim dbcon As New SqlClient.SqlCommand
            Dim dbda As New SqlClient.SqlDataAdapter
            dbcon.CommandText = "SELECT * from c_ventasrem where Caja = @Caja and id = @id"
            dbcon.Parameters.AddWithValue("@Caja", SERIAL)
            dbcon.Parameters.AddWithValue("@id", ticketalta.TextBox19.Text)
            dbcon.Connection = BDEXP
            dbda = New SqlClient.SqlDataAdapter(dbcon)
            dbda.Fill(dtPOS)
        End If
        'DECLARAR TOTAL DESCUENTOS
        Dim totaldescu1 As Decimal = 0
        ' tsubtAC lives outside this method and is reset here, so every reprint sums its lines
        ' from zero.
        tsubtAC = 0
        'SECCION DETALLES
        For Each dr As DataRow In dtPOS.Rows
            BORRAR = Mid(dr("descripcion").ToString, 1, 45)
            ACARACTERES = Mid(dr("descripcion").ToString, 46, 20)
            ' The line total is quantity times price, rounded to cents; for example 2 × 10.50
            ' gives 21.00.
            CADADESCU = Val(dr("cantidad").ToString) * Val(dr("precio").ToString)
            CADADESCU = Math.Round(CADADESCU, 2)
            tsubtAC = tsubtAC + CDbl(CADADESCU)
            Dim PORDECS As String = dr("descuento").ToString
            ' Turns the stored percentage into a fraction: "100" becomes 1, single digits 1–9 get
            ' a leading ".0", and other values get a leading "." only, so "15" becomes .15 and
            ' "10" becomes .10.
            If PORDECS = "100" Then
                PORDECS = 1
            ElseIf PORDECS = "1" Then
                PORDECS = ".01"
            ElseIf PORDECS = "2" Then
                PORDECS = ".02"
            ElseIf PORDECS = "3" Then
                PORDECS = ".03"
            ElseIf PORDECS = "4" Then
                PORDECS = ".04"
            ElseIf PORDECS = "5" Then
                PORDECS = ".05"
            ElseIf PORDECS = "6" Then
                PORDECS = ".06"
            ElseIf PORDECS = "7" Then
                PORDECS = ".07"
            ElseIf PORDECS = "8" Then
                PORDECS = ".08"
            ElseIf PORDECS = "9" Then
                PORDECS = ".09"

            Else
                PORDECS = "." + PORDECS
            End If
            Dim POCON As Decimal = Val(PORDECS)
            ' Using the example above, a 21.00 line with discount "15" adds 3.15 to the running
            ' product discount, which is rounded after each line.
            totaldescu1 = totaldescu1 + (CADADESCU * POCON)
            totaldescu1 = Math.Round(totaldescu1, 2)

            ' Lines of tipo "4" show the quantity with three decimals, so 1.5 prints as "1.500";
            ' other types print the stored text unchanged.
            If dr("tipo").ToString = "4" Then
                CANTIDADPOS = Format(Val(dr("cantidad").ToString), "0.000")
            Else
                CANTIDADPOS = dr("cantidad").ToString
            End If
            'CODIGO PARA LLENAR EL DATATABLE
            DRECLPOS = DSETRECL.Tables("TICKETPOSARTI").NewRow
            DRECLPOS("Cantidad") = CANTIDADPOS
            DRECLPOS("Descripcion") = dr("descripcion").ToString
            DRECLPOS("PrecioUnitario") = FormatCurrency(dr("precio").ToString)
            ' A zero or non-numeric discount leaves the column blank instead of printing "0%".
            If Val(dr("descuento").ToString) = 0 Then
                DRECLPOS("Descuento") = ""
            Else
                DRECLPOS("Descuento") = dr("descuento").ToString + "%"
            End If
            DRECLPOS("PrecioTotal") = FormatCurrency(CADADESCU)
            DSETRECL.Tables("TICKETPOSARTI").Rows.Add(DRECLPOS)
        Next
        ' The output of Letras for the total text is printed later in brackets, in a row with no
        ' label.
        Dim lecalpesos As String = Letras(ticketalta.TextBox23.Text)
        ' The pre-discount subtotal row appears only if there is a product discount, a global
        ' discount or a customer discount.
        If totaldescu1 = 0 And ticketalta.TextBox8.Text = 0 And ticketalta.TextBox10.Text = 0 Then
        Else
            DRECLPOS = DSETRECL.Tables("TICKETPOSVENTA").NewRow
            DRECLPOS("DATOS") = FormatCurrency(tsubtAC)
            DRECLPOS("NombreDATO") = "Subt antes de descuento:"
            DSETRECL.Tables("TICKETPOSVENTA").Rows.Add(DRECLPOS)
        End If
        If totaldescu1 = 0 Then
        Else
            DRECLPOS = DSETRECL.Tables("TICKETPOSVENTA").NewRow
            DRECLPOS("DATOS") = FormatCurrency(totaldescu1)
            DRECLPOS("NombreDATO") = "Descuento Producto:"
            DSETRECL.Tables("TICKETPOSVENTA").Rows.Add(DRECLPOS)
        End If
        ' The global and customer rows print the module values tdescglobal and tdesccliente, but
        ' whether they appear depends on the form's TextBox8 and TextBox10.
        If ticketalta.TextBox8.Text = 0 Then
        Else
            DRECLPOS = DSETRECL.Tables("TICKETPOSVENTA").NewRow
            DRECLPOS("DATOS") = tdescglobal + "%"
            DRECLPOS("NombreDATO") = "Descuento Global:"
            DSETRECL.Tables("TICKETPOSVENTA").Rows.Add(DRECLPOS)
        End If
        If ticketalta.TextBox10.Text = 0 Then
        Else
            DRECLPOS = DSETRECL.Tables("TICKETPOSVENTA").NewRow
            DRECLPOS("DATOS") = tdesccliente + "%"
            DRECLPOS("NombreDATO") = "Descuento Cliente:"
            DSETRECL.Tables("TICKETPOSVENTA").Rows.Add(DRECLPOS)
        End If

        ' These rows are always added, in this order, so the ticket always shows subtotal, taxes,
        ' total, payment method and the bracketed amount.
        DRECLPOS = DSETRECL.Tables("TICKETPOSVENTA").NewRow
        DRECLPOS("DATOS") = FormatCurrency(ticketalta.TextBox21.Text)
        DRECLPOS("NombreDATO") = "Subtotal:"
        DSETRECL.Tables("TICKETPOSVENTA").Rows.Add(DRECLPOS)
        DRECLPOS = DSETRECL.Tables("TICKETPOSVENTA").NewRow
        DRECLPOS("DATOS") = FormatCurrency(ticketalta.TextBox22.Text)
        DRECLPOS("NombreDATO") = "Impuestos:"
        DSETRECL.Tables("TICKETPOSVENTA").Rows.Add(DRECLPOS)
        DRECLPOS = DSETRECL.Tables("TICKETPOSVENTA").NewRow
        DRECLPOS("DATOS") = FormatCurrency(ticketalta.TextBox23.Text)
        DRECLPOS("NombreDATO") = "Total:"
        DSETRECL.Tables("TICKETPOSVENTA").Rows.Add(DRECLPOS)
        DRECLPOS = DSETRECL.Tables("TICKETPOSVENTA").NewRow
        DRECLPOS("DATOS") = ticketalta.TextBox9.Text
        DRECLPOS("NombreDATO") = "Forma de Pago:"
        DSETRECL.Tables("TICKETPOSVENTA").Rows.Add(DRECLPOS)
        DRECLPOS = DSETRECL.Tables("TICKETPOSVENTA").NewRow
        DRECLPOS("DATOS") = "[" + lecalpesos + "]"
        DRECLPOS("NombreDATO") = ""
        DSETRECL.Tables("TICKETPOSVENTA").Rows.Add(DRECLPOS)

        ' The footer records the current user as the reprinting user and SERIAL as the register
        ' number.
        DRECLPOS = DSETRECL.Tables("TICKETPOSPIE").NewRow
        DRECLPOS("DATA") = Usuario
        DRECLPOS("NombreDATA") = "Reimpreso por:"
        DSETRECL.Tables("TICKETPOSPIE").Rows.Add(DRECLPOS)
        DRECLPOS = DSETRECL.Tables("TICKETPOSPIE").NewRow
        DRECLPOS("DATA") = SERIAL
        DRECLPOS("NombreDATA") = "N° de Caja:"
        DSETRECL.Tables("TICKETPOSPIE").Rows.Add(DRECLPOS)

        MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\POS.mrt")
        ' The data is registered under the DataSet's name, "DataSource1", and the dictionary is
        ' synchronized so the layout's data sources bind to these tables.
        MainMenu.StiReport2.RegData(DSETRECL.DataSetName, DSETRECL)
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.PrinterSettings.Copies = 1
        MainMenu.StiReport2.PrinterSettings.Collate = False
        ' If imppos is empty, the report's default printer is kept.
        If imppos = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = imppos
        End If

        ' Setting the dialog result to OK and turning off the dialog makes Print send one
        ' uncollated copy at once, with no prompt.
        MainMenu.StiReport2.PrinterSettings.PrintDialogResult = DialogResult.OK
        MainMenu.StiReport2.PrinterSettings.ShowDialog = False
        MainMenu.StiReport2.Collate = 0
        MainMenu.StiReport2.Print()

    End Sub

End Module
