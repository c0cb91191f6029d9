' Fills report datasets and hands them to the shared report component on the main menu. The first
' routine reads one shipment's van details and its received-item lines for the module-level box
' and ID values. It reads them through an OleDb or a SqlClient connection, depending on TIPCON,
' copies them into schema-defined tables and previews the report. The second routine fills the
' dataset with fixed sample company, item and cash-cut rows and opens the report designer, so a
' layout can be edited without real data. Both need DATAREPORTS.xsd beside the executable to
' define every table and column they write. Both reuse MainMenu.StiReport2, whose earlier
' definition is replaced by each Load.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODREPORTESDATASET

    ''' <summary>
    ''' Builds and previews the van reception report for the shipment identified by CajaRepPrint and
    ''' IDREpPrint, using the default printer unless impfact names one.
    ''' </summary>
    Sub SETreportRECEPCIONCAMIONETAS()
        ' The dataset name is also the name under which RegData registers the data, so the
        ' report's data source must be called DataSource1.
        Dim DATASETCLIENTE As DataSet = New DataSet("DataSource1")
        Try
            ' Loading the schema creates the empty target tables; without it Tables("...") returns
            ' Nothing and NewRow fails. A missing or invalid file only shows the message and
            ' returns.
            DATASETCLIENTE.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' One scratch table receives both queries in turn; its columns come from whatever SELECT *
        ' returns.
        Dim tablacliente As New DataTable

        Dim RowNew As DataRow
        ' TIPCON = 1 uses the OleDb connection DBACC, whose ? placeholders are bound by position,
        ' so the parameters must be added in Caja, ID order. Any other value uses the SQL Server
        ' connection BDEXP with named parameters.
        If TIPCON = 1 Then
            Dim cmdNvoFila4_ As New OleDbCommand
            Dim daSQL_4 As New OleDbDataAdapter
            cmdNvoFila4_.CommandText = "SELECT * from c_embarquesCamioneta_detalle where Caja = ? AND ID = ?"
            ' A Nothing box or ID is sent as an empty string instead of a missing value.
            cmdNvoFila4_.Parameters.AddWithValue("@Caja", If(CajaRepPrint, ""))
            cmdNvoFila4_.Parameters.AddWithValue("@ID", If(IDREpPrint, ""))
            cmdNvoFila4_.Connection = DBACC
            daSQL_4 = New OleDbDataAdapter(cmdNvoFila4_)
            ' Fill opens the connection if it is closed and closes it again afterward.
            daSQL_4.Fill(tablacliente)
        Else
            Dim cmdNvoFila4_ As New SqlCommand
            Dim daSQL_4 As New SqlDataAdapter
            cmdNvoFila4_.CommandText = "SELECT * from c_embarquesCamioneta_detalle where Caja = @Caja AND ID = @ID"
            cmdNvoFila4_.Parameters.AddWithValue("@Caja", If(CajaRepPrint, ""))
            cmdNvoFila4_.Parameters.AddWithValue("@ID", If(IDREpPrint, ""))
            cmdNvoFila4_.Connection = BDEXP
            daSQL_4 = New SqlDataAdapter(cmdNvoFila4_)
            daSQL_4.Fill(tablacliente)
        End If

        ' Every value is copied as text, so DBNull becomes "" and dates take the current culture's
        ' format. ConductorCamioneta and PlacaCamioneta are stored under the schema's names
        ' NombreConductor and Placas.
        For Each rowcliente As DataRow In tablacliente.Rows
            RowNew = DATASETCLIENTE.Tables("c_embarquesCamioneta_detalle").NewRow
            RowNew("Caja") = rowcliente("Caja").ToString
            RowNew("ID") = rowcliente("ID").ToString
            RowNew("Embarco") = rowcliente("Embarco").ToString
            RowNew("NombreCamioneta") = rowcliente("NombreCamioneta").ToString
            RowNew("Fecha_Salida") = rowcliente("Fecha_Salida").ToString
            RowNew("NombreConductor") = rowcliente("ConductorCamioneta").ToString
            RowNew("Placas") = rowcliente("PlacaCamioneta").ToString
            RowNew("Fecha_Entrada") = rowcliente("Fecha_Entrada").ToString
            RowNew("Recibio") = rowcliente("Recibio").ToString
            DATASETCLIENTE.Tables("c_embarquesCamioneta_detalle").Rows.Add(RowNew)
        Next
        ' The detail rows must be removed here, or the loop below would also walk them and fail on
        ' their missing item columns. The first query's columns stay, and the second Fill adds its
        ' own; only the four item columns are read afterward.
        tablacliente.Clear()
        If TIPCON = 1 Then
            Dim cmdNvoFila4_ As New OleDbCommand
            Dim daSQL_4 As New OleDbDataAdapter
            cmdNvoFila4_.CommandText = "SELECT * from c_embarquesrecepcionupdate where Caja = ? AND ID = ?"
            cmdNvoFila4_.Parameters.AddWithValue("@Caja", If(CajaRepPrint, ""))
            cmdNvoFila4_.Parameters.AddWithValue("@ID", If(IDREpPrint, ""))
            cmdNvoFila4_.Connection = DBACC
            daSQL_4 = New OleDbDataAdapter(cmdNvoFila4_)
            daSQL_4.Fill(tablacliente)
        Else
            Dim cmdNvoFila4_ As New SqlCommand
            Dim daSQL_4 As New SqlDataAdapter
            cmdNvoFila4_.CommandText = "SELECT * from c_embarquesrecepcionupdate where Caja = @Caja AND ID = @ID"
            cmdNvoFila4_.Parameters.AddWithValue("@Caja", If(CajaRepPrint, ""))
            cmdNvoFila4_.Parameters.AddWithValue("@ID", If(IDREpPrint, ""))
            cmdNvoFila4_.Connection = BDEXP
            daSQL_4 = New SqlDataAdapter(cmdNvoFila4_)
            daSQL_4.Fill(tablacliente)
        End If

        ' Each received-item line keeps its shipped and received quantities side by side, as text,
        ' for the report to compare.
        For Each rowcliente As DataRow In tablacliente.Rows
            RowNew = DATASETCLIENTE.Tables("c_embarquesrecepcionupdate").NewRow
            RowNew("Codigo") = rowcliente("Codigo").ToString
            RowNew("Descripcion") = rowcliente("Descripcion").ToString
            RowNew("Cantidad_Embarcada") = rowcliente("Cantidad_Embarcada").ToString
            RowNew("Cantidad_Recibida") = rowcliente("Cantidad_Recibida").ToString
            DATASETCLIENTE.Tables("c_embarquesrecepcionupdate").Rows.Add(RowNew)
        Next

        ' Loading replaces whatever definition StiReport2 held from an earlier call.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\RecepcionCamioneta.mrt")
        MainMenu.StiReport2.RegData(DATASETCLIENTE.DataSetName, DATASETCLIENTE)
        ' Synchronize refreshes the report dictionary from the registered dataset, so the layout
        ' sees the schema's tables and columns.
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' An empty impfact leaves the report's own printer setting untouched.
        If impfact = "" Then

        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        ' The report is compiled before Show, which opens the preview.
        MainMenu.StiReport2.Compile()
        MainMenu.StiReport2.Show()
    End Sub

    ''' <summary>
    ''' Opens the cash-cut ticket layout in the designer with sample data in place of real totals,
    ''' so the format can be edited.
    ''' </summary>
    Sub SETPOSCORTEXEDIT()

        Dim DATASETCLIENTE As DataSet = New DataSet("DataSource1")
        Try
            DATASETCLIENTE.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim ROWCLIENTE As DataRow
        ' A single header row holds the fixed sample company, customer and ticket number.
        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSEMPRESA").NewRow
        'identificar la empresa o la sucursal
        ROWCLIENTE("EmpNombre") = "EMPRESA DE MUESTRA S.A DE C.V"
        ROWCLIENTE("EmpRFC") = "RFC DE EMPRESA"
        ROWCLIENTE("EmpDireccion") = "DIRECCION DE EMPRESA 1234"
        ROWCLIENTE("EmpColonia") = "COLONIA DE EMPRESA"
        ROWCLIENTE("EmpTel") = "TELEFONO DE EMPRESA"

        ROWCLIENTE("ClienteNombre") = "NOMBRE DE CLIENTE"
        ROWCLIENTE("TicketID") = "9999"
        ' The date field is shown as a range; here both ends are the current moment.
        ROWCLIENTE("Fecha") = CStr(Date.Now()) & " a " & CStr(Date.Now)
        DATASETCLIENTE.Tables("TICKETPOSEMPRESA").Rows.Add(ROWCLIENTE)

        ' Two sample item rows give the layout something to repeat. They hold text placeholders,
        ' and PrecioTotal is left empty.
        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSARTI").NewRow
        ROWCLIENTE("Cantidad") = "1"
        ROWCLIENTE("Descripcion") = "ARTICULO  DE PRUEBA PARA EDICION DE FORMATO DE CorteX"
        ROWCLIENTE("PrecioUnitario") = "Codigo123"
        ROWCLIENTE("PrecioTotal") = ""
        DATASETCLIENTE.Tables("TICKETPOSARTI").Rows.Add(ROWCLIENTE)
        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSARTI").NewRow
        ROWCLIENTE("Cantidad") = "2"
        ROWCLIENTE("Descripcion") = "ARTICULO  DE PRUEBA PARA EDICION DE FORMATO DE CorteX"
        ROWCLIENTE("PrecioUnitario") = "Codigo321"
        ROWCLIENTE("PrecioTotal") = ""
        DATASETCLIENTE.Tables("TICKETPOSARTI").Rows.Add(ROWCLIENTE)


        ' Each TICKETPOSVENTA row is a label/value pair, printed in the order the rows are added
        ' here.
        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ' FormatCurrency(0) gives zero in the current culture's currency format, for example
        ' "$0.00" under a dollar-sign culture.
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "TOTAL DE VENTAS: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Ventas en Efectivo: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Ventas con T. de Credito: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ' A note row carries only its label, so its value column is empty.
        ROWCLIENTE("DATOS") = ""
        ROWCLIENTE("NombreDATO") = "NOTA: Las ventas con T de Credito ya incluyen las comisiones"
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)


        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Comisiones cobradas T. de Credito: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Ventas a Credito: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Ventas con Cheque: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Ventas de Monedero: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Efectivo de Apartados: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Fondo de Caja: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Efectivo + Fondo: : "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)


        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Conteo de efectivo de cajero: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Diferencia de efectivo: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)


        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ' Count rows store a plain 0 rather than a currency string, so they do not print with a
        ' money sign.
        ROWCLIENTE("DATOS") = 0
        ROWCLIENTE("NombreDATO") = "Cantidad de articulos vendidos: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)


        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = 0
        ROWCLIENTE("NombreDATO") = "Cantidad de Kg vendidos (GRANEL): "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Descuentos aplicados: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)


        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = 0
        ROWCLIENTE("NombreDATO") = "Cantidad de articulos cancelados: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ROWCLIENTE = DATASETCLIENTE.Tables("TICKETPOSVENTA").NewRow
        ROWCLIENTE("DATOS") = FormatCurrency(0)
        ROWCLIENTE("NombreDATO") = "Monto de ventas canceladas: "
        DATASETCLIENTE.Tables("TICKETPOSVENTA").Rows.Add(ROWCLIENTE)

        ' This layout comes from the REPMOD folder, not from REP as the reception report does.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\POSCorteX.mrt")
        MainMenu.StiReport2.RegData(DATASETCLIENTE.DataSetName, DATASETCLIENTE)
        MainMenu.StiReport2.Dictionary.Synchronize()

            ' One uncollated copy per print.
            MainMenu.StiReport2.PrinterSettings.Copies = 1
            MainMenu.StiReport2.PrinterSettings.Collate = False

        ' An empty imppos keeps the report's existing printer; otherwise the named POS printer is
        ' used.
        If imppos = "" Then

        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = imppos
        End If
        ' The dialog result is preset to OK and the dialog is switched off, so printing does not
        ' wait on a print dialog.
        MainMenu.StiReport2.PrinterSettings.PrintDialogResult = DialogResult.OK
        MainMenu.StiReport2.PrinterSettings.ShowDialog = False
        MainMenu.StiReport2.Collate = 0

        ' Design opens the designer with the sample data registered, in place of Compile and Show.
        MainMenu.StiReport2.Design()


    End Sub


End Module
