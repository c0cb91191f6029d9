' Three report procedures follow the same steps. Each one builds a DataSet from the
' DATAREPORTS.xsd schema and runs two parameterised queries. It copies each result row as text
' into the schema's REPVIEW tables, then loads a .mrt template into the shared MainMenu.StiReport2
' and shows it. TIPCON chooses the provider: OleDb through DBACC, or SqlClient through BDEXP.
' Record keys come from module-level values: numpoli, numOCpoli, OCdid, idsucursal and the veriinv
' combo box. So callers must set these values before calling, and impfact must be set too if a
' specific printer is wanted.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Module MODREPORTESDATASET

    ''' <summary>
    ''' Prints an expense poliza. The header rows come from t_polizas where PolizaNum equals
    ''' numpoli, and the order lines come from t_OCREG where ID equals numOCpoli. The result goes to
    ''' the PolizaG.mrt template.
    ''' </summary>
    Public Sub SETPRINTPOLIZAGASTO()
        Dim pregistro As Integer
        pregistro = 0
        ' The name "DataSource1" matters because RegData registers the data under
        ' DataSet1.DataSetName, so the template's data source must use that same name.
        Dim DataSet1 As New DataSet("DataSource1")
        Try
            ' ReadXmlSchema creates the REPVIEW tables and their columns that the Tables(...)
            ' lookups below rely on. If the schema cannot be read, the user sees the message and
            ' no query or report runs.
            DataSet1.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch exp As Exception
            MsgBox(exp.Message)
            Exit Sub
        End Try
        Dim dt As New DataTable
        ' When TIPCON is 1, the OleDb connection DBACC is used with positional ? markers. Any
        ' other value uses SqlClient on BDEXP with named @ parameters.
        If TIPCON = 1 Then
            Dim ocmd6 As New OleDbCommand
            Dim oadp6 As New OleDbDataAdapter
            ocmd6.CommandText = "SELECT * from t_polizas where PolizaNum = ?"
            ' If(numpoli, "") passes an empty string when numpoli is Nothing, so the query then
            ' looks for an empty PolizaNum instead of getting a null parameter.
            ocmd6.Parameters.AddWithValue("?", If(numpoli, ""))
            ocmd6.Connection = DBACC
            oadp6 = New OleDbDataAdapter(ocmd6)
            ' Fill opens the connection if it is closed and returns it to closed afterwards. An
            ' already open connection is left open.
            oadp6.Fill(dt)
        Else
            Dim ocmd6 As New SqlCommand
            Dim oadp6 As New SqlDataAdapter
            ocmd6.CommandText = "SELECT * from t_polizas where PolizaNum = @PolizaNum"
            ocmd6.Parameters.AddWithValue("@PolizaNum", If(numpoli, ""))
            ocmd6.Connection = BDEXP
            oadp6 = New SqlDataAdapter(ocmd6)
            oadp6.Fill(dt)
        End If
        ' pregistro becomes 1 when the poliza query returned at least one row, and otherwise stays
        ' 0.
        If dt.Rows.Count = 0 Then
        Else
            pregistro = pregistro + 1
        End If
        ' Each source row is copied column by column into a new report row. Indexing a column name
        ' that is missing from either the query result or the schema table throws an
        ' ArgumentException.
        For Each drg As DataRow In dt.Rows
            Dim dts As DataRow = DataSet1.Tables("REPVIEWPOLIZA").NewRow
            dts("IDAUTO") = drg("IDAUTO").ToString
            dts("PolizaNum") = drg("PolizaNum").ToString
            dts("IDOC") = drg("IDOC").ToString
            dts("ChequeNum") = drg("ChequeNum").ToString
            dts("ChequeBanco") = drg("ChequeBanco").ToString
            dts("AFavor") = drg("AFavor").ToString
            dts("TipoMoneda") = drg("TipoMoneda").ToString
            dts("Fechahecho") = drg("Fechahecho").ToString
            dts("Fechavence") = drg("Fechavence").ToString
            ' Val reads only the leading numeric part and gives 0 for an empty or DBNull value,
            ' since DBNull.ToString is empty. For example, "1234.5" formats as 1,234.50 with the
            ' current culture's currency symbol, but "1,234" stops at the comma and becomes 1.
            dts("Monto") = FormatCurrency(Val(drg("Monto").ToString))
            dts("Letra") = drg("Letra").ToString
            dts("RealizadoPor") = drg("RealizadoPor").ToString
            dts("Concepto") = drg("Concepto").ToString
            dts("Observaciones") = drg("Observaciones").ToString
            dts("cobrado") = drg("cobrado").ToString
            dts("cancelada") = drg("cancelada").ToString
            dts("rebotado") = drg("rebotado").ToString
            DataSet1.Tables("REPVIEWPOLIZA").Rows.Add(dts)
        Next
        ' Clear removes the rows but keeps the columns from t_polizas. The next Fill reuses any
        ' column with a matching name as already typed, and adds the rest.
        dt.Clear()
        If TIPCON = 1 Then
            Dim ocmd6 As New OleDbCommand
            Dim oadp6 As New OleDbDataAdapter
            ocmd6.CommandText = "SELECT * from t_OCREG where ID = ?"
            ' numOCpoli links this poliza to its order lines, which are matched on the ID column
            ' of t_OCREG.
            ocmd6.Parameters.AddWithValue("?", If(numOCpoli, ""))
            ocmd6.Connection = DBACC
            oadp6 = New OleDbDataAdapter(ocmd6)
            oadp6.Fill(dt)
        Else
            Dim ocmd6 As New SqlCommand
            Dim oadp6 As New SqlDataAdapter
            ocmd6.CommandText = "SELECT * from t_OCREG where ID = @ID"
            ocmd6.Parameters.AddWithValue("@ID", If(numOCpoli, ""))
            ocmd6.Connection = BDEXP
            oadp6 = New SqlDataAdapter(ocmd6)
            oadp6.Fill(dt)
        End If
        For Each drg As DataRow In dt.Rows
            Dim dts As DataRow = DataSet1.Tables("REPVIEWOCREG").NewRow
            dts("Caja") = drg("Caja").ToString
            dts("ID") = drg("ID").ToString
            ' For this table, codigo and descripcion are both filled from codigoart, and Medida is
            ' left blank. SETPRINTOC instead reads codigo, Medida and descripcion separately from
            ' c_OCREG.
            dts("codigo") = drg("codigoart").ToString
            dts("Medida") = ""
            dts("descripcion") = drg("codigoart").ToString
            dts("precio") = FormatCurrency(Val(drg("precio").ToString))
            dts("subtotal") = FormatCurrency(Val(drg("subtotal").ToString))
            ' iva is copied as raw text, while the money columns around it go through
            ' FormatCurrency.
            dts("iva") = drg("iva").ToString
            dts("neto") = FormatCurrency(Val(drg("neto").ToString))
            dts("cantidad") = drg("cantidad").ToString
            dts("desglobal") = drg("desglobal").ToString
            dts("descliente") = drg("descliente").ToString
            dts("descuento") = FormatCurrency(Val(drg("descuento").ToString))
            DataSet1.Tables("REPVIEWOCREG").Rows.Add(dts)
        Next
        ' Loading the template comes first, so that RegData and Synchronize then attach the data
        ' to this template rather than to whatever StiReport2 held before.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\PolizaG.mrt")
        MainMenu.StiReport2.RegData(DataSet1.DataSetName, DataSet1)
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' An empty impfact leaves the template's printer setting unchanged.
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        ' Show opens the filled report in a preview window instead of sending it straight to a
        ' printer.
        MainMenu.StiReport2.Show()
    End Sub
    ''' <summary>
    ''' Prints a purchase order. The header comes from c_OC1 and the lines from c_OCREG, and both
    ''' queries use the same OCdid so they describe one order. The result goes to the OC.mrt
    ''' template.
    ''' </summary>
    Public Sub SETPRINTOC()
        Dim pregistro As Integer
        pregistro = 0
        Dim DataSet1 As New DataSet("DataSource1")
        Try
            DataSet1.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch exp As Exception
            MsgBox(exp.Message)
            Exit Sub
        End Try
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim ocmd6 As New OleDbCommand
            Dim oadp6 As New OleDbDataAdapter
            ocmd6.CommandText = "SELECT * from c_OC1 where ID = ?"
            ' The key is converted with CStr, so a numeric OCdid is sent as text and compared
            ' against the ID column.
            ocmd6.Parameters.AddWithValue("?", If(CStr(OCdid), ""))
            ocmd6.Connection = DBACC
            oadp6 = New OleDbDataAdapter(ocmd6)
            oadp6.Fill(dt)
        Else
            Dim ocmd6 As New SqlCommand
            Dim oadp6 As New SqlDataAdapter
            ocmd6.CommandText = "SELECT * from c_OC1 where ID = @ID"
            ocmd6.Parameters.AddWithValue("@ID", If(CStr(OCdid), ""))
            ocmd6.Connection = BDEXP
            oadp6 = New SqlDataAdapter(ocmd6)
            oadp6.Fill(dt)
        End If
        ' As in the poliza report, pregistro records only whether at least one header row was
        ' found.
        If dt.Rows.Count = 0 Then
        Else
            pregistro = pregistro + 1
        End If
        For Each drg As DataRow In dt.Rows
            Dim dts As DataRow = DataSet1.Tables("REPVIEWOC1").NewRow
            dts("ID") = drg("ID").ToString
            dts("Nombre") = drg("Nombre").ToString
            dts("Usuario") = drg("Usuario").ToString
            dts("FechaCompra") = drg("FechaCompra").ToString
            ' All amount columns (Subtotal, Descuentos, Impuesto, Neto, NCMonto, Efectivo,
            ' Tcredito, Cheque) are stored as formatted currency strings. A non-numeric value
            ' shows as a zero amount, because Val returns 0 for it.
            dts("Subtotal") = FormatCurrency(Val(drg("Subtotal").ToString))
            dts("Descuentos") = FormatCurrency(Val(drg("Descuentos").ToString))
            dts("Impuesto") = FormatCurrency(Val(drg("Impuesto").ToString))
            dts("Neto") = FormatCurrency(Val(drg("Neto").ToString))
            dts("FormaPago") = drg("FormaPago").ToString
            dts("NotaCredito") = drg("NotaCredito").ToString
            dts("NCMonto") = FormatCurrency(Val(drg("NCMonto").ToString))
            dts("Mercrecibida") = drg("Mercrecibida").ToString
            dts("Pagada") = drg("Pagada").ToString
            dts("Cancelada") = drg("Cancelada").ToString
            dts("Monedapago") = drg("Monedapago").ToString
            dts("Caja") = drg("Caja").ToString
            dts("IDAUTO") = drg("IDAUTO").ToString
            dts("Direccion") = drg("Direccion").ToString
            dts("Colonia") = drg("Colonia").ToString
            dts("CP") = drg("CP").ToString
            dts("Ciudad") = drg("Ciudad").ToString
            dts("Estado") = drg("Estado").ToString
            dts("Contacto") = drg("Contacto").ToString
            dts("Pais") = drg("Pais").ToString
            dts("Referencia") = drg("Referencia").ToString
            dts("Observaciones") = drg("Observaciones").ToString
            dts("ventaletra") = drg("ventaletra").ToString
            dts("IDProv") = drg("IDProv").ToString
            dts("IDSucursal") = drg("IDSucursal").ToString
            dts("GYO") = drg("GYO").ToString
            dts("Efectivo") = FormatCurrency(Val(drg("Efectivo").ToString))
            dts("Tcredito") = FormatCurrency(Val(drg("Tcredito").ToString))
            dts("Cheque") = FormatCurrency(Val(drg("Cheque").ToString))
            dts("Rfc") = drg("Rfc").ToString
            DataSet1.Tables("REPVIEWOC1").Rows.Add(dts)
        Next
        ' The header table's columns stay in dt, and the c_OCREG Fill adds or reuses columns by
        ' name.
        dt.Clear()
        If TIPCON = 1 Then
            Dim ocmd6 As New OleDbCommand
            Dim oadp6 As New OleDbDataAdapter
            ocmd6.CommandText = "SELECT * from c_OCREG where ID = ?"
            ' The lines are filtered by the same OCdid as the header, so the report shows only
            ' that order's items.
            ocmd6.Parameters.AddWithValue("?", If(CStr(OCdid), ""))
            ocmd6.Connection = DBACC
            oadp6 = New OleDbDataAdapter(ocmd6)
            oadp6.Fill(dt)
        Else
            Dim ocmd6 As New SqlCommand
            Dim oadp6 As New SqlDataAdapter
            ocmd6.CommandText = "SELECT * from c_OCREG where ID = @ID"
            ocmd6.Parameters.AddWithValue("@ID", If(CStr(OCdid), ""))
            ocmd6.Connection = BDEXP
            oadp6 = New SqlDataAdapter(ocmd6)
            oadp6.Fill(dt)
        End If
        For Each drg As DataRow In dt.Rows
            Dim dts As DataRow = DataSet1.Tables("REPVIEWOCREG").NewRow
            dts("Caja") = drg("Caja").ToString
            dts("ID") = drg("ID").ToString
            dts("codigo") = drg("codigo").ToString
            dts("Medida") = drg("Medida").ToString
            dts("descripcion") = drg("descripcion").ToString
            dts("precio") = FormatCurrency(Val(drg("precio").ToString))
            dts("subtotal") = FormatCurrency(Val(drg("subtotal").ToString))
            dts("iva") = drg("iva").ToString
            dts("neto") = FormatCurrency(Val(drg("neto").ToString))
            dts("cantidad") = drg("cantidad").ToString
            dts("desglobal") = drg("desglobal").ToString
            dts("descliente") = drg("descliente").ToString
            dts("descuento") = FormatCurrency(Val(drg("descuento").ToString))
            DataSet1.Tables("REPVIEWOCREG").Rows.Add(dts)
        Next
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\OC.mrt")
        MainMenu.StiReport2.RegData(DataSet1.DataSetName, DataSet1)
        ' Unlike the poliza report, the DataSet schema is also imported into the report dictionary
        ' here, before Synchronize.
        MainMenu.StiReport2.Dictionary.ImportXMLSchema(DataSet1)
        MainMenu.StiReport2.Dictionary.Synchronize()
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        MainMenu.StiReport2.Show()
    End Sub
    ''' <summary>
    ''' Prints an inventory count check. The count header comes from t_invFisicoDetalle and the
    ''' counted items from q_invREG, both filtered by the count ID and the branch. Each item is
    ''' labelled by comparing the counted quantity with the current stock, and the result goes to
    ''' ActualizaINV.mrt.
    ''' </summary>
    Public Sub SETPRINTINVENTARIOACT()
        Dim pregistro As Integer
        Dim valor As String
        pregistro = 0
        Dim DataSet1 As New DataSet("DataSource1")
        Try
            DataSet1.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch exp As Exception
            MsgBox(exp.Message)
            Exit Sub
        End Try
        Dim dt As New DataTable
        If TIPCON = 1 Then
            Dim ocmd6 As New OleDbCommand
            Dim oadp6 As New OleDbDataAdapter
            ocmd6.CommandText = "SELECT * from t_invFisicoDetalle where ID = ? AND IDSucursal = ?"
            ' The count ID is read directly from the text of veriinv.ComboBox1, so that form's
            ' selection must be set before this runs. With OleDb the ? markers are bound by
            ' position, so ID must be added before IDSucursal.
            ocmd6.Parameters.AddWithValue("?", veriinv.ComboBox1.Text)
            ' idsucursal limits both queries to one branch, and an empty string is used when it is
            ' Nothing.
            ocmd6.Parameters.AddWithValue("?", If(idsucursal, ""))
            ocmd6.Connection = DBACC
            oadp6 = New OleDbDataAdapter(ocmd6)
            oadp6.Fill(dt)
        Else
            Dim ocmd6 As New SqlCommand
            Dim oadp6 As New SqlDataAdapter
            ocmd6.CommandText = "SELECT * from t_invFisicoDetalle where ID = @ID AND IDSucursal = @IDSucursal"
            ocmd6.Parameters.AddWithValue("@ID", veriinv.ComboBox1.Text)
            ocmd6.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
            ocmd6.Connection = BDEXP
            oadp6 = New SqlDataAdapter(ocmd6)
            oadp6.Fill(dt)
        End If
        If dt.Rows.Count = 0 Then
        Else
            pregistro = pregistro + 1
        End If
        For Each drg As DataRow In dt.Rows
            Dim dts As DataRow = DataSet1.Tables("REPVIEWFisicoDetalle").NewRow
            dts("IDMAT") = drg("IDMAT").ToString
            dts("ID") = drg("ID").ToString
            dts("IDSucursal") = drg("IDSucursal").ToString
            dts("NombreSucursal") = drg("NombreSucursal").ToString
            dts("Fechainicio") = drg("Fechainicio").ToString
            dts("Fechatermino") = drg("Fechatermino").ToString
            dts("FechaActualizado") = drg("FechaActualizado").ToString
            dts("Usuario") = drg("Usuario").ToString
            dts("Actualizado") = drg("Actualizado").ToString
            dts("Verificado") = drg("Verificado").ToString
            dts("Cancelado") = drg("Cancelado").ToString
            dts("TipoInv") = drg("TipoInv").ToString
            DataSet1.Tables("REPVIEWFisicoDetalle").Rows.Add(dts)
        Next
        ' Clearing rows keeps the header's columns. The q_invREG Fill shares the ID and IDSucursal
        ' columns with them.
        dt.Clear()
        If TIPCON = 1 Then
            Dim ocmd6 As New OleDbCommand
            Dim oadp6 As New OleDbDataAdapter
            ocmd6.CommandText = "SELECT * from q_invREG where ID = ? AND IDSucursal = ?"
            ocmd6.Parameters.AddWithValue("?", veriinv.ComboBox1.Text)
            ocmd6.Parameters.AddWithValue("?", If(idsucursal, ""))
            ocmd6.Connection = DBACC
            oadp6 = New OleDbDataAdapter(ocmd6)
            oadp6.Fill(dt)
        Else
            Dim ocmd6 As New SqlCommand
            Dim oadp6 As New SqlDataAdapter
            ocmd6.CommandText = "SELECT * from q_invREG where ID = @ID AND IDSucursal = @IDSucursal"
            ocmd6.Parameters.AddWithValue("@ID", veriinv.ComboBox1.Text)
            ocmd6.Parameters.AddWithValue("@IDSucursal", If(idsucursal, ""))
            ocmd6.Connection = BDEXP
            oadp6 = New SqlDataAdapter(ocmd6)
            oadp6.Fill(dt)
        End If
        ' valor is set once before the loop, and each row's comparison below overwrites it before
        ' it is stored.
        valor = ""
        For Each drg As DataRow In dt.Rows
            Dim dts As DataRow = DataSet1.Tables("REPVIEWqinv").NewRow
            dts("ID") = drg("ID").ToString
            dts("IDSucursal") = drg("IDSucursal").ToString
            dts("Codigo") = drg("Codigo").ToString
            dts("descripcion") = drg("descripcion").ToString
            dts("Cantidad") = drg("Cantidad").ToString
            dts("StockActual") = drg("StockActual").ToString
            ' Each row is classified by comparing Cantidad with StockActual. For example, 12
            ' counted against 10 in stock gives "(+) Inventario Superior", 8 against 10 gives "(-)
            ' Inventario Inferior", and equal values give "CORRECTO". Two empty values both read
            ' as 0 through Val, so they count as CORRECTO.
            If Val(drg("Cantidad").ToString) = Val(drg("StockActual").ToString) Then
                valor = "CORRECTO"
            ElseIf Val(drg("Cantidad").ToString) > Val(drg("StockActual").ToString) Then
                valor = "(+) Inventario Superior"
            ElseIf Val(drg("Cantidad").ToString) < Val(drg("StockActual").ToString) Then
                valor = "(-) Inventario Inferior"
            End If
            ' DatoRef holds the classification text, which is shown alongside the raw quantities
            ' from the same row.
            dts("DatoRef") = valor
            DataSet1.Tables("REPVIEWqinv").Rows.Add(dts)
        Next
        ' StiReport2 is shared with the other two report procedures, so loading this template
        ' replaces whichever report was loaded before.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\ActualizaINV.mrt")
        MainMenu.StiReport2.RegData(DataSet1.DataSetName, DataSet1)
        MainMenu.StiReport2.Dictionary.ImportXMLSchema(DataSet1)
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' When impfact names a printer, that printer becomes the report's target before the
        ' preview opens.
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        MainMenu.StiReport2.Show()
    End Sub

End Module
