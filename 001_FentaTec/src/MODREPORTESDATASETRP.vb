' Builds sale documents and label layouts and opens each one in the report designer on MainMenu.
' The invoice routines read the global idfact and pick OleDb over DBACC or SQL Server over BDEXP
' by TIPCON. They pull the sale header rows and the line-item rows for that invoice and copy them
' as strings, with money columns currency-formatted, into a DataSet whose tables come from
' DATAREPORTS.xsd. Each routine loads its .mrt template into StiReport2, registers that DataSet,
' synchronizes the dictionary and opens the designer, in that order. The label routine reopens one
' of MainMenu's own connections, picks a template from the radio buttons on modifietiquetas and
' disposes that form afterwards.
Partial Module MODReportes




#Region "reportes modificados"


    ''' <summary>
    ''' Loads Remision.mrt into StiReport2 and opens the designer; the DataSet built here is never
    ''' passed to the report, so the designer works only with the data sources the template itself
    ''' defines.
    ''' </summary>
    Public Sub CargarRem()
        Dim Cont As Integer = 0
        Dim Datos As New DataSet("DataSource1")
        ' Like the .mrt files, the schema is found under Application.StartupPath.
        Datos.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")

        'Detalle de la venta
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Remision.mrt")
        ' Synchronize runs after Load so the dictionary matches the newly loaded template before
        ' the designer opens.
        MainMenu.StiReport2.Dictionary.Synchronize() ' REGISTRA LOS DATOS AL REPORTE
        MainMenu.StiReport2.Design()

    End Sub
    ''' <summary>
    ''' Builds the invoice report for the invoice in the global idfact in two passes over one
    ''' scratch table: first the sale header rows from t_ventasDetalle into REPVentasDetalle, then
    ''' the line items from c_ventasrem into REPVentasREM, and only then loads Factura.mrt with that
    ''' data.
    ''' </summary>
    Public Sub CargarFact()
        Dim Cont As Integer = 0
        ' The DataSet name "DataSource1" is the name RegData uses below, so templates bind their
        ' data source by it; if the schema lacks a table used below, Tables(...) returns Nothing
        ' and the NewRow call fails.
        Dim Datos As New DataSet("DataSource1")
        Datos.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        ' One untyped table serves both queries; Fill creates its columns from whatever each
        ' SELECT * returns.
        Dim tablarep As New DataTable

        'Detalle de la venta
        If TIPCON = 1 Then

            Dim cmdDet As New OleDb.OleDbCommand
            Dim daDet As New OleDb.OleDbDataAdapter

            ' TIPCON = 1 takes the OleDb path over DBACC; OleDb binds parameters by position, so
            ' the "?" takes the single added parameter and the name "@IDFact" plays no part.
            cmdDet.CommandText = "SELECT * from t_ventasDetalle where IDFact = ?"
            ' Prefixing "" turns idfact into a string, so the value is always sent as text
            ' whatever type idfact has.
            cmdDet.Parameters.AddWithValue("@IDFact", "" & idfact)
            cmdDet.Connection = DBACC ' ABRE CON LA TABALA DESEADA  TENIENDO E CUENTA QU ES EL MISMO DETALLE DE LA TICKET
            daDet = New OleDb.OleDbDataAdapter(cmdDet)
            ' Fill opens the connection if it is closed and closes it again afterwards, so the
            ' caller need not open DBACC; an already open connection is left open.
            daDet.Fill(tablarep)
        Else

            Dim cmdDet As New SqlClient.SqlCommand
            Dim daDet As New SqlClient.SqlDataAdapter

            ' The SQL Server path uses a named @IDFact parameter against BDEXP and feeds the same
            ' copy loop, so both databases must expose the t_ventasDetalle columns the loop reads.
            cmdDet.CommandText = "SELECT * from t_ventasDetalle where IDFact = @IDFact"
            cmdDet.Parameters.AddWithValue("@IDFact", "" & idfact)
            cmdDet.Connection = BDEXP
            daDet = New SqlClient.SqlDataAdapter(cmdDet)
            daDet.Fill(tablarep)

        End If
        If tablarep.Rows.Count = 0 Then
        Else
            Cont += 1
        End If
        ' Each source row becomes one REPVentasDetalle row, column by column; a column missing
        ' from either the query result or the schema table makes Item throw an ArgumentException
        ' and ends the routine before the report is loaded.
        For Each row As DataRow In tablarep.Rows
            Dim row2 As DataRow = Datos.Tables("REPVentasDetalle").NewRow
            row2.Item("IDMOV") = row.Item("IDMOV").ToString
            row2.Item("Caja") = row.Item("Caja").ToString
            row2.Item("ID") = row.Item("ID").ToString
            row2.Item("IDRem") = row.Item("IDRem").ToString
            row2.Item("IDFact") = row.Item("IDFact").ToString
            row2.Item("Cajero") = row.Item("Cajero").ToString
            row2.Item("IDComi") = row.Item("IDComi").ToString
            row2.Item("CorteX") = row.Item("CorteX").ToString
            row2.Item("IDcliente") = row.Item("IDcliente").ToString 'Idcliente
            row2.Item("IDsucursal") = row.Item("IDsucursal").ToString
            row2.Item("IDMonedero") = row.Item("IDMonedero").ToString
            row2.Item("Fechaventa") = row.Item("Fechaventa").ToString
            row2.Item("CantArticulos") = row.Item("CantArticulos").ToString
            row2.Item("Gramos") = row.Item("Gramos").ToString
            ' Money columns go through Val then FormatCurrency: Val reads the leading number and
            ' gives 0 for an empty string, which is what a DBNull turns into via ToString, and
            ' FormatCurrency renders it in the current culture, e.g. "1234.5" becomes "$1,234.50"
            ' under a culture using "$" and two decimals.
            row2.Item("Descuentos") = FormatCurrency(Val(row.Item("Descuentos").ToString))
            row2.Item("Subtotal") = FormatCurrency(Val(row.Item("Subtotal").ToString))
            ' Impuesto, like every non-money column here, is copied as its plain string form
            ' without currency formatting.
            row2.Item("Impuesto") = row.Item("Impuesto").ToString
            row2.Item("Neto") = FormatCurrency(Val(row.Item("Neto").ToString))
            row2.Item("FormaPago") = row.Item("FormaPago").ToString
            row2.Item("MonedaPago") = row.Item("MonedaPago").ToString
            row2.Item("Efectivo") = FormatCurrency(Val(row.Item("Efectivo").ToString))
            row2.Item("Tcredito") = FormatCurrency(Val(row.Item("Tcredito").ToString))
            row2.Item("Creditocli") = FormatCurrency(Val(row.Item("Creditocli").ToString))
            row2.Item("Cheque") = FormatCurrency(Val(row.Item("Cheque").ToString))
            row2.Item("Monedero") = FormatCurrency(Val(row.Item("Monedero").ToString))
            row2.Item("Cambio") = FormatCurrency(Val(row.Item("Cambio").ToString))
            row2.Item("MonederoAcu") = row.Item("MonederoAcu").ToString
            row2.Item("MonederoAbo") = row.Item("MonederoAbo").ToString
            row2.Item("PuntosRegalo") = FormatCurrency(Val(row.Item("PuntosRegalo").ToString))
            row2.Item("IDPuntosregalo") = row.Item("IDPuntosregalo").ToString
            row2.Item("NumTarjCredito") = row.Item("NumTarjCredito").ToString
            row2.Item("NumAutoriza") = row.Item("NumAutoriza").ToString
            row2.Item("ComisionCobra") = row.Item("ComisionCobra").ToString
            row2.Item("NumCheque") = row.Item("NumCheque").ToString
            row2.Item("BancoCheque") = row.Item("BancoCheque").ToString
            row2.Item("Pagada") = row.Item("Pagada").ToString
            row2.Item("Cancelada") = row.Item("Cancelada").ToString
            row2.Item("Ticket") = row.Item("Ticket").ToString
            row2.Item("Remision") = row.Item("Remision").ToString
            row2.Item("Facturada") = row.Item("Facturada").ToString
            row2.Item("RemIVA") = row.Item("RemIVA").ToString
            row2.Item("FechaRem") = row.Item("FechaRem").ToString
            row2.Item("FechaFact") = row.Item("FechaFact").ToString
            row2.Item("NombreCli") = row.Item("NombreCli").ToString
            row2.Item("RfcCli") = row.Item("RfcCli").ToString
            row2.Item("DireccionCli") = row.Item("DireccionCli").ToString
            row2.Item("CPCli") = row.Item("CPCli").ToString
            row2.Item("CiudadCli") = row.Item("CiudadCli").ToString
            row2.Item("EstadoCli") = row.Item("EstadoCli").ToString
            row2.Item("PaisCli") = row.Item("PaisCli").ToString
            row2.Item("OCCli") = row.Item("OCCli").ToString
            row2.Item("Garantia") = row.Item("Garantia").ToString
            row2.Item("ventaletra") = row.Item("ventaletra").ToString
            Datos.Tables("REPVentasDetalle").Rows.Add(row2)

        Next
        ' Clear drops the header rows but keeps their columns; without it the second Fill would
        ' append line items after the header rows and the next loop would also turn each header
        ' row into a REPVentasREM row.
        tablarep.Clear()

        'Detalle de la remision
        If TIPCON = 1 Then
            Dim cmdRem As New OleDb.OleDbCommand
            Dim daRem As New OleDb.OleDbDataAdapter

            ' Filling the existing table adds any c_ventasrem columns it lacks, so afterwards it
            ' holds both column sets but only line-item rows.
            cmdRem.CommandText = "SELECT * from c_ventasrem where IDFact = ?"
            cmdRem.Parameters.AddWithValue("@IDFact", "" & idfact)
            cmdRem.Connection = DBACC ' ABRE CON LA TABALA DESEADA  TENIENDO E CUENTA QU ES EL MISMO DETALLE DE LA TICKET
            daRem = New OleDb.OleDbDataAdapter(cmdRem)
            daRem.Fill(tablarep)
        Else

            Dim cmdRem As New SqlClient.SqlCommand
            Dim daRem As New SqlClient.SqlDataAdapter

            cmdRem.CommandText = "SELECT * from c_ventasrem where IDFact = @IDFact"
            cmdRem.Parameters.AddWithValue("@IDFact", "" & idfact)
            cmdRem.Connection = BDEXP
            daRem = New SqlClient.SqlDataAdapter(cmdRem)
            daRem.Fill(tablarep)


        End If


        ' Each line item becomes one REPVentasREM row; precio, subtotal, neto and descuento are
        ' currency-formatted as above, while iva and desglobal stay as raw text.
        For Each row As DataRow In tablarep.Rows
            Dim row2 As DataRow = Datos.Tables("REPVentasREM").NewRow
            row2.Item("Caja") = row.Item("Caja").ToString
            row2.Item("IDRem") = row.Item("IDRem").ToString
            row2.Item("codigo") = row.Item("codigo").ToString
            row2.Item("descripcion") = row.Item("descripcion").ToString
            row2.Item("precio") = FormatCurrency(Val(row.Item("precio").ToString))
            row2.Item("subtotal") = FormatCurrency(Val(row.Item("subtotal").ToString))
            row2.Item("iva") = row.Item("iva").ToString
            row2.Item("ID") = row.Item("ID").ToString
            row2.Item("neto") = FormatCurrency(Val(row.Item("neto").ToString))
            row2.Item("cantidad") = row.Item("cantidad").ToString
            row2.Item("IDFact") = row.Item("IDFact").ToString
            row2.Item("desglobal") = row.Item("desglobal").ToString
            row2.Item("descuento") = FormatCurrency(Val(row.Item("descuento").ToString))
            row2.Item("descliente") = row.Item("descliente").ToString
            row2.Item("Tipo") = row.Item("Tipo").ToString
            Datos.Tables("REPVentasREM").Rows.Add(row2)

        Next

        ''' DESARROLLO SUPERIOR REPORTES
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Factura.mrt")

        ' RegData comes after Load and before Synchronize, registering the filled DataSet under
        ' "DataSource1" so Synchronize can update the template's dictionary from it.
        MainMenu.StiReport2.RegData(Datos.DataSetName, Datos)

        MainMenu.StiReport2.Dictionary.Synchronize() ' REGISTRA LOS DATOS AL REPORTE
        ' Design opens the report in the interactive designer rather than rendering or printing
        ' it.
        MainMenu.StiReport2.Design()
    End Sub


    ''' <summary>
    ''' Same two-pass build as CargarFact, but the header comes from REPVentasDetalleCFDI, which
    ''' adds the CFDI stamping fields (serie, folio, UUID, stamp date, seals, certificate number,
    ''' original chain and CodigoQR) to the sale columns, and the template is
    ''' FacturaElectronica.mrt.
    ''' </summary>
    Public Sub CargarFactELECTRONICA()
        Dim Cont As Integer = 0
        Dim Datos As New DataSet("DataSource1")
        Datos.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Dim tablarep As New DataTable

        'Detalle de la venta
        If TIPCON = 1 Then

            Dim cmdDet As New OleDb.OleDbCommand
            Dim daDet As New OleDb.OleDbDataAdapter

            ' The database source and the schema target share the name REPVentasDetalleCFDI.
            cmdDet.CommandText = "SELECT * from REPVentasDetalleCFDI where IDFact = ?"
            cmdDet.Parameters.AddWithValue("@IDFact", "" & idfact)
            cmdDet.Connection = DBACC ' ABRE CON LA TABALA DESEADA  TENIENDO E CUENTA QU ES EL MISMO DETALLE DE LA TICKET
            daDet = New OleDb.OleDbDataAdapter(cmdDet)
            daDet.Fill(tablarep)
        Else

            Dim cmdDet As New SqlClient.SqlCommand
            Dim daDet As New SqlClient.SqlDataAdapter

            cmdDet.CommandText = "SELECT * from REPVentasDetalleCFDI where IDFact = @IDFact"
            cmdDet.Parameters.AddWithValue("@IDFact", "" & idfact)
            cmdDet.Connection = BDEXP
            daDet = New SqlClient.SqlDataAdapter(cmdDet)
            daDet.Fill(tablarep)

        End If
        If tablarep.Rows.Count = 0 Then
        Else
            Cont += 1
        End If
        For Each row As DataRow In tablarep.Rows
            ' This schema table must hold the sale columns plus every CFDI field copied below, or
            ' Item throws.
            Dim row2 As DataRow = Datos.Tables("REPVentasDetalleCFDI").NewRow
            row2.Item("IDMOV") = row.Item("IDMOV").ToString
            row2.Item("Caja") = row.Item("Caja").ToString
            row2.Item("ID") = row.Item("ID").ToString
            row2.Item("IDRem") = row.Item("IDRem").ToString
            row2.Item("IDFact") = row.Item("IDFact").ToString
            row2.Item("Cajero") = row.Item("Cajero").ToString
            row2.Item("IDComi") = row.Item("IDComi").ToString
            row2.Item("CorteX") = row.Item("CorteX").ToString
            row2.Item("IDcliente") = row.Item("IDcliente").ToString 'Idcliente
            row2.Item("IDsucursal") = row.Item("IDsucursal").ToString
            row2.Item("IDMonedero") = row.Item("IDMonedero").ToString
            row2.Item("Fechaventa") = row.Item("Fechaventa").ToString
            row2.Item("CantArticulos") = row.Item("CantArticulos").ToString
            row2.Item("Gramos") = row.Item("Gramos").ToString
            row2.Item("Descuentos") = FormatCurrency(Val(row.Item("Descuentos").ToString))
            row2.Item("Subtotal") = FormatCurrency(Val(row.Item("Subtotal").ToString))
            row2.Item("Impuesto") = row.Item("Impuesto").ToString
            row2.Item("Neto") = FormatCurrency(Val(row.Item("Neto").ToString))
            row2.Item("FormaPago") = row.Item("FormaPago").ToString
            row2.Item("MonedaPago") = row.Item("MonedaPago").ToString
            row2.Item("Efectivo") = FormatCurrency(Val(row.Item("Efectivo").ToString))
            row2.Item("Tcredito") = FormatCurrency(Val(row.Item("Tcredito").ToString))
            row2.Item("Creditocli") = FormatCurrency(Val(row.Item("Creditocli").ToString))
            row2.Item("Cheque") = FormatCurrency(Val(row.Item("Cheque").ToString))
            row2.Item("Monedero") = FormatCurrency(Val(row.Item("Monedero").ToString))
            row2.Item("Cambio") = FormatCurrency(Val(row.Item("Cambio").ToString))
            row2.Item("MonederoAcu") = row.Item("MonederoAcu").ToString
            row2.Item("MonederoAbo") = row.Item("MonederoAbo").ToString
            row2.Item("PuntosRegalo") = FormatCurrency(Val(row.Item("PuntosRegalo").ToString))
            row2.Item("IDPuntosregalo") = row.Item("IDPuntosregalo").ToString
            row2.Item("NumTarjCredito") = row.Item("NumTarjCredito").ToString
            row2.Item("NumAutoriza") = row.Item("NumAutoriza").ToString
            row2.Item("ComisionCobra") = row.Item("ComisionCobra").ToString
            row2.Item("NumCheque") = row.Item("NumCheque").ToString
            row2.Item("BancoCheque") = row.Item("BancoCheque").ToString
            row2.Item("Pagada") = row.Item("Pagada").ToString
            row2.Item("Cancelada") = row.Item("Cancelada").ToString
            row2.Item("Ticket") = row.Item("Ticket").ToString
            row2.Item("Remision") = row.Item("Remision").ToString
            row2.Item("Facturada") = row.Item("Facturada").ToString
            row2.Item("RemIVA") = row.Item("RemIVA").ToString
            row2.Item("FechaRem") = row.Item("FechaRem").ToString
            row2.Item("FechaFact") = row.Item("FechaFact").ToString
            row2.Item("NombreCli") = row.Item("NombreCli").ToString
            row2.Item("RfcCli") = row.Item("RfcCli").ToString
            row2.Item("DireccionCli") = row.Item("DireccionCli").ToString
            row2.Item("CPCli") = row.Item("CPCli").ToString
            row2.Item("CiudadCli") = row.Item("CiudadCli").ToString
            row2.Item("EstadoCli") = row.Item("EstadoCli").ToString
            row2.Item("PaisCli") = row.Item("PaisCli").ToString
            row2.Item("OCCli") = row.Item("OCCli").ToString
            row2.Item("Garantia") = row.Item("Garantia").ToString
            row2.Item("ventaletra") = row.Item("ventaletra").ToString
            ''DATOS FACTURADOR ELECTRONICO
            row2.Item("SerieCFID") = row.Item("SerieCFID").ToString()
            ' Stamping fields are copied as text with no formatting, so seal and chain strings
            ' reach the report character for character.
            row2.Item("FolioCFID") = row.Item("FolioCFID").ToString()
            row2.Item("UUID") = row.Item("UUID").ToString()
            row2.Item("FechaTimbradoCFID") = row.Item("FechaTimbradoCFID").ToString()
            row2.Item("SelloCFID") = row.Item("SelloCFID").ToString()
            row2.Item("NumCertSATCFID") = row.Item("NumCertSATCFID").ToString()
            row2.Item("SelloSATCFID") = row.Item("SelloSATCFID").ToString()
            row2.Item("CadenaOriginalTimbreCFID") = row.Item("CadenaOriginalTimbreCFID").ToString()

            ' CodigoQR is assigned as the raw value rather than through ToString, so its source
            ' type passes through; if the column is absent on either side or the value cannot be
            ' stored, the exception is swallowed and the row is still added without it.
            Try
                row2.Item("CodigoQR") = row.Item("CodigoQR")
            Catch ex As Exception

            End Try


            ' The row is added whether or not the CodigoQR assignment succeeded.
            Datos.Tables("REPVentasDetalleCFDI").Rows.Add(row2)

        Next
        ' As in CargarFact, clearing keeps the line-item pass from also turning the header rows
        ' into REPVentasREM rows.
        tablarep.Clear()

        'Detalle de la remision
        If TIPCON = 1 Then
            Dim cmdRem As New OleDb.OleDbCommand
            Dim daRem As New OleDb.OleDbDataAdapter

            ' Line items come from c_ventasrem exactly as for the plain invoice, so both invoice
            ' formats share their REPVentasREM content.
            cmdRem.CommandText = "SELECT * from c_ventasrem where IDFact = ?"
            cmdRem.Parameters.AddWithValue("@IDFact", "" & idfact)
            cmdRem.Connection = DBACC ' ABRE CON LA TABALA DESEADA  TENIENDO E CUENTA QU ES EL MISMO DETALLE DE LA TICKET
            daRem = New OleDb.OleDbDataAdapter(cmdRem)
            daRem.Fill(tablarep)
        Else

            Dim cmdRem As New SqlClient.SqlCommand
            Dim daRem As New SqlClient.SqlDataAdapter

            cmdRem.CommandText = "SELECT * from c_ventasrem where IDFact = @IDFact"
            cmdRem.Parameters.AddWithValue("@IDFact", "" & idfact)
            cmdRem.Connection = BDEXP
            daRem = New SqlClient.SqlDataAdapter(cmdRem)
            daRem.Fill(tablarep)


        End If


        For Each row As DataRow In tablarep.Rows
            Dim row2 As DataRow = Datos.Tables("REPVentasREM").NewRow
            row2.Item("Caja") = row.Item("Caja").ToString
            row2.Item("IDRem") = row.Item("IDRem").ToString
            row2.Item("codigo") = row.Item("codigo").ToString
            row2.Item("descripcion") = row.Item("descripcion").ToString
            row2.Item("precio") = FormatCurrency(Val(row.Item("precio").ToString))
            row2.Item("subtotal") = FormatCurrency(Val(row.Item("subtotal").ToString))
            row2.Item("iva") = row.Item("iva").ToString
            row2.Item("ID") = row.Item("ID").ToString
            row2.Item("neto") = FormatCurrency(Val(row.Item("neto").ToString))
            row2.Item("cantidad") = row.Item("cantidad").ToString
            row2.Item("IDFact") = row.Item("IDFact").ToString
            row2.Item("desglobal") = row.Item("desglobal").ToString
            row2.Item("descuento") = FormatCurrency(Val(row.Item("descuento").ToString))
            row2.Item("descliente") = row.Item("descliente").ToString
            row2.Item("Tipo") = row.Item("Tipo").ToString
            Datos.Tables("REPVentasREM").Rows.Add(row2)

        Next

        ' The template is loaded only after both tables are filled, so a failing query or column
        ' copy above leaves StiReport2 holding whatever report it had before.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\FacturaElectronica.mrt")

        MainMenu.StiReport2.RegData(Datos.DataSetName, Datos)
        ''' DESARROLLO SUPERIOR REPORTES

        MainMenu.StiReport2.Dictionary.Synchronize() ' REGISTRA LOS DATOS AL REPORTE
        MainMenu.StiReport2.Design()
    End Sub

    ''' <summary>
    ''' Opens a label layout in the designer: TIPCON "1" selects MainMenu.OleDbConnection1, the
    ''' LOCAL template folder and StiReport1; any other value selects MainMenu.SqlConnection1, the
    ''' SQL folder and StiReport2.
    ''' </summary>
    Public Sub CargarEt()
        If TIPCON = "1" Then
            ' The connection is closed first because ConnectionString can be set only on a closed
            ' connection; it is then reopened with conectstringacc.
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then MainMenu.OleDbConnection1.Close()
            MainMenu.OleDbConnection1.ConnectionString = conectstringacc
            MainMenu.OleDbConnection1.Open()

            ' The ElseIf chain loads only the first checked button's template; with none checked
            ' nothing is loaded and the designer opens whatever StiReport1 already holds.
            If modifietiquetas.RadioButton1.Checked = True Then
                MainMenu.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\Etiqueta2x1.mrt")
            ElseIf modifietiquetas.RadioButton2.Checked = True Then
                MainMenu.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\Etiqueta4x3.mrt")
            ElseIf modifietiquetas.RadioButton3.Checked = True Then
                MainMenu.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\Etiqueta3x2.mrt")
            ElseIf modifietiquetas.RadioButton4.Checked = True Then
                MainMenu.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\Etiqueta3x1.mrt")
            End If
            'CAJA GENERAL PAPA
            MainMenu.StiReport1.Design()
            ' The form is disposed after the designer call, so its radio choices must be read
            ' before this point; a later use of the default form instance gets a new form with
            ' default settings.
            modifietiquetas.Dispose()
        Else
            ' Same close, set, reopen order as the OleDb branch, this time with conectstring on
            ' MainMenu.SqlConnection1.
            If MainMenu.SqlConnection1.State = ConnectionState.Open Then MainMenu.SqlConnection1.Close()
            MainMenu.SqlConnection1.ConnectionString = conectstring
            MainMenu.SqlConnection1.Open()

            ' Same four file names as the LOCAL branch but from the SQL folder and into
            ' StiReport2; with no button checked StiReport2 keeps its previous report.
            If modifietiquetas.RadioButton1.Checked = True Then
                MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\Etiqueta2x1.mrt")
            ElseIf modifietiquetas.RadioButton2.Checked = True Then
                MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\Etiqueta4x3.mrt")
            ElseIf modifietiquetas.RadioButton3.Checked = True Then
                MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\Etiqueta3x2.mrt")
            ElseIf modifietiquetas.RadioButton4.Checked = True Then
                MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\Etiqueta3x1.mrt")
            End If
            'CAJA GENERAL PAPA
            MainMenu.StiReport2.Design()

            modifietiquetas.Dispose()
        End If
    End Sub

#End Region


End Module
