Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' Procedures of the sale screen that its callers use: the layout of PuntoVenta, the cursor of the
''' sale list and the POS.mrt / ApartadoPOS.mrt tickets.
''' </summary>
Module MODventasPOS

    ''' <summary>
    ''' Index of the highlighted row of PuntoVenta.ListView4; the arrow keys and the list buttons move it.
    ''' </summary>
    Public cursorsit As Integer = 0

    ''' <summary>
    ''' Lays the sale screen out for the window size it got once shown, with the touch grid closed,
    ''' and loads the list of the open sale.
    ''' </summary>
    Sub acomodaPV()
        PuntoVenta.Panel2.Visible = False
        PuntoVenta.Label17.Text = "F-4 Touch ON"
        cursorsit = 0
        acomodalista()
        ventaestruclista()
        calcularventa()
        calcularneto()
        ventalista()
    End Sub

    ''' <summary>
    ''' The touch grid (Panel2) sits on the right edge; the sale list takes the width left of it, or the
    ''' whole width while the grid is closed.
    ''' </summary>
    Sub acomodalista()
        With PuntoVenta
            .Panel2.Left = .ClientSize.Width - .Panel2.Width - 5
            If .Panel2.Visible = True Then
                .ListView4.Width = .Panel2.Left - .ListView4.Left - 5
            Else
                .ListView4.Width = .ClientSize.Width - .ListView4.Left * 2
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves the cursor one row up, not above the first one.
    ''' </summary>
    Sub atraslista()
        If cursorsit > 0 Then cursorsit = cursorsit - 1
        marcalista()
    End Sub

    ''' <summary>
    ''' Moves the cursor one row down, not below the last one.
    ''' </summary>
    Sub adelantelista()
        If cursorsit < PuntoVenta.ListView4.Items.Count - 1 Then cursorsit = cursorsit + 1
        marcalista()
    End Sub

    ''' <summary>
    ''' Highlights row cursorsit and puts its code and description in TextBox3/TextBox4, as a click on
    ''' the row does.
    ''' </summary>
    Private Sub marcalista()
        If cursorsit > PuntoVenta.ListView4.Items.Count - 1 Then cursorsit = PuntoVenta.ListView4.Items.Count - 1
        If cursorsit < 0 Then cursorsit = 0 : Exit Sub
        showventalista()
        Dim fila As ListViewItem = PuntoVenta.ListView4.Items(cursorsit)
        fila.BackColor = Color.DarkOrange
        fila.EnsureVisible()
        PuntoVenta.ListView4.FocusedItem = fila
        PuntoVenta.TextBox3.Text = fila.SubItems(0).Text
        PuntoVenta.TextBox4.Text = fila.SubItems(2).Text
        PuntoVenta.TimerCOD.Enabled = True
    End Sub

#Region "Tickets POS.mrt"
    ''' <summary>
    ''' Reads the schema of the ticket tables; Nothing when it can't be read.
    ''' </summary>
    Private Function ticketdataset() As DataSet
        Dim DS As DataSet = New DataSet("DataSource1")
        Try
            DS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
        Return DS
    End Function

    Private Sub ticketempresa(ByVal DS As DataSet, ByVal cliente As String, ByVal ticketid As String, ByVal fecha As String)
        Dim R As DataRow = DS.Tables("TICKETPOSEMPRESA").NewRow()
        R("EmpNombre") = tnombre
        R("EmpRFC") = trfc
        R("EmpDireccion") = tdireccion
        R("EmpColonia") = tcolonia
        R("EmpTel") = ttelefono
        R("ClienteNombre") = cliente
        R("TicketID") = ticketid
        R("Fecha") = fecha
        DS.Tables("TICKETPOSEMPRESA").Rows.Add(R)
    End Sub

    Private Sub ticketdato(ByVal DS As DataSet, ByVal nombre As String, ByVal dato As String)
        Dim R As DataRow = DS.Tables("TICKETPOSVENTA").NewRow()
        R("DATOS") = dato
        R("NombreDATO") = nombre
        DS.Tables("TICKETPOSVENTA").Rows.Add(R)
    End Sub

    Private Sub ticketpie(ByVal DS As DataSet, ByVal nombre As String, ByVal dato As String)
        Dim R As DataRow = DS.Tables("TICKETPOSPIE").NewRow()
        R("DATA") = dato
        R("NombreDATA") = nombre
        DS.Tables("TICKETPOSPIE").Rows.Add(R)
    End Sub

    ''' <summary>
    ''' The lines of sale idv of this register (c_ventasrem) as ticket articles; returns the product
    ''' discount of the lines.
    ''' </summary>
    Private Function ticketarticulos(ByVal DS As DataSet, ByVal idv As String) As Decimal
        Dim dtPOS As New DataTable
        If TIPCON = 1 Then
            Dim dbcon As New OleDbCommand
            dbcon.CommandText = "SELECT * from c_ventasrem where Caja = ? and id = ?"
            dbcon.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            dbcon.Parameters.AddWithValue("@id", idv)
            dbcon.Connection = DBACC
            Dim dbda As New OleDbDataAdapter(dbcon)
            dbda.Fill(dtPOS)
        Else
            Dim dbcon As New SqlCommand
            dbcon.CommandText = "SELECT * from c_ventasrem where Caja = @Caja and id = @id"
            dbcon.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            dbcon.Parameters.AddWithValue("@id", idv)
            dbcon.Connection = BDEXP
            Dim dbda As New SqlDataAdapter(dbcon)
            dbda.Fill(dtPOS)
        End If
        Dim descuentos As Decimal = 0
        tsubtAC = 0
        For Each dr As DataRow In dtPOS.Rows
            Dim importe As Decimal = Math.Round(CDec(Val(dr("cantidad").ToString) * Val(dr("precio").ToString)), 2)
            tsubtAC = tsubtAC + importe
            descuentos = Math.Round(descuentos + importe * CDec(Val(dr("descuento").ToString)) / 100, 2)
            Dim R As DataRow = DS.Tables("TICKETPOSARTI").NewRow()
            If dr("tipo").ToString = "4" Then
                R("Cantidad") = Format(Val(dr("cantidad").ToString), "0.000")
            Else
                R("Cantidad") = dr("cantidad").ToString
            End If
            R("Descripcion") = dr("descripcion").ToString
            R("PrecioUnitario") = FormatCurrency(dr("precio").ToString)
            If Val(dr("descuento").ToString) = 0 Then
                R("Descuento") = ""
            Else
                R("Descuento") = dr("descuento").ToString + "%"
            End If
            R("PrecioTotal") = FormatCurrency(importe)
            DS.Tables("TICKETPOSARTI").Rows.Add(R)
        Next
        Return descuentos
    End Function

    ''' <summary>
    ''' Prints the ticket on the ticket printer (imppos) through MainMenu.StiReport2, as SETPOSREIMP does.
    ''' </summary>
    Private Sub ticketimprime(ByVal DS As DataSet, ByVal plantilla As String)
        MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\" + plantilla)
        MainMenu.StiReport2.RegData(DS.DataSetName, DS)
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.PrinterSettings.Copies = 1
        MainMenu.StiReport2.PrinterSettings.Collate = False
        If imppos = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = imppos
        End If
        MainMenu.StiReport2.PrinterSettings.PrintDialogResult = DialogResult.OK
        MainMenu.StiReport2.PrinterSettings.ShowDialog = False
        MainMenu.StiReport2.Collate = 0
        MainMenu.StiReport2.Print()
    End Sub

    ''' <summary>
    ''' Ticket of the sale just paid, from the values the payment left in MODtickets (tidrecibo, tsubtotal,
    ''' tiva, ttotal, tfpago, tpagocon, tcambio, tpuntosobt, tnsaldo...) and the lines already moved to
    ''' t_ventasREG.
    ''' </summary>
    Sub SETPOS1()
        ' A print error is reported, and the sale that called it still ends: its held rows are
        ' deleted and the counter advances.
        Try
            Dim DS As DataSet = ticketdataset()
            If DS Is Nothing Then Exit Sub
            Dim cliente As String = ""
            If PuntoVenta.Label31.Text <> "" And PuntoVenta.Label31.Text <> "0" Then cliente = PuntoVenta.Label20.Text
            ticketempresa(DS, cliente, CStr(tidrecibo), tfecha)
            Dim descprod As Decimal = ticketarticulos(DS, CStr(tidrecibo))
            If descprod <> 0 Or Val(tdescglobal) <> 0 Or Val(tdesccliente) <> 0 Then
                ticketdato(DS, "Subt antes de descuento:", FormatCurrency(tsubtAC))
            End If
            If descprod <> 0 Then ticketdato(DS, "Descuento Producto:", FormatCurrency(descprod))
            If Val(tdescglobal) <> 0 Then ticketdato(DS, "Descuento Global:", tdescglobal + "%")
            If Val(tdesccliente) <> 0 Then ticketdato(DS, "Descuento Cliente:", tdesccliente + "%")
            ticketdato(DS, "Subtotal:", FormatCurrency(tsubtotal))
            ticketdato(DS, "Impuestos:", FormatCurrency(tiva))
            ticketdato(DS, "Total:", FormatCurrency(ttotal))
            ticketdato(DS, "Forma de Pago:", tfpago)
            ticketdato(DS, "Pago con:", FormatCurrency(tpagocon))
            If tfpago = "CHEQUE" Then
                ticketdato(DS, "Cheque N°:", tchequenum)
                ticketdato(DS, "Banco:", tchequebanc)
            End If
            ticketdato(DS, "Cambio:", FormatCurrency(tcambio))
            ticketdato(DS, "", "[" + Letras(ttotal) + "]")
            If tpcliente <> "" Then
                ticketdato(DS, "<<<ABONO A MONEDERO DE CLIENTE>>>", "")
                ticketdato(DS, "Cliente Monedero:", tpcliente)
                ticketdato(DS, "Dinero electronico obtenido:", FormatCurrency(tpuntosobt))
                ticketdato(DS, "Nuevo Saldo:", FormatCurrency(tnsaldo))
            End If
            ticketpie(DS, "Le atendio:", tusuario)
            ticketpie(DS, "N° de Caja:", tserial)
            ticketimprime(DS, "POS.mrt")
        Catch ex As Exception
            ERR2 = "La venta se registro correctamente pero no se pudo imprimir el ticket, favor de contactar a soporte"
            ERR3 = "Ocurrio un error al imprimir el ticket " & ventaid
            ERRCAP = ERR3 & vbNewLine & ex.Message
            capturapantalla()
            EnvioError.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Ticket of sale ventaid of this register read back from t_ventasDetalle and its lines: after a
    ''' mixed payment, the last instalment of a layaway and a reprint.
    ''' </summary>
    Sub SETPOSMIX()
        Dim DS As DataSet = ticketdataset()
        If DS Is Nothing Then Exit Sub
        Dim dtv As New DataTable
        If TIPCON = 1 Then
            Dim dbcon As New OleDbCommand
            dbcon.CommandText = "SELECT * from t_ventasDetalle where Caja = ? and ID = ?"
            dbcon.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            dbcon.Parameters.AddWithValue("@ID", CStr(ventaid))
            dbcon.Connection = DBACC
            Dim dbda As New OleDbDataAdapter(dbcon)
            dbda.Fill(dtv)
        Else
            Dim dbcon As New SqlCommand
            dbcon.CommandText = "SELECT * from t_ventasDetalle where Caja = @Caja and ID = @ID"
            dbcon.Parameters.AddWithValue("@Caja", If(SERIAL, ""))
            dbcon.Parameters.AddWithValue("@ID", CStr(ventaid))
            dbcon.Connection = BDEXP
            Dim dbda As New SqlDataAdapter(dbcon)
            dbda.Fill(dtv)
        End If
        If dtv.Rows.Count = 0 Then Exit Sub
        Dim V As DataRow = dtv.Rows(0)
        ticketempresa(DS, V("NombreCli").ToString, CStr(ventaid), V("Fechaventa").ToString)
        Dim descprod As Decimal = ticketarticulos(DS, CStr(ventaid))
        If descprod <> 0 Then ticketdato(DS, "Descuento Producto:", FormatCurrency(descprod))
        ticketdato(DS, "Subtotal:", FormatCurrency(Val(V("Subtotal").ToString)))
        ticketdato(DS, "Impuestos:", FormatCurrency(Val(V("Impuesto").ToString)))
        ticketdato(DS, "Total:", FormatCurrency(Val(V("Neto").ToString)))
        ticketdato(DS, "Forma de Pago:", V("FormaPago").ToString)
        Dim pagos() As String = {"Efectivo", "Tcredito", "Cheque", "Creditocli", "Monedero"}
        Dim nombres() As String = {"Efectivo:", "Tarjeta:", "Cheque:", "Credito:", "Monedero:"}
        For i As Integer = 0 To pagos.Length - 1
            If Val(V(pagos(i)).ToString) <> 0 Then ticketdato(DS, nombres(i), FormatCurrency(Val(V(pagos(i)).ToString)))
        Next
        ticketdato(DS, "Cambio:", FormatCurrency(Val(V("Cambio").ToString)))
        ticketdato(DS, "", "[" + Letras(Val(V("Neto").ToString)) + "]")
        If Val(V("PuntosRegalo").ToString) <> 0 Then
            ticketdato(DS, "<<<ABONO A MONEDERO DE CLIENTE>>>", "")
            ticketdato(DS, "Monedero:", V("IDPuntosregalo").ToString)
            ticketdato(DS, "Dinero electronico obtenido:", FormatCurrency(Val(V("PuntosRegalo").ToString)))
        End If
        ticketpie(DS, "Le atendio:", V("Cajero").ToString)
        ticketpie(DS, "N° de Caja:", SERIAL)
        ticketimprime(DS, "POS.mrt")
    End Sub

    ''' <summary>
    ''' Opens the layaway ticket template (ApartadoPOS.mrt) in the designer with a sample layaway, as
    ''' SETPOS2 does for the sale ticket.
    ''' </summary>
    Sub SETPOSAPARTADOS()
        Dim DS As DataSet = ticketdataset()
        If DS Is Nothing Then Exit Sub
        ticketempresa(DS, "NOMBRE DE CLIENTE", "9999", Date.Today.ToString("yyyy/MM/dd"))
        Dim R As DataRow = DS.Tables("TICKETPOSARTI").NewRow()
        R("Cantidad") = "1"
        R("Descripcion") = "ARTICULO  DE PRUEBA PARA EDICION DE FORMATO DE TICKET"
        R("PrecioUnitario") = FormatCurrency(1000)
        R("Descuento") = ""
        R("PrecioTotal") = FormatCurrency(1000)
        DS.Tables("TICKETPOSARTI").Rows.Add(R)
        ticketdato(DS, "Fecha de Apartado:", Date.Today.ToString("yyyy/MM/dd"))
        ticketdato(DS, "Fecha Limite:", Date.Today.AddDays(30).ToString("yyyy/MM/dd"))
        ticketdato(DS, "Cliente:", "CLIENTE PRUEBA")
        ticketdato(DS, "Telefono:", "TELEFONO DE CLIENTE")
        ticketdato(DS, "Articulos Apartados:", "1")
        ticketdato(DS, "Total:", FormatCurrency(1000))
        ticketdato(DS, "Total de Abonos:", FormatCurrency(200))
        ticketdato(DS, "", "ABONOS---------------------------------------------")
        ticketdato(DS, "Abono1: ", FormatCurrency(200) + " - " + Date.Today.ToString("yyyy/MM/dd") + " - Comisionista: ")
        ticketpie(DS, "Le atendio:", "USUARIO PRUEBAS")
        ticketpie(DS, "N° de Caja:", "VENTAS1")
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\ApartadoPOS.mrt")
        MainMenu.StiReport2.RegData(DS.DataSetName, DS)
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Design()
    End Sub
#End Region

End Module
