' Builds and sends two kinds of reports through the shared MainMenu.StiReport2 report object.
' SETPRINTETILIST prints shelf labels: it loads one of four label templates, chosen by radio
' button, and checks that it loads. Then, for every checked row in Etiquetas.ListView1, it reloads
' that template, fills the code, description and price, and prints the row's quantity as copies to
' the printer typed in Etiquetas.TextBox1. SETPRINTFACT builds an invoice preview. It creates a
' DataSet from DATAREPORTS.xsd and fills two of its tables with rows read for the global idfact,
' over OleDb or SqlClient depending on TIPCON. It then binds that DataSet to Factura.mrt and shows
' it, using the printer in impfact when one is set.
Imports FentaTec.modulo
Imports FentaTec.MODdb
Imports FentaTec.MODvariables
Imports Microsoft.Office.Interop

Partial Module MODREPORTESDATASET

#Region "Seccion Reportes Proceso Etiquetas"
    Public Sub SETPRINTETILIST()

        ' Both controls stay disabled for the whole run so a second print cannot start midway;
        ' every exit path below re-enables them.
        Etiquetas.Button1.Enabled = False
        Etiquetas.ListView1.Enabled = False

        ' This first load checks that the chosen template can be opened before anything prints; on
        ' failure it shows the error, restores the controls and leaves without printing any label.
        If Etiquetas.RadioButton1.Checked Then
            Try
                MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Etiqueta2x1.mrt")
            Catch ex As Exception
                MsgBox(ex.Message)
                Etiquetas.Button1.Enabled = True
                Etiquetas.ListView1.Enabled = True
                Exit Sub
            End Try
        ElseIf Etiquetas.RadioButton2.Checked Then
            Try
                MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Etiqueta4x3.mrt")
            Catch ex As Exception
                MsgBox(ex.Message)
                Etiquetas.Button1.Enabled = True
                Etiquetas.ListView1.Enabled = True
                Exit Sub
            End Try
        ElseIf Etiquetas.RadioButton3.Checked Then
            Try
                MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Etiqueta3x2.mrt")
            Catch ex As Exception
                MsgBox(ex.Message)
                Etiquetas.Button1.Enabled = True
                Etiquetas.ListView1.Enabled = True
                Exit Sub
            End Try
        ElseIf Etiquetas.RadioButton4.Checked Then
            Try
                MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Etiqueta3x1.mrt")
            Catch ex As Exception
                MsgBox(ex.Message)
                Etiquetas.Button1.Enabled = True
                Etiquetas.ListView1.Enabled = True
                Exit Sub
            End Try
        End If

        Dim PIEZASIMPRESION As Integer = 0
        Dim SKU As String = ""
        Dim ValidIMPRESION As Integer = 0
        ' "NOPASA" is only a marker: the first checked item clears it, so after the loop an empty
        ' value means at least one row was selected.
        Dim ValidSELETS As String = "NOPASA"

        'QUIEN FUE ELEGIDO
        For Each lis As ListViewItem In Etiquetas.ListView1.Items
            If lis.Checked = True Then
                ValidSELETS = ""
                ' Val reads the leading number of the first column, so "3" prints three copies and
                ' text with no leading digits gives 0.
                PIEZASIMPRESION = Val(lis.SubItems(0).Text)
                ' The template is reloaded for each item so every label starts from a fresh
                ' definition before it is compiled and its values are assigned.
                If Etiquetas.RadioButton1.Checked Then
                    Try
                        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Etiqueta2x1.mrt")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Etiquetas.Button1.Enabled = True
                        Etiquetas.ListView1.Enabled = True
                        Exit Sub
                    End Try
                ElseIf Etiquetas.RadioButton2.Checked Then
                    Try
                        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Etiqueta4x3.mrt")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Etiquetas.Button1.Enabled = True
                        Etiquetas.ListView1.Enabled = True
                        Exit Sub
                    End Try
                ElseIf Etiquetas.RadioButton3.Checked Then
                    Try
                        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Etiqueta3x2.mrt")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Etiquetas.Button1.Enabled = True
                        Etiquetas.ListView1.Enabled = True
                        Exit Sub
                    End Try
                ElseIf Etiquetas.RadioButton4.Checked Then
                    Try
                        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Etiqueta3x1.mrt")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Etiquetas.Button1.Enabled = True
                        Etiquetas.ListView1.Enabled = True
                        Exit Sub
                    End Try
                End If

                ' Each checked item gets its own Print call, and the quantity from the row becomes
                ' the copy count for that call.
                MainMenu.StiReport2.PrinterSettings.Copies = PIEZASIMPRESION

                MainMenu.StiReport2.PrinterSettings.Collate = False
                MainMenu.StiReport2.PrinterSettings.PrinterName = Etiquetas.TextBox1.Text 'Aqui se elige la impresora 
                ' With ShowDialog off and the dialog result preset to OK, printing goes straight
                ' to the named printer without prompting the user.
                MainMenu.StiReport2.PrinterSettings.PrintDialogResult = Windows.Forms.DialogResult.OK
                MainMenu.StiReport2.PrinterSettings.ShowDialog = False
                MainMenu.StiReport2.Collate = 0
                Try
                    ' The values are set after Compile and just before Print, so each printed copy
                    ' carries this row's code, description and price.
                    MainMenu.StiReport2.Compile()
                    MainMenu.StiReport2.Item("Codigo") = lis.SubItems(1).Text
                    ' Mid keeps the first 50 characters: a 70-character description prints only
                    ' its first 50, and shorter ones print unchanged.
                    MainMenu.StiReport2.Item("Descripcion") = Mid(lis.SubItems(2).Text, 1, 50)
                    MainMenu.StiReport2.Item("Precio") = lis.SubItems(3).Text
                    MainMenu.StiReport2.Print()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Etiquetas.Button1.Enabled = True
                    Etiquetas.ListView1.Enabled = True
                    Exit Sub
                End Try


            End If
        Next

        ' The warning appears only when no row was checked, because no checked row ever cleared
        ' the marker.
        If ValidSELETS = "" Then
        Else
            MsgBox("No se selecionaron registros a imprimir", MsgBoxStyle.Exclamation)
            Etiquetas.Button1.Enabled = True
            Etiquetas.ListView1.Enabled = True

            Exit Sub
        End If

        ' Normal completion path: restores the controls after every checked item has been sent to
        ' the printer.
        Etiquetas.Button1.Enabled = True
        Etiquetas.ListView1.Enabled = True


    End Sub
