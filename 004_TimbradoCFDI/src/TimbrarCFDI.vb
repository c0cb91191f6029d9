' Drives a Windows form that stamps and cancels CFDI invoices in a batch. On load it needs
' Iniciar_RED to succeed and Cargar_Confi to fill the issuer data, credentials and certificate
' paths from the configuration table; only then does it fill the grid. The stamp button runs
' Timbrar_Cancelar_Facturas, which walks the checked grid rows. A status of 1 goes to
' Generar_Timbrado_Factura and a status of 4 goes to CancelarFACTURA. Both hand the work to
' Facturacion_Timbre_CFDI, move the invoice's status through CLASS_DATOS, and report progress
' through the shared counters and the message box.
Imports System
Imports System.Data
Imports System.IO

Public Class TimbrarCFDI

    ''' <summary>
    ''' Count the stamping or cancelling outcomes of the current batch. Timbrar_Cancelar_Facturas
    ''' resets them at the start of each run, and Contador_label increments them.
    ''' </summary>
    Dim contador_Correctos As Integer = 0
    Dim contador_InCorrectos As Integer = 0
    ''' <summary>
    ''' Holds the toggle state of the select-all button. Each click flips it and writes it into the
    ''' check cell of every row.
    ''' </summary>
    Dim SeleccionarTodas As Boolean = False
    ''' <summary>
    ''' Sent to Facturacion_Timbre_CFDI on every stamp and cancel call. On load it also sets the
    ''' initial state of chk_produccion.
    ''' </summary>
    Dim Produccion As Boolean = True
    Dim GenerarPDFInvoice As Boolean = False
    Dim GuardarQRcomoImagen As Boolean = False
    Dim DireccionCERTIFICADOS As String
    Dim pathCERTIFICADO As String
    Dim pathLlavePrivada As String
    Dim ContraseñaLlavePrivada As String
    ''' <summary>
    ''' This field and the other credential and path fields are filled only by Cargar_Confi, so they
    ''' stay empty if the form is used before configuration loads.
    ''' </summary>
    Dim ID_CLIENTE_INTEGRADOR As String = ""
    Dim PFX_Path As String = ""
    Dim PFX_PSW As String = ""

    Dim Path_Guardar_Archivos As String = ""
    Dim UsuarioInvoice As String = ""
    Dim ContraseñaInvoice = ""

    ' Datos de la Empresa Emisor
    Public RFCEmisorCFID As String
    Public NombreEMP As String
    Public CalleEMP As String
    Public NoExtEMP As String
    Public NoIntEMP As String
    Public ColoniaEMP As String
    Public MunicipioEMP As String
    Public EstadoEMP As String
    Public PaisEMP As String
    Public CPEMP As String
    Public REGIMENEMP As String
    Public SERIEAEMP As String


    ''' <summary>
    ''' The order of steps matters. The checkboxes first mirror the field defaults, then the network
    ''' start and the configuration load must both succeed or the application exits, and only then
    ''' is the grid filled.
    ''' </summary>
    Private Sub TimbrarCFDI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chk_GenerarPDFInvoice.Checked = GenerarPDFInvoice
        chk_produccion.Checked = Produccion
        chk_guardarQR.Checked = GuardarQRcomoImagen


        If Not Iniciar_RED() Then
            MsgBox("No se puede iniciar el modulo de Timbrado.", MsgBoxStyle.Critical)
            Application.Exit()
            Exit Sub
        End If

        If Not Cargar_Confi() Then
            Application.Exit()
            Exit Sub
        End If

        LlenarGrid()

    End Sub
    ''' <summary>
    ''' Reads only the first row of the configuration table, so any further rows are ignored.
    ''' </summary>
    Private Function Cargar_Confi() As Boolean
        Dim CLASS_DATOS As New CLASS_DATOS
        Dim dtbl As New DataTable
        dtbl = CLASS_DATOS.Cargar_Configuraciones

        ' An empty table means there are no settings at all. The caller exits the application when
        ' this returns False.
        If dtbl.Rows.Count = 0 Then
            MsgBox("Ocurrio un error al cargar las configuraciones, Favor de contactarse con Soporte.", MsgBoxStyle.Critical)
            Return False
        End If

        Try
            UsuarioInvoice = dtbl.Rows(0)("CuentaEmisor").ToString
            ContraseñaInvoice = dtbl.Rows(0)("PasswordEmisor").ToString
            pathCERTIFICADO = dtbl.Rows(0)("PathCertificado").ToString
            pathLlavePrivada = dtbl.Rows(0)("PathKEY").ToString
            ContraseñaLlavePrivada = dtbl.Rows(0)("PassSAT").ToString

            PFX_Path = dtbl.Rows(0)("PathPFX").ToString
            PFX_PSW = dtbl.Rows(0)("PassPFX").ToString

            RFCEmisorCFID = dtbl.Rows(0)("RFCEmisor").ToString
            NombreEMP = dtbl.Rows(0)("NombreEMP").ToString
            CalleEMP = dtbl.Rows(0)("CalleEMP").ToString
            NoExtEMP = dtbl.Rows(0)("NoExtEMP").ToString
            NoIntEMP = dtbl.Rows(0)("NoIntEMP").ToString
            ColoniaEMP = dtbl.Rows(0)("ColoniaEMP").ToString
            MunicipioEMP = dtbl.Rows(0)("MunicipioEMP").ToString
            EstadoEMP = dtbl.Rows(0)("EstadoEMP").ToString
            PaisEMP = dtbl.Rows(0)("PaisEMP").ToString
            CPEMP = dtbl.Rows(0)("CPEMP").ToString
            SERIEAEMP = dtbl.Rows(0)("SerieA").ToString
            REGIMENEMP = dtbl.Rows(0)("RegimenA").ToString

            Path_Guardar_Archivos = dtbl.Rows(0)("PathGuardarArchivos").ToString
            ID_CLIENTE_INTEGRADOR = dtbl.Rows(0)("ID_Cliente").ToString

            ' The issuer RFC, the account and the account password are the only values that are
            ' required. Certificate, PFX and save-path values may be empty here and are checked
            ' later, or not at all.
            If RFCEmisorCFID = "" Or UsuarioInvoice = "" Or ContraseñaInvoice = "" Then
                MsgBox("Favor de Situar las Configuraciones", MsgBoxStyle.Information)
                Return False
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Binds the invoices to stamp as the grid source, after CLASS_GRID adds a check column. That
    ''' is why cell 0 is read as the selection flag everywhere else. Errors are swallowed and
    ''' reported only through the return value.
    ''' </summary>
    Private Function LlenarGrid() As Boolean
        Dim obj_datos As New CLASS_DATOS
        Dim CLASS_GRID As New CLASS_GRID

        Try

            dgv_facturas.DataSource = CLASS_GRID.Agregar_Columna_Check(obj_datos.ObtenerFacturas_a_Timbrar)

            CLASS_GRID.FORMATO_FACTURA_CFDI(dgv_facturas)
            dgv_facturas.AutoResizeRows()
            dgv_facturas.AutoResizeColumns()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btn_Sel_Todas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Sel_Todas.Click
        If SeleccionarTodas = False Then
            SeleccionarTodas = True
            btn_Sel_Todas.Text = "Deseleccionar Todas"
        Else
            SeleccionarTodas = False
            btn_Sel_Todas.Text = "Seleccionar Todas"
        End If
        ' Overwrites every row's check cell with the new state, including rows the user checked by
        ' hand.
        For Each Row As DataGridViewRow In dgv_facturas.Rows
            Row.Cells(0).Value = SeleccionarTodas
        Next
    End Sub

    ''' <summary>
    ''' Disposing the form closes it without any confirmation.
    ''' </summary>
    Private Sub btn_salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salir.Click
        Me.Dispose()
        Exit Sub
    End Sub

    Private Sub btn_timbrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_timbrar.Click

        ' The save directory is checked before anything runs, because the XML and PDF paths stored
        ' with each stamp are built from it.
        If Path_Guardar_Archivos = "" Then
            MsgBox("No has seleccionado la ruta para guardar tus XML y PDF, ve a configuraciones de Facturacion en FentaTec.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Not Directory.Exists(Path_Guardar_Archivos) Then
            MsgBox("El directorio especificado para guardar los archivos XML y PDF no existe, Favor de Verificarlo", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Both buttons stay disabled while the batch runs, so the user cannot start a second run
        ' or close the form mid-batch. The empty Catch makes sure they are re-enabled even if the
        ' batch throws.
        btn_salir.Enabled = False
        btn_timbrar.Enabled = False
        Try
            Timbrar_Cancelar_Facturas()
        Catch ex As Exception

        End Try


        btn_timbrar.Enabled = True
        btn_salir.Enabled = True

    End Sub

    ''' <summary>
    ''' Appends a line to the message box and scrolls it to the end. The Refresh calls force a
    ''' repaint, because the batch loop runs on the UI thread and would otherwise show nothing until
    ''' it finishes.
    ''' </summary>
    Private Sub Lbl_Estatus_mensaje(ByVal Mensaje As String)
        Try
            Dim txt As String = txt_mensajes.Text

            If txt = "" Then
                txt_mensajes.Text = Mensaje
            Else
                txt_mensajes.Text = txt + vbCrLf + Mensaje
            End If

            txt_mensajes.SelectionStart = Len(txt_mensajes.Text)
            txt_mensajes.ScrollToCaret()

            txt_mensajes.Refresh()
            Me.Refresh()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The total shown is the count of all grid rows, checked or not. For example, with 10 rows,
    ''' after 3 successes and 1 failure the labels read 3, 1 and 10.
    ''' </summary>
    Private Sub Contador_label(ByVal correcto As Boolean)
        Try
            If correcto = True Then
                contador_Correctos = contador_Correctos + 1
            Else
                contador_InCorrectos = contador_InCorrectos + 1
            End If
            lbl_correctos.Text = contador_Correctos
            lbl_fallidos.Text = contador_InCorrectos
            lbl_totales.Text = dgv_facturas.Rows.Count
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Timbrar_Cancelar_Facturas()
        Dim totalRows As Integer

        ' With no rows, only a notice is logged and the counters and progress bar are left
        ' untouched.
        If dgv_facturas.Rows.Count = 0 Then
            Lbl_Estatus_mensaje("//////////////////// Actualmente no hay facturas que timbrar o cancelar \\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")
            btn_salir.Enabled = True
            Exit Sub
        Else
            totalRows = dgv_facturas.Rows.Count
            ' The bar's maximum is the full row count, but its value advances only for checked
            ' rows. With 10 rows and 4 checked, the run ends with the bar at 4 of 10.
            ProgressBar1.Maximum = totalRows
            ProgressBar1.Value = 0
            contador_Correctos = 0
            contador_InCorrectos = 0
            Lbl_Estatus_mensaje("//////////////////// Iniciando Proceso de Timbrado y Cancelación \\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")

            Dim contadorProgreso As Integer

            For Each Row As DataGridViewRow In dgv_facturas.Rows

                ' Cell 10 holds the row's status: "1" means stamp and "4" means cancel. A checked
                ' row with any other status still advances the progress bar but is not counted as
                ' either success or failure.
                If Row.Cells(0).Value = True Then
                    contadorProgreso = contadorProgreso + 1
                    If Row.Cells(10).Value.ToString.Trim = "1" Then
                        If Generar_Timbrado_Factura(Row.Cells(1).Value.ToString.Trim) Then
                            Contador_label(True)
                        Else
                            Contador_label(False)
                        End If

                    ElseIf Row.Cells(10).Value.ToString.Trim = "4" Then
                        ' Cell 1 is the invoice number and cell 12 is the UUID to cancel. The
                        ' issuer RFC comes from configuration, not from the row.
                        If CancelarFACTURA(Row.Cells(1).Value.ToString.Trim, Row.Cells(12).Value.ToString.Trim, RFCEmisorCFID) Then
                            Contador_label(True)
                        Else
                            Contador_label(False)
                        End If

                    End If

                End If

                ProgressBar1.Value = contadorProgreso

                Me.Refresh()

            Next

            Lbl_Estatus_mensaje("//////////////////// Finalizo Proceso de Timbrado y Cancelación \\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\")

            ' The summary is read back from the labels, so it reflects whatever Contador_label
            ' last wrote.
            Lbl_Estatus_mensaje("Completados: " & lbl_correctos.Text)
            Lbl_Estatus_mensaje("Fallidos: " & lbl_fallidos.Text)
            Lbl_Estatus_mensaje("Totales: " & lbl_totales.Text)

            Try
                ' Reloads the grid from the database, so the list now shows the statuses changed
                ' during the run.
                LlenarGrid()
            Catch ex As Exception

            End Try

            btn_salir.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Builds a Facturacion_Timbre_CFDI request from the invoice header row, its concept lines and
    ''' the configured issuer data, then verifies and stamps it. The invoice's status moves to 2
    ''' when stamping succeeds and to 3 when verification or stamping fails. Loading errors or
    ''' property-setting errors return False without changing the status.
    ''' </summary>
    Private Function Generar_Timbrado_Factura(ByVal No_factura As String) As Boolean
        Dim FacturasTimbre_clase As New Facturacion_Timbre_CFDI
        Dim CLASS_DATOS As New CLASS_DATOS
        Dim NuevoFolio As Long
        Dim Qr() As Byte
        Dim Cadena_Original, Sello_CFD, NumCertificadoEmisor, NumCertificadoSAT, UUID_CFDI, Sello_XSLT, CertificadoSAT, SelloSAT, Mensaje_PAC, Mensaje_PAC_error, Mensaje_Verificacion As String
        Dim FechaCFDI As Date

        If No_factura = "" Then Return False

        Lbl_Estatus_mensaje("////////////////////////////////////////////////////////////")
        Lbl_Estatus_mensaje("Iniciando Timbrado de factura: " & No_factura)

        Dim DTBL_Facturas As New DataTable
        Dim DTBL_Conceptos As New DataTable

        Try
            ' The header is read by column position from here on, so the column order of
            ' ObtenerDatos_de_Factura must not change.
            DTBL_Facturas = CLASS_DATOS.ObtenerDatos_de_Factura(No_factura)
            DTBL_Conceptos = CLASS_DATOS.ObtenerConceptos_Factura(No_factura)
        Catch ex As Exception
            Lbl_Estatus_mensaje(ex.Message)
            Return False
        End Try


        If DTBL_Facturas.Rows.Count = 0 Then
            Lbl_Estatus_mensaje("No se pudo obtener el registro de la factura")
            Return False
        End If


        Try
            Dim NumeroPAgos As String = "Pago en una sola exhibición"

            FacturasTimbre_clase.ID_Integrador = ID_CLIENTE_INTEGRADOR
            FacturasTimbre_clase.Produccion = Produccion
            FacturasTimbre_clase.NombreCFDI = No_factura  ' es el nombre del archivo de la factura
            FacturasTimbre_clase.RutaCFDIArchivos = Path_Guardar_Archivos   ' donde se guardara el pdf y xml

            FacturasTimbre_clase.GenerarPDF_Default = GenerarPDFInvoice
            FacturasTimbre_clase.Guardar_QR_Default = GuardarQRcomoImagen      ' Valor Boleano para guardar QR en archivo png dentro de la ruta especifica

            FacturasTimbre_clase.UsuarioInvoice = UsuarioInvoice
            FacturasTimbre_clase.ContraseñaInvoice = ContraseñaInvoice

            FacturasTimbre_clase.Path_Empresa_Certificado = pathCERTIFICADO
            FacturasTimbre_clase.Path_Empresa_LlavePrivada = pathLlavePrivada
            FacturasTimbre_clase.Empresa_Contraseña_LlavePrivada = ContraseñaLlavePrivada
            FacturasTimbre_clase.Fecha_de_Factura = DTBL_Facturas.Rows(0).Item(21)

            FacturasTimbre_clase.TBL_Conceptos = DTBL_Conceptos

            ' Starts from the default text and replaces it with the cheque number when there is
            ' one. A transfer reference is added on a new line after whatever is already there.
            ' For cheque 123 and transfer 456 the result is "Cheque:123" followed by
            ' "Transferencia: 456".
            Dim ListaPagos As String = "NO IDENTIFICADO"

            If Not DTBL_Facturas.Rows(0).Item(44).ToString.Trim = "" Then
                ListaPagos = "Cheque:" & DTBL_Facturas.Rows(0).Item(44).ToString.Trim
            End If

            If Not DTBL_Facturas.Rows(0).Item(45).ToString.Trim = "" Then
                If ListaPagos = "" Then
                    ListaPagos = "Transferencia: " & DTBL_Facturas.Rows(0).Item(45).ToString.Trim
                Else
                    ListaPagos = ListaPagos & vbCrLf & "Transferencia: " & DTBL_Facturas.Rows(0).Item(45).ToString.Trim
                End If
            End If

            FacturasTimbre_clase.Num_Cuenta_Pago = ListaPagos


            ' Built from header columns 38 and 39, the same columns used below for the receiver's
            ' municipality and state. For example, Monterrey and Nuevo León give "Monterrey, Nuevo
            ' León".
            FacturasTimbre_clase.Lugar_Expedicion = DTBL_Facturas.Rows(0).Item(38).ToString.Trim & ", " & DTBL_Facturas.Rows(0).Item(39).ToString.Trim
            FacturasTimbre_clase.Metodo_Pago = DTBL_Facturas.Rows(0).Item(26).ToString.Trim

            FacturasTimbre_clase.Tipo_Comprobante = "ingreso"

            ' Only a "1" in column 12 marks dollars; any other value, including empty, is sent as
            ' pesos.
            If DTBL_Facturas.Rows(0).Item(12).ToString.Trim = "1" Then
                FacturasTimbre_clase.Tipo_Moneda = "Dolares"
            Else : FacturasTimbre_clase.Tipo_Moneda = "Pesos"
            End If

            FacturasTimbre_clase.Forma_Pago = NumeroPAgos


            FacturasTimbre_clase.Serie = SERIEAEMP
            ' A new folio is drawn for every stamping attempt, before verification. A negative
            ' value aborts with a message box, and the invoice's status is not changed.
            NuevoFolio = CLASS_DATOS.TraerNuevoFolio()
            If NuevoFolio < 0 Then
                MsgBox("El folio no es correcto", MsgBoxStyle.Critical)
                Return False
            Else
                FacturasTimbre_clase.Folio = NuevoFolio.ToString   ' traer nuevo folio
            End If

            FacturasTimbre_clase.Total = DTBL_Facturas.Rows(0).Item(10).ToString.Trim
            FacturasTimbre_clase.Subtotal = DTBL_Facturas.Rows(0).Item(8).ToString.Trim
            FacturasTimbre_clase.Descuento = DTBL_Facturas.Rows(0).Item(7).ToString.Trim

            FacturasTimbre_clase.TipoCambio = DTBL_Facturas.Rows(0).Item(27).ToString.Trim

            FacturasTimbre_clase.Emisor_RazonSocial = NombreEMP
            FacturasTimbre_clase.Emisor_RFC = RFCEmisorCFID
            FacturasTimbre_clase.Emisor_CodigoPostal = CPEMP
            FacturasTimbre_clase.Emisor_Pais = PaisEMP
            FacturasTimbre_clase.Emisor_Estado = EstadoEMP
            FacturasTimbre_clase.Emisor_Municipio = MunicipioEMP
            FacturasTimbre_clase.Emisor_Colonia = ColoniaEMP
            FacturasTimbre_clase.Emisor_NoInterioir = NoIntEMP
            FacturasTimbre_clase.Emisor_NoExterior = NoExtEMP
            FacturasTimbre_clase.Emisor_Calle = CalleEMP
            FacturasTimbre_clase.Emisor_Localidad = ""
            FacturasTimbre_clase.Emisor_Referencia = ""
            FacturasTimbre_clase.Emisor_RegimenFiscal = REGIMENEMP
            FacturasTimbre_clase.EmisorExpedidoEn_CodigoPostal = CPEMP
            FacturasTimbre_clase.EmisorExpedidoEn_Pais = PaisEMP
            FacturasTimbre_clase.EmisorExpedidoEn_Estado = EstadoEMP
            FacturasTimbre_clase.EmisorExpedidoEn_Municipio = MunicipioEMP
            FacturasTimbre_clase.EmisorExpedidoEn_Colonia = ColoniaEMP
            FacturasTimbre_clase.EmisorExpedidoEn_NoInterioir = NoIntEMP
            FacturasTimbre_clase.EmisorExpedidoEn_NoExterior = NoExtEMP
            FacturasTimbre_clase.EmisorExpedidoEn_Calle = CalleEMP
            FacturasTimbre_clase.EmisorExpedidoEn_Localidad = ""
            FacturasTimbre_clase.EmisorExpedidoEn_Referencia = ""
            FacturasTimbre_clase.Receptor_RazonSocial = DTBL_Facturas.Rows(0).Item(29).ToString.Trim
            FacturasTimbre_clase.Receptor_RFC = DTBL_Facturas.Rows(0).Item(31).ToString.Trim
            FacturasTimbre_clase.Receptor_CodigoPostal = DTBL_Facturas.Rows(0).Item(37).ToString.Trim
            FacturasTimbre_clase.Receptor_Pais = DTBL_Facturas.Rows(0).Item(40).ToString.Trim
            FacturasTimbre_clase.Receptor_Estado = DTBL_Facturas.Rows(0).Item(39).ToString.Trim
            FacturasTimbre_clase.Receptor_Municipio = DTBL_Facturas.Rows(0).Item(38).ToString.Trim
            FacturasTimbre_clase.Receptor_Colonia = DTBL_Facturas.Rows(0).Item(36).ToString.Trim
            FacturasTimbre_clase.Receptor_NoInterioir = DTBL_Facturas.Rows(0).Item(34).ToString.Trim
            FacturasTimbre_clase.Receptor_NoExterior = DTBL_Facturas.Rows(0).Item(33).ToString.Trim
            FacturasTimbre_clase.Receptor_Calle = DTBL_Facturas.Rows(0).Item(32).ToString.Trim
            FacturasTimbre_clase.Receptor_Localidad = ""
            FacturasTimbre_clase.Receptor_Referencia = ""
            FacturasTimbre_clase.ImpuestosTrasladados_Importe = DTBL_Facturas.Rows(0).Item(9).ToString.Trim
            ' The transferred tax is always IVA at a fixed rate of 16. The amount itself comes
            ' from column 9, and no retained taxes are sent.
            FacturasTimbre_clase.ImpuestosTrasladados_TASA = 16

            FacturasTimbre_clase.ImpuestosTrasladados_TipoImpuesto = "IVA"

            FacturasTimbre_clase.ImpuestosRetenidos_Importe = 0
            FacturasTimbre_clase.ImpuestosRetenidos_TipoImpuesto = ""

        Catch ex As Exception
            Lbl_Estatus_mensaje(ex.Message)
            Return False
        End Try

        ' ' ' ' ' ' ' Proceso de Timbrado ' ' ' ' ' ' ' ' ' 
        Cadena_Original = ""
        Sello_XSLT = ""
        Sello_CFD = ""
        SelloSAT = ""
        CertificadoSAT = ""
        NumCertificadoEmisor = ""
        NumCertificadoSAT = ""
        UUID_CFDI = ""
        Qr = Nothing
        Mensaje_PAC = ""
        Mensaje_PAC_error = ""
        Mensaje_Verificacion = ""


        Lbl_Estatus_mensaje("Esperando Respuesta del PAC...")

        ' Verification runs locally before the PAC is contacted. If it fails, only its message is
        ' logged and the invoice moves to status 3.
        If (FacturasTimbre_clase.Verificar_DATOS(Mensaje_Verificacion)) Then

            If (FacturasTimbre_clase.TimbrarCFDI(Cadena_Original, Sello_XSLT, FechaCFDI, Sello_CFD, SelloSAT, CertificadoSAT, NumCertificadoEmisor, NumCertificadoSAT, UUID_CFDI, Mensaje_PAC, Qr, Mensaje_PAC_error)) Then

                Lbl_Estatus_mensaje(Mensaje_PAC)

                ' ' ' ' leer los archivos y meter en un dato para la base de datos ' ' ' '
                Dim xml_CFD, xml_cadena As New System.Xml.XmlDocument

                ' A parse failure here is only logged. Saving the stamp data continues regardless.
                Try
                    xml_CFD.LoadXml(Cadena_Original)
                    xml_cadena.LoadXml(Sello_XSLT)
                Catch ex As Exception
                    Lbl_Estatus_mensaje(ex.Message)
                End Try


                ' These paths are built by plain concatenation, so they assume the configured
                ' folder ends with a separator. For example, C:\Facturas\ and F100 give
                ' C:\Facturas\F100.xml.
                Dim file_saved_XML As String = Path_Guardar_Archivos & No_factura & ".xml"
                Dim File_Saved_PDF As String = Path_Guardar_Archivos & No_factura & ".pdf"


                ' The stamp date is passed in two parameter positions. If this save fails, the
                ' user is warned but the method still counts the stamp as done.
                If Not CLASS_DATOS.GuardarDatosFacturacion(No_factura, SERIEAEMP, NuevoFolio, FechaCFDI, "", Cadena_Original.ToString, SelloSAT, FechaCFDI, CertificadoSAT, NumCertificadoSAT, UUID_CFDI, NumCertificadoEmisor, Sello_CFD, File_Saved_PDF, file_saved_XML) Then
                    MsgBox("EL timbre se genero, mas no se ha guardado en la base de datos.")
                Else

                    Dim classDatosQR As New CLASS_DATOS
                    Try
                        ' The QR image is stored only when the stamp data was saved, and any error
                        ' storing it is ignored.
                        classDatosQR.GuardarQRTimbre(Qr, No_factura)
                    Catch ex As Exception

                    End Try

                End If


                Try
                    ' The status moves to 2 after every successful stamp, whether or not the
                    ' database save worked. A failure to update the status is ignored, and the
                    ' method still returns True.
                    CLASS_DATOS.MoverEstatusFacturaCFDI(No_factura, 2)
                Catch ex As Exception

                End Try
                Return True
            Else
                Lbl_Estatus_mensaje(Mensaje_PAC)
                Try
                    CLASS_DATOS.MoverEstatusFacturaCFDI(No_factura, 3) ' Mover a fallido temporal
                Catch ex As Exception

                End Try

                Return False
            End If

        Else

            Lbl_Estatus_mensaje(Mensaje_Verificacion)

            Try
                CLASS_DATOS.MoverEstatusFacturaCFDI(No_factura, 3) ' Mover a fallido temporal
            Catch ex As Exception

            End Try
            Return False

        End If

    End Function

    ''' <summary>
    ''' Reads a text file completely, then deletes it. If the read fails it returns an empty string;
    ''' if only the delete fails, the read text is still returned.
    ''' </summary>
    Private Function leer_log(ByVal Ruta_Archivo As String) As String
        Try
            Dim oRead As IO.StreamReader
            Dim mensaje As String
            ' The reader is closed before deleting, because the file cannot be removed while it is
            ' still open.
            oRead = New IO.StreamReader(Ruta_Archivo)
            mensaje = oRead.ReadToEnd()
            oRead.Close()

            Try
                My.Computer.FileSystem.DeleteFile(Ruta_Archivo)

            Catch ex As Exception

            End Try

            Return mensaje

        Catch ex As Exception
            Return ""
        End Try


    End Function

    Private Function CancelarFACTURA(ByVal No_factura As String, ByVal UUID As String, ByVal Emisor_RFC As String) As Boolean

        Dim CLASS_DATOS As New CLASS_DATOS

        ' Any empty argument aborts before any message is logged or the status is touched.
        If No_factura = "" Then Return False
        If Emisor_RFC = "" Then Return False
        If UUID = "" Then Return False


        Lbl_Estatus_mensaje("////////////////////////////////////////////////////////////")
        Lbl_Estatus_mensaje("Cancelando Factura: " & No_factura & " - UUID: " & UUID)

        Dim FacturasTimbre_clase As New Facturacion_Timbre_CFDI
        Dim mensaje_Error As String = ""
        Dim acuse As New Xml.XmlDocument

        ' Only the environment flag is set on the object. Credentials and the PFX path and
        ' password are passed straight to CancelarFactura.
        FacturasTimbre_clase.Produccion = Produccion

        Lbl_Estatus_mensaje("Esperando respuesta para cancelación de UUID: " & UUID)

        If (FacturasTimbre_clase.CancelarFactura(UUID, UsuarioInvoice, ContraseñaInvoice, Emisor_RFC, acuse, mensaje_Error, PFX_Path, PFX_PSW)) Then
            Try
                ' Status 5 is set after a confirmed cancellation. Storing the receipt happens
                ' separately, so a receipt save failure is only logged and the method still
                ' returns True.
                CLASS_DATOS.MoverEstatusFacturaCFDI(No_factura, 5)
            Catch ex As Exception

            End Try

            If CLASS_DATOS.GuardarAcuseCancelacion(No_factura, acuse.InnerXml.ToString) Then
                Lbl_Estatus_mensaje("UUID: " & UUID & ", cancelado correctamente")
            Else
                Lbl_Estatus_mensaje("UUID: " & UUID & ", cancelado correctamente, mas no se ha podido actualizar en la base de datos")
            End If
            Return True
        Else
            Try
                ' Status 6 records that the cancellation failed. The error text returned by the
                ' call is logged after the status update is attempted.
                CLASS_DATOS.MoverEstatusFacturaCFDI(No_factura, 6)
            Catch ex As Exception

            End Try
            Lbl_Estatus_mensaje(mensaje_Error & " - No se ha podido cancelar")
            Return False
        End If

    End Function

End Class
