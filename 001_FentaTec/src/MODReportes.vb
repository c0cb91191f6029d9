' Each routine opens a report template from Reportes\REPMOD under the startup path in the main
' menu's shared report object, synchronizes the report dictionary and shows the report in the
' designer. Every routine first builds a DataSet named DataSource1 from the DATAREPORTS.xsd
' schema, but only the invoice routine fills that set and registers it with the report. That
' routine reads the invoice header view and then the invoice's line items by invoice id. It uses
' OLE DB when TIPCON is 1 and SQL Server otherwise, and copies each row into the matching schema
' table with money fields turned into currency text. Because all routines use MainMenu.StiReport2,
' each call replaces whatever template the previous call loaded.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Module MODReportes

    Public Sub CargarPolizaGasto()


        ' The schema-shaped set is not registered with the report in this routine, so the designer
        ' sees only the data sources the loaded template brings with it.
        Dim RepDSPol As New DataSet("DataSource1")


        ' Read from the startup folder, whatever the current directory is.
        RepDSPol.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")


        ' Load must come before Synchronize and Design, because it replaces the report's whole
        ' definition and dictionary.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\PolizaG.mrt")
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Design()

    End Sub

    ''' <summary>
    ''' Same load, synchronize and design sequence as CargarPolizaGasto, here with the Poliza
    ''' template.
    ''' </summary>
    Public Sub CargarPoliza()


        Dim RepDSPol As New DataSet("DataSource1")


        RepDSPol.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")


        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Poliza.mrt")
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Design()

    End Sub

    ''' <summary>
    ''' Same sequence with the OC template; the local set again stays unregistered.
    ''' </summary>
    Public Sub CargarOC()


        Dim RepDSOC As New DataSet("DataSource1")


        RepDSOC.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")


        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\OC.mrt")
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Design()

    End Sub
    ''' <summary>
    ''' Same sequence with the ActualizaINV template.
    ''' </summary>
    Public Sub CargarActINV()


        Dim RepDSINV As New DataSet("DataSource1")


        RepDSINV.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")


        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\ActualizaINV.mrt")
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Design()

    End Sub
    ''' <summary>
    ''' Same sequence with the Cotizacion template.
    ''' </summary>
    Public Sub CargarCOT()


        Dim RepDSOC As New DataSet("DataSource1")


        RepDSOC.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")


        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Cotizacion.mrt")
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Design()

    End Sub
    ''' <summary>
    ''' Same sequence with the Monedero template.
    ''' </summary>
    Public Sub Cargarmone()


        Dim RepDSOC As New DataSet("DataSource1")


        RepDSOC.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")


        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Monedero.mrt")
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Design()

    End Sub
    ''' <summary>
    ''' Same sequence with the GRAFICA template.
    ''' </summary>
    Public Sub CargarGRAF()


        Dim RepDSOC As New DataSet("DataSource1")


        RepDSOC.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")


        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\GRAFICA.mrt")
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Design()

    End Sub
    ''' <summary>
    ''' Num_Factura is matched against IDFact in both queries. An id with no rows leaves both report
    ''' tables empty, and the template still opens in the designer.
    ''' </summary>
    Public Sub CargarFactELECTRONICA_REPORTE_SAVE(ByVal Num_Factura As String)

        Dim cantRec As Integer = 0

        Dim RepDSZbat As New DataSet("DataSource1")
        ' Read from StartupPath, whatever the process's current directory is.
        ' REPVentasDetalleCFDI and REPVentasREM must be defined here, or Tables(...) returns
        ' Nothing and NewRow throws.
        RepDSZbat.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")

        Dim dt_Datos_Factura As New DataTable
        ' TIPCON 1 uses the DBACC OLE DB connection with a positional ? placeholder, where the
        ' parameter name is ignored and only the order of parameters counts. Any other value uses
        ' the BDEXP SQL Server connection with the named @IDFact parameter.
        If MODvariables.TIPCON = 1 Then

            Dim cn_Datos_Factura As New OleDbCommand
            Dim da_Datos_Factura As New OleDbDataAdapter
            cn_Datos_Factura.CommandText = "SELECT * from REPVentasDetalleCFDI where IDFact = ?"
            cn_Datos_Factura.Parameters.AddWithValue("@IDFact", Num_Factura)
            cn_Datos_Factura.Connection = MODvariables.DBACC
            da_Datos_Factura = New OleDbDataAdapter(cn_Datos_Factura)
            ' Fill opens the connection if it is closed and returns it to its previous state
            ' afterwards. It also adds the result's columns to the empty table.
            da_Datos_Factura.Fill(dt_Datos_Factura)

        Else
            Dim cn_Datos_Factura As New SqlCommand
            Dim da_Datos_Factura As New SqlDataAdapter
            cn_Datos_Factura.CommandText = "SELECT * from REPVentasDetalleCFDI where IDFact = @IDFact"
            cn_Datos_Factura.Parameters.AddWithValue("@IDFact", Num_Factura)
            cn_Datos_Factura.Connection = MODvariables.BDEXP
            da_Datos_Factura = New SqlDataAdapter(cn_Datos_Factura)
            da_Datos_Factura.Fill(dt_Datos_Factura)

        End If

        ' cantRec becomes 1 when the header view returned any rows and stays 0 otherwise; it never
        ' counts the rows themselves.
        If dt_Datos_Factura.Rows.Count = 0 Then
        Else
            cantRec = cantRec + 1
        End If

        For Each DR_DF As DataRow In dt_Datos_Factura.Rows

            Dim R As DataRow
            ' NewRow gives a row with the schema's columns. Each source value is assigned as text,
            ' so the schema column types must accept conversion from strings.
            R = RepDSZbat.Tables("REPVentasDetalleCFDI").NewRow

            R("IDMOV") = DR_DF.Item("IDMOV").ToString
            R("Caja") = DR_DF.Item("Caja").ToString
            R("ID") = DR_DF.Item("ID").ToString
            R("IDRem") = DR_DF.Item("IDRem").ToString
            R("IDFact") = DR_DF.Item("IDFact").ToString
            R("Cajero") = DR_DF.Item("Cajero").ToString
            R("IDComi") = DR_DF.Item("IDComi").ToString
            R("CorteX") = DR_DF.Item("CorteX").ToString
            R("IDcliente") = DR_DF.Item("IDcliente").ToString
            R("IDsucursal") = DR_DF.Item("IDsucursal").ToString
            R("IDMonedero") = DR_DF.Item("IDMonedero").ToString
            R("Fechaventa") = DR_DF.Item("Fechaventa").ToString
            R("CantArticulos") = DR_DF.Item("CantArticulos").ToString
            R("Gramos") = DR_DF.Item("Gramos").ToString
            ' Val reads the leading numeric part of the text, always with a period as the decimal
            ' separator, and yields 0 when no number is found. FormatCurrency then applies the
            ' current culture's currency format. For example, "1234.5" becomes 1234.5 and then
            ' "$1,234.50" under a dollar culture with comma grouping.
            R("Descuentos") = FormatCurrency(CDbl(Val(DR_DF.Item("Descuentos").ToString)))
            R("Subtotal") = FormatCurrency(CDbl(Val(DR_DF.Item("Subtotal").ToString)))
            ' Impuesto, like the MonederoAcu and MonederoAbo fields below, is copied as plain
            ' text, not currency-formatted.
            R("Impuesto") = DR_DF.Item("Impuesto").ToString
            R("Neto") = FormatCurrency(CDbl(Val(DR_DF.Item("Neto").ToString)))
            R("FormaPago") = DR_DF.Item("FormaPago").ToString
            R("MonedaPago") = DR_DF.Item("MonedaPago").ToString
            R("Efectivo") = FormatCurrency(CDbl(Val(DR_DF.Item("Efectivo").ToString)))
            R("Tcredito") = FormatCurrency(CDbl(Val(DR_DF.Item("Tcredito").ToString)))
            R("Creditocli") = FormatCurrency(CDbl(Val(DR_DF.Item("Creditocli").ToString)))
            R("Cheque") = FormatCurrency(CDbl(Val(DR_DF.Item("Cheque").ToString)))
            R("Monedero") = FormatCurrency(CDbl(Val(DR_DF.Item("Monedero").ToString)))
            R("Cambio") = FormatCurrency(CDbl(Val(DR_DF.Item("Cambio").ToString)))
            R("MonederoAcu") = DR_DF.Item("MonederoAcu").ToString
            R("MonederoAbo") = DR_DF.Item("MonederoAbo").ToString
            R("PuntosRegalo") = FormatCurrency(CDbl(Val(DR_DF.Item("PuntosRegalo").ToString)))
            R("IDPuntosregalo") = DR_DF.Item("IDPuntosregalo").ToString
            R("NumTarjCredito") = DR_DF.Item("NumTarjCredito").ToString
            R("NumAutoriza") = DR_DF.Item("NumAutoriza").ToString
            R("ComisionCobra") = DR_DF.Item("ComisionCobra").ToString
            R("NumCheque") = DR_DF.Item("NumCheque").ToString
            R("BancoCheque") = DR_DF.Item("BancoCheque").ToString
            R("Pagada") = DR_DF.Item("Pagada").ToString
            R("Cancelada") = DR_DF.Item("Cancelada").ToString
            R("Ticket") = DR_DF.Item("Ticket").ToString
            R("Remision") = DR_DF.Item("Remision").ToString
            R("Facturada") = DR_DF.Item("Facturada").ToString
            R("RemIVA") = DR_DF.Item("RemIVA").ToString
            R("FechaRem") = DR_DF.Item("FechaRem").ToString
            R("FechaFact") = DR_DF.Item("FechaFact").ToString
            R("NombreCli") = DR_DF.Item("NombreCli").ToString
            R("RfcCli") = DR_DF.Item("RfcCli").ToString
            R("DireccionCli") = DR_DF.Item("DireccionCli").ToString
            R("CPCli") = DR_DF.Item("CPCli").ToString
            R("CiudadCli") = DR_DF.Item("CiudadCli").ToString
            R("EstadoCli") = DR_DF.Item("EstadoCli").ToString
            R("PaisCli") = DR_DF.Item("PaisCli").ToString
            R("OCCli") = DR_DF.Item("OCCli").ToString
            R("Garantia") = DR_DF.Item("Garantia").ToString
            R("ventaletra") = DR_DF.Item("ventaletra").ToString
            R("SerieCFID") = DR_DF.Item("SerieCFID").ToString
            R("FolioCFID") = DR_DF.Item("FolioCFID").ToString
            R("UUID") = DR_DF.Item("UUID").ToString
            R("FechaTimbradoCFID") = DR_DF.Item("FechaTimbradoCFID").ToString
            R("SelloCFID") = DR_DF.Item("SelloCFID").ToString
            R("NumCertSATCFID") = DR_DF.Item("NumCertSATCFID").ToString
            R("SelloSATCFID") = DR_DF.Item("SelloSATCFID").ToString
            R("CadenaOriginalTimbreCFID") = DR_DF.Item("CadenaOriginalTimbreCFID").ToString
            R("NumCertCFID") = DR_DF.Item("NumCertCFID").ToString

            ' The QR value is assigned as an object, not as text, so binary image data keeps its
            ' type. Any failure here, such as a missing source column or a type clash, is
            ' swallowed, and the row is still added without a QR value.
            Try
                R("CodigoQR") = DR_DF.Item("CodigoQR")
            Catch ex As Exception

            End Try

            ' Each copied header row is added right away, so the table ends up with one row per
            ' row the view returned for this invoice.
            RepDSZbat.Tables("REPVentasDetalleCFDI").Rows.Add(R)

        Next
        ' Clear removes the rows but keeps the columns, so the second Fill reuses the same table.
        ' Fill matches columns by name, and header-only columns stay in the table with null values
        ' in the new rows.
        dt_Datos_Factura.Clear()
        If MODvariables.TIPCON = 1 Then

            Dim cn_Datos_Factura As New OleDbCommand
            Dim da_Datos_Factura As New OleDbDataAdapter
            cn_Datos_Factura.CommandText = "SELECT * from c_ventasrem where IDFact = ?"
            cn_Datos_Factura.Parameters.AddWithValue("@IDFact", Num_Factura)
            cn_Datos_Factura.Connection = MODvariables.DBACC
            da_Datos_Factura = New OleDbDataAdapter(cn_Datos_Factura)
            da_Datos_Factura.Fill(dt_Datos_Factura)

        Else
            Dim cn_Datos_Factura As New SqlCommand
            Dim da_Datos_Factura As New SqlDataAdapter
            cn_Datos_Factura.CommandText = "SELECT * from c_ventasrem where IDFact = @IDFact"
            cn_Datos_Factura.Parameters.AddWithValue("@IDFact", Num_Factura)
            cn_Datos_Factura.Connection = MODvariables.BDEXP
            da_Datos_Factura = New SqlDataAdapter(cn_Datos_Factura)
            da_Datos_Factura.Fill(dt_Datos_Factura)

        End If
        ' Line items go into REPVentasREM with the same conversions: currency formatting for the
        ' price, subtotal, net and discount amounts, and plain text for everything else.
        For Each DR_DF As DataRow In dt_Datos_Factura.Rows

            Dim R As DataRow
            R = RepDSZbat.Tables("REPVentasREM").NewRow


            R("Caja") = DR_DF.Item("Caja").ToString
            R("IDRem") = DR_DF.Item("IDRem").ToString
            R("codigo") = DR_DF.Item("codigo").ToString
            R("descripcion") = DR_DF.Item("descripcion").ToString
            R("precio") = FormatCurrency(CDbl(Val(DR_DF.Item("precio").ToString)))
            R("subtotal") = FormatCurrency(CDbl(Val(DR_DF.Item("subtotal").ToString)))
            R("iva") = DR_DF.Item("iva").ToString
            R("ID") = DR_DF.Item("ID").ToString
            R("neto") = FormatCurrency(CDbl(Val(DR_DF.Item("neto").ToString)))
            R("cantidad") = DR_DF.Item("cantidad").ToString
            R("IDFact") = DR_DF.Item("IDFact").ToString
            R("desglobal") = DR_DF.Item("desglobal").ToString
            R("descuento") = FormatCurrency(CDbl(Val(DR_DF.Item("descuento").ToString)))
            R("descliente") = DR_DF.Item("descliente").ToString
            R("Tipo") = DR_DF.Item("Tipo").ToString

            RepDSZbat.Tables("REPVentasREM").Rows.Add(R)

        Next

        ' Load replaces the template first. RegData then registers the set under its name
        ' DataSource1, and Synchronize makes the dictionary reflect the registered tables before
        ' the designer opens.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\FacturaElectronica.mrt")
        MainMenu.StiReport2.RegData(RepDSZbat.DataSetName, RepDSZbat)
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Design()



    End Sub
End Module
