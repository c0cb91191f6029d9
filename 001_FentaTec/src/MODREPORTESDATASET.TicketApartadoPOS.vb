' Builds and outputs point-of-sale tickets with a Stimulsoft report, using a DataSet whose tables
' come from the DATAREPORTS.xsd schema. SETPOSApartadosmake reads one layaway, keyed by the shared
' SERIAL register id and IDApartadoPrint, from three tables. It fills the header, item, summary
' and footer tables, then prints ApartadoPOS.mrt on the shared StiReport2 of MainMenu. SETPOS2
' fills the same tables with fixed sample values and opens POS.mrt in the designer instead of
' printing. Both rely on shared state set elsewhere: TIPCON chooses the OleDb connection DBACC or
' the SqlClient connection BDEXP, and imppos chooses the printer.
Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs
Imports Stimulsoft.Report.Components

Partial Module MODREPORTESDATASET


#Region "Apartados"
    ''' <summary>
    ''' Layaway ticket: header row, one item row per c_apartadosreg line, label/value summary rows
    ''' from t_apartadosDetalle, one row per payment from c_apartadosAbonos, then footer rows and
    ''' printing. The order of Rows.Add calls within TICKETPOSVENTA is the order the report lists
    ''' them.
    ''' </summary>
    Sub SETPOSApartadosmake()

        ' The DataSet name "DataSource1" is also the name passed to RegData at the end, so the
        ' report sees the data under that name.
        Dim DS As DataSet = New DataSet("DataSource1")
        ' The schema supplies every table and column used below; if it cannot be read, the user
        ' sees the message and nothing is queried or printed.
        Try
            DS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim myRowREPORTESEMP As DataRow
        myRowREPORTESEMP = DS.Tables("TICKETPOSEMPRESA").NewRow()
        myRowREPORTESEMP("EmpNombre") = MODtickets.tnombre
        myRowREPORTESEMP("EmpRFC") = MODtickets.trfc
        myRowREPORTESEMP("EmpDireccion") = MODtickets.tdireccion
        myRowREPORTESEMP("EmpColonia") = MODtickets.tcolonia
        myRowREPORTESEMP("EmpTel") = MODtickets.ttelefono
        myRowREPORTESEMP("TicketID") = IDApartadoPrint
        ' In a custom format "/" is the current culture's date separator, so under some cultures
        ' this prints with "-" or "." instead of "/".
        myRowREPORTESEMP("Fecha") = DateTime.Today.ToString("yyyy/MM/dd")
        DS.Tables("TICKETPOSEMPRESA").Rows.Add(myRowREPORTESEMP)

        Dim DT As New DataTable
        ' TIPCON = 1 uses OleDb, whose "?" placeholders bind by position, so the two AddWithValue
        ' calls must stay in the same order as the placeholders; any other value uses SqlClient,
        ' which binds @Caja and @id by name.
        If TIPCON = 1 Then
            Dim cmd6 As New OleDbCommand
            Dim sda6 As New OleDbDataAdapter
            cmd6.CommandText = "SELECT * from c_apartadosreg where Caja = ? and id = ?"
            ' If(x, "") substitutes an empty string when the value is Nothing, so the query still
            ' runs and simply matches no rows.
            cmd6.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmd6.Parameters.AddWithValue("@id", If(IDApartadoPrint, ""))
            cmd6.Connection = DBACC
            sda6 = New OleDbDataAdapter(cmd6)
            sda6.Fill(DT)
        Else
            Dim cmd6 As New SqlCommand
            Dim sda6 As New SqlDataAdapter
            cmd6.CommandText = "SELECT * from c_apartadosreg where Caja = @Caja and id = @id"
            cmd6.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmd6.Parameters.AddWithValue("@id", If(IDApartadoPrint, ""))
            cmd6.Connection = BDEXP
            sda6 = New SqlDataAdapter(cmd6)
            sda6.Fill(DT)
        End If
        Dim tdescA As Decimal = 0.0
        Dim myRowQUERYREPORTESA As DataRow
        ' Shared total in MODtickets, reset to zero each time this ticket is built.
        MODtickets.tsubtAC = 0
        For Each myRowQUERYREPORTESA In DT.Rows
            Dim cantidadshownCOMP As String
            ' Only items of tipo "4" get three decimals, e.g. a cantidad of "1.5" becomes "1.500";
            ' other types print the stored text unchanged.
            If myRowQUERYREPORTESA("tipo").ToString = "4" Then
                cantidadshownCOMP = Format(Val(myRowQUERYREPORTESA("cantidad").ToString), "0.000")
            Else
                cantidadshownCOMP = myRowQUERYREPORTESA("cantidad").ToString
            End If
            myRowREPORTESEMP = DS.Tables("TICKETPOSARTI").NewRow()
            myRowREPORTESEMP("Cantidad") = cantidadshownCOMP
            myRowREPORTESEMP("Descripcion") = myRowQUERYREPORTESA("descripcion").ToString
            myRowREPORTESEMP("PrecioUnitario") = FormatCurrency(myRowQUERYREPORTESA("precio").ToString)
            ' Val reads the leading number of the text, so "0", "" or non-numeric text all leave
            ' the discount column blank; "10" prints as "10%".
            If Val(myRowQUERYREPORTESA("descuento").ToString) = 0 Then
                myRowREPORTESEMP("Descuento") = ""
            Else
                myRowREPORTESEMP("Descuento") = myRowQUERYREPORTESA("descuento").ToString + "%"
            End If
            myRowREPORTESEMP("PrecioTotal") = FormatCurrency(myRowQUERYREPORTESA("neto").ToString)
            DS.Tables("TICKETPOSARTI").Rows.Add(myRowREPORTESEMP)


        Next
        ' Clear removes the rows but keeps the columns; the next Fill adds any new columns from
        ' t_apartadosDetalle to this same table.
        DT.Clear()

        If TIPCON = 1 Then
            Dim cmd6 As New OleDbCommand
            Dim sda6 As New OleDbDataAdapter
            cmd6.CommandText = "SELECT * from t_apartadosDetalle where Caja = ? and IDApartado = ?"
            cmd6.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmd6.Parameters.AddWithValue("@IDApartado", If(IDApartadoPrint, ""))
            cmd6.Connection = DBACC
            sda6 = New OleDbDataAdapter(cmd6)
            sda6.Fill(DT)
        Else
            Dim cmd6 As New SqlCommand
            Dim sda6 As New SqlDataAdapter
            cmd6.CommandText = "SELECT * from t_apartadosDetalle where Caja = @Caja and IDApartado = @IDApartado"
            cmd6.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmd6.Parameters.AddWithValue("@IDApartado", If(IDApartadoPrint, ""))
            cmd6.Connection = BDEXP
            sda6 = New SqlDataAdapter(cmd6)
            sda6.Fill(DT)

        End If

        Dim fechaapartado As String = ""
        Dim FECHALIMITE As String = ""
        Dim Clienteapar As String = ""
        Dim telefonoa As String = ""
        Dim foliovnt As String = ""
        Dim Totala As Decimal = 0.0
        Dim ABONOA As Decimal = 0.0
        Dim pagocond As Decimal = 0.0
        Dim tsubtotaAC As Decimal = 0.0
        Dim timpuestoAC As Decimal = 0.0


        Dim myRowQUERY As DataRow
        ' Each row overwrites the same variables, so with several detail rows only the last one is
        ' printed, and with none the empty-string and zero defaults are printed.
        For Each myRowQUERY In DT.Rows
            fechaapartado = myRowQUERY("Fecha").ToString
            FECHALIMITE = myRowQUERY("FechaVencimiento").ToString
            Clienteapar = myRowQUERY("ClienteApartado").ToString
            telefonoa = myRowQUERY("TelefonoApartado").ToString
            foliovnt = myRowQUERY("ArticulosApartados").ToString
            ' FormatCurrency returns text such as "$1,250.00", which is converted back to Decimal
            ' when assigned to these Decimal variables.
            tsubtotaAC = FormatCurrency(myRowQUERY("Subtotal").ToString)
            Totala = FormatCurrency(myRowQUERY("Total").ToString)
            pagocond = FormatCurrency(myRowQUERY("Descuentos").ToString)
            ABONOA = FormatCurrency(myRowQUERY("Abonado").ToString)
            timpuestoAC = FormatCurrency(myRowQUERY("Impuesto").ToString)
        Next

        Dim Totales As String = Letras(MODtickets.ttotal)

        ' Each TICKETPOSVENTA row pairs a label (NombreDATO) with its value (DATOS).
        Dim myPERSONALREP As DataRow
        myPERSONALREP = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREP("DATOS") = fechaapartado
        myPERSONALREP("NombreDATO") = "Fecha de Apartado:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREP)

        Dim myPERSONALREP1 As DataRow
        myPERSONALREP1 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREP1("DATOS") = FECHALIMITE
        myPERSONALREP1("NombreDATO") = "Fecha Limite:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREP1)

        Dim myPERSONALREPFEC As DataRow
        myPERSONALREPFEC = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPFEC("DATOS") = Clienteapar
        myPERSONALREPFEC("NombreDATO") = "Cliente:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPFEC)

        Dim myPERSONALREPFEC1 As DataRow
        myPERSONALREPFEC1 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPFEC1("DATOS") = telefonoa
        myPERSONALREPFEC1("NombreDATO") = "Telefono:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPFEC1)

        Dim myPERSONALREPFEC2 As DataRow
        myPERSONALREPFEC2 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPFEC2("DATOS") = foliovnt
        myPERSONALREPFEC2("NombreDATO") = "Articulos Apartados:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPFEC2)


        Dim myPERSONALREPtuse1 As DataRow
        myPERSONALREPtuse1 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPtuse1("DATOS") = FormatCurrency(Totala)
        myPERSONALREPtuse1("NombreDATO") = "Total:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse1)

        ' The Descuentos line appears only when the layaway carries a nonzero discount; Total and
        ' Total de Abonos always appear, even when zero.
        If pagocond <> 0.0 Then
            Dim myPERSONALREPtuse23 As DataRow
            myPERSONALREPtuse23 = DS.Tables("TICKETPOSVENTA").NewRow()
            myPERSONALREPtuse23("DATOS") = FormatCurrency(pagocond)
            myPERSONALREPtuse23("NombreDATO") = "Descuentos:"
            DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse23)
        End If


        Dim myPERSONALREPaba As DataRow
        myPERSONALREPaba = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPaba("DATOS") = FormatCurrency(ABONOA)
        myPERSONALREPaba("NombreDATO") = "Total de Abonos:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPaba)


        ' Divider row with an empty label that heads the list of individual payments added below.
        Dim myPERSONALREPaba3 As DataRow
        myPERSONALREPaba3 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPaba3("DATOS") = "ABONOS---------------------------------------------"
        myPERSONALREPaba3("NombreDATO") = ""
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPaba3)


        ' Same table reused again; its rows are cleared while the columns from both earlier
        ' queries remain.
        DT.Clear()
        If TIPCON = 1 Then
            Dim cmd6 As New OleDbCommand
            Dim sda6 As New OleDbDataAdapter
            ' Ordering by AutoID keeps the payments in ascending AutoID order, which is what the
            ' running counter numbers them by.
            cmd6.CommandText = "SELECT * from c_apartadosAbonos where Caja = ? and IDApartado = ? Order by AutoID asc"
            cmd6.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmd6.Parameters.AddWithValue("@IDApartado", If(IDApartadoPrint, ""))
            cmd6.Connection = DBACC
            sda6 = New OleDbDataAdapter(cmd6)
            sda6.Fill(DT)
        Else
            Dim cmd6 As New SqlCommand
            Dim sda6 As New SqlDataAdapter
            cmd6.CommandText = "SELECT * from c_apartadosAbonos where Caja = @Caja and IDApartado = @IDApartado Order by AutoID asc"
            cmd6.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            cmd6.Parameters.AddWithValue("@IDApartado", If(IDApartadoPrint, ""))
            cmd6.Connection = BDEXP
            sda6 = New SqlDataAdapter(cmd6)
            sda6.Fill(DT)
        End If
        Dim contabono As Integer = 0
        Dim myRowABONOAPAR As DataRow
        For Each myRowABONOAPAR In DT.Rows
            ' The counter starts at 1, so labels run "Abono1: ", "Abono2: ", and so on; with no
            ' payments only the divider is shown.
            contabono += 1
            Dim myPERSONALREPaba2 As DataRow
            myPERSONALREPaba2 = DS.Tables("TICKETPOSVENTA").NewRow()
            ' The value joins amount, date and collector name into one text, e.g. "$200.00 -
            ' <Fecha> - Comisionista: <Nombre>".
            myPERSONALREPaba2("DATOS") = FormatCurrency(myRowABONOAPAR("Abono").ToString) + " - " + myRowABONOAPAR("Fecha").ToString + " - Comisionista: " + myRowABONOAPAR("Nombre").ToString
            myPERSONALREPaba2("NombreDATO") = "Abono" & contabono & ": "
            DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPaba2)
        Next


        Dim myPIE1 As DataRow
        myPIE1 = DS.Tables("TICKETPOSPIE").NewRow()
        ' Footer rows show the shared Usuario and SERIAL values.
        myPIE1("DATA") = Usuario
        myPIE1("NombreDATA") = "Le atendio:"
        DS.Tables("TICKETPOSPIE").Rows.Add(myPIE1)


        Dim myPIE As DataRow
        myPIE = DS.Tables("TICKETPOSPIE").NewRow()
        myPIE("DATA") = SERIAL
        myPIE("NombreDATA") = "N° de Caja:"
        DS.Tables("TICKETPOSPIE").Rows.Add(myPIE)


        ' Load replaces any template already in the shared StiReport2, so each call starts from
        ' the file on disk.
        My.Forms.MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\ApartadoPOS.mrt")
        My.Forms.MainMenu.StiReport2.RegData(DS.DataSetName, DS)
        ' Synchronize updates the report dictionary to match the data just registered under
        ' "DataSource1".
        My.Forms.MainMenu.StiReport2.Dictionary.Synchronize()
        My.Forms.MainMenu.StiReport2.PrinterSettings.Copies = 1
        My.Forms.MainMenu.StiReport2.PrinterSettings.Collate = False

        ' An empty imppos leaves the printer chosen by the report settings; otherwise the ticket
        ' goes to the named printer.
        If imppos = "" Then

        Else
            My.Forms.MainMenu.StiReport2.PrinterSettings.PrinterName = imppos
        End If
        ' With the dialog result preset to OK and ShowDialog turned off, Print sends one copy
        ' straight to the printer without asking the user.
        My.Forms.MainMenu.StiReport2.PrinterSettings.PrintDialogResult = DialogResult.OK

        My.Forms.MainMenu.StiReport2.PrinterSettings.ShowDialog = False
        My.Forms.MainMenu.StiReport2.Collate = 0
        My.Forms.MainMenu.StiReport2.Print()


    End Sub

