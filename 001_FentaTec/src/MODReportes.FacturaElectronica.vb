' Builds and displays the electronic invoice report for one invoice number. It reads the invoice
' header rows from REPVentasDetalleCFDI and then the line items from c_ventasrem, using OleDb over
' DBACC when TIPCON is 1 and SqlClient over BDEXP otherwise. Each source row is copied into a
' DataSet whose tables come from DATAREPORTS.xsd, and the money columns are turned into currency
' text along the way. The stored invoice XML from the header rows is saved to IMPRESION.xml and
' loaded into a second DataSet. Both DataSets are then registered with MainMenu.StiReport2, which
' loads FacturaElectronica_XML.mrt and shows the result.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data
Imports System.Xml

Partial Module MODReportes

    Public Sub CargarFactELECTRONICA_REPORTE(ByVal Num_Factura As String)
        Dim contador As Integer = 0
        ' The DataSetName this set holds after the schema is read is the name it is registered
        ' under with the report at the RegData call below.
        Dim DataReport As New DataSet("DataSource1")
        ' This set's name is replaced with COMPROBANTE_XML before it is registered, so its
        ' constructor name never reaches the report.
        Dim DataReport2 As New DataSet("DataSource2")
        ' The schema must be read before any NewRow call, because the target tables come only from
        ' it. The path is built from StartupPath, like the .mrt below.
        DataReport.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        ' The same table receives both queries in turn. It is cleared between them so the line
        ' items do not mix with the header rows.
        Dim tblempleados As New DataTable
        Dim XmlDoc As New System.Xml.XmlDocument()
        ' With no resolver, external DTDs or entities in the stored XML are not fetched when it is
        ' parsed below.
        XmlDoc.XmlResolver = Nothing
        If TIPCON = 1 Then
            Dim objcmd As New OleDbCommand
            Dim objdat As New OleDbDataAdapter
            ' OleDb binds parameters by position, so the "?" takes the one added value and the
            ' "@IDFact" name plays no part in matching.
            objcmd.CommandText = "SELECT * from REPVentasDetalleCFDI where IDFact = ?"
            ' If() sends a Nothing invoice number as an empty string, so the parameter always has
            ' a value and simply matches rows whose IDFact is empty.
            objcmd.Parameters.AddWithValue("@IDFact", If(Num_Factura, ""))
            objcmd.Connection = DBACC
            objdat = New OleDbDataAdapter(objcmd)
            objdat.Fill(tblempleados)
        Else
            Dim objcmd As New SqlCommand
            Dim objdat As New SqlDataAdapter

            objcmd.CommandText = "SELECT * from REPVentasDetalleCFDI where IDFact = @IDFact"
            objcmd.Parameters.AddWithValue("@IDFact", If(Num_Factura, ""))
            objcmd.Connection = BDEXP
            objdat = New SqlDataAdapter(objcmd)
            objdat.Fill(tblempleados)

        End If

        If tblempleados.Rows.Count = 0 Then
        Else
            contador += 1
        End If

        Dim dr As DataRow
        ' Each column is copied by name. ToString turns DBNull into an empty string, and a column
        ' absent from the query result raises an exception that stops the method.
        For Each DataRow1 As DataRow In tblempleados.Rows
            dr = DataReport.Tables("REPVentasDetalleCFDI").NewRow
            dr.Item("IDMOV") = DataRow1.Item("IDMOV").ToString
            dr.Item("Caja") = DataRow1.Item("Caja").ToString
            dr.Item("ID") = DataRow1.Item("ID").ToString
            dr.Item("IDRem") = DataRow1.Item("IDRem").ToString
            dr.Item("IDFact") = DataRow1.Item("IDFact").ToString
            dr.Item("Cajero") = DataRow1.Item("Cajero").ToString
            dr.Item("IDComi") = DataRow1.Item("IDComi").ToString
            dr.Item("CorteX") = DataRow1.Item("CorteX").ToString
            dr.Item("IDcliente") = DataRow1.Item("IDcliente").ToString
            dr.Item("IDsucursal") = DataRow1.Item("IDsucursal").ToString
            dr.Item("IDMonedero") = DataRow1.Item("IDMonedero").ToString
            dr.Item("Fechaventa") = DataRow1.Item("Fechaventa").ToString

            dr.Item("CantArticulos") = DataRow1.Item("CantArticulos").ToString
            dr.Item("Gramos") = DataRow1.Item("Gramos").ToString

            ' Val reads the leading numeric part of the text with "." as the decimal point, then
            ' FormatCurrency applies the regional currency format. For example "12.5abc" becomes
            ' 12.5, and an empty or non-numeric value becomes 0.
            dr.Item("Descuentos") = FormatCurrency(Val(DataRow1.Item("Descuentos").ToString))
            dr.Item("Subtotal") = FormatCurrency(Val(DataRow1.Item("Subtotal").ToString))
            ' The tax value is copied as plain text and is not formatted as currency.
            dr.Item("Impuesto") = DataRow1.Item("Impuesto").ToString
            dr.Item("Neto") = FormatCurrency(Val(DataRow1.Item("Neto").ToString))
            dr.Item("FormaPago") = DataRow1.Item("FormaPago").ToString
            dr.Item("MonedaPago") = DataRow1.Item("MonedaPago").ToString
            dr.Item("Efectivo") = FormatCurrency(Val(DataRow1.Item("Efectivo").ToString))
            dr.Item("Tcredito") = FormatCurrency(Val(DataRow1.Item("Tcredito").ToString))
            dr.Item("Creditocli") = FormatCurrency(Val(DataRow1.Item("Creditocli").ToString))
            dr.Item("Cheque") = FormatCurrency(Val(DataRow1.Item("Cheque").ToString))

            dr.Item("Monedero") = FormatCurrency(Val(DataRow1.Item("Monedero").ToString))
            dr.Item("Cambio") = FormatCurrency(Val(DataRow1.Item("Cambio").ToString))
            dr.Item("MonederoAcu") = DataRow1.Item("MonederoAcu").ToString
            dr.Item("MonederoAbo") = DataRow1.Item("MonederoAbo").ToString
            dr.Item("PuntosRegalo") = FormatCurrency(Val(DataRow1.Item("PuntosRegalo").ToString))
            dr.Item("IDPuntosregalo") = DataRow1.Item("IDPuntosregalo").ToString
            dr.Item("NumTarjCredito") = DataRow1.Item("NumTarjCredito").ToString
            dr.Item("NumAutoriza") = DataRow1.Item("NumAutoriza").ToString
            dr.Item("ComisionCobra") = DataRow1.Item("ComisionCobra").ToString
            dr.Item("NumCheque") = DataRow1.Item("NumCheque").ToString
            dr.Item("BancoCheque") = DataRow1.Item("BancoCheque").ToString
            dr.Item("Pagada") = DataRow1.Item("Pagada").ToString
            dr.Item("Cancelada") = DataRow1.Item("Cancelada").ToString
            dr.Item("Ticket") = DataRow1.Item("Ticket").ToString
            dr.Item("Remision") = DataRow1.Item("Remision").ToString
            dr.Item("Facturada") = DataRow1.Item("Facturada").ToString
            dr.Item("RemIVA") = DataRow1.Item("RemIVA").ToString
            dr.Item("FechaRem") = DataRow1.Item("FechaRem").ToString
            dr.Item("FechaFact") = DataRow1.Item("FechaFact").ToString
            dr.Item("NombreCli") = DataRow1.Item("NombreCli").ToString
            dr.Item("RfcCli") = DataRow1.Item("RfcCli").ToString
            dr.Item("DireccionCli") = DataRow1.Item("DireccionCli").ToString
            dr.Item("CPCli") = DataRow1.Item("CPCli").ToString
            dr.Item("CiudadCli") = DataRow1.Item("CiudadCli").ToString
            dr.Item("EstadoCli") = DataRow1.Item("EstadoCli").ToString
            dr.Item("PaisCli") = DataRow1.Item("PaisCli").ToString
            dr.Item("OCCli") = DataRow1.Item("OCCli").ToString
            dr.Item("Garantia") = DataRow1.Item("Garantia").ToString
            dr.Item("ventaletra") = DataRow1.Item("ventaletra").ToString

            dr.Item("SerieCFID") = DataRow1.Item("SerieCFID").ToString
            dr.Item("FolioCFID") = DataRow1.Item("FolioCFID").ToString
            dr.Item("UUID") = DataRow1.Item("UUID").ToString
            dr.Item("FechaTimbradoCFID") = DataRow1.Item("FechaTimbradoCFID").ToString
            dr.Item("SelloCFID") = DataRow1.Item("SelloCFID").ToString
            dr.Item("NumCertSATCFID") = DataRow1.Item("NumCertSATCFID").ToString
            dr.Item("SelloSATCFID") = DataRow1.Item("SelloSATCFID").ToString
            dr.Item("CadenaOriginalTimbreCFID") = DataRow1.Item("CadenaOriginalTimbreCFID").ToString
            dr.Item("NumCertCFID") = DataRow1.Item("NumCertCFID").ToString

            Try
                ' The value is copied as-is, without ToString. Any failure here is swallowed and
                ' leaves the field at its default.
                dr.Item("CodigoQR") = DataRow1.Item("CodigoQR")
            Catch ex As Exception
            End Try

            DataReport.Tables("REPVentasDetalleCFDI").Rows.Add(dr)
            Try
                ' Each row overwrites the document, so only the XML of the last header row that
                ' parses remains. A parse failure is swallowed.
                XmlDoc.InnerXml = DataRow1.Item("XMLCFID").ToString
            Catch ex As Exception
            End Try

        Next

        ' Clear removes only the rows. The existing columns stay in place, and the next Fill adds
        ' whatever columns it lacks.
        tblempleados.Clear()

        If TIPCON = 1 Then
            Dim objcmd As New OleDbCommand
            Dim objdat As New OleDbDataAdapter
            objcmd.CommandText = "SELECT * from c_ventasrem where IDFact = ?"
            objcmd.Parameters.AddWithValue("@IDFact", If(Num_Factura, ""))
            objcmd.Connection = DBACC
            objdat = New OleDbDataAdapter(objcmd)
            objdat.Fill(tblempleados)
        Else
            Dim objcmd As New SqlCommand
            Dim objdat As New SqlDataAdapter

            objcmd.CommandText = "SELECT * from c_ventasrem where IDFact = @IDFact"
            objcmd.Parameters.AddWithValue("@IDFact", If(Num_Factura, ""))
            objcmd.Connection = BDEXP
            objdat = New SqlDataAdapter(objcmd)
            objdat.Fill(tblempleados)

        End If

        ' Line items go to REPVentasREM. The price, subtotal, net and discount values get the same
        ' Val and FormatCurrency treatment, while iva, desglobal and descliente stay plain text.
        For Each DataRow1 As DataRow In tblempleados.Rows
            dr = DataReport.Tables("REPVentasREM").NewRow
            dr.Item("Caja") = DataRow1.Item("Caja").ToString
            dr.Item("IDRem") = DataRow1.Item("IDRem").ToString
            dr.Item("codigo") = DataRow1.Item("codigo").ToString
            dr.Item("descripcion") = DataRow1.Item("descripcion").ToString
            dr.Item("precio") = FormatCurrency(Val(DataRow1.Item("precio").ToString))
            dr.Item("subtotal") = FormatCurrency(Val(DataRow1.Item("subtotal").ToString))
            dr.Item("iva") = DataRow1.Item("iva").ToString
            dr.Item("ID") = DataRow1.Item("ID").ToString
            dr.Item("neto") = FormatCurrency(Val(DataRow1.Item("neto").ToString))
            dr.Item("cantidad") = DataRow1.Item("cantidad").ToString
            dr.Item("IDFact") = DataRow1.Item("IDFact").ToString
            dr.Item("desglobal") = DataRow1.Item("desglobal").ToString
            dr.Item("descuento") = FormatCurrency(Val(DataRow1.Item("descuento").ToString))
            dr.Item("descliente") = DataRow1.Item("descliente").ToString
            dr.Item("Tipo") = DataRow1.Item("Tipo").ToString
            DataReport.Tables("REPVentasREM").Rows.Add(dr)
        Next

        ' The template is loaded only after both tables are filled. Its path comes from
        ' StartupPath, the same as the .xsd.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\FacturaElectronica_XML.mrt")

        DataReport2.DataSetName = "COMPROBANTE_XML"

        MainMenu.StiReport2.RegData(DataReport.DataSetName, DataReport)

        Try
            Dim Direccion = Application.StartupPath & "\Reportes\IMPRESION.xml"
            ' DocumentElement is Nothing when no row produced parseable XML. In that case nothing
            ' is written, and DataReport2 is registered with no tables.
            If XmlDoc.DocumentElement IsNot Nothing Then
                XmlDoc.Save(Direccion)
                ' The structure is read from the saved file first. The data is then loaded with
                ' IgnoreSchema so its rows fill that structure rather than a fresh inference.
                DataReport2.ReadXmlSchema(Direccion)
                DataReport2.ReadXml(Direccion, XmlReadMode.IgnoreSchema)
            End If
            MainMenu.StiReport2.RegData(DataReport2.DataSetName, DataReport2)
        Catch ex As Exception
            ' A failure while saving or reading the XML shows its message and leaves without
            ' showing the report, even though DataReport is already registered.
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' Synchronize updates the report dictionary from the data sets registered above, so this
        ' must come after both RegData calls and before Show.
        MainMenu.StiReport2.Dictionary.Synchronize()
        MainMenu.StiReport2.Show()
    End Sub


End Module
