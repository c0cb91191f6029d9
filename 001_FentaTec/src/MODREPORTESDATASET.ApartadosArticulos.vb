' Builds three report data sets and displays them through the shared report object
' MainMenu.StiReport2: apartado detail rows with their registered articles, sales per article code
' totalled over a date range, and the product catalogue with tax-inclusive prices. Each method
' reads through OleDb on DBACC when TIPCON is 1 and through SqlClient on BDEXP otherwise. It loads
' the table layouts from DATAREPORTS.xsd in the startup folder and copies source rows into the
' named tables of that schema. It then loads an .mrt template, registers the data set under its
' name "DataSource1" and shows or designs the report.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Module MODREPORTESDATASET
    ''' <summary>
    ''' Builds the apartados report from two sources. The header rows come from t_apartadosDetalle,
    ''' and the article rows come from one c_apartadosreg query per header row, joined by IDApartado
    ''' = ID.
    ''' </summary>
    Public Sub SETreportApartados(ByVal FechaIni As String, ByVal FechaFin As String, ByVal FiltrarXFechas As Boolean)
        Dim SELECTReports As String

        ' Without the date filter, only rows with saldada and Cancelada both '0' are listed. With
        ' the filter, settled rows in the Fecha range are included too, but cancelled ones are
        ' still excluded. Both cases sort by due date and then by apartado ID.
        If FiltrarXFechas = False Then
            SELECTReports = "SELECT * from t_apartadosDetalle where saldada = '0' AND Cancelada = '0' order by FechaVencimiento asc,IDApartado"
        Else
            SELECTReports = "SELECT * from t_apartadosDetalle where Fecha >= @FechaIni AND Fecha <= @FechaFin AND Cancelada = '0' order by FechaVencimiento asc,IDApartado"
        End If

        Dim DTA As New System.Data.DataTable
        If TIPCON = 1 Then
            Dim A As New OleDbCommand
            Dim B As New OleDbDataAdapter
            A.CommandText = SELECTReports
            If FiltrarXFechas Then
                ' OleDb binds parameters by the order they are added, not by name, so these two
                ' calls must stay in the same order as the placeholders in the SQL. A Nothing date
                ' is sent as an empty string.
                A.Parameters.AddWithValue("@FechaIni", If(FechaIni, ""))
                A.Parameters.AddWithValue("@FechaFin", If(FechaFin, ""))
            End If
            A.Connection = DBACC
            B = New OleDbDataAdapter(A)
            B.Fill(DTA)
        Else
            Dim A As New SqlCommand
            Dim B As New SqlDataAdapter
            A.CommandText = SELECTReports
            If FiltrarXFechas Then
                A.Parameters.AddWithValue("@FechaIni", If(FechaIni, ""))
                A.Parameters.AddWithValue("@FechaFin", If(FechaFin, ""))
            End If
            A.Connection = BDEXP
            B = New SqlDataAdapter(A)
            B.Fill(DTA)
        End If

        Dim DS As New System.Data.DataSet("DataSource1")

        Try
            ' The source query has already run, but if the schema file is missing or invalid the
            ' user only sees the message and no report is built.
            DS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim DT As New System.Data.DataTable
        Dim DRA As System.Data.DataRow

        ' Every source row becomes one Rep_Apartados_Detalle row, with each value stored as its
        ' string form.
        For Each ROW As DataRow In DTA.Rows

            DRA = DS.Tables("Rep_Apartados_Detalle").NewRow

            DRA("Caja") = ROW("Caja").ToString
            DRA("IDApartado") = ROW("IDApartado").ToString
            DRA("Fecha") = ROW("Fecha").ToString
            DRA("FechaVencimiento") = ROW("FechaVencimiento").ToString

            DRA("ClienteApartado") = ROW("ClienteApartado").ToString
            DRA("TelefonoApartado") = ROW("TelefonoApartado").ToString

            DRA("ArticulosApartados") = ROW("ArticulosApartados").ToString
            DRA("Abonado") = ROW("Abonado").ToString
            DRA("Total") = ROW("Total").ToString
            DRA("Subtotal") = ROW("Subtotal").ToString
            DRA("Impuesto") = ROW("Impuesto").ToString

            DS.Tables("Rep_Apartados_Detalle").Rows.Add(DRA)

            Dim DTE As New System.Data.DataTable
            If TIPCON = 1 Then
                Dim A As New OleDbCommand
                Dim B As New OleDbDataAdapter
                ' Runs one query per apartado, so a report with 50 apartados issues 51 queries in
                ' total.
                A.CommandText = "SELECT * from c_apartadosreg where ID = @ID"
                A.Parameters.AddWithValue("@ID", ROW("IDApartado").ToString)
                A.Connection = DBACC
                B = New OleDbDataAdapter(A)
                B.Fill(DTE)
            Else
                Dim A As New SqlCommand
                Dim B As New SqlDataAdapter
                A.CommandText = "SELECT * from c_apartadosreg where ID = @ID"
                A.Parameters.AddWithValue("@ID", ROW("IDApartado").ToString)
                A.Connection = BDEXP
                B = New SqlDataAdapter(A)
                B.Fill(DTE)
            End If

            ' Apartados without registered articles add nothing. The first non-empty result is
            ' adopted as DT, which gives the empty DT its columns. Later results are merged into
            ' it; tables filled this way carry no primary key, so Merge appends their rows.
            If DTE.Rows.Count = 0 Then
            Else
                If DT.Rows.Count = 0 Then
                    DT = DTE
                Else
                    DT.Merge(DTE, True)
                End If
            End If
        Next

        Dim DRAR As System.Data.DataRow

        ' The article table in the register uses the column ID, which is copied into the report's
        ' IDApartado column so the report can relate articles to their apartado.
        For Each ROW As DataRow In DT.Rows

            DRAR = DS.Tables("Rep_Apartados_Articulos").NewRow

            DRAR("Caja") = ROW("Caja").ToString
            DRAR("IDApartado") = ROW("ID").ToString
            DRAR("Codigo") = ROW("Codigo").ToString
            DRAR("Descripcion") = ROW("Descripcion").ToString
            DRAR("cantidad") = ROW("cantidad").ToString
            DRAR("precio") = ROW("precio").ToString
            DRAR("subtotal") = ROW("subtotal").ToString
            DRAR("subdescuento") = ROW("subdescuento").ToString
            DRAR("iva") = ROW("iva").ToString
            DRAR("neto") = ROW("neto").ToString
            DS.Tables("Rep_Apartados_Articulos").Rows.Add(DRAR)

        Next

        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REPApartadosDetalle.mrt")
        MainMenu.StiReport2.RegData(DS.DataSetName, DS)
        ' The data set schema is imported into the report dictionary only when
        ' REPArticulos.CheckBox1 is checked. Synchronize runs in both cases.
        If REPArticulos.CheckBox1.Checked = True Then MainMenu.StiReport2.Dictionary.ImportXMLSchema(DS)
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' An empty impfact keeps the report's own printer setting.
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        ' The template is compiled before it is shown.
        MainMenu.StiReport2.Compile()
        MainMenu.StiReport2.Show()
    End Sub
    ''' <summary>
    ''' Totals sales rows from c_Articulos_Ventas per article code within the Fechaventa range. The
    ''' query orders rows by codigo, so rows of one code arrive together and can be summed in a
    ''' single pass.
    ''' </summary>
    Public Sub SETreportArticulosVendidosCostos(ByVal FechaIni As String, ByVal FechaFin As String)
        Dim DTA As New System.Data.DataTable
        Dim SELECTx As String = ""
        SELECTx = "SELECT * from c_Articulos_Ventas where Fechaventa >= @FechaIni AND Fechaventa <= @FechaFin order by codigo"

        If TIPCON = 1 Then
            Dim A As New OleDbCommand
            Dim B As New OleDbDataAdapter
            A.CommandText = SELECTx
            A.Parameters.AddWithValue("@FechaIni", If(FechaIni, ""))
            A.Parameters.AddWithValue("@FechaFin", If(FechaFin, ""))
            A.Connection = DBACC
            B = New OleDbDataAdapter(A)
            B.Fill(DTA)
        Else
            Dim A As New SqlCommand
            Dim B As New SqlDataAdapter
            A.CommandText = SELECTx
            A.Parameters.AddWithValue("@FechaIni", If(FechaIni, ""))
            A.Parameters.AddWithValue("@FechaFin", If(FechaFin, ""))
            A.Connection = BDEXP
            B = New SqlDataAdapter(A)
            B.Fill(DTA)
        End If

        Dim DS As New System.Data.DataSet("DataSource1")
        Try
            DS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim DRA As System.Data.DataRow

        ' These variables hold the group being summed: the current code plus running totals and
        ' last-seen values, which are written out when the code changes or the last row is
        ' reached.
        Dim CodigoAnt As String = ""
        Dim DescAnt As String = ""
        Dim costoproveUnitarioANT As Decimal = 0
        Dim PrecioVentaUnitANT As Decimal = 0
        Dim CantidadVendida As Decimal = 0
        Dim CostoTotal As Decimal = 0
        Dim PrecioTotal As Decimal = 0
        Dim IDMOV As String = ""
        Dim FechaVenta As String = ""
        Dim CANCELADO As String = ""

        Dim cont As Integer = 0
        For Each ROW As DataRow In DTA.Rows
            cont = cont + 1

            ' On the first row this starts the first group with that row's code and zeroed totals.
            If CodigoAnt = "" Then
                CodigoAnt = ROW("codigo").ToString
                DescAnt = ""
                costoproveUnitarioANT = 0
                PrecioVentaUnitANT = 0
                CantidadVendida = 0
                CostoTotal = 0
                PrecioTotal = 0
                IDMOV = ""
                FechaVenta = ""
                CANCELADO = ""
            End If

            ' A change of code closes the previous group. It is written only if a description has
            ' been stored for it, and then the totals restart for the new code.
            If CodigoAnt <> ROW("codigo").ToString Then
                If DescAnt <> "" Then
                    DRA = DS.Tables("c_Articulos_Ventas").NewRow

                    DRA("codigo") = CodigoAnt
                    DRA("descripcion") = DescAnt
                    DRA("CostoProveedor") = costoproveUnitarioANT
                    DRA("PrecioVenta") = PrecioVentaUnitANT
                    DRA("CantidadVendida") = CantidadVendida
                    DRA("CostoDeCompra") = CostoTotal
                    DRA("TotaldeVenta") = PrecioTotal
                    DRA("IDMOV") = IDMOV
                    DRA("FechaVenta") = FechaVenta
                    DRA("Cancelada") = CANCELADO
                    ' Ganancia is the group's sale total minus its purchase cost; for example,
                    ' sales of 150 and cost of 90 give 60.
                    DRA("Ganancia") = PrecioTotal - CostoTotal

                    DS.Tables("c_Articulos_Ventas").Rows.Add(DRA)

                    CodigoAnt = ROW("codigo").ToString
                    DescAnt = ""
                    costoproveUnitarioANT = 0
                    PrecioVentaUnitANT = 0
                    CantidadVendida = 0
                    CostoTotal = 0
                    PrecioTotal = 0
                    IDMOV = ""
                    FechaVenta = ""
                    CANCELADO = ""
                Else
                    CodigoAnt = ROW("codigo").ToString
                    CantidadVendida = 0
                    CostoTotal = 0
                    PrecioTotal = 0
                End If
            End If

            ' Adds the row to the current group. The unit cost and price are assigned from strings
            ' through implicit conversion to Decimal, and quantity and totals are converted
            ' explicitly before being added.
            If CodigoAnt = ROW("codigo").ToString Then
                CodigoAnt = ROW("codigo").ToString
                DescAnt = ROW("descripcion").ToString
                costoproveUnitarioANT = ROW("CostoProveedor").ToString
                PrecioVentaUnitANT = ROW("PrecioVenta").ToString
                CantidadVendida = CantidadVendida + Convert.ToDecimal(ROW("CantidadVendida").ToString)
                CostoTotal = CostoTotal + Convert.ToDecimal(ROW("CostoDeCompra").ToString)
                PrecioTotal = PrecioTotal + Convert.ToDecimal(ROW("TotaldeVenta").ToString)
                ' IDMOV, FechaVenta and Cancelada keep only the values from the group's latest
                ' row.
                IDMOV = ROW("IDMov").ToString
                FechaVenta = ROW("FechaVenta").ToString
                CANCELADO = ROW("Cancelada").ToString
                ' The final row has no following code change, so its group is written here. For
                ' example, codes A, A, B with quantities 2, 3, 1 produce A = 5 when B arrives, and
                ' B = 1 on this last row.
                If cont = DTA.Rows.Count Then
                    DRA = DS.Tables("c_Articulos_Ventas").NewRow

                    DRA("codigo") = CodigoAnt
                    DRA("descripcion") = DescAnt
                    DRA("CostoProveedor") = costoproveUnitarioANT
                    DRA("PrecioVenta") = PrecioVentaUnitANT
                    DRA("CantidadVendida") = CantidadVendida
                    DRA("CostoDeCompra") = CostoTotal
                    DRA("TotaldeVenta") = PrecioTotal
                    DRA("IDMOV") = IDMOV
                    DRA("FechaVenta") = FechaVenta
                    DRA("Cancelada") = CANCELADO
                    DRA("Ganancia") = PrecioTotal - CostoTotal

                    DS.Tables("c_Articulos_Ventas").Rows.Add(DRA)
                End If
            End If

        Next

        Dim DRAB As System.Data.DataRow
        ' A single Extras row passes the requested date range to the report.
        DRAB = DS.Tables("Extras").NewRow
        DRAB("FechaIni") = FechaIni
        DRAB("FechaFin") = FechaFin
        DS.Tables("Extras").Rows.Add(DRAB)

        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REPVentasArticulos.mrt")
        MainMenu.StiReport2.RegData(DS.DataSetName, DS)
        If REPArticulos.CheckBox1.Checked = True Then MainMenu.StiReport2.Dictionary.ImportXMLSchema(DS)
        MainMenu.StiReport2.Dictionary.Synchronize()
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If
        MainMenu.StiReport2.Compile()
        MainMenu.StiReport2.Show()
    End Sub
    ''' <summary>
    ''' Lists every product in c_productos, sorted by nombre, with prices formatted as currency and
    ''' a price-plus-tax total.
    ''' </summary>
    Public Sub SETreportArticulosCAT()
        Dim DS As New System.Data.DataSet("DataSource1")
        Try
            DS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim DT As New System.Data.DataTable
        Dim cont As Integer = 0

        If TIPCON = 1 Then
            Dim A As New OleDbCommand
            Dim B As New OleDbDataAdapter
            A.CommandText = "SELECT * from c_productos order by nombre asc"
            A.Connection = DBACC
            B = New OleDbDataAdapter(A)
            B.Fill(DT)
        Else
            Dim A As New SqlCommand
            Dim B As New SqlDataAdapter
            A.CommandText = "SELECT * from c_productos order by nombre asc"
            A.Connection = BDEXP
            B = New SqlDataAdapter(A)
            B.Fill(DT)
        End If


        ' cont only records whether any product was read. It is checked after the loop, which adds
        ' nothing when DT is empty.
        If DT.Rows.Count = 0 Then
        Else
            cont = cont + 1
        End If

        Dim DRA As System.Data.DataRow
        For Each rowversin As DataRow In DT.Rows
            DRA = DS.Tables("REPArticulos").NewRow

            DRA("nombre") = rowversin("nombre").ToString
            DRA("codigo") = rowversin("codigo").ToString
            DRA("descripcion") = rowversin("descripcion").ToString
            ' Val parses leading numeric text and returns 0 for text that is not numeric.
            ' FormatCurrency then formats the number using the current culture.
            DRA("pre_venta") = FormatCurrency(Val(rowversin("pre_venta").ToString))
            DRA("pre_ventaDOLLAR") = FormatCurrency(Val(rowversin("pre_ventaDOLLAR").ToString))
            DRA("suc1") = rowversin("suc1").ToString
            DRA("suc2") = rowversin("suc2").ToString
            DRA("suc3") = rowversin("suc3").ToString
            DRA("suc4") = rowversin("suc4").ToString
            DRA("suc5") = rowversin("suc5").ToString
            DRA("suc6") = rowversin("suc6").ToString
            DRA("suc7") = rowversin("suc7").ToString
            DRA("suc8") = rowversin("suc8").ToString
            DRA("suc9") = rowversin("suc9").ToString
            DRA("suc10") = rowversin("suc10").ToString
            DRA("Medida") = rowversin("Medida").ToString
            DRA("Costo") = FormatCurrency(Val(rowversin("Costo").ToString))
            DRA("impuesto") = rowversin("impuesto").ToString

            ' impuesto is a percentage of pre_venta; for example, a price of 100 with impuesto 16
            ' gives iva 16 and TotyImp 116.
            Dim iva As Decimal = Val(rowversin("impuesto").ToString) * Val(rowversin("pre_venta").ToString) / 100
            Dim Tot As Decimal = Val(rowversin("pre_venta").ToString) + iva
            DRA("TotyImp") = FormatCurrency(Tot)

            DS.Tables("REPArticulos").Rows.Add(DRA)

        Next

        ' With no products, the report is never loaded and the user only sees this message.
        If cont = 0 Then
            MsgBox("No existen Registros de articulos", MsgBoxStyle.Information)
            Exit Sub
        End If

        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REParticulos.mrt")
        MainMenu.StiReport2.RegData(DS.DataSetName, DS)
        If REPArticulos.CheckBox1.Checked = True Then MainMenu.StiReport2.Dictionary.ImportXMLSchema(DS)
        MainMenu.StiReport2.Dictionary.Synchronize()
        ' With REPArticulos.CheckBox2 checked, the report opens in the designer. Otherwise it is
        ' shown, on impfact's printer when that is set, without the explicit Compile call used by
        ' the other two reports.
        If REPArticulos.CheckBox2.Checked = True Then
            MainMenu.StiReport2.Design()
        Else
            If impfact = "" Then
            Else
                MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            MainMenu.StiReport2.Show()
        End If


    End Sub
End Module
