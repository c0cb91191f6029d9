''' <summary>
''' The console's reads and writes of the e-invoicing data (CFIDCONFI, the stamping queue in
''' t_ventasDetalle.FacturadaCFID, CFIDFACTURAS) through the OleDb or the SqlClient connection that
''' Iniciar_RED set up, chosen by TIPCON on every call as in FentaTec's CLASS_DATOS.
''' </summary>
Public Class CLASS_DATOS
    ''' <summary>
    ''' Each public method calls AbrirDB before anything else, and AbrirDB overwrites these two
    ''' fields with the shared BDEXP and DBACC. The instances made here are therefore never used for
    ''' a query, and the class never holds a connection of its own.
    ''' </summary>
    Dim BDEXP_CLASS As New SqlClient.SqlConnection
    Dim DBACC_CLASS As New OleDb.OleDbConnection

    ''' <summary>
    ''' Takes the shared connections and reopens the one TIPCON selects: 1 selects OleDb and any
    ''' other value selects SqlClient. The connection is closed first if it is open, so every call
    ''' starts from a freshly opened connection whatever the previous call left behind. Any
    ''' exception while opening becomes False, and each caller turns that into its own failure
    ''' value: an empty table, -1 or False.
    ''' </summary>
    Private Function AbrirDB() As Boolean
        BDEXP_CLASS = BDEXP
        DBACC_CLASS = DBACC
        Try
            If TIPCON = 1 Then
                If DBACC_CLASS.State = ConnectionState.Open Then DBACC_CLASS.Close()
                DBACC_CLASS.Open()
            Else
                If BDEXP_CLASS.State = ConnectionState.Open Then BDEXP_CLASS.Close()
                BDEXP_CLASS.Open()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The configuration row IDAUTO '1'.</summary>
    Public Function Cargar_Configuraciones() As DataTable
        Dim dt As New DataTable
        ' When the connection can't be opened the table comes back with no columns and no rows, so
        ' callers can test Rows.Count without catching anything.
        If AbrirDB() = False Then Return dt
        Try
            If TIPCON = 1 Then
                ' IDAUTO is compared with the text '1', so only the row stored under that key is
                ' read. When there is no such row, the result is an empty table, not an error.
                Dim da_acc As New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand("SELECT * from CFIDCONFI where IDAUTO = '1'", DBACC_CLASS))
                da_acc.Fill(dt)
            Else
                Dim da_Sql As New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand("SELECT * from CFIDCONFI where IDAUTO = '1'", BDEXP_CLASS))
                da_Sql.Fill(dt)
            End If
        Catch ex As Exception
            ' Clear removes rows but keeps any columns Fill had already created. A caller that
            ' checks Rows.Count sees zero whether the query failed or found nothing.
            dt.Clear()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' The invoices queued for stamping ('1') and for cancelling ('4'), in the order of FentaTec's lists:
    ''' once the check column is added, cell 10 is FacturadaCFID and cell 12 the UUID.
    ''' </summary>
    Const Consola As String = "SELECT IDFact,Cajero,FechaFact,Neto,FormaPago,Monedapago,Nombre,Contacto,Telefono,FacturadaCFID,CFID_NombreTipo,UUID from c_CFDI_FACTURAS_CONSOLA where FacturadaCFID='1' OR FacturadaCFID='4'"

    ''' <summary>
    ''' Returns only invoices whose status is '1' or '4'. Once MoverEstatusFacturaCFDI writes any
    ''' other status, the invoice drops out of the next call's result.
    ''' </summary>
    Public Function ObtenerFacturas_a_Timbrar() As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        Try
            If TIPCON = 1 Then
                Dim da_acc As New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand(Consola, DBACC_CLASS))
                da_acc.Fill(dt)
            Else
                Dim da_Sql As New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand(Consola, BDEXP_CLASS))
                da_Sql.Fill(dt)
            End If
        Catch ex As Exception
            dt.Clear()
        End Try
        Return dt
    End Function

    ' The invoice as Generar_Timbrado_Factura reads it by position: 7 Descuentos, 8 Subtotal, 9 Impuesto,
    ' 10 Neto, 12 MonedaPago, 21 FechaFact, 26 FormaPagoCFID (metodo de pago), 27 TipoCambio, 29-40 the
    ' customer's name, RFC and address, 44 and 45 the cheque and transfer accounts.
    Const DatosFactura As String = "SELECT IDFact,Caja,Cajero,IDCliente,IDSucursal,Fechaventa,CantArticulos,Descuentos,Subtotal,Impuesto,Neto," & _
        "FormaPago,MonedaPago,Efectivo,Tcredito,Creditocli,Transferencia,Cheque,Monedero,Cambio,Pagada,FechaFact,Cancelada,Facturada," & _
        "FacturadaCFID,TipoTarjeta,FormaPagoCFID,TipoCambio,Garantia,NombreCli,ventaletra,RfcCli,DireccionCli,NumExtCli,NumIntCli," & _
        "ReferenciaCli,ColoniaCli,CPCli,CiudadCli,EstadoCli,PaisCli,OCCli,NumCheque,BancoCheque,CuentaCheque,TransferenciaCuenta from t_ventasDetalle where IDFact = "

    Public Function ObtenerDatos_de_Factura(ByVal No_factura As String) As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        If TIPCON = 1 Then
            Dim acc_command As New OleDb.OleDbCommand(DatosFactura & "?", DBACC_CLASS)
            acc_command.Parameters.AddWithValue("@IDFact", No_factura)
            Dim da_acc As New OleDb.OleDbDataAdapter(acc_command)
            da_acc.Fill(dt)
        Else
            Dim sql_Command As New SqlClient.SqlCommand(DatosFactura & "@IDFact", BDEXP_CLASS)
            sql_Command.Parameters.AddWithValue("@IDFact", No_factura)
            Dim da_Sql As New SqlClient.SqlDataAdapter(sql_Command)
            da_Sql.Fill(dt)
        End If
        Return dt
    End Function

    ' The invoice's lines as TimbrarCFDI reads them by position: 0 importe, 1 unidad, 2 descripcion,
    ' 3 cantidad, 4 valor unitario (subtotal / cantidad), 5 noIdentificacion.
    Const ConceptosFactura As String = "SELECT r.subtotal, p.Medida, p.Descripcion, r.cantidad, r.subtotal / r.cantidad, r.codigoart " & _
        "from t_ventasREG r LEFT JOIN t_productos p ON p.codigo = r.codigoart where r.IDFact = "

    ''' <summary>
    ''' The LEFT JOIN keeps a sale line even when its code has no t_productos row, and then unidad
    ''' and descripcion come back null. The fifth column is derived: a line with subtotal 200 and
    ''' cantidad 2 gives a valor unitario of 200 / 2 = 100.
    ''' </summary>
    Public Function ObtenerConceptos_Factura(ByVal No_factura As String) As DataTable
        Dim dt As New DataTable
        If AbrirDB() = False Then Return dt
        If TIPCON = 1 Then
            Dim acc_command As New OleDb.OleDbCommand(ConceptosFactura & "?", DBACC_CLASS)
            acc_command.Parameters.AddWithValue("@IDFact", No_factura)
            Dim da_acc As New OleDb.OleDbDataAdapter(acc_command)
            da_acc.Fill(dt)
        Else
            Dim sql_Command As New SqlClient.SqlCommand(ConceptosFactura & "@IDFact", BDEXP_CLASS)
            sql_Command.Parameters.AddWithValue("@IDFact", No_factura)
            Dim da_Sql As New SqlClient.SqlDataAdapter(sql_Command)
            da_Sql.Fill(dt)
        End If
        Return dt
    End Function

    ''' <summary>
    ''' Takes the next folio of the series: CFIDCONFI.FolioA plus one, stored back. -1 when it can't be
    ''' read or stored.
    ''' </summary>
    Public Function TraerNuevoFolio() As Long
        ' Val reads the leading number of FolioA, so an empty value counts as 0 and the first
        ' folio is 1; a stored "41" yields 42. The new value is written back before it is
        ' returned, so it is taken once this returns. A missing IDAUTO '1' row makes Rows(0)
        ' throw, and that ends in -1 like any other read or write error.
        If AbrirDB() = False Then Return -1
        Dim dt As New DataTable
        Dim Folio As Long
        Try
            If TIPCON = 1 Then
                Dim da_acc As New OleDb.OleDbDataAdapter(New OleDb.OleDbCommand("SELECT FolioA from CFIDCONFI where IDAUTO = '1'", DBACC_CLASS))
                da_acc.Fill(dt)
                Folio = Val(dt.Rows(0).Item("FolioA").ToString) + 1
                Dim acc_command As New OleDb.OleDbCommand("UPDATE CFIDCONFI SET FolioA = ? WHERE IDAUTO = '1'", DBACC_CLASS)
                acc_command.Parameters.AddWithValue("@FolioA", Folio.ToString)
                acc_command.ExecuteNonQuery()
            Else
                Dim da_Sql As New SqlClient.SqlDataAdapter(New SqlClient.SqlCommand("SELECT FolioA from CFIDCONFI where IDAUTO = '1'", BDEXP_CLASS))
                da_Sql.Fill(dt)
                Folio = Val(dt.Rows(0).Item("FolioA").ToString) + 1
                Dim sql_Command As New SqlClient.SqlCommand("UPDATE CFIDCONFI SET FolioA = @FolioA WHERE IDAUTO = '1'", BDEXP_CLASS)
                sql_Command.Parameters.AddWithValue("@FolioA", Folio.ToString)
                sql_Command.ExecuteNonQuery()
            End If
            Return Folio
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Holds the sixteen columns without the VALUES part. Each branch appends its own placeholders:
    ''' fifteen bound values followed by a literal '0' for CanceladaCFID, which
    ''' GuardarAcuseCancelacion later sets to '1'.
    ''' </summary>
    Const InsertarTimbre As String = "INSERT INTO CFIDFACTURAS (IDFacturaCE,SerieCFID,FolioCFID,FechaCFID,LeyendaImpresaCFID,XMLCFID,UUID,FechaTimbradoCFID," & _
        "SelloCFID,NumCertCFID,NumCertSATCFID,SelloSATCFID,CadenaOriginalTimbreCFID,NamePDF,NameXML,CanceladaCFID) "

    ''' <summary>
    ''' Keeps the stamp of an invoice in CFIDFACTURAS: the stamped XML, the TFD's UUID, date, seals and
    ''' certificate numbers, the TFD's cadena original and the names of the files written.
    ''' </summary>
    Public Function GuardarDatosFacturacion(ByVal IDFactura As String, ByVal Serie As String, ByVal Folio As Long, ByVal Fecha As Date, ByVal Leyenda As String, _
                                            ByVal XML As String, ByVal UUID As String, ByVal FechaTimbrado As Date, ByVal SelloCFD As String, ByVal NoCertificado As String, _
                                            ByVal NoCertificadoSAT As String, ByVal SelloSAT As String, ByVal CadenaOriginalTFD As String, ByVal NamePDF As String, ByVal NameXML As String) As Boolean
        If AbrirDB() = False Then Return False
        ' The order of this array must match the column list of InsertarTimbre one for one. Both
        ' dates use HH for 24-hour time, and the T between date and time is copied as a literal.
        ' The folio is stored as text.
        Dim Valores() As Object = {IDFactura, Serie, Folio.ToString, Fecha.ToString("yyyy-MM-ddTHH:mm:ss"), Leyenda, XML, UUID, FechaTimbrado.ToString("yyyy-MM-ddTHH:mm:ss"), _
                                   SelloCFD, NoCertificado, NoCertificadoSAT, SelloSAT, CadenaOriginalTFD, NamePDF, NameXML}
        Try
            If TIPCON = 1 Then
                Dim acc_command As New OleDb.OleDbCommand(InsertarTimbre & "Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'0')", DBACC_CLASS)
                For i As Integer = 0 To Valores.Length - 1
                    ' If() replaces a Nothing value, such as an absent XML or seal string, with
                    ' empty text. The parameter therefore always carries a value.
                    acc_command.Parameters.AddWithValue("@p" & i, If(Valores(i), ""))
                Next
                acc_command.ExecuteNonQuery()
            Else
                Dim sql_Command As New SqlClient.SqlCommand(InsertarTimbre & "Values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,'0')", BDEXP_CLASS)
                For i As Integer = 0 To Valores.Length - 1
                    sql_Command.Parameters.AddWithValue("@p" & i, If(Valores(i), ""))
                Next
                sql_Command.ExecuteNonQuery()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The SAT QR image (BMP bytes) of a stamped invoice, read by the invoice report.</summary>
    Public Function GuardarQRTimbre(ByVal Qr() As Byte, ByVal No_factura As String) As Boolean
        ' Updates the row GuardarDatosFacturacion inserted, so it has to run after that insert.
        ' When no row matches, nothing changes and True is still returned. Errors are not caught
        ' here.
        If AbrirDB() = False Then Return False
        If TIPCON = 1 Then
            Dim acc_command As New OleDb.OleDbCommand("UPDATE CFIDFACTURAS SET CodigoQR = ? WHERE IDFacturaCE = ?", DBACC_CLASS)
            acc_command.Parameters.AddWithValue("@CodigoQR", Qr)
            acc_command.Parameters.AddWithValue("@IDFacturaCE", No_factura)
            acc_command.ExecuteNonQuery()
        Else
            Dim sql_Command As New SqlClient.SqlCommand("UPDATE CFIDFACTURAS SET CodigoQR = @CodigoQR WHERE IDFacturaCE = @IDFacturaCE", BDEXP_CLASS)
            sql_Command.Parameters.AddWithValue("@CodigoQR", Qr)
            sql_Command.Parameters.AddWithValue("@IDFacturaCE", No_factura)
            sql_Command.ExecuteNonQuery()
        End If
        Return True
    End Function

    ''' <summary>
    ''' The status is stored as text. The tests in this document expect 2 after a stamp, 3 after a
    ''' refusal, and 5 or 6 after an accepted or a refused cancellation; each of these removes the
    ''' invoice from the queue query.
    ''' </summary>
    Public Function MoverEstatusFacturaCFDI(ByVal Num_Factura As String, ByVal Estado As Integer) As Boolean
        If AbrirDB() = False Then Return False
        Try
            If TIPCON = 1 Then
                Dim acc_command As New OleDb.OleDbCommand("UPDATE t_ventasDetalle SET FacturadaCFID=? WHERE IDFact=?", DBACC_CLASS)
                acc_command.Parameters.AddWithValue("@Estado", CStr(Estado))
                acc_command.Parameters.AddWithValue("@IDFact", Num_Factura)
                acc_command.ExecuteNonQuery()
            Else
                Dim sql_Command As New SqlClient.SqlCommand("UPDATE t_ventasDetalle SET FacturadaCFID=@Estado WHERE IDFact=@IDFact", BDEXP_CLASS)
                sql_Command.Parameters.AddWithValue("@Estado", CStr(Estado))
                sql_Command.Parameters.AddWithValue("@IDFact", Num_Factura)
                sql_Command.ExecuteNonQuery()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Marks the stamp cancelled and keeps the provider's cancellation receipt (acuse).</summary>
    Public Function GuardarAcuseCancelacion(ByVal No_factura As String, ByVal Acuse As String) As Boolean
        ' Returns True only when an existing CFIDFACTURAS row was updated, so an invoice that was
        ' never stamped gives False. GuardarQRTimbre, by contrast, reports True either way.
        If AbrirDB() = False Then Return False
        Try
            If TIPCON = 1 Then
                Dim acc_command As New OleDb.OleDbCommand("UPDATE CFIDFACTURAS SET CanceladaCFID = '1', AcuseCancelacionCFID = ? WHERE IDFacturaCE = ?", DBACC_CLASS)
                acc_command.Parameters.AddWithValue("@Acuse", Acuse)
                acc_command.Parameters.AddWithValue("@IDFacturaCE", No_factura)
                Return acc_command.ExecuteNonQuery() > 0
            Else
                Dim sql_Command As New SqlClient.SqlCommand("UPDATE CFIDFACTURAS SET CanceladaCFID = '1', AcuseCancelacionCFID = @Acuse WHERE IDFacturaCE = @IDFacturaCE", BDEXP_CLASS)
                sql_Command.Parameters.AddWithValue("@Acuse", Acuse)
                sql_Command.Parameters.AddWithValue("@IDFacturaCE", No_factura)
                Return sql_Command.ExecuteNonQuery() > 0
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