#End Region

#Region "VENTAS"

    ''' <summary>
    ''' Fills the sale ticket tables with fixed sample values and opens POS.mrt in the Stimulsoft
    ''' designer, so the layout can be edited against realistic rows.
    ''' </summary>
    Sub SETPOS2()

        ' Same schema load and early exit as the layaway ticket; every table name below must exist
        ' in the XSD.
        Dim DS As DataSet = New DataSet("DataSource1")
        Try
            DS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim myRowREPORTESEMP As DataRow
        myRowREPORTESEMP = DS.Tables("TICKETPOSEMPRESA").NewRow()
        myRowREPORTESEMP("EmpNombre") = "EMPRESA DE MUESTRA S.A DE C.V"
        myRowREPORTESEMP("EmpRFC") = "RFC DE EMPRESA"
        myRowREPORTESEMP("EmpDireccion") = "DIRECCION DE EMPRESA 1234"
        myRowREPORTESEMP("EmpColonia") = "COLONIA DE EMPRESA"
        myRowREPORTESEMP("EmpTel") = "TELEFONO DE EMPRESA"
        myRowREPORTESEMP("ClienteNombre") = "NOMBRE DE CLIENTE"
        myRowREPORTESEMP("TicketID") = "9999"
        ' Date.Now includes the time of day, unlike the date-only string used on the layaway
        ' ticket.
        myRowREPORTESEMP("Fecha") = Date.Now
        DS.Tables("TICKETPOSEMPRESA").Rows.Add(myRowREPORTESEMP)

        Dim myRowQUERYREPORTESA As DataRow
        myRowQUERYREPORTESA = DS.Tables("TICKETPOSARTI").NewRow()
        myRowQUERYREPORTESA("Cantidad") = "1"
        myRowQUERYREPORTESA("Descripcion") = "ARTICULO  DE PRUEBA PARA EDICION DE FORMATO DE TICKET"
        ' Sample line: 1 × 1000 = 1000.
        myRowQUERYREPORTESA("PrecioUnitario") = FormatCurrency(1000)
        myRowQUERYREPORTESA("PrecioTotal") = FormatCurrency(1000)
        DS.Tables("TICKETPOSARTI").Rows.Add(myRowQUERYREPORTESA)


        Dim myRowQUERYREPORTESA2 As DataRow
        myRowQUERYREPORTESA2 = DS.Tables("TICKETPOSARTI").NewRow()
        myRowQUERYREPORTESA2("Cantidad") = "2"
        myRowQUERYREPORTESA2("Descripcion") = "ARTICULO  DE PRUEBA PARA EDICION DE FORMATO DE TICKET"
        myRowQUERYREPORTESA2("PrecioUnitario") = FormatCurrency(2000)
        ' Sample line: 2 × 2000 = 4000, so the two items add up to the 5000 subtotal below.
        myRowQUERYREPORTESA2("PrecioTotal") = FormatCurrency(4000)
        DS.Tables("TICKETPOSARTI").Rows.Add(myRowQUERYREPORTESA2)

        ' The text returned by Letras for the sample total 5800 is printed in brackets after the
        ' change line.
        Dim Totales As String = Letras(5800)

        ' The three discount rows are zero, so the subtotal stays at the 1000 + 4000 = 5000 item
        ' sum.
        Dim myPERSONALREPtuse As DataRow
        myPERSONALREPtuse = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPtuse("DATOS") = FormatCurrency(0)
        myPERSONALREPtuse("NombreDATO") = "Descuento Producto:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse)
        Dim myPERSONALREPtuse1 As DataRow
        myPERSONALREPtuse1 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPtuse1("DATOS") = "0%"
        myPERSONALREPtuse1("NombreDATO") = "Descuento Global:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse1)

        Dim myPERSONALREPaba As DataRow
        myPERSONALREPaba = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPaba("DATOS") = "0%"
        myPERSONALREPaba("NombreDATO") = "Descuento Cliente:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPaba)

        Dim myPERSONALREPaba2 As DataRow
        myPERSONALREPaba2 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPaba2("DATOS") = FormatCurrency(5000)
        myPERSONALREPaba2("NombreDATO") = "Subtotal:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPaba2)


        Dim myPERSONALREP As DataRow
        myPERSONALREP = DS.Tables("TICKETPOSVENTA").NewRow()
        ' Sample tax of 800 is 16% of the 5000 subtotal, giving the 5800 total.
        myPERSONALREP("DATOS") = FormatCurrency(800)
        myPERSONALREP("NombreDATO") = "Impuestos:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREP)

        Dim myPERSONALREPtuse12 As DataRow
        myPERSONALREPtuse12 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPtuse12("DATOS") = FormatCurrency(5800)
        myPERSONALREPtuse12("NombreDATO") = "Total:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse12)

        Dim myPERSONALREPtuse122 As DataRow
        myPERSONALREPtuse122 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPtuse122("DATOS") = "EFECTIVO"
        myPERSONALREPtuse122("NombreDATO") = "Forma de Pago:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse122)


        Dim myPERSONALREPtuse123 As DataRow
        myPERSONALREPtuse123 = DS.Tables("TICKETPOSVENTA").NewRow()
        ' Sample cash of 6000 against the 5800 total gives the 200 change on the next row.
        myPERSONALREPtuse123("DATOS") = FormatCurrency(6000)
        myPERSONALREPtuse123("NombreDATO") = "Efectivo:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse123)


        Dim myPERSONALREPtuse1345 As DataRow
        myPERSONALREPtuse1345 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPtuse1345("DATOS") = FormatCurrency(200)
        myPERSONALREPtuse1345("NombreDATO") = "Cambio:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse1345)


        Dim myPERSONALREPaba3 As DataRow
        myPERSONALREPaba3 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPaba3("DATOS") = "[" & Totales & "]"
        myPERSONALREPaba3("NombreDATO") = ""
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPaba3)

        '---------------------------------------

        Dim myPERSONALREPtuse1d2assq As DataRow
        ' The label-only row works as a heading for the customer wallet section that follows.
        myPERSONALREPtuse1d2assq = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPtuse1d2assq("DATOS") = ""
        myPERSONALREPtuse1d2assq("NombreDATO") = "<<<ABONO A MONEDERO DE CLIENTE>>>"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse1d2assq)

        Dim myPERSONALREPtuse1d13 As DataRow
        myPERSONALREPtuse1d13 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPtuse1d13("DATOS") = "CLIENTE PRUEBA"
        myPERSONALREPtuse1d13("NombreDATO") = "Cliente Monedero:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse1d13)

        Dim myPERSONALREPtuse1d1 As DataRow
        myPERSONALREPtuse1d1 = DS.Tables("TICKETPOSVENTA").NewRow()
        ' Sample wallet rows: 100 earned on this sale and 200 as the resulting balance.
        myPERSONALREPtuse1d1("DATOS") = FormatCurrency(100)
        myPERSONALREPtuse1d1("NombreDATO") = "Dinero electronico obtenido:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse1d1)

        Dim myPERSONALREPtuse1d2 As DataRow
        myPERSONALREPtuse1d2 = DS.Tables("TICKETPOSVENTA").NewRow()
        myPERSONALREPtuse1d2("DATOS") = FormatCurrency(200)
        myPERSONALREPtuse1d2("NombreDATO") = "Nuevo Saldo:"
        DS.Tables("TICKETPOSVENTA").Rows.Add(myPERSONALREPtuse1d2)

        '---------------------------------------

        Dim myPIE1 As DataRow
        myPIE1 = DS.Tables("TICKETPOSPIE").NewRow()
        myPIE1("DATA") = "USUARIO PRUEBAS"
        myPIE1("NombreDATA") = "Le atendio:"
        DS.Tables("TICKETPOSPIE").Rows.Add(myPIE1)


        ' Footer rows mirror the layaway ticket's "Le atendio:" and "N° de Caja:" lines with fixed
        ' sample values.
        Dim myPIE As DataRow
        myPIE = DS.Tables("TICKETPOSPIE").NewRow()
        myPIE("DATA") = "VENTAS1"
        myPIE("NombreDATA") = "N° de Caja:"
        DS.Tables("TICKETPOSPIE").Rows.Add(myPIE)

        ' Loads the sale template (POS.mrt), not ApartadoPOS.mrt, into the same shared StiReport2
        ' used for printing.
        My.Forms.MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\POS.mrt")
        My.Forms.MainMenu.StiReport2.RegData(DS.DataSetName, DS)
        My.Forms.MainMenu.StiReport2.Dictionary.Synchronize()
        My.Forms.MainMenu.StiReport2.PrinterSettings.Copies = 1
        My.Forms.MainMenu.StiReport2.PrinterSettings.Collate = False

        ' Printer settings are set as for printing, so they are already in place while the
        ' template is edited.
        If imppos = "" Then

        Else
            My.Forms.MainMenu.StiReport2.PrinterSettings.PrinterName = imppos
        End If
        My.Forms.MainMenu.StiReport2.PrinterSettings.PrintDialogResult = DialogResult.OK

        My.Forms.MainMenu.StiReport2.PrinterSettings.ShowDialog = False
        My.Forms.MainMenu.StiReport2.Collate = 0
        ' Design opens the editor rather than printing, so the sample data shows in the preview
        ' and no ticket is sent to the printer.
        My.Forms.MainMenu.StiReport2.Design()

    End Sub

#End Region

End Module