#End Region

#Region "Reportes Facturacion"
    ''' <summary>
    ''' Builds the invoice for the current global idfact from its sale header rows and its remission
    ''' lines, then opens it as a preview.
    ''' </summary>
    Public Sub SETPRINTFACT()

        Dim cont As Integer = 0

        '###################### TITULO VENTAS ###############
        Dim dsInformacion As DataSet = New DataSet("DataSource1")
        Try
            ' The schema supplies the empty REPVentasDetalle and REPVentasREM tables filled below;
            ' if the file cannot be read, the routine stops before querying anything.
            dsInformacion.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
            'ALGO NO EXISTE
        End Try

        ''##################################VENTAS DETALLE##########################

        Dim dt As DataTable = New DataTable()
        ' TIPCON = 1 selects the OleDb path on DBACC with a positional "?" placeholder; any other
        ' value uses SqlClient on BDEXP with the named @IDFact parameter.
        If TIPCON = 1 Then
            Dim cms As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter()
            cms.CommandText = "SELECT * from t_ventasDetalle where IDFact = ?"
            ' OleDb binds parameters by position, so the "@IDFact" name here has no effect;
            ' If(idfact, "") passes an empty string instead of Nothing.
            cms.Parameters.AddWithValue("@IDFact", If(idfact, ""))
            cms.Connection = DBACC
            ' The adapter is rebuilt around the prepared command; Fill opens and closes the
            ' connection itself if it is closed.
            da = New OleDb.OleDbDataAdapter(cms)
            da.Fill(dt)
        Else
            Dim cms As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter()
            cms.CommandText = "SELECT * from t_ventasDetalle where IDFact = @IDFact"
            cms.Parameters.AddWithValue("@IDFact", If(idfact, ""))
            cms.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cms)
            da.Fill(dt)
        End If

        If dt.Rows.Count = 0 Then
        Else
            cont = cont + 1
        End If


        For Each dr As DataRow In dt.Rows

            ' Every column is copied as text. Money columns go through Val and then
            ' FormatCurrency, so "1234.5" shows as a currency string such as $1,234.50 in the
            ' current culture. Val stops at the first character it cannot read, so "1,234.50"
            ' would give 1.
            Dim rowTitulo As DataRow = dsInformacion.Tables("REPVentasDetalle").NewRow
            rowTitulo("IDMOV") = dr("IDMOV").ToString
            rowTitulo("Caja") = dr("Caja").ToString
            rowTitulo("ID") = dr("ID").ToString
            rowTitulo("IDRem") = dr("IDRem").ToString
            rowTitulo("IDFact") = dr("IDFact").ToString
            rowTitulo("Cajero") = dr("Cajero").ToString
            rowTitulo("IDComi") = dr("IDComi").ToString
            rowTitulo("CorteX") = dr("CorteX").ToString
            rowTitulo("IDcliente") = dr("IDcliente").ToString
            rowTitulo("IDsucursal") = dr("IDsucursal").ToString
            rowTitulo("IDMonedero") = dr("IDMonedero").ToString
            rowTitulo("Fechaventa") = dr("Fechaventa").ToString
            rowTitulo("CantArticulos") = dr("CantArticulos").ToString
            rowTitulo("Gramos") = dr("Gramos").ToString
            rowTitulo("Descuentos") = FormatCurrency(Val(dr("Descuentos").ToString))
            rowTitulo("Subtotal") = FormatCurrency(Val(dr("Subtotal").ToString))
            rowTitulo("Impuesto") = FormatCurrency(Val(dr("Impuesto").ToString))
            rowTitulo("Neto") = FormatCurrency(Val(dr("Neto").ToString))


            Dim FORMAPAGO As String = ""
            ' Two stored payment names are renamed for the invoice, "T.CREDITO" to "TARJETA" and
            ' "PAGO MIXTO" to "NO ESPECIFICADO"; any other value passes through unchanged.
            If dr("FormaPago").ToString = "T.CREDITO" Then
                FORMAPAGO = "TARJETA"
            ElseIf dr("FormaPago").ToString = "PAGO MIXTO" Then
                FORMAPAGO = "NO ESPECIFICADO"
            Else
                FORMAPAGO = dr("FormaPago").ToString
            End If

            rowTitulo("FormaPago") = FORMAPAGO

            rowTitulo("MonedaPago") = dr("MonedaPago").ToString
            rowTitulo("Efectivo") = FormatCurrency(Val(dr("Efectivo").ToString))
            rowTitulo("Tcredito") = FormatCurrency(Val(dr("Tcredito").ToString))
            rowTitulo("Creditocli") = FormatCurrency(Val(dr("Creditocli").ToString))
            rowTitulo("Cheque") = FormatCurrency(Val(dr("Cheque").ToString))
            rowTitulo("Monedero") = FormatCurrency(Val(dr("Monedero").ToString))
            rowTitulo("Cambio") = FormatCurrency(Val(dr("Cambio").ToString))
            rowTitulo("MonederoAcu") = dr("MonederoAcu").ToString
            rowTitulo("MonederoAbo") = dr("MonederoAbo").ToString
            rowTitulo("PuntosRegalo") = FormatCurrency(Val(dr("PuntosRegalo").ToString))
            rowTitulo("IDPuntosregalo") = dr("IDPuntosregalo").ToString
            rowTitulo("ComisionCobra") = dr("ComisionCobra").ToString

            rowTitulo("Pagada") = dr("Pagada").ToString
            rowTitulo("Cancelada") = dr("Cancelada").ToString
            rowTitulo("Ticket") = dr("Ticket").ToString
            rowTitulo("Remision") = dr("Remision").ToString
            rowTitulo("Facturada") = dr("Facturada").ToString
            rowTitulo("RemIVA") = dr("RemIVA").ToString
            rowTitulo("FechaRem") = dr("FechaRem").ToString
            rowTitulo("FechaFact") = dr("FechaFact").ToString
            rowTitulo("NombreCli") = dr("NombreCli").ToString
            rowTitulo("RfcCli") = dr("RfcCli").ToString
            rowTitulo("DireccionCli") = dr("DireccionCli").ToString
            rowTitulo("ColoniaCli") = dr("ColoniaCli").ToString
            rowTitulo("CPCli") = dr("CPCli").ToString
            rowTitulo("CiudadCli") = dr("CiudadCli").ToString
            rowTitulo("EstadoCli") = dr("EstadoCli").ToString
            rowTitulo("PaisCli") = dr("PaisCli").ToString
            rowTitulo("OCCli") = dr("OCCli").ToString
            rowTitulo("Garantia") = dr("Garantia").ToString
            rowTitulo("ventaletra") = dr("ventaletra").ToString
            rowTitulo("NumExtCli") = dr("NumExtCli").ToString
            rowTitulo("NumIntCli") = dr("NumIntCli").ToString
            rowTitulo("ReferenciaCli") = dr("ReferenciaCli").ToString
            rowTitulo("TipoTarjeta") = dr("TipoTarjeta").ToString

            Dim RepVal As String = ""
            Dim RepVal2 As String = ""
            Dim RepVal3 As String = ""

            ' The three extra lines depend on the renamed value. A card payment fills number and
            ' authorization, a cheque fills all three, and a transfer fills only the account. Any
            ' other form leaves all three empty.
            If FORMAPAGO = "TARJETA" Then
                RepVal = "Num Tarjeta: " & dr("NumTarjCredito").ToString
                RepVal2 = "Num Autorizacion: " & dr("NumAutoriza").ToString
            ElseIf FORMAPAGO = "CHEQUE" Then
                RepVal = "Num Cheque: " & dr("NumCheque").ToString
                RepVal2 = "Banco: " & dr("BancoCheque").ToString
                RepVal3 = "Num Cuenta: " & dr("CuentaCheque").ToString
            ElseIf FORMAPAGO = "TRANSFERENCIA" Then
                RepVal3 = "Num Cuenta: " & dr("TransferenciaCuenta").ToString
            End If

            rowTitulo("NumchequeOtarjeta") = RepVal

            rowTitulo("NomBancoOnumautoriza") = RepVal2

            rowTitulo("TransfCuentaOCuentaCheque") = RepVal3

            dsInformacion.Tables("REPVentasDetalle").Rows.Add(rowTitulo)

        Next

        ''################################VENTAS DETALLE REMISION##################################

        dt.Clear()

        ' dt is reused after Clear, which removes the detail rows so only remission lines are
        ' copied next; columns left from the first query remain but are not read.
        If TIPCON = 1 Then
            Dim cms As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter()
            cms.CommandText = "SELECT * from c_ventasrem where IDFact = ?"
            cms.Parameters.AddWithValue("@IDFact", If(idfact, ""))
            cms.Connection = DBACC
            da = New OleDb.OleDbDataAdapter(cms)
            da.Fill(dt)
        Else
            Dim cms As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter()
            cms.CommandText = "SELECT * from c_ventasrem where IDFact = @IDFact"
            cms.Parameters.AddWithValue("@IDFact", If(idfact, ""))
            cms.Connection = BDEXP
            da = New SqlClient.SqlDataAdapter(cms)
            da.Fill(dt)
        End If

        For Each dr As DataRow In dt.Rows

            ' Each remission line becomes one REPVentasREM row. Price, subtotal, net and discount
            ' are currency-formatted like the header amounts, while iva, desglobal and descliente
            ' are copied as raw text.
            Dim rowTitulo As DataRow = dsInformacion.Tables("REPVentasREM").NewRow
            rowTitulo("Caja") = dr("Caja").ToString
            rowTitulo("IDRem") = dr("IDRem").ToString
            rowTitulo("codigo") = dr("codigo").ToString
            rowTitulo("descripcion") = dr("descripcion").ToString

            rowTitulo("precio") = FormatCurrency(Val(dr("precio").ToString))

            rowTitulo("subtotal") = FormatCurrency(Val(dr("subtotal").ToString))

            rowTitulo("iva") = dr("iva").ToString
            rowTitulo("ID") = dr("ID").ToString

            rowTitulo("neto") = FormatCurrency(Val(dr("neto").ToString))

            rowTitulo("cantidad") = dr("cantidad").ToString
            rowTitulo("IDFact") = dr("IDFact").ToString
            rowTitulo("desglobal") = dr("desglobal").ToString
            rowTitulo("descuento") = FormatCurrency(Val(dr("descuento").ToString))
            rowTitulo("descliente") = dr("descliente").ToString
            rowTitulo("Tipo") = dr("Tipo").ToString

            dsInformacion.Tables("REPVentasREM").Rows.Add(rowTitulo)

        Next


        ' The template has to be loaded before RegData; the data is registered under the DataSet's
        ' own name, "DataSource1", and Synchronize aligns the report dictionary with it. This load
        ' has no Try, so a missing template raises the error to the caller.
        MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\REPMOD\Factura.mrt")
        MainMenu.StiReport2.RegData(dsInformacion.DataSetName, dsInformacion)
        MainMenu.StiReport2.Dictionary.Synchronize()

        ' An empty impfact leaves the printer stored in the template in place; any other value
        ' replaces it.
        If impfact = "" Then
        Else
            MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
        End If

        ' The invoice is opened as a preview with Show, so, unlike the labels, nothing prints
        ' until the user does it from the viewer.
        MainMenu.StiReport2.Show()

    End Sub
#End Region

End Module
