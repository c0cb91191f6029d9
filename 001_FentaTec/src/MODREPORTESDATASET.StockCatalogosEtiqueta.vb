' Fills a DataSet shaped by the DATAREPORTS.xsd schema from the product, supplier or customer
' tables, then hands it to the shared report object MainMenu.StiReport2, which either opens in its
' designer or is shown. Each report routine follows the same steps. It reads the schema, then
' queries through the OleDb connection when TIPCON is 1 and through SqlClient otherwise. It copies
' every row into the matching schema table, with money columns turned into currency text, and then
' loads a .mrt layout. Finally it registers the data, optionally imports the schema into the
' report dictionary, and synchronizes it. Checkboxes on the calling form choose schema import and
' designer versus preview, and a non-empty impfact sets the printer. The label routine picks one
' of four layouts by radio button and fills sample values for designing.
Imports System.Data.SqlClient

Partial Module MODREPORTESDATASET
    ''' <summary>
    ''' Builds the product stock report with one REPArticulos row per c_productos row, ordered by
    ''' name. The ten suc columns are copied as text; their branch headers come from t_sucursales,
    ''' and only on the preview path.
    ''' </summary>
    Public Sub SETreportArticulosSTOCK()
        Dim DSb As New DataSet("DataSource1")
        Try
            ' The schema supplies REPArticulos and the other tables used below, and NewRow on a
            ' table it lacks would fail. On a load error the message is shown and the routine
            ' stops before any query runs.
            DSb.ReadXmlSchema(Application.StartupPath + "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim TBART As New DataTable
        Dim CUENTA As Integer = 0

        ' TIPCON 1 selects the OleDb connection DBACC, and any other value uses the SqlClient
        ' connection BDEXP. Both branches run the same SQL, so the copy loop reads the same column
        ' names either way.
        If TIPCON = 1 Then
            Dim cmdrep As New OleDb.OleDbCommand
            Dim DArep As New OleDb.OleDbDataAdapter
            cmdrep.CommandText = "SELECT * from c_productos order by nombre asc"
            cmdrep.Connection = DBACC
            DArep = New OleDb.OleDbDataAdapter(cmdrep)
            DArep.Fill(TBART)
        Else
            Dim cmdrep As New SqlClient.SqlCommand
            Dim DArep As New SqlClient.SqlDataAdapter
            cmdrep.CommandText = "SELECT * from c_productos order by nombre asc"
            cmdrep.Connection = BDEXP
            DArep = New SqlClient.SqlDataAdapter(cmdrep)
            DArep.Fill(TBART)
        End If

        ' CUENTA becomes 1 when at least one row came back and stays 0 otherwise. On an empty
        ' table the copy loop does nothing, and the check after it ends the routine with a message
        ' before any layout is loaded.
        If TBART.Rows.Count = 0 Then
        Else
            CUENTA = CUENTA + 1
        End If

        For Each row As DataRow In TBART.Rows
            Dim NRO As DataRow = DSb.Tables("REPArticulos").NewRow
            NRO("nombre") = row("nombre").ToString()
            NRO("codigo") = row("codigo").ToString()
            NRO("descripcion") = row("descripcion").ToString()
            ' Val reads the leading numeric part of the text, and a null column gives empty text
            ' and therefore 0. FormatCurrency then applies the current culture; for example, 12.5
            ' shows as "$12.50" under a dollar culture.
            NRO("pre_venta") = FormatCurrency(Val(row("pre_venta").ToString))
            NRO("pre_ventaDOLLAR") = FormatCurrency(Val(row("pre_ventaDOLLAR").ToString))
            NRO("suc1") = row("suc1").ToString()
            NRO("suc2") = row("suc2").ToString()
            NRO("suc3") = row("suc3").ToString()
            NRO("suc4") = row("suc4").ToString()
            NRO("suc5") = row("suc5").ToString()
            NRO("suc6") = row("suc6").ToString()
            NRO("suc7") = row("suc7").ToString()
            NRO("suc8") = row("suc8").ToString()
            NRO("suc9") = row("suc9").ToString()
            NRO("suc10") = row("suc10").ToString()
            NRO("Medida") = row("Medida").ToString()
            NRO("Costo") = FormatCurrency(Val(row("Costo").ToString))
            NRO("impuesto") = row("impuesto").ToString()
            DSb.Tables("REPArticulos").Rows.Add(NRO)
        Next

        If CUENTA = 0 Then
            MsgBox("No existen Registros de articulos", MsgBoxStyle.Information)
            Exit Sub
        End If

        MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REP\REParticulosSTOCK.mrt")
        MainMenu.StiReport2.RegData(DSb.DataSetName, DSb)

        ' CheckBox1 on the REPArticulos form imports the DataSet schema into the report dictionary
        ' before Synchronize. This makes columns added to the schema appear among the layout's
        ' data sources.
        If REPArticulos.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(DSb)
        End If

        MainMenu.StiReport2.Dictionary.Synchronize()

        ' CheckBox2 opens the layout in the designer instead of previewing it. On that path the
        ' suc1 to suc10 report variables are never set.
        If REPArticulos.CheckBox2.Checked = True Then
            MainMenu.StiReport2.Design()
        Else
            ' An empty impfact leaves the printer as stored in the loaded layout.
            If impfact = "" Then Else MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            ' The branch variables below are assigned after Compile and before Show.
            MainMenu.StiReport2.Compile()
            If TIPCON = 1 Then
                Dim cmdrep As New OleDb.OleDbCommand
                Dim DArep As New OleDb.OleDbDataAdapter
                cmdrep.CommandText = "SELECT * from t_sucursales"
                cmdrep.Connection = DBACC
                DArep = New OleDb.OleDbDataAdapter(cmdrep)
                ' Fill appends the t_sucursales rows, and any columns TBART lacks, to the same
                ' table that still holds the product rows. The loop below acts only on rows whose
                ' ID text is "1" to "10".
                DArep.Fill(TBART)
            Else
                Dim cmdrep As New SqlClient.SqlCommand
                Dim DArep As New SqlClient.SqlDataAdapter
                cmdrep.CommandText = "SELECT * from t_sucursales"
                cmdrep.Connection = BDEXP
                DArep = New SqlClient.SqlDataAdapter(cmdrep)
                DArep.Fill(TBART)
            End If
            For Each row As DataRow In TBART.Rows
                ' Each branch ID from 1 to 10 sets the report variable with the same number. An
                ' activo of "1" shows the branch Nombre and any other value shows "N/A"; for
                ' example, ID "3" with activo "0" sets suc3 to "N/A". IDs outside 1 to 10 are
                ' ignored, and a slot with no matching row keeps the layout's own value.
                If row("ID").ToString = "1" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc1") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc1") = "N/A"
                    End If
                End If
                If row("ID").ToString = "2" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc2") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc2") = "N/A"
                    End If
                End If
                If row("ID").ToString = "3" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc3") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc3") = "N/A"
                    End If
                End If
                If row("ID").ToString = "4" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc4") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc4") = "N/A"
                    End If
                End If
                If row("ID").ToString = "5" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc5") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc5") = "N/A"
                    End If
                End If
                If row("ID").ToString = "6" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc6") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc6") = "N/A"
                    End If
                End If
                If row("ID").ToString = "7" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc7") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc7") = "N/A"
                    End If
                End If
                If row("ID").ToString = "8" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc8") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc8") = "N/A"
                    End If
                End If
                If row("ID").ToString = "9" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc9") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc9") = "N/A"
                    End If
                End If
                If row("ID").ToString = "10" Then
                    If row("activo").ToString = "1" Then
                        MainMenu.StiReport2("suc10") = row("Nombre").ToString
                    Else
                        MainMenu.StiReport2("suc10") = "N/A"
                    End If
                End If
            Next
            MainMenu.StiReport2.Show()
        End If


    End Sub
    ''' <summary>
    ''' Builds the supplier catalog by copying t_proveedores into REPCATPROV, ordered by name, and
    ''' showing it with the REPproveedores layout. The REPcliprov form's checkboxes control schema
    ''' import and designer mode.
    ''' </summary>
    Public Sub SETreportCATPROVEDOR()
        Dim DSb As New DataSet("DataSource1")
        Try
            DSb.ReadXmlSchema(Application.StartupPath + "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim TBART As New DataTable
        Dim CUENTA As Integer = 0

        If TIPCON = 1 Then
            Dim cmdrep As New OleDb.OleDbCommand
            Dim DArep As New OleDb.OleDbDataAdapter
            cmdrep.CommandText = "SELECT * from t_proveedores order by nombre asc"
            cmdrep.Connection = DBACC
            DArep = New OleDb.OleDbDataAdapter(cmdrep)
            DArep.Fill(TBART)
        Else
            Dim cmdrep As New SqlClient.SqlCommand
            Dim DArep As New SqlClient.SqlDataAdapter
            cmdrep.CommandText = "SELECT * from t_proveedores order by nombre asc"
            cmdrep.Connection = BDEXP
            DArep = New SqlClient.SqlDataAdapter(cmdrep)
            DArep.Fill(TBART)
        End If

        ' As in the stock report, an empty result leaves CUENTA at 0, and the routine ends at the
        ' message after the loop.
        If TBART.Rows.Count = 0 Then
        Else
            CUENTA = CUENTA + 1
        End If

        For Each row As DataRow In TBART.Rows
            Dim NRO As DataRow = DSb.Tables("REPCATPROV").NewRow
            NRO("ID") = row("ID").ToString()
            NRO("Nombre") = row("Nombre").ToString()
            NRO("Rfc") = row("Rfc").ToString()
            NRO("Direccion") = row("Direccion").ToString
            NRO("Colonia") = row("Colonia").ToString
            NRO("CP") = row("CP").ToString
            NRO("Ciudad") = row("Ciudad").ToString
            NRO("Estado") = row("Estado").ToString
            NRO("Pais") = row("Pais").ToString
            NRO("Contacto") = row("Contacto").ToString
            NRO("Telefono") = row("Telefono").ToString
            NRO("Email") = row("Email").ToString
            NRO("Fax") = row("Fax").ToString
            ' Credito and Balance pass through Val, so non-numeric or empty text becomes 0 before
            ' currency formatting.
            NRO("Credito") = FormatCurrency(Val(row("Credito").ToString))
            NRO("Balance") = FormatCurrency(Val(row("Balance").ToString))
            NRO("Terminos") = row("Terminos").ToString
            NRO("NDescuento") = row("NDescuento").ToString()
            NRO("Activo") = row("Activo").ToString
            DSb.Tables("REPCATPROV").Rows.Add(NRO)
        Next

        If CUENTA = 0 Then
            MsgBox("No existen Registros", MsgBoxStyle.Information)
            Exit Sub
        End If

        MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REP\REPproveedores.mrt")
        MainMenu.StiReport2.RegData(DSb.DataSetName, DSb)

        If REPcliprov.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(DSb)
        End If


        MainMenu.StiReport2.Dictionary.Synchronize()

        If REPcliprov.CheckBox2.Checked = True Then
            MainMenu.StiReport2.Design()
        Else
            ' Unlike the stock report, the preview here runs without Compile or any variable
            ' assignment.
            If impfact = "" Then Else MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            MainMenu.StiReport2.Show()
        End If


    End Sub
    ''' <summary>
    ''' Builds the customer catalog from t_clientes into REPCATCLI in the same way as the supplier
    ''' catalog. It shares the REPcliprov checkboxes but loads the REPclientes layout.
    ''' </summary>
    Public Sub SETreportCATCLIENTES()
        Dim DSb As New DataSet("DataSource1")
        Try
            DSb.ReadXmlSchema(Application.StartupPath + "\DATAREPORTS.xsd")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim TBART As New DataTable
        Dim CUENTA As Integer = 0

        If TIPCON = 1 Then
            Dim cmdrep As New OleDb.OleDbCommand
            Dim DArep As New OleDb.OleDbDataAdapter
            cmdrep.CommandText = "SELECT * from t_clientes order by Nombre asc"
            cmdrep.Connection = DBACC
            DArep = New OleDb.OleDbDataAdapter(cmdrep)
            DArep.Fill(TBART)
        Else
            Dim cmdrep As New SqlClient.SqlCommand
            Dim DArep As New SqlClient.SqlDataAdapter
            cmdrep.CommandText = "SELECT * from t_clientes order by Nombre asc"
            cmdrep.Connection = BDEXP
            DArep = New SqlClient.SqlDataAdapter(cmdrep)
            DArep.Fill(TBART)
        End If

        If TBART.Rows.Count = 0 Then
        Else
            CUENTA = CUENTA + 1
        End If

        For Each row As DataRow In TBART.Rows
            Dim NRO As DataRow = DSb.Tables("REPCATCLI").NewRow
            NRO("IDMAT") = row("IDMAT").ToString()
            NRO("ID") = row("ID").ToString()
            NRO("Nombre") = row("Nombre").ToString
            NRO("Rfc") = row("Rfc").ToString
            ' Direccion joins Calle and NoExterior with ", ", so "Main" and "12" give "Main, 12".
            ' When both are empty the result is just ", ".
            NRO("Direccion") = row("Calle").ToString & ", " & row("NoExterior").ToString
            NRO("Colonia") = row("Colonia").ToString
            NRO("CP") = row("CP").ToString
            NRO("Ciudad") = row("Ciudad").ToString
            NRO("Estado") = row("Estado").ToString
            NRO("Pais") = row("Pais").ToString
            NRO("Contacto") = row("Contacto").ToString
            NRO("Telefono") = row("Telefono").ToString
            NRO("Email") = row("Email").ToString
            NRO("Fax") = row("Fax").ToString
            NRO("NDescuento") = row("NDescuento").ToString()
            ' LimiteCredito and Balance are parsed with Val, so unreadable values print as zero
            ' currency.
            NRO("LimiteCredito") = FormatCurrency(Val(row("LimiteCredito").ToString))
            NRO("Balance") = FormatCurrency(Val(row("Balance").ToString))
            NRO("Terminos") = row("Terminos").ToString
            NRO("Activo") = row("Activo").ToString
            DSb.Tables("REPCATCLI").Rows.Add(NRO)
        Next

        If CUENTA = 0 Then
            MsgBox("No existen Registros", MsgBoxStyle.Information)
            Exit Sub
        End If

        MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REP\REPclientes.mrt")
        MainMenu.StiReport2.RegData(DSb.DataSetName, DSb)

        If REPcliprov.CheckBox1.Checked = True Then
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(DSb)
        End If


        MainMenu.StiReport2.Dictionary.Synchronize()

        If REPcliprov.CheckBox2.Checked = True Then
            MainMenu.StiReport2.Design()
        Else
            If impfact = "" Then Else MainMenu.StiReport2.PrinterSettings.PrinterName = impfact
            MainMenu.StiReport2.Show()
        End If
    End Sub
    ''' <summary>
    ''' Opens the label designer, with the checked radio button on modifietiquetas picking one of
    ''' four label layouts. If none is checked, nothing new is loaded and the report's current
    ''' layout is opened.
    ''' </summary>
    Public Sub SETPRINTETI()
        If modifietiquetas.RadioButton1.Checked = True Then
            MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\Etiqueta2x1.mrt")
        ElseIf modifietiquetas.RadioButton2.Checked = True Then
            MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\Etiqueta4x3.mrt")
        ElseIf modifietiquetas.RadioButton3.Checked = True Then
            MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\Etiqueta3x2.mrt")
        ElseIf modifietiquetas.RadioButton4.Checked = True Then
            MainMenu.StiReport2.Load(Application.StartupPath + "\Reportes\REPMOD\Etiqueta3x1.mrt")
        End If
        ' The form is disposed once its radio buttons have been read, so callers must not use it
        ' after this routine.
        modifietiquetas.Dispose()
        MainMenu.StiReport2.Compile()
        ' A fixed sample code, description and price fill the label variables after Compile, so
        ' the designer has content to lay out. None of these values comes from a stored article.
        MainMenu.StiReport2("Codigo") = "123E45B6"
        MainMenu.StiReport2("Descripcion") = "ARTICULO DE PRUEBAS PARA DISEÑO DE ETIQUETAS."
        MainMenu.StiReport2("Precio") = "12.00"
        MainMenu.StiReport2.Design()
    End Sub
End Module
