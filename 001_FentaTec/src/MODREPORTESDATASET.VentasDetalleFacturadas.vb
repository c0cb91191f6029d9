' Builds and shows a report of sales that are invoiced and not cancelled, between the two dates
' picked on REPVentas. It loads the DATAREPORTS.xsd schema into a dataset. It then queries
' t_ventasDetalle through the OleDb connection when TIPCON is 1, or the SQL Server connection
' otherwise, and copies each row into REPVentasDetalle. If any rows came back, all rows of
' c_ventasREGREPORTE go into REPVentasREG. The filled dataset is registered with
' MainMenu.StiReport2, which then either opens its designer or compiles, receives date and Caja
' variables, and is shown.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Module MODREPORTESDATASET


    Public Sub SETreportVENTASDETALLEFACT()
        ' The dataset's name, DataSource1, is passed to RegData below as the name under which the
        ' data is registered.
        Dim DS As New DataSet("DataSource1")

        Try
            ' The schema defines the REPVentasDetalle and REPVentasREG tables and their columns
            ' that the copy loops index by name, so a load failure shows the message and ends the
            ' sub.
            DS.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub

        End Try
        Dim TABLA As New DataTable
        Dim cont As Integer = 0
        Dim FECHAFIN As String = ""
        ' Both dates are passed as the pickers' display text rather than DateTime values, so the
        ' range test depends on how the database compares that text with FechaVenta.
        Dim FECHAINI As String = REPVentas.DateTimePicker1.Text
        FECHAFIN = REPVentas.DateTimePicker2.Text
        If TIPCON = 1 Then
            Dim comm As New OleDbCommand
            Dim DA As New OleDbDataAdapter
            ' OleDb binds ? markers by position, not name, so FECHAFIN must be added before
            ' FECHAINI to match the order FechaVenta <= ? then >= ?.
            comm.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= ? AND FechaVenta >= ? AND Cancelada = '0' AND Facturada = '1' order by IDMOV asc"
            comm.Parameters.AddWithValue("@FECHAFIN", FECHAFIN)
            comm.Parameters.AddWithValue("@FECHAINI", FECHAINI)
            comm.Connection = DBACC
            DA = New OleDbDataAdapter(comm)
            DA.Fill(TABLA)
        Else
            Dim comm As New SqlCommand
            Dim DA As New SqlDataAdapter
            ' SqlClient binds by parameter name, so the order of the two AddWithValue calls does
            ' not matter on this branch.
            comm.CommandText = "SELECT * from t_ventasDetalle where FechaVenta <= @FECHAFIN AND FechaVenta >= @FECHAINI AND Cancelada = '0' AND Facturada = '1' order by IDMOV asc"
            comm.Parameters.AddWithValue("@FECHAFIN", FECHAFIN)
            comm.Parameters.AddWithValue("@FECHAINI", FECHAINI)
            comm.Connection = BDEXP
            DA = New SqlDataAdapter(comm)
            DA.Fill(TABLA)
        End If

        ' cont becomes 1 only when the sales query returned rows, and it alone decides below
        ' whether the second query and the report run.
        If TABLA.Rows.Count = 0 Then
        Else
            cont = cont + 1
        End If


        ' Each field is copied as its string form. Money columns pass through Val and
        ' FormatCurrency: "1234.5" gives 1234.5 and, under a culture such as en-US, "$1,234.50". A
        ' DBNull gives "", which Val turns into 0 and so "$0.00".
        For Each renglon As DataRow In TABLA.Rows
            Dim row As DataRow = DS.Tables("REPVentasDetalle").NewRow
            row("IDMOV") = renglon("IDMOV").ToString()
            row("Caja") = renglon("Caja").ToString()
            row("ID") = renglon("ID").ToString()
            row("IDRem") = renglon("IDRem").ToString()
            row("IDFact") = renglon("IDFact").ToString()
            row("Cajero") = renglon("Cajero").ToString()
            row("IDComi") = renglon("IDComi").ToString()
            row("CorteX") = renglon("CorteX").ToString()
            row("IDcliente") = renglon("IDcliente").ToString()
            row("IDsucursal") = renglon("IDsucursal").ToString()
            row("IDMonedero") = renglon("IDMonedero").ToString()
            row("Fechaventa") = renglon("Fechaventa").ToString()
            row("CantArticulos") = renglon("CantArticulos").ToString()
            row("Gramos") = renglon("Gramos").ToString()
            row("Descuentos") = FormatCurrency(Val(renglon("Descuentos").ToString()))
            row("Subtotal") = FormatCurrency(Val(renglon("Subtotal").ToString()))
            row("Impuesto") = renglon("Impuesto").ToString()
            row("Neto") = FormatCurrency(Val(renglon("Neto").ToString()))
            row("FormaPago") = renglon("FormaPago").ToString()
            row("MonedaPago") = renglon("MonedaPago").ToString()
            row("Efectivo") = FormatCurrency(Val(renglon("Efectivo").ToString()))
            row("Tcredito") = FormatCurrency(Val(renglon("Tcredito").ToString()))
            row("Creditocli") = FormatCurrency(Val(renglon("Creditocli").ToString()))
            row("Cheque") = FormatCurrency(Val(renglon("Cheque").ToString()))
            row("Monedero") = FormatCurrency(Val(renglon("Monedero").ToString()))
            row("Cambio") = FormatCurrency(Val(renglon("Cambio").ToString()))
            row("MonederoAcu") = renglon("MonederoAcu").ToString()
            row("MonederoAbo") = renglon("MonederoAbo").ToString()
            row("PuntosRegalo") = FormatCurrency(Val(renglon("PuntosRegalo").ToString()))
            row("IDPuntosregalo") = renglon("IDPuntosregalo").ToString()
            row("NumTarjCredito") = renglon("NumTarjCredito").ToString()
            row("NumAutoriza") = renglon("NumAutoriza").ToString()
            row("ComisionCobra") = renglon("ComisionCobra").ToString()
            row("NumCheque") = renglon("NumCheque").ToString()
            row("BancoCheque") = renglon("BancoCheque").ToString()
            row("Pagada") = renglon("Pagada").ToString()
            row("Cancelada") = renglon("Cancelada").ToString()
            row("Ticket") = renglon("Ticket").ToString()
            row("Remision") = renglon("Remision").ToString()
            row("Facturada") = renglon("Facturada").ToString()
            row("RemIVA") = renglon("RemIVA").ToString()
            row("FechaRem") = renglon("FechaRem").ToString()
            row("FechaFact") = renglon("FechaFact").ToString()
            row("NombreCli") = renglon("NombreCli").ToString()
            row("RfcCli") = renglon("RfcCli").ToString()
            row("DireccionCli") = renglon("DireccionCli").ToString()
            row("CPCli") = renglon("CPCli").ToString()
            row("CiudadCli") = renglon("CiudadCli").ToString()
            row("EstadoCli") = renglon("EstadoCli").ToString()
            row("PaisCli") = renglon("PaisCli").ToString()
            row("OCCli") = renglon("OCCli").ToString()
            row("Garantia") = renglon("Garantia").ToString
            row("ventaletra") = renglon("ventaletra").ToString
            DS.Tables("REPVentasDetalle").Rows.Add(row)
        Next
        ' With no matching sales, only this message appears and the report file is never loaded.
        If cont = 0 Then

            MsgBox("No existen Registros en la seleccion de fechas que se realizo.", MsgBoxStyle.Information, Nothing)

        Else
            ' TABLA is reused. Clear drops the sales rows, but the earlier columns remain, and
            ' Fill adds any columns of c_ventasREGREPORTE not already present.
            TABLA.Clear()
            If TIPCON = 1 Then
                Dim comm21 As New OleDbCommand
                Dim DA21 As New OleDbDataAdapter
                ' No date or sale filter is applied, so every row of c_ventasREGREPORTE is copied
                ' into REPVentasREG.
                comm21.CommandText = "SELECT * from c_ventasREGREPORTE"
                comm21.Connection = DBACC
                DA21 = New OleDbDataAdapter(comm21)
                DA21.Fill(TABLA)
            Else
                Dim comm2 As New SqlCommand
                Dim DA2 As New SqlDataAdapter
                comm2.CommandText = "SELECT * from c_ventasREGREPORTE"
                comm2.Connection = BDEXP
                DA2 = New SqlDataAdapter(comm2)
                DA2.Fill(TABLA)
            End If
            For Each renglon As DataRow In TABLA.Rows
                Dim row As DataRow = DS.Tables("REPVentasREG").NewRow
                row("Caja") = renglon("Caja").ToString()
                row("ID") = renglon("ID").ToString()
                row("IDRem") = renglon("IDRem").ToString()
                row("IDFact") = renglon("IDFact").ToString()
                row("CorteX") = renglon("CorteX").ToString()
                row("codigoart") = renglon("codigoart").ToString()
                row("Tipo") = renglon("Tipo").ToString()
                row("cantidad") = renglon("cantidad").ToString()
                row("precio") = FormatCurrency(Val(renglon("precio").ToString()))
                row("subtotal") = FormatCurrency(Val(renglon("subtotal").ToString()))
                row("descuento") = FormatCurrency(Val(renglon("descuento").ToString()))
                row("subdescuento") = FormatCurrency(Val(renglon("subdescuento").ToString()))
                row("iva") = renglon("iva").ToString()
                row("neto") = FormatCurrency(Val(renglon("neto").ToString()))
                row("descliente") = renglon("descliente").ToString()
                row("desglobal") = renglon("desglobal").ToString()
                row("cancelada") = renglon("cancelada").ToString()
                row("descripcion") = renglon("descripcion").ToString()
                DS.Tables("REPVentasREG").Rows.Add(row)
            Next
            ' The report definition is loaded from the Reportes\REP folder under the executable's
            ' directory.
            MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REP\REPVentasDetalleFACT.mrt")
            MainMenu.StiReport2.RegData(DS.DataSetName, DS)
            ' When CheckBox1 is checked, the dataset schema is imported into the report
            ' dictionary, so its tables and columns become part of the report definition before
            ' Synchronize runs.
            If REPVentas.CheckBox1.Checked = True Then
                MainMenu.StiReport2.Dictionary.ImportXMLSchema(DS)
            End If
            MainMenu.StiReport2.Dictionary.Synchronize()
            ' Checking CheckBox2 opens the designer instead. On that path the printer and the
            ' Fechaini, Fechafin and Caja variables are never set.
            If REPVentas.CheckBox2.Checked = True Then
                MainMenu.StiReport2.Design()
            Else
                ' An empty impfact leaves the report's printer setting untouched.
                If impfact = "" Then
                Else
                    MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
                End If
                ' The variables are assigned after Compile, through the compiled report's Item
                ' indexer, with the same picker text used for the query and SERIAL as Caja.
                MainMenu.StiReport2.Compile()
                MainMenu.StiReport2.Item("Fechaini") = REPVentas.DateTimePicker1.Text
                MainMenu.StiReport2.Item("Fechafin") = REPVentas.DateTimePicker2.Text
                MainMenu.StiReport2.Item("Caja") = SERIAL
                MainMenu.StiReport2.Show()
            End If
        End If
    End Sub

End Module
