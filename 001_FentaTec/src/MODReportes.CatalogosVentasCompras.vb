' Opens report templates (.mrt) from the Reportes folder under Application.StartupPath, either in
' the report designer (CargarREPEPORTES) or as compiled previews (every other method). Each method
' branches on TIPCON: "1" uses an OleDb connection built from conectstringacc, StiReport1 and the
' LOCAL folder; any other value uses conectstring, SqlConnection1, StiReport2 and the SQL folder.
' Most preview branches close the connection on MainMenu's default instance, create a fresh
' MainMenu, open that instance's own connection and then drive its report component in a fixed
' order: Load, @-named writes, an optional printer from impfact, Compile, plain-named writes,
' Show. Date ranges and filters are read at call time from the REPVentas or REPcompras forms, and
' the register from SERIAL.
Partial Module MODReportes

    Public Sub CargarREPEPORTES()


        ' Only the exact string "1" takes the OleDb branch and the LOCAL template; any other
        ' TIPCON value, including an empty string, falls through to the Else branch with
        ' StiReport2 and the SQL template.
        If TIPCON = "1" Then
            ' The connection is closed before its ConnectionString is reassigned, because an OleDb
            ' connection refuses a new connection string while it is open; this way the call works
            ' whether or not an earlier report left it open.
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            MainMenu.OleDbConnection1.ConnectionString = conectstringacc
            MainMenu.OleDbConnection1.Open()


            MainMenu.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPVentasDetalle.mrt")

            ' Design opens the designer on the loaded template instead of rendering it, so nothing
            ' is compiled or previewed here and no parameters are set.
            MainMenu.StiReport1.Design()

        Else


            Dim dts As DataSet
            Dim dtRows As DataRow
            ' The name "DataSource1" is reused as the registration name in the RegData call below,
            ' since dts.DataSetName is what gets passed.
            dts = New DataSet("DataSource1")
            ' The schema path is resolved against Application.StartupPath, like the .mrt files.
            dts.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")
            ' Tables returns Nothing when DATAREPORTS.xsd defines no REPVentasDetalle table, and
            ' NewRow would then throw, so that schema file and table are a precondition of this
            ' branch.
            dtRows = dts.Tables("REPVentasDetalle").NewRow

            ' Only IDMOV and Caja get fixed values; every other column keeps its schema default or
            ' DBNull, and both column names must exist in the schema or Item throws.
            dtRows.Item("IDMOV") = "12345"
            dtRows.Item("Caja") = "CAJASSS"
            dts.Tables("REPVentasDetalle").Rows.Add(dtRows)


            MainMenu.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPVentasDetalle.mrt")
            ' RegData binds the in-memory DataSet to the report under its DataSetName; this branch
            ' opens no database connection, unlike the LOCAL branch above.
            MainMenu.StiReport2.RegData(dts.DataSetName, dts)

            ' ImportXMLSchema copies the DataSet's table definitions into the report dictionary
            ' and Synchronize then reconciles the dictionary with the registered data, so the
            ' designer lists the schema's columns; both calls come after Load so they act on the
            ' template that was just loaded.
            MainMenu.StiReport2.Dictionary.ImportXMLSchema(dts)
            MainMenu.StiReport2.Dictionary.Synchronize()


            MainMenu.StiReport2.Design()


        End If
    End Sub


    ''' <summary>
    ''' Catalog report with no parameters: the same Load, printer, Compile, Show sequence runs in
    ''' each branch, differing only in connection type, report component and template folder.
    ''' </summary>
    Public Sub makeREParticulos()

        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            ' A new MainMenu is created per call, so the report uses that instance's StiReport1
            ' and connection rather than the default form's; the code never shows the form itself,
            ' only the report.
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()

            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REParticulos.mrt")
            ' The empty Then branch turns this into a non-empty test: with impfact = "" the
            ' printer stored in the template is kept, and with any other value that printer name
            ' is applied before compiling.
            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If
            ' Compile turns the loaded template into a runnable report and must precede Show,
            ' which renders it in a preview window.
            FRM.StiReport1.Compile()
            FRM.StiReport1.Show()


        Else
            ' On the SQL side the default instance's SqlConnection1 is closed while the new
            ' instance's SqlConnection1 receives conectstring and is opened, mirroring the OleDb
            ' branch.
            If MainMenu.SqlConnection1.State = ConnectionState.Open Then
                MainMenu.SqlConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.SqlConnection1.ConnectionString = conectstring
            FRM.SqlConnection1.Open()
            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REParticulos.mrt")

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            FRM.StiReport2.Compile()
            FRM.StiReport2.Show()

        End If
    End Sub

    ''' <summary>
    ''' Same two-branch flow as makeREParticulos, loading the REPartistock template from the LOCAL
    ''' or SQL folder.
    ''' </summary>
    Public Sub makeREPartistock()

        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()

            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPartistock.mrt")
            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If
            FRM.StiReport1.Compile()
            FRM.StiReport1.Show()


        Else
            If MainMenu.SqlConnection1.State = ConnectionState.Open Then
                MainMenu.SqlConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.SqlConnection1.ConnectionString = conectstring
            FRM.SqlConnection1.Open()
            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPartistock.mrt")

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            FRM.StiReport2.Compile()
            FRM.StiReport2.Show()

        End If
    End Sub

    ''' <summary>
    ''' Same two-branch flow, loading the REPclientes template.
    ''' </summary>
    Public Sub makeREPclientes()

        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()

            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPclientes.mrt")
            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If
            FRM.StiReport1.Compile()
            FRM.StiReport1.Show()


        Else
            If MainMenu.SqlConnection1.State = ConnectionState.Open Then
                MainMenu.SqlConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.SqlConnection1.ConnectionString = conectstring
            FRM.SqlConnection1.Open()
            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPclientes.mrt")

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            FRM.StiReport2.Compile()
            FRM.StiReport2.Show()

        End If
    End Sub

    ''' <summary>
    ''' Same two-branch flow, loading the REPproveedores template.
    ''' </summary>
    Public Sub makeREPproveedores()

        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()

            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPproveedores.mrt")
            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If
            FRM.StiReport1.Compile()
            FRM.StiReport1.Show()


        Else
            If MainMenu.SqlConnection1.State = ConnectionState.Open Then
                MainMenu.SqlConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.SqlConnection1.ConnectionString = conectstring
            FRM.SqlConnection1.Open()
            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPproveedores.mrt")

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If
            FRM.StiReport2.Compile()
            FRM.StiReport2.Show()

        End If
    End Sub

    ''' <summary>
    ''' Sales detail for a date range and register: the range comes from the two pickers on
    ''' REPVentas and the register from SERIAL, read from REPVentas' default instance when this
    ''' runs.
    ''' </summary>
    Public Sub makeREPVentasDetalle()

        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()
            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPVentasDetalle.mrt")

            ' DateTimePicker Text is the displayed string, not a DateTime, so what the report
            ' receives depends on the picker's Format; with a short date format the parameter gets
            ' that date text exactly as shown.
            FRM.StiReport1("@Fini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport1("@Fin") = REPVentas.DateTimePicker2.Text
            FRM.StiReport1("@caja") = SERIAL

            ' The @REM names repeat the same register and date range, and @REM2caja the register
            ' once more; only this LOCAL branch writes them.
            FRM.StiReport1("@REMcaja") = SERIAL
            FRM.StiReport1("@REMFini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport1("@REMFin") = REPVentas.DateTimePicker2.Text
            FRM.StiReport1("@REM2caja") = SERIAL

            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If

            ' Writes are split around Compile: @-named values go into the loaded template before
            ' it, and plain names such as Fechaini go into the compiled report after it, so moving
            ' a write to the other side changes which copy of the report receives it.
            FRM.StiReport1.Compile()

            FRM.StiReport1("Fechaini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport1("Fechafin") = REPVentas.DateTimePicker2.Text
            FRM.StiReport1("Caja") = SERIAL
            ' Only the LOCAL branches wrap Show in Try: a failure is shown in a message box and
            ' the method returns normally, whereas in the SQL branch the exception reaches the
            ' caller.
            Try
                FRM.StiReport1.Show()
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        Else
            ' Unlike the other SQL branches, this one neither closes nor opens SqlConnection1 on
            ' either instance; the template is loaded and given only the imported schema.
            Dim FRM As New MainMenu
            Dim dttt As DataTable

            dttt = New DataTable
            Dim dts As DataSet


            ' The schema is read into a DataSet named REPVENTAS but never passed to RegData, so
            ' only its table definitions reach the report, not any rows.
            dts = New DataSet("REPVENTAS")
            ' This schema file is also found through the application folder.
            dts.ReadXmlSchema(Application.StartupPath & "\DATAREPORTS.xsd")


            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPVentasDetalle.mrt")

            ' ImportXMLSchema runs after Load so the definitions are added to the freshly loaded
            ' template's dictionary before the parameters are written and the report compiled.
            FRM.StiReport2.Dictionary.ImportXMLSchema(dts)

            FRM.StiReport2("@Fini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport2("@Fin") = REPVentas.DateTimePicker2.Text
            FRM.StiReport2("@caja") = SERIAL

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport2.Compile()

            FRM.StiReport2("Fechaini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport2("Fechafin") = REPVentas.DateTimePicker2.Text
            FRM.StiReport2("Caja") = SERIAL

            FRM.StiReport2.Show()
        End If
    End Sub

    Public Sub makeREPVentasFactDetalle()

        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            ' A separate MainMenu instance again owns the connection and StiReport1 used for this
            ' report.
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()
            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPVentasFactDetalle.mrt")

            FRM.StiReport1("@Fini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport1("@Fin") = REPVentas.DateTimePicker2.Text
            FRM.StiReport1("@caja") = SERIAL

            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport1.Compile()

            FRM.StiReport1("Fechaini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport1("Fechafin") = REPVentas.DateTimePicker2.Text
            FRM.StiReport1("Caja") = SERIAL
            Try
                FRM.StiReport1.Show()
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        Else
            If MainMenu.SqlConnection1.State = ConnectionState.Open Then
                MainMenu.SqlConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.SqlConnection1.ConnectionString = conectstring
            FRM.SqlConnection1.Open()
            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPVentasFactDetalle.mrt")

            FRM.StiReport2("@Fini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport2("@Fin") = REPVentas.DateTimePicker2.Text
            FRM.StiReport2("@caja") = SERIAL

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport2.Compile()

            FRM.StiReport2("Fechaini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport2("Fechafin") = REPVentas.DateTimePicker2.Text
            FRM.StiReport2("Caja") = SERIAL

            FRM.StiReport2.Show()

        End If
    End Sub

    ''' <summary>
    ''' The LOCAL branch sends only the date range with no register; the SQL branch writes no
    ''' @-named values at all and adds Usuario after Compile.
    ''' </summary>
    Public Sub makeREPVentasUsuario()

        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()
            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPVentasUsuario.mrt")

            FRM.StiReport1("@Fini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport1("@Fin") = REPVentas.DateTimePicker2.Text


            ' As elsewhere, a non-empty impfact overrides the template's printer before Compile;
            ' an empty one leaves it alone.
            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport1.Compile()

            FRM.StiReport1("Fechaini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport1("Fechafin") = REPVentas.DateTimePicker2.Text

            FRM.StiReport1.Show()

        Else

            If MainMenu.SqlConnection1.State = ConnectionState.Open Then
                MainMenu.SqlConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.SqlConnection1.ConnectionString = conectstring
            FRM.SqlConnection1.Open()
            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPVentasUsuario.mrt")

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport2.Compile()
            ' Usuario receives the combo's displayed text, so with nothing selected or typed the
            ' report gets an empty string.
            FRM.StiReport2("Usuario") = REPVentas.ComboBox1.Text

            FRM.StiReport2("Fechaini") = REPVentas.DateTimePicker1.Text
            FRM.StiReport2("Fechafin") = REPVentas.DateTimePicker2.Text

            FRM.StiReport2.Show()
        End If

    End Sub

    '******************************************************************REPORTE ORDEN*******************************************************************************

    Public Sub makeREPOCDetalle()


        ' Purchase order detail reads its date range from the REPcompras form instead of
        ' REPVentas; otherwise the flow matches makeREPVentasFactDetalle, including the Try only
        ' around the LOCAL Show.
        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()
            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPOCDetalle.mrt")

            FRM.StiReport1("@Fini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport1("@Fin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport1("@caja") = SERIAL

            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport1.Compile()

            FRM.StiReport1("Fechaini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport1("Fechafin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport1("Caja") = SERIAL
            Try
                FRM.StiReport1.Show()
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        Else

            ' The SQL branch closes the default instance's connection and opens the new
            ' instance's, as in the catalog reports.
            If MainMenu.SqlConnection1.State = ConnectionState.Open Then
                MainMenu.SqlConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.SqlConnection1.ConnectionString = conectstring
            FRM.SqlConnection1.Open()
            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPOCDetalle.mrt")

            FRM.StiReport2("@Fini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport2("@Fin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport2("@caja") = SERIAL

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport2.Compile()

            FRM.StiReport2("Fechaini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport2("Fechafin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport2("Caja") = SERIAL

            FRM.StiReport2.Show()

        End If
    End Sub

    ''' <summary>
    ''' Same flow as makeREPOCDetalle with the REPGASTODetalle template, also taking the range and
    ''' register from REPcompras and SERIAL.
    ''' </summary>
    Public Sub makeREPGASTODetalle()


        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()
            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPGASTODetalle.mrt")

            FRM.StiReport1("@Fini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport1("@Fin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport1("@caja") = SERIAL

            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport1.Compile()

            FRM.StiReport1("Fechaini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport1("Fechafin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport1("Caja") = SERIAL
            Try
                FRM.StiReport1.Show()
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        Else

            If MainMenu.SqlConnection1.State = ConnectionState.Open Then
                MainMenu.SqlConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.SqlConnection1.ConnectionString = conectstring
            FRM.SqlConnection1.Open()
            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPGASTODetalle.mrt")

            FRM.StiReport2("@Fini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport2("@Fin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport2("@caja") = SERIAL

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport2.Compile()

            FRM.StiReport2("Fechaini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport2("Fechafin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport2("Caja") = SERIAL

            FRM.StiReport2.Show()

        End If
    End Sub

    Public Sub makeREPOCPROVDetalle()


        If TIPCON = "1" Then
            If MainMenu.OleDbConnection1.State = ConnectionState.Open Then
                MainMenu.OleDbConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.OleDbConnection1.ConnectionString = conectstringacc
            FRM.OleDbConnection1.Open()
            FRM.StiReport1.Load(Application.StartupPath & "\Reportes\LOCAL\NOEDIT\REPOCPROVDetalle.mrt")

            FRM.StiReport1("@Fini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport1("@Fin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport1("@caja") = SERIAL
            ' The supplier id is passed as the label's text, so an empty label sends an empty
            ' string rather than no value.
            FRM.StiReport1("@idprov") = REPcompras.Label6.Text

            If impfact = "" Then
            Else
                FRM.StiReport1.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport1.Compile()

            FRM.StiReport1("Fechaini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport1("Fechafin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport1("Caja") = SERIAL
            ' Proveedor takes the combo's displayed text, written after Compile like the other
            ' plain-named values.
            FRM.StiReport1("Proveedor") = REPcompras.ComboBox1.Text
            Try
                FRM.StiReport1.Show()
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        Else

            If MainMenu.SqlConnection1.State = ConnectionState.Open Then
                MainMenu.SqlConnection1.Close()

            End If
            Dim FRM As New MainMenu
            FRM.SqlConnection1.ConnectionString = conectstring
            FRM.SqlConnection1.Open()
            FRM.StiReport2.Load(Application.StartupPath & "\Reportes\SQL\NOEDIT\REPOCPROVDetalle.mrt")

            FRM.StiReport2("@Fini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport2("@Fin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport2("@caja") = SERIAL
            ' The SQL branch passes the same supplier id from Label6 before compiling, matching
            ' the LOCAL branch.
            FRM.StiReport2("@idprov") = REPcompras.Label6.Text

            If impfact = "" Then
            Else
                FRM.StiReport2.PrinterSettings.PrinterName = impfact
            End If

            FRM.StiReport2.Compile()

            FRM.StiReport2("Fechaini") = REPcompras.DateTimePicker1.Text
            FRM.StiReport2("Fechafin") = REPcompras.DateTimePicker2.Text
            FRM.StiReport2("Caja") = SERIAL
            ' Both branches set the same four plain-named values after Compile, so the template in
            ' either folder is expected to define Fechaini, Fechafin, Caja and Proveedor.
            FRM.StiReport2("Proveedor") = REPcompras.ComboBox1.Text

            FRM.StiReport2.Show()

        End If
    End Sub

End Module
