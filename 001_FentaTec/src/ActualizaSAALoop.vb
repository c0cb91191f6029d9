' Upgrades the application's database schema in place and can make a dated copy of the Access
' database file. ActualizaBDManager drives the upgrade: once the user confirms and the backup copy
' succeeds, it adds columns with INSERTCAMPOSBD and creates missing tables. It finds them by
' probing with VerificaTablaBD and builds CREATE TABLE text through the CREAR_ helpers. It then
' drops and recreates several views, stamps the version row and calls sistemaoff. The CREAR_
' helpers share module-level string fields, so each build must run its start call, its body calls
' and its final call in that order, with no other build in between. Every database step branches
' on TIPCON between the OleDb connection DBACC and the SqlClient connection BDEXP.
Imports FentaTec.MODvariables
Imports System.Data.SqlClient
Module ActualizaSAALoop
    ''' <summary>
    ''' Holds the result of the most recent VerificaTablaBD call: 1 when the probe query succeeded,
    ''' 0 when it threw. Callers read it right after each probe, because the next probe overwrites
    ''' it. The starting value of 1 only matters if it is read before any probe.
    ''' </summary>
    Dim TablaExists As Integer = 1
    ''' <summary>
    ''' These four fields hold the pieces of the statement the CREAR_ helpers are assembling.
    ''' InicioQRY holds the opening clause, and CuerpoQRY collects every column but the last, each
    ''' with a trailing separator. FinalQRY holds the last column and the closing text, and QRYTOTAL
    ''' is their concatenation. The final helpers clear all four after running the statement, which
    ''' is what lets the next build start empty.
    ''' </summary>
    Dim InicioQRY As String = ""
    Dim CuerpoQRY As String = ""
    Dim FinalQRY As String = ""
    Dim QRYTOTAL As String = ""

    ''' <summary>
    ''' Makes a dated copy of the Access database file on demand and reports the outcome in a
    ''' message box. With any other TIPCON value it only shows a notice and returns.
    ''' </summary>
    Public Sub EmpiezaActualizacionSAALoop()

        If TIPCON = 1 Then
            ' Builds the date part of the backup name. The '/' in the format string stands for the
            ' current culture's date separator, and Replace turns it into '-' only when that
            ' separator is '/'.
            nombreresp = Today.ToString("yyyy/MM/dd")
            nombreresp = nombreresp.Replace("/", "-")
            nombrerespnum = 0
            ' The connection is closed before the file is copied, and the State check below
            ' reopens it whether or not the copy succeeded.
            DBACC.Close()
            Try
                ' File.Copy without the overwrite flag throws when the target file already exists,
                ' so a second backup on the same day lands in the Catch. A missing Respaldos
                ' folder also makes it throw.
                IO.File.Copy(wp, Application.StartupPath & "\Respaldos\" & nombreresp & "ACTV2.mdb")
                MsgBox("Se respaldo la base de datos correctamente con el nombre de: " & nombreresp & " en:" & vbNewLine & Application.StartupPath & "\Respaldos\" & nombreresp & ".mdb", MsgBoxStyle.Information)
            Catch ex As Exception
                MsgBox("ocurrio un error al respaldar la base de datos" & vbNewLine & ex.Message)
            End Try
            If DBACC.State = ConnectionState.Closed Then
                DBACC.Open()
            End If
        Else
            MsgBox("Seccion no disponible para SQL, consulte a Soporte para mas informacion", MsgBoxStyle.Information)
            Return
        End If

    End Sub

    ''' <summary>
    ''' Runs the full schema upgrade to VERSIONSYS in a fixed order: confirmation, a mandatory
    ''' backup, then columns and tables, then the views that read them, and the version stamp last.
    ''' Each Return point and the normal end call sistemaoff. Exceptions from a table creation or
    ''' from the version update propagate to the caller instead.
    ''' </summary>
    Public Sub ActualizaBDManager()

        Dim respcerrar As Integer
        If muestratemaquinas = 1 Then
            maquinas.Dispose()
        End If
        respcerrar = MsgBox("Se debe actualizar la base de datos a la version " & VERSIONSYS & " para poder continuar, desea realizar esta accion?", MsgBoxStyle.OkCancel)
        ' Cancel or closing the box goes to the Else branch and ends there.
        If respcerrar = MsgBoxResult.Ok Then
        Else
            sistemaoff()
            Return
        End If

        ' Unlike EmpiezaActualizacionSAALoop, a failed backup here stops the upgrade, so no schema
        ' change runs unless the copy succeeded.
        If TIPCON = 1 Then
            nombreresp = Today.ToString("yyyy/MM/dd")
            nombreresp = nombreresp.Replace("/", "-")
            nombrerespnum = 0
            DBACC.Close()
            Try
                ' Uses the same target name as the manual backup, so a copy already made today
                ' makes File.Copy throw and the upgrade is abandoned.
                IO.File.Copy(wp, Application.StartupPath & "\Respaldos\" & nombreresp & "ACTV2.mdb")
            Catch ex As Exception
                MsgBox("ocurrio un error al respaldar la base de datos, antes de realizar la actualizacion, no se ejecutara la actualizacion" & vbNewLine & ex.Message)
                ' On this path the reopen below is skipped, so DBACC stays closed when sistemaoff
                ' is called.
                sistemaoff()
                Return
            End Try
            If DBACC.State = ConnectionState.Closed Then
                DBACC.Open()
            End If
        Else
            MsgBox("Seccion no disponible para SQL, consulte a Soporte para mas informacion", MsgBoxStyle.Information)
            sistemaoff()
            Return
        End If

        ' Each call tries to add one column, and INSERTCAMPOSBD discards any error, so a column
        ' that already exists is left alone and the upgrade can run again. NumExtCli and NumIntCli
        ' must exist before c_ventas2 is recreated below, because that view selects them.
        INSERTCAMPOSBD("t_ventasDetalle", "NumExtCli", "TEXT (50)")
        INSERTCAMPOSBD("t_ventasDetalle", "NumIntCli", "TEXT (50)")
        INSERTCAMPOSBD("t_user", "ServSMTP", "TEXT (50)")
        INSERTCAMPOSBD("t_user", "PuertoSMTP", "TEXT (50)")
        INSERTCAMPOSBD("t_user", "PassSMTP", "TEXT (50)")
        INSERTCAMPOSBD("t_user", "EnvioSMTP", "TEXT (50)")
        INSERTCAMPOSBD("t_cortex", "FinalFecha2", "TEXT (50)")
        INSERTCAMPOSBD("t_ventasTEMP", "TEMPVent", "TEXT (2)")

        ' Probe, then create. VerificaTablaBD sets TablaExists and it is read immediately, before
        ' the next probe overwrites it. Each build must go start, body columns, final, since the
        ' final call runs whatever text has collected.
        VerificaTablaBD("t_ventasTEMPSAVE")
        If TablaExists <> 1 Then
            CREAR_INICIOTABLA("t_ventasTEMPSAVE")
            CREAR_CUERPOTABLA("t_ventasTEMPSAVE", "CajaTemp", "TEXT (50)")
            CREAR_CUERPOTABLA("t_ventasTEMPSAVE", "ID", "TEXT (50)")
            CREAR_CUERPOTABLA("t_ventasTEMPSAVE", "ClienteID", "TEXT (50)")
            CREAR_CUERPOTABLA("t_ventasTEMPSAVE", "NombreCliente", "TEXT (200)")
            ' CREAR_FinalTABLA has no error handling, so a failing CREATE TABLE raises out of this
            ' method before the views and the version stamp.
            CREAR_FinalTABLA("t_ventasTEMPSAVE", "DescuentoGlobal", "TEXT (50)")
        End If

        INSERTCAMPOSBD("t_user", "ConexionSSL", "TEXT (50)")

        ' c_ventas2 also selects TipoTarjeta, TransferenciaCuenta, CuentaCheque and Transferencia,
        ' so these additions must stay ahead of the view steps.
        INSERTCAMPOSBD("t_ventasDetalle", "TipoTarjeta", "TEXT (50)")
        INSERTCAMPOSBD("t_ventasDetalle", "TransferenciaCuenta", "TEXT (50)")
        INSERTCAMPOSBD("t_ventasDetalle", "CuentaCheque", "TEXT (50)")
        INSERTCAMPOSBD("t_ventasDetalle", "Transferencia", "CURRENCY")
        INSERTCAMPOSBD("t_maquinas", "IDcamionetasEMB", "TEXT (50)")

        VerificaTablaBD("t_camionetasVR")
        If TablaExists <> 1 Then
            ' For this table the assembled statement is CREATE TABLE t_camionetasVR (IDCamioneta
            ' TEXT (50),NombreCamioneta TEXT (50),ConductorCamioneta TEXT (50),PlacaCamioneta TEXT
            ' (50)). Each of the three body calls appends 'name type,' and the final call adds the
            ' last column and the closing parenthesis.
            CREAR_INICIOTABLA("t_camionetasVR")
            CREAR_CUERPOTABLA("t_camionetasVR", "IDCamioneta", "TEXT (50)")
            CREAR_CUERPOTABLA("t_camionetasVR", "NombreCamioneta", "TEXT (50)")
            CREAR_CUERPOTABLA("t_camionetasVR", "ConductorCamioneta", "TEXT (50)")
            CREAR_FinalTABLA("t_camionetasVR", "PlacaCamioneta", "TEXT (50)")
        End If

        ' t_embarquesCamioneta and t_embarquesCamionetaTEMP get the same five columns, and both
        ' are joined by views created below.
        VerificaTablaBD("t_embarquesCamioneta")
        If TablaExists <> 1 Then
            CREAR_INICIOTABLA("t_embarquesCamioneta")
            CREAR_CUERPOTABLA("t_embarquesCamioneta", "Caja", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta", "ID", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta", "Codigo", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta", "Cantidad_Embarcada", "TEXT (50)")
            CREAR_FinalTABLA("t_embarquesCamioneta", "Cantidad_Recibida", "TEXT (50)")
        End If

        VerificaTablaBD("t_embarquesCamionetaTEMP")
        If TablaExists <> 1 Then
            CREAR_INICIOTABLA("t_embarquesCamionetaTEMP")
            CREAR_CUERPOTABLA("t_embarquesCamionetaTEMP", "Caja", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamionetaTEMP", "ID", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamionetaTEMP", "Codigo", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamionetaTEMP", "Cantidad_Embarcada", "TEXT (50)")
            CREAR_FinalTABLA("t_embarquesCamionetaTEMP", "Cantidad_Recibida", "TEXT (50)")
        End If

        VerificaTablaBD("t_embarquesCamioneta_detalle")
        If TablaExists <> 1 Then
            CREAR_INICIOTABLA("t_embarquesCamioneta_detalle")
            CREAR_CUERPOTABLA("t_embarquesCamioneta_detalle", "Caja", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta_detalle", "ID", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta_detalle", "Embarco", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta_detalle", "IDCamionetaE", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta_detalle", "NombreCamioneta", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta_detalle", "Fecha_Salida", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta_detalle", "Fecha_Entrada", "TEXT (50)")
            CREAR_CUERPOTABLA("t_embarquesCamioneta_detalle", "Recibio", "TEXT (50)")
            CREAR_FinalTABLA("t_embarquesCamioneta_detalle", "Verificado", "TEXT (50)")
        End If

        ' Each view is dropped and then recreated so its definition reflects the current columns.
        ' Both statements discard errors. The DROP simply fails when the view does not exist yet,
        ' while a failing CREATE leaves the view absent without stopping the upgrade. The views
        ' come after the table steps because they join tables created above.
        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            Try
                Mcmd.CommandText = " DROP VIEW c_embarques"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                ' As an inner join, this keeps only shipment rows whose Codigo matches a
                ' t_productos.codigo, and it adds descripcion and Medida to each of them.
                Mcmd.CommandText = "CREATE VIEW c_embarques AS SELECT t_productos.descripcion, t_productos.Medida, t_embarquesCamioneta.Caja, t_embarquesCamioneta.ID, t_embarquesCamioneta.Codigo, t_embarquesCamioneta.Cantidad_Embarcada, t_embarquesCamioneta.Cantidad_Recibida " & _
                                  "FROM t_productos INNER JOIN t_embarquesCamioneta ON t_productos.codigo = t_embarquesCamioneta.Codigo"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Else
            ' Same drop and create, sent over the SqlClient connection BDEXP.
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Try
                Scmd.CommandText = " DROP VIEW c_embarques"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                Scmd.CommandText = "CREATE VIEW c_embarques AS SELECT t_productos.descripcion, t_productos.Medida, t_embarquesCamioneta.Caja, t_embarquesCamioneta.ID, t_embarquesCamioneta.Codigo, t_embarquesCamioneta.Cantidad_Embarcada, t_embarquesCamioneta.Cantidad_Recibida " & _
                                   "FROM t_productos INNER JOIN t_embarquesCamioneta ON t_productos.codigo = t_embarquesCamioneta.Codigo"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If

        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            Try
                Mcmd.CommandText = " DROP VIEW c_embarquesCamioneta_detalle"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                ' Joins shipment detail rows to t_camionetasVR on IDCamioneta = IDCamionetaE to
                ' bring in ConductorCamioneta and PlacaCamioneta. Detail rows with no matching
                ' IDCamioneta are left out.
                Mcmd.CommandText = "CREATE VIEW c_embarquesCamioneta_detalle AS SELECT t_embarquesCamioneta_detalle.Caja, t_embarquesCamioneta_detalle.ID, t_embarquesCamioneta_detalle.Embarco, t_embarquesCamioneta_detalle.NombreCamioneta, t_camionetasVR.ConductorCamioneta, t_camionetasVR.PlacaCamioneta, t_embarquesCamioneta_detalle.Fecha_Salida, t_embarquesCamioneta_detalle.Fecha_Entrada, t_embarquesCamioneta_detalle.Recibio, t_embarquesCamioneta_detalle.Verificado " & _
                                  "FROM t_camionetasVR INNER JOIN t_embarquesCamioneta_detalle ON t_camionetasVR.IDCamioneta = t_embarquesCamioneta_detalle.IDCamionetaE"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Else
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Try
                Scmd.CommandText = " DROP VIEW c_embarquesCamioneta_detalle"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                Scmd.CommandText = "CREATE VIEW c_embarquesCamioneta_detalle AS SELECT t_embarquesCamioneta_detalle.Caja, t_embarquesCamioneta_detalle.ID, t_embarquesCamioneta_detalle.Embarco, t_embarquesCamioneta_detalle.NombreCamioneta, t_camionetasVR.ConductorCamioneta, t_camionetasVR.PlacaCamioneta, t_embarquesCamioneta_detalle.Fecha_Salida, t_embarquesCamioneta_detalle.Fecha_Entrada, t_embarquesCamioneta_detalle.Recibio, t_embarquesCamioneta_detalle.Verificado " & _
                                   "FROM t_camionetasVR INNER JOIN t_embarquesCamioneta_detalle ON t_camionetasVR.IDCamioneta = t_embarquesCamioneta_detalle.IDCamionetaE"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If


        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            Try
                Mcmd.CommandText = " DROP VIEW c_embarquesrecepcionupdate"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                ' Places the suc1 to suc10 columns of t_productos beside the shipped and received
                ' quantities of each shipment row, matched on product code.
                Mcmd.CommandText = "CREATE VIEW c_embarquesrecepcionupdate AS SELECT t_productos.codigo, t_productos.suc1, t_productos.suc2, t_productos.suc3, t_productos.suc4, t_productos.suc5, t_productos.suc6, t_productos.suc7, t_productos.suc8, t_productos.suc9, t_productos.suc10, t_embarquesCamioneta.Caja, t_embarquesCamioneta.ID, t_embarquesCamioneta.Cantidad_Embarcada, t_embarquesCamioneta.Cantidad_Recibida, t_productos.descripcion, t_productos.Medida " & _
                                  "FROM t_embarquesCamioneta INNER JOIN t_productos ON t_embarquesCamioneta.Codigo = t_productos.codigo"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Else
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Try
                Scmd.CommandText = " DROP VIEW c_embarquesrecepcionupdate"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                Scmd.CommandText = "CREATE VIEW c_embarquesrecepcionupdate AS SELECT t_productos.codigo, t_productos.suc1, t_productos.suc2, t_productos.suc3, t_productos.suc4, t_productos.suc5, t_productos.suc6, t_productos.suc7, t_productos.suc8, t_productos.suc9, t_productos.suc10, t_embarquesCamioneta.Caja, t_embarquesCamioneta.ID, t_embarquesCamioneta.Cantidad_Embarcada, t_embarquesCamioneta.Cantidad_Recibida, t_productos.descripcion, t_productos.Medida " & _
                                   "FROM t_embarquesCamioneta INNER JOIN t_productos ON t_embarquesCamioneta.Codigo = t_productos.codigo"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If

        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            Try
                Mcmd.CommandText = " DROP VIEW c_embarquesTEMP"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                ' Same join as c_embarques, but over the TEMP shipment table and with suc1 to
                ' suc10 added. The leading space in the continued string keeps suc10 and FROM
                ' apart.
                Mcmd.CommandText = "CREATE VIEW c_embarquesTEMP AS SELECT t_embarquesCamionetaTEMP.Caja, t_embarquesCamionetaTEMP.ID, t_embarquesCamionetaTEMP.Codigo, t_productos.descripcion, t_productos.Medida, t_embarquesCamionetaTEMP.Cantidad_Embarcada, t_productos.suc1, t_productos.suc2, t_productos.suc3, t_productos.suc4, t_productos.suc5, t_productos.suc6, t_productos.suc7, t_productos.suc8, t_productos.suc9, t_productos.suc10" & _
                                  " FROM t_embarquesCamionetaTEMP INNER JOIN t_productos ON t_embarquesCamionetaTEMP.Codigo = t_productos.codigo"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Else
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Try
                Scmd.CommandText = " DROP VIEW c_embarquesTEMP"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                Scmd.CommandText = "CREATE VIEW c_embarquesTEMP AS SELECT t_embarquesCamionetaTEMP.Caja, t_embarquesCamionetaTEMP.ID, t_embarquesCamionetaTEMP.Codigo, t_productos.descripcion, t_productos.Medida, t_embarquesCamionetaTEMP.Cantidad_Embarcada, t_productos.suc1, t_productos.suc2, t_productos.suc3, t_productos.suc4, t_productos.suc5, t_productos.suc6, t_productos.suc7, t_productos.suc8, t_productos.suc9, t_productos.suc10" & _
                                   " FROM t_embarquesCamionetaTEMP INNER JOIN t_productos ON t_embarquesCamionetaTEMP.Codigo = t_productos.codigo"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If


        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            Try
                Mcmd.CommandText = " DROP VIEW c_ventas2"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                ' This view selects columns added earlier in this method. If any of them were
                ' missing, the CREATE would fail, and with the error discarded the view would be
                ' left absent. The inner join also omits sales whose IDcliente has no matching
                ' t_clientes.ID.
                Mcmd.CommandText = "CREATE VIEW c_ventas2 AS SELECT t_ventasDetalle.IDMOV, t_ventasDetalle.Caja, t_ventasDetalle.ID, t_ventasDetalle.IDRem, t_ventasDetalle.IDFact, t_ventasDetalle.Cajero, t_ventasDetalle.IDComi, t_ventasDetalle.CorteX, t_ventasDetalle.IDcliente, t_ventasDetalle.IDsucursal, t_ventasDetalle.IDMonedero, t_ventasDetalle.Fechaventa, t_ventasDetalle.CantArticulos, t_ventasDetalle.Gramos, t_ventasDetalle.Descuentos, t_ventasDetalle.Subtotal, t_ventasDetalle.Impuesto, t_ventasDetalle.Neto, t_ventasDetalle.FormaPago, t_ventasDetalle.Monedapago, t_ventasDetalle.Efectivo, t_ventasDetalle.Tcredito, t_ventasDetalle.Creditocli, t_ventasDetalle.Transferencia, t_ventasDetalle.Cheque, t_ventasDetalle.monedero, t_ventasDetalle.Cambio, t_ventasDetalle.TipoTarjeta, t_ventasDetalle.MonederoAcu, t_ventasDetalle.MonederoAbo, t_ventasDetalle.PuntosRegalo, t_ventasDetalle.IDPuntosregalo, t_ventasDetalle.NumTarjCredito, t_ventasDetalle.NumAutoriza, t_ventasDetalle.ComisionCobra, t_ventasDetalle.NumCheque, t_ventasDetalle.BancoCheque, t_ventasDetalle.CuentaCheque, t_ventasDetalle.TransferenciaCuenta, t_ventasDetalle.Pagada, t_ventasDetalle.Cancelada, t_ventasDetalle.Ticket, t_ventasDetalle.Remision, t_ventasDetalle.Facturada, t_ventasDetalle.RemIVA, t_ventasDetalle.FechaRem, t_ventasDetalle.FechaFact, t_ventasDetalle.NombreCli, t_ventasDetalle.RfcCli, t_ventasDetalle.DireccionCli, t_ventasDetalle.NumExtCli, t_ventasDetalle.NumIntCli, t_ventasDetalle.ReferenciaCli, t_ventasDetalle.ColoniaCli, t_ventasDetalle.CPCli, t_ventasDetalle.CiudadCli, t_ventasDetalle.EstadoCli, t_ventasDetalle.PaisCli, t_ventasDetalle.OCCli, t_ventasDetalle.Garantia, t_ventasDetalle.ventaletra, t_ventasDetalle.FacturadaCFID, t_ventasDetalle.FormaPagoCFID, t_ventasDetalle.TipoCambio, t_clientes.Nombre FROM t_clientes INNER JOIN t_ventasDetalle ON t_clientes.ID = t_ventasDetalle.IDcliente"
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Else
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Try
                Scmd.CommandText = " DROP VIEW c_ventas2"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Try
                Scmd.CommandText = "CREATE VIEW c_ventas2 AS SELECT t_ventasDetalle.IDMOV, t_ventasDetalle.Caja, t_ventasDetalle.ID, t_ventasDetalle.IDRem, t_ventasDetalle.IDFact, t_ventasDetalle.Cajero, t_ventasDetalle.IDComi, t_ventasDetalle.CorteX, t_ventasDetalle.IDcliente, t_ventasDetalle.IDsucursal, t_ventasDetalle.IDMonedero, t_ventasDetalle.Fechaventa, t_ventasDetalle.CantArticulos, t_ventasDetalle.Gramos, t_ventasDetalle.Descuentos, t_ventasDetalle.Subtotal, t_ventasDetalle.Impuesto, t_ventasDetalle.Neto, t_ventasDetalle.FormaPago, t_ventasDetalle.Monedapago, t_ventasDetalle.Efectivo, t_ventasDetalle.Tcredito, t_ventasDetalle.Creditocli, t_ventasDetalle.Transferencia, t_ventasDetalle.Cheque, t_ventasDetalle.monedero, t_ventasDetalle.Cambio, t_ventasDetalle.TipoTarjeta, t_ventasDetalle.MonederoAcu, t_ventasDetalle.MonederoAbo, t_ventasDetalle.PuntosRegalo, t_ventasDetalle.IDPuntosregalo, t_ventasDetalle.NumTarjCredito, t_ventasDetalle.NumAutoriza, t_ventasDetalle.ComisionCobra, t_ventasDetalle.NumCheque, t_ventasDetalle.BancoCheque, t_ventasDetalle.CuentaCheque, t_ventasDetalle.TransferenciaCuenta, t_ventasDetalle.Pagada, t_ventasDetalle.Cancelada, t_ventasDetalle.Ticket, t_ventasDetalle.Remision, t_ventasDetalle.Facturada, t_ventasDetalle.RemIVA, t_ventasDetalle.FechaRem, t_ventasDetalle.FechaFact, t_ventasDetalle.NombreCli, t_ventasDetalle.RfcCli, t_ventasDetalle.DireccionCli, t_ventasDetalle.NumExtCli, t_ventasDetalle.NumIntCli, t_ventasDetalle.ReferenciaCli, t_ventasDetalle.ColoniaCli, t_ventasDetalle.CPCli, t_ventasDetalle.CiudadCli, t_ventasDetalle.EstadoCli, t_ventasDetalle.PaisCli, t_ventasDetalle.OCCli, t_ventasDetalle.Garantia, t_ventasDetalle.ventaletra, t_ventasDetalle.FacturadaCFID, t_ventasDetalle.FormaPagoCFID, t_ventasDetalle.TipoCambio, t_clientes.Nombre FROM t_clientes INNER JOIN t_ventasDetalle ON t_clientes.ID = t_ventasDetalle.IDcliente"
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If


        ' The version row is stamped last and outside any Try, so an error here propagates to the
        ' caller and skips the closing message and sistemaoff. It is written even when a column or
        ' view step failed with its error discarded.
        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            ' Only the row whose ID is '1' is changed. If no such row exists, the UPDATE affects
            ' no rows and raises no error.
            Mcmd.CommandText = "UPDATE ADBDATA SET Version =  '" & VERSIONSYS & "' where ID = '1'"
            Mcmd.ExecuteNonQuery()
        Else
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Scmd.CommandText = "UPDATE ADBDATA SET Version =  '" & VERSIONSYS & "' where ID = '1'"
            Scmd.ExecuteNonQuery()
        End If

        ' Reached only after every step above without error handling has succeeded.
        MsgBox("Se ha actualizado la base de datos, favor de volver a iniciar el sistema", MsgBoxStyle.Information)
        sistemaoff()
    End Sub

    ''' <summary>
    ''' Sets TablaExists by running SELECT * against the named table: 1 when the Fill succeeds, 0
    ''' when it throws. Any exception, such as one from a closed connection, is treated the same as
    ''' a missing table. The whole table is read into DTTabla, which is discarded afterwards.
    ''' </summary>
    Public Sub VerificaTablaBD(ByVal Vtabla As String)
        Dim DTTabla As New DataTable
        If TIPCON = 1 Then
            Dim CMDobt8 As New OleDb.OleDbCommand
            CMDobt8.Connection = DBACC
            Dim DAObt8 As New OleDb.OleDbDataAdapter
            ' The adapter wraps the command created above, so setting CommandText afterwards still
            ' changes what Fill runs.
            DAObt8 = New OleDb.OleDbDataAdapter(CMDobt8)
            Try

                DTTabla.Clear()
                CMDobt8.CommandText = "SELECT * FROM " & Vtabla & ""
                DAObt8.Fill(DTTabla)
            Catch ex As Exception
                TablaExists = 0
                Return
            End Try
            TablaExists = 1

        Else
            Dim CMDobt8 As New SqlCommand
            CMDobt8.Connection = BDEXP
            Dim DAObt8 As New SqlDataAdapter
            DAObt8 = New SqlDataAdapter(CMDobt8)
            Try
                DTTabla.Clear()
                CMDobt8.CommandText = "SELECT * FROM " & Vtabla & ""
                DAObt8.Fill(DTTabla)
            Catch ex As Exception
                TablaExists = 0
                Return
            End Try
            TablaExists = 1
        End If
    End Sub

    ''' <summary>
    ''' Adds one column with ALTER TABLE. For example, ('t_user', 'ServSMTP', 'TEXT (50)') sends
    ''' ALTER TABLE t_user ADD ServSMTP TEXT (50). Errors are caught and discarded, so the caller
    ''' cannot tell whether the column was added or already existed.
    ''' </summary>
    Public Sub INSERTCAMPOSBD(ByVal ITabla As String, ByVal ICampo As String, ByVal Itipo As String)
        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            Try
                Mcmd.CommandText = "ALTER TABLE " & ITabla & " ADD " & ICampo & " " & Itipo & ""
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Else
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Try
                Scmd.CommandText = "ALTER TABLE " & ITabla & " ADD " & ICampo & " " & Itipo & ""
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Starts a CREATE TABLE build by overwriting InicioQRY. It does not clear CuerpoQRY, so it
    ''' relies on the previous build having been completed by CREAR_FinalTABLA.
    ''' </summary>
    Public Sub CREAR_INICIOTABLA(ByVal QRYTabla As String)
        InicioQRY = "CREATE TABLE " & QRYTabla & " ("
    End Sub

    Public Sub CREAR_CUERPOTABLA(ByVal QRYTabla As String, ByVal QRYNombre As String, ByVal QRYCampo As String)
        ' Appends 'name type,' to the body. Because of the trailing comma, the last column must go
        ' through CREAR_FinalTABLA, which adds no comma.
        CuerpoQRY = CuerpoQRY & "" & QRYNombre & " " & QRYCampo & ","
    End Sub

    ''' <summary>
    ''' Completes the statement with the last column and ')', runs it, then clears all four fields.
    ''' There is no Try, so a failure raises before the reset and the collected text stays in the
    ''' fields.
    ''' </summary>
    Public Sub CREAR_FinalTABLA(ByVal QRY2Tabla As String, ByVal QRY2Nombre As String, ByVal QRY2Campo As String)
        FinalQRY = "" & QRY2Nombre & " " & QRY2Campo & ")"
        QRYTOTAL = InicioQRY & "" & CuerpoQRY & "" & FinalQRY

        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            Mcmd.CommandText = QRYTOTAL
            Mcmd.ExecuteNonQuery()
        Else
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Scmd.CommandText = QRYTOTAL
            Scmd.ExecuteNonQuery()
        End If
        InicioQRY = ""
        CuerpoQRY = ""
        FinalQRY = ""
        QRYTOTAL = ""
    End Sub

    ''' <summary>
    ''' Starts a view build. It drops any existing view of that name, ignoring errors, then sets
    ''' InicioQRY to 'CREATE VIEW name AS SELECT '. The matching CREATE runs later, in
    ''' CREAR_FINALVIEW.
    ''' </summary>
    Public Sub CREAR_INICIOVIEW(ByVal CView As String)
        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            Try
                Mcmd.CommandText = " DROP VIEW " & CView & ""
                Mcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Else
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Try
                Scmd.CommandText = " DROP VIEW " & CView & ""
                Scmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If
        InicioQRY = "CREATE VIEW " & CView & " AS SELECT "
    End Sub

    Public Sub CREAR_CUERPOVIEW(ByVal CView As String)
        ' Appends one column expression followed by ', ', so the last column must come through
        ' CREAR_FINALVIEW.
        CuerpoQRY = CuerpoQRY & "" & CView & ", "
    End Sub

    ''' <summary>
    ''' Adds the last column with no separator, then the FROM and join clause, runs the statement
    ''' and clears the fields. Example: after CREAR_INICIOVIEW('v'), CREAR_CUERPOVIEW('a.x') and
    ''' CREAR_FINALVIEW('a.y', 'a', 'b', 'a.k', 'b.k'), the text is CREATE VIEW v AS SELECT a.x, a.y
    ''' FROM a INNER JOIN b ON a.k = b.k. Here CView is the last column, not the view name, and
    ''' errors are not caught.
    ''' </summary>
    Public Sub CREAR_FINALVIEW(ByVal CView As String, ByVal Tabla1 As String, ByVal Tabla2 As String, ByVal CampoInner1 As String, ByVal CampoInner2 As String)
        FinalQRY = CView & " FROM " & Tabla1 & " INNER JOIN " & Tabla2 & " ON " & CampoInner1 & " = " & CampoInner2
        QRYTOTAL = InicioQRY & CuerpoQRY & FinalQRY
        If TIPCON = 1 Then
            Dim Mcmd As New OleDb.OleDbCommand
            Mcmd.Connection = DBACC
            Mcmd.CommandText = QRYTOTAL
            Mcmd.ExecuteNonQuery()
        Else
            Dim Scmd As New SqlClient.SqlCommand
            Scmd.Connection = BDEXP
            Scmd.CommandText = QRYTOTAL
            Scmd.ExecuteNonQuery()
        End If
        InicioQRY = ""
        CuerpoQRY = ""
        FinalQRY = ""
        QRYTOTAL = ""
    End Sub


End Module
