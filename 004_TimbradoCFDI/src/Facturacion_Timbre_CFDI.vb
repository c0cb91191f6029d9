Imports System.IO
Imports SynoNor.COM
Imports System.Xml
Imports System.Windows.Forms

Imports System.Xml.XPath
Imports System.Xml.Serialization

Public Class Facturacion_Timbre_CFDI


    'Esta son las Propiedades que especifica el archivo de configuración
#Region "Propiedades Esenciales del TimbradoCFDI"

    '--> Esta ruta siempre queda fija pues la dll la usara 
    Private RutaBase As String = Application.StartupPath & "\CFDI\"
    Public ID_Integrador As String = ""
    ''' <summary>
    ''' Also selects the production or test cancellation endpoint in CancelarFactura.
    ''' </summary>
    Public Produccion As Boolean = False 'False PRUEBAS - TRUE PRODUCCION
    ''' <summary>
    ''' Also the base name of the log file and the QR image, not only the XML.
    ''' </summary>
    Public NombreCFDI As String 'Nombre del XML a Generar
    ''' <summary>
    ''' Concatenated directly with NombreCFDI when saving the QR image, so it must end with a path
    ''' separator. For example, "D:\Facturas\" plus "A4" gives "D:\Facturas\A4.jpg".
    ''' </summary>
    Public RutaCFDIArchivos As String 'Ruta en donde guardara el CFDI (XML), pdf (CFDI en PDF), jpg (QR CODE)
    Public GenerarPDF_Default As Boolean = False
    Public Guardar_QR_Default As Boolean = False
    Public UsuarioInvoice As String = ""
    Public ContraseñaInvoice As String = ""
    Public Path_Empresa_Certificado As String = ""
    Public Path_Empresa_LlavePrivada As String = ""
    Public Empresa_Contraseña_LlavePrivada As String = ""
#End Region

    'Aqui van los compos tipicos de la empresa a la que le haremos la factura 

    Public Fecha_de_Factura As Date 'Siempre va empezar con datetimenow
    ''' <summary>
    ''' Read by position only, so column order matters: 0 through 5 are all used by AplicarConcepto,
    ''' with 3 as quantity and 4 as unit value. Must be set before Verificar_DATOS or TimbrarCFDI;
    ''' if it is Nothing, the Rows access throws.
    ''' </summary>
    Public TBL_Conceptos As DataTable  'Campo para almacenar todos los conceptos


    Public Num_Cuenta_Pago As String  'Campo de cuenta de pago se usa para saber con cual se pago el importe
    Public Lugar_Expedicion As String  'Este campo es la sucursal desde donde se factura (puede ser el codigo postal)
    Public Metodo_Pago As String
    Public Tipo_Comprobante As String
    Public Tipo_Moneda As String
    Public Forma_Pago As String
    Public Serie As String
    Public Folio As String
    Public Total As Decimal
    Public Subtotal As Decimal
    Public Descuento As Decimal
    Public TipoCambio As String
    Public Emisor_RazonSocial As String
    Public Emisor_RFC As String
    Public Emisor_CodigoPostal As String
    Public Emisor_Pais As String
    Public Emisor_Estado As String
    Public Emisor_Municipio As String
    Public Emisor_Colonia As String
    ''' <summary>
    ''' Not required by Verificar_DATOS; the same holds for the Localidad and Referencia fields of
    ''' every address.
    ''' </summary>
    Public Emisor_NoInterioir As String
    Public Emisor_NoExterior As String
    Public Emisor_Calle As String
    Public Emisor_Localidad As String
    Public Emisor_Referencia As String
    Public Emisor_RegimenFiscal As String
    Public EmisorExpedidoEn_CodigoPostal As String
    Public EmisorExpedidoEn_Pais As String
    Public EmisorExpedidoEn_Estado As String
    Public EmisorExpedidoEn_Municipio As String
    Public EmisorExpedidoEn_Colonia As String
    Public EmisorExpedidoEn_NoInterioir As String
    Public EmisorExpedidoEn_NoExterior As String
    Public EmisorExpedidoEn_Calle As String
    Public EmisorExpedidoEn_Localidad As String
    Public EmisorExpedidoEn_Referencia As String
    Public Receptor_RazonSocial As String
    Public Receptor_RFC As String
    Public Receptor_CodigoPostal As String
    Public Receptor_Pais As String
    Public Receptor_Estado As String
    Public Receptor_Municipio As String
    Public Receptor_Colonia As String
    Public Receptor_NoInterioir As String
    Public Receptor_NoExterior As String
    Public Receptor_Calle As String
    Public Receptor_Localidad As String
    Public Receptor_Referencia As String
    Public ImpuestosTrasladados_Importe As Decimal
    Public ImpuestosTrasladados_TASA As Decimal
    Public ImpuestosTrasladados_TipoImpuesto As String
    Public ImpuestosRetenidos_Importe As Decimal
    Public ImpuestosRetenidos_TipoImpuesto As String

    ''' <summary>
    ''' Reads the whole file into memory. File.ReadAllBytes throws if the path is missing or
    ''' unreadable, and this method does not catch it.
    ''' </summary>
    Public Function ConvertirPFXbase64(ByVal PathPFX As String) As String
        'En esta funcion solo se tiene que indicar la ruta en donde fue guardado el archivo PFX y retornara 
        'un objeto tipo string conteniendo en formato base64 el archivo, para poder timbrar la factura 
        'solo tenemos que llenar uno de los parametros que pide el metodo y en el otro seria un null (Nothing)
        Dim _ArchivoPfx As String

        '--> Aqui convertimos el archivo .pfx en cadena de texto base64string 
        _ArchivoPfx = Convert.ToBase64String(File.ReadAllBytes(PathPFX))

        'Retornamos el archivo 
        Return _ArchivoPfx

    End Function
    ''' <summary>
    ''' Returns True only when EnviarXML reports success. Verificar_DATOS is not called here, so
    ''' callers run it first if they want the blank-field checks.
    ''' </summary>
    Public Function TimbrarCFDI(ByRef XMLComprobante As String, ByRef XmlTfd As String, ByRef FechaTimbrado As Date, ByRef CadenaTFD As String, ByRef UUID As String, _
                                ByRef SelloCFD As String, ByRef SelloSAT As String, ByRef NoCert As String, ByRef NoCertificadoSAT As String, _
                                ByRef Mensaje_Status As String, ByRef IMG_QRCODE() As Byte, ByRef Ruta_LOG As String) As Boolean


        Try

            Dim Oly_Timbrado As New SynoNor.COM.TimbradoCfdi
            Dim Oly_QRCODE As New SynoNor.COM.QRCode 'Objeto para crear QR CODE


            'ASIGNACION DE VALORES DE CONFIGURACION ESENCIAL 

            Oly_Timbrado.RutaBase = RutaBase
            Oly_Timbrado.ModoProduccion = Produccion
            'Ajustes que se tienen en el XML de Salida
            Oly_Timbrado.NomenclaturaAplicarFormato = False
            Oly_Timbrado.NomenclaturaArchivoXMLGenerado = NombreCFDI & ".xml"

            'Configuración de carpetas donde se guardara el XML, PDF y QR CODE 
            Dim _RutaSalida(0) As String
            ' RutasDestino takes an array, but only one output folder is configured.
            _RutaSalida(0) = RutaCFDIArchivos

            'Definiendo la ruta para la plantilla del Timbre Fiscal Digital
            Dim RutaPlantilla As String = String.Empty
            ' Built from RutaBase, which comes from Application.StartupPath when the object is
            ' created. With StartupPath C:\App, this is
            ' C:\App\CFDI\Archivos\SAT\archivos\TFD\1.0\cadenaoriginal_TFD_1_0.xslt. It is only
            ' used after a successful stamp.
            RutaPlantilla = Oly_Timbrado.RutaBase & "Archivos\SAT\archivos\TFD\1.0\cadenaoriginal_TFD_1_0.xslt"

            'Configuracion de rutas
            Oly_Timbrado.RutasDestino(_RutaSalida)


            'CONFIGURACIONES DE LOG

            'Configuraciones de LOG y Carpetas de reportes
            'NOTA:
            'Si queremos ver el log entonces siempre pues ReadOnInitialize debe estar en TRUE
            Oly_Timbrado.BitGenerarLogEnArchivo = True
            'No vamos a usar bases de datos
            Oly_Timbrado.RutaArchivoLogFisico = Oly_Timbrado.RutaBase & "Logs"
            ' RutaArchivoLogFisico has no trailing separator, which is why the Ruta_LOG assignment
            ' below inserts "\" before the file name.
            Oly_Timbrado.RutaArchivosRDLC = Oly_Timbrado.RutaBase & "Reportes\GRIS_SIMPLE"

            '-->ELIMINAMOS LOG Y EL PDF 
            '---------------------------------------------------------------------------------------------------------------

            'Ajuste para que queden el LOG y NO elimine nada en pruebas 
            Oly_Timbrado.BitEliminarFuenteProcesoCorrecto = False 'Este parametro si se pone a True este se eliminara el LOG

            '-->NOMENCLATURA, FORMA DEL CFDI, PDF Y QR

            'EN ESTE LOTE DE PROPIEDADES, SE PUEDEN OMITIR EN CASO DE QUE YA NO QUIERAMOS LA GENERACIÓN
            'DEL PDF, INCLUSO DEL QR CODE

            'Opcional: Generar el PDF
            Oly_Timbrado.BitGenerarPDF = GenerarPDF_Default

            'Para el CFDI donde quede:ambiente para timbrar, si usaremos nuestros paerametros o de la BD
            'para el modo de pruebas o produccion del IOW Usuario, ContraseñaInvoice y ID_Integrador

            Oly_Timbrado.Id_Integrador = ID_Integrador

            ' CancelarFactura does not read these fields; it receives credentials as arguments.
            Oly_Timbrado.WsUsuario = UsuarioInvoice
            Oly_Timbrado.WsContraseña = ContraseñaInvoice

            'Ingresaremos los datos necesarios para extraer la información del certificado y llave privada
            Oly_Timbrado.SatRutaSatArchivoCer = Path_Empresa_Certificado
            ' Stamping signs with the .cer/.key pair and password held on this object.
            ' CancelarFactura instead takes a PFX path, a PFX password and its own service
            ' credentials as parameters.
            Oly_Timbrado.SatRutaArchivoKey = Path_Empresa_LlavePrivada
            Oly_Timbrado.SatContrasena = Empresa_Contraseña_LlavePrivada

            'We want to validate all the data before send to IOW (Smart feature)
            Oly_Timbrado.BitValidaAntesDeEnviar = True

            'CONSTRUCCION DEL XML 

            '>------------Aplicando El Comprobante---------------------------
            'Ejemplo: Aqui vamos a inliciar el encabezado del CFDI
            Oly_Timbrado.AplicarComprobante(Num_Cuenta_Pago, Lugar_Expedicion, Metodo_Pago, Tipo_Comprobante, Tipo_Moneda, Forma_Pago, Fecha_de_Factura, Serie, Folio, _
                                              FormatNumber(Total, 6), FormatNumber(Subtotal, 6), FormatNumber(Descuento, 6), TipoCambio)

            '>------------Aplicando al Emisor--------------------------------
            Oly_Timbrado.AplicarEmisor(Emisor_RazonSocial, Emisor_RFC)
            Oly_Timbrado.AplicarEmisorDomicilioFiscal(Emisor_CodigoPostal, Emisor_Pais, Emisor_Estado, Emisor_Municipio, Emisor_Colonia, Emisor_NoInterioir, Emisor_NoExterior, Emisor_Calle, Emisor_Localidad, Emisor_Referencia)
            Oly_Timbrado.AplicarEmisorRegimenFiscal(Emisor_RegimenFiscal)

            '>------------Aplicando al EmisorExpedidoEn------------------------
            Oly_Timbrado.AplicarEmisorExpedidoEn(EmisorExpedidoEn_CodigoPostal, EmisorExpedidoEn_Pais, EmisorExpedidoEn_Estado, EmisorExpedidoEn_Municipio, EmisorExpedidoEn_Colonia, EmisorExpedidoEn_NoInterioir, EmisorExpedidoEn_NoExterior, EmisorExpedidoEn_Calle, EmisorExpedidoEn_Localidad, EmisorExpedidoEn_Referencia)

            '>------------Aplicando al Receptor--------------------------------
            Oly_Timbrado.AplicarReceptor(Receptor_RazonSocial, Receptor_RFC)
            Oly_Timbrado.AplicarReceptorDomicilio(Receptor_CodigoPostal, Receptor_Pais, Receptor_Estado, Receptor_Municipio, Receptor_Colonia, Receptor_NoInterioir, Receptor_NoExterior, Receptor_Calle, Receptor_Localidad, Receptor_Referencia)

            '>-------------Aplicando Conceptos.
            '--> Aqui son todos los conceptos de la factura (Productos vendidos)

            Dim _Cantidad As Decimal
            Dim _UnitarioDecimal As Decimal

            For Each row As DataRow In TBL_Conceptos.Rows

                ' Cells are converted to Decimal implicitly. A DBNull or non-numeric cell throws,
                ' and the outer Catch turns that into Mensaje_Status with a False return, so one
                ' bad row stops the whole stamping.
                _Cantidad = row.Item(3) 'indice 3.> Cantidad
                _UnitarioDecimal = row.Item(4) 'indice 4.> SubTotal / Cantidad

                ' Column 0 goes through FormatNumber, which adds group separators, and then the
                ' commas are stripped. Under a comma-grouping culture, 1234.5 becomes
                ' "1,234.500000" and then "1234.500000". Columns 1 and 2 are trimmed, and column 5
                ' is passed as stored.
                Oly_Timbrado.AplicarConcepto(row.Item(5), Replace(FormatNumber(row.Item(0).ToString.Trim, 6), ",", ""), FormatNumber(_UnitarioDecimal, 6), row.Item(2).ToString.Trim, row.Item(1).ToString.Trim, FormatNumber(_Cantidad, 6))

            Next

            '>------------------------Aplicando impuestos Trasladados-------------------------------------------
            Oly_Timbrado.AplicarImpuestosTrasladados(FormatNumber(ImpuestosTrasladados_Importe, 6), ImpuestosTrasladados_TASA, ImpuestosTrasladados_TipoImpuesto)

            '>------------------------Aplicando Impuestos Retenidos ----------------------------------------------
            If ImpuestosRetenidos_Importe > 0 Then
                ' Retained taxes are added only when the amount is positive, matching the rule in
                ' Verificar_DATOS that requires their type only in that case. Transferred taxes
                ' are always applied, even at zero.
                Oly_Timbrado.AplicarImpuestosRetenidos(FormatNumber(ImpuestosRetenidos_Importe, 6), ImpuestosRetenidos_TipoImpuesto)
            End If


            '---------------------------------------------------------------------------------------------------------------
            '---------------------------------------------------------------------------------------------------------------

            'ENVIAMOS EL XML PARA TIMBRARLO 

            'Nomenclatura del Archivo LOG Fisico: "Nombre_año_mes_dia.txt"
            Dim FechaLOG As Date = Date.Now
            ' Month and day are not zero-padded, so month 3 day 5 gives "..._3_5.txt". Every
            ' stamping of the same NombreCFDI on the same day uses the same log file name.
            Dim NombreLOG As String = NombreCFDI & "_" & FechaLOG.Year & "_" & FechaLOG.Month & "_" & FechaLOG.Day & ".txt"
            Oly_Timbrado.NomenclaturaArchivoLogFisico = NombreLOG


            '>-------------PARAMETRO IMPORTANTE Validamos si tomara el XSLT local, en caso de timbrado o reporte rdlc 
            Oly_Timbrado.BitXsltLocal = False
            Oly_Timbrado.RutaArchivoXslt = Oly_Timbrado.RutaBase & "Archivos\"


            'Retornaremos la ruta del Log de errores
            Ruta_LOG = Oly_Timbrado.RutaArchivoLogFisico & "\" & NombreLOG

            'Verificamos si Realmente se Esta enviando el XML, pues estos retornan en formato de cadena de texto
            If Oly_Timbrado.EnviarXML() = True Then

                'Aqui si queremos imprimir o sea se timbro entonces pedimos el string 
                'Guardamos Archivos Recien Timbrados en sus respectivas Carpetas (El XML Se Gurada Automaticamente)


                '>-------------------Procesando el string del QR CODE-------------------

                Dim Delegado(1) 'Delegado que guardara el string y el byte array del QR Code
                'We perform a try and catch (We force everything to be ok, no exception raise)
                Try

                    ' Index 1 of the returned array is the image bytes. The empty Catch means a QR
                    ' failure leaves IMG_QRCODE as the caller passed it, skips the .jpg save, and
                    ' the method still reports success.
                    Delegado = Oly_QRCODE.imgQRCode(Oly_Timbrado.XMLComprobante)
                    IMG_QRCODE = Delegado(1)

                    If Guardar_QR_Default = True Then
                        Oly_QRCODE.GuardarQRCode(Delegado(1), RutaCFDIArchivos & NombreCFDI & ".jpg")
                    End If


                Catch ex As Exception
                End Try

                '>-------------------Guardar el Acuse de recepción Al estilo Fedex (SoloPDF sin XML)
                'Se Obtiene el código maquinable 
                XmlTfd = Oly_Timbrado.XmlTfd(Oly_Timbrado.XMLComprobante, RutaPlantilla)


                'Retornamos la fecha de Timbrado Pues no tiene memoria la DLL, y si deseamos saber la fecha de timbrado, pues estara almacenada en la BD Cuando se timbre
                Try
                    ' If reading the stamping date throws, the caller's FechaTimbrado keeps its
                    ' previous value.
                    FechaTimbrado = Oly_Timbrado.FechaTimbrado
                Catch ex As Exception

                End Try

                'De la propiedad TimbradoCFDI.XMLComprobante, de esta manera saveme el xml en donde quiera                      
                'Esta porpiedad se va llenando al timbrar el CFDI con la DLL desde el App (Winform o Mvc, mvvm, o lo que usted desee)
                '-->El comprobante de pago sin timbre fiscal no lo metemos pues el timbre es parte vital del xml es:  <cfdi:Complemento>TimbreDigita</cfdi:Complemento>
                XMLComprobante = Oly_Timbrado.XMLComprobante
                ' These outputs are written only after a successful EnviarXML. On failure or
                ' exception, every ByRef except Mensaje_Status and Ruta_LOG is left untouched.
                UUID = Oly_Timbrado.UUID
                SelloCFD = Oly_Timbrado.SelloCFD
                SelloSAT = Oly_Timbrado.SelloSAT
                CadenaTFD = Oly_Timbrado.CadenaOriginalTFD
                NoCert = Oly_Timbrado.NoCert
                NoCertificadoSAT = Oly_Timbrado.NoCertificadoSAT
                Mensaje_Status = "El proceso se completó con éxito"
                Return True

            Else
                'Handle error
                Mensaje_Status = "El proceso fallo, revisa el archivo Log... dentro de la carpeta Logs para verificar el error"
                Return False
            End If



        Catch ex As Exception

            'HAND MESSAGE
            Mensaje_Status = ex.Message
            ' Catches everything from property setup to sending, including bad concept rows and an
            ' unset TBL_Conceptos. Only the exception message reaches the caller.
            Return False

        End Try

    End Function

    'Extract QR Image From XML 
    Public Sub ExtractImageFromXML()
        Dim xmlDoc As New XmlDocument()
        xmlDoc.Load("C:\Users\UsuarioDemo\Desktop\Prueba\A4.xml")

        'Code to extract the image from a XML
        Dim Delegado(1) 'Delegado que guardara
        Dim Oly_QRCODE As New SynoNor.COM.QRCode
        Dim IMG_QRCODE() As Byte = Nothing

        Try

            Delegado = Oly_QRCODE.imgQRCode(xmlDoc.InnerXml)
            IMG_QRCODE = Delegado(1)

            'Save directly img
            If Guardar_QR_Default = True Then
                Oly_QRCODE.GuardarQRCode(Delegado(1), RutaCFDIArchivos & NombreCFDI & ".jpg")
            End If

        Catch ex As Exception

        End Try

        Dim Dt_Global As New CLASS_DATOS
        Dt_Global.GuardarQRTimbre(IMG_QRCODE, "10593") 'Parameter: _BinaryQR, UUID 


    End Sub

    '______________________________________________________________________________________________________
    'Cancelar factura 

    ''' <summary>
    ''' Forma sencilla de cancelar un timbre fiscal digital (CFDI) que muestran el proceso en cinco pasos
    ''' 
    ''' </summary>
    ''' <param name="Cancela_UsuarioInvoice">Para entrar al sistema como usuario valido, capturamos el usuario</param>
    ''' <param name="Cancela_ContraseñaInvoice">Para entrar al sistema como usuario valido, capturamos la contraseña</param>
    ''' <param name="Cancela_RFCEmisor">Indicamos el RFC de quien emite la cancelación, para que SynoNor verifique si es el emisor quien pide la cancelación.</param>
    ''' <param name="Cancela_UUID">Identificar plenamente cada CFDI timbrado. </param>
    Public Function CancelarFactura(ByVal Cancela_UUID As String, ByVal Cancela_UsuarioInvoice As String, ByVal Cancela_ContraseñaInvoice As String, _
                                    ByVal Cancela_RFCEmisor As String, ByRef XML_Acuse_Cancelacion As XmlDocument, ByRef MensajeCancelacion As String, ByVal PATH_PFX As String, ByVal PSW_PFX As String) As Boolean
        '>---------------------------------------------------------------------------------------------------------------------
        '   WEB SERVICE - CANCELAR  
        '>---------------------------------------------------------------------------------------------------------------------

        'INSTANCIAMOS OBJETO DE INVOICEWEB 
        Dim WebServiceInvoice As New InvoiceWEB.TimbreCFDISoapClient
        Dim AcuseInvoice As New InvoiceWEB.IOAcuseCancelacion
        Dim ListaDeUUIDs As New List(Of Guid) 'Lista de UUID, se puede agregar los que se quiren.
        Dim Encabezado As New InvoiceWEB.SoapHeaderAplicativoGratuito
        ' The Guid parse and the PFX read on the next lines run before the Try. A malformed UUID
        ' or a missing PFX file therefore throws to the caller instead of returning False with
        ' MensajeCancelacion set.
        ListaDeUUIDs.Add(New Guid(Cancela_UUID)) 'Añadimos UUID, se puede agregar muchos.
        Dim ArcivoBase64 As String = ""
        ArcivoBase64 = ConvertirPFXbase64(PATH_PFX)
        'Usamos el servico para cancelar
        Try

            ' Produccion picks the endpoint here just as it sets ModoProduccion when stamping.
            ' Production sends no SOAP header, and the test endpoint gets a new, unfilled
            ' SoapHeaderAplicativoGratuito.
            If Produccion = True Then
                AcuseInvoice = WebServiceInvoice.cancelaCFDI(Nothing, Cancela_UsuarioInvoice, Cancela_ContraseñaInvoice, Cancela_RFCEmisor, ListaDeUUIDs.ToArray, ArcivoBase64, PSW_PFX)
            Else
                AcuseInvoice = WebServiceInvoice.cancelaCFDIPruebas(Encabezado, Cancela_UsuarioInvoice, Cancela_ContraseñaInvoice, Cancela_RFCEmisor, ListaDeUUIDs.ToArray, ArcivoBase64, PSW_PFX)
            End If

        Catch ex As Exception
            MensajeCancelacion = ex.Message
            Return False
        End Try

        Dim CanceladaBien As Boolean = False


        'Cuando obtiene respuesta, validamos su acuse.
        'Note que el usuario puede ponernos mas de una UUID por eso retorna un arreglo 
        For Each cancelados As InvoiceWEB.ComprobanteCancelado In AcuseInvoice.ComprobantesCancelado

            ' MensajeCancelacion is overwritten for each returned entry, so with several UUIDs
            ' only the last entry's status survives. A status not listed in these Cases leaves the
            ' message as the caller passed it in.
            Select Case cancelados.Cancelado

                'The CFDI can cancel!! But we need to know if we can cancel it!!
                Case InvoiceWEB.EnumCancelado.CANCELADO
                    'Cancelado correctamente
                    'obtenemos acuse
                    Try
                        'Aqui guardamos o para un xmldocument obtenemos una instancia de un objeto seralizado a xmlstring
                        XML_Acuse_Cancelacion.LoadXml(AcuseInvoice.XmlAcuse)
                    Catch ex As Exception

                    End Try

                    ' Reached even if loading the acuse failed. The caller must pass an existing
                    ' XmlDocument, because a Nothing one makes LoadXml throw and the empty Catch
                    ' above discards that.
                    MensajeCancelacion = "Cancelado Correctamente"
                    CanceladaBien = True

                Case InvoiceWEB.EnumCancelado.PreviamenteCancelado
                    'Ya estaba cancelado
                    MensajeCancelacion = "UUID ya estaba cancelado"
                    CanceladaBien = False

                Case InvoiceWEB.EnumCancelado.NoCorrespondeAlEmisor
                    'No corresponde al emistor
                    MensajeCancelacion = "UUID no corresponde al emisor"
                    CanceladaBien = False

                Case InvoiceWEB.EnumCancelado.NoAplicableParaCancelacion
                    'El UUID no permite Cancelar
                    MensajeCancelacion = "UUID no aplica para cancelacion"
                    CanceladaBien = False

                Case InvoiceWEB.EnumCancelado.UUIDNOEXISTE
                    'UUID no existe
                    MensajeCancelacion = "UUID no existe"
                    CanceladaBien = False
            End Select

        Next
        Return CanceladaBien
        '>---------------------------------------------------------------------------------------------------------------------
    End Function

    'FUNCION QUE VALIDA TODAS LAS PROPIEDADES CORRECTAMENTE SE LLENEN
    Public Function Verificar_DATOS(ByRef Mensaje As String) As Boolean
        'Verificar si se han llenado correctamente las propiedades de la factura 

        Dim Validacion As Boolean = True

        ' In Visual Basic a Nothing string compares equal to "", so unset fields fail this check
        ' too. Whitespace-only values pass.
        If NombreCFDI = "" Then
            ' Messages are appended to whatever Mensaje already holds, separated by " / ".
            Mensaje &= "El NombreCFDI no debe ir en blanco / "
            Validacion = False
        End If

        If RutaCFDIArchivos = "" Then
            Mensaje &= "La RutaCFDIArchivos no debe ir en blanco / "
            Validacion = False
        End If

        If UsuarioInvoice = "" Then
            Mensaje &= "El UsuarioInvoice no debe ir en blanco / "
            Validacion = False
        End If

        If ContraseñaInvoice = "" Then
            Mensaje &= "La ContraseñaInvoice no debe ir en blanco / "
            Validacion = False
        End If


        If Path_Empresa_Certificado = "" Then
            Mensaje &= "El Path_Empresa_Certificado no debe ir en blanco / "
            Validacion = False
        End If

        If Path_Empresa_LlavePrivada = "" Then
            Mensaje &= "El Path_Empresa_LlavePrivada no debe ir en blanco / "
            Validacion = False
        End If

        If Empresa_Contraseña_LlavePrivada = "" Then
            Mensaje &= "La Empresa_Contraseña_LlavePrivada no debe ir en blanco / "
            Validacion = False
        End If

        ' No Try here: if TBL_Conceptos is Nothing, this throws instead of adding a message.
        If TBL_Conceptos.Rows.Count = 0 Then
            Mensaje &= "Debe haber almenos 1 concepto en la factura / "
            Validacion = False
        End If


        If Num_Cuenta_Pago = "" Then
            Mensaje &= "La Num_Cuenta_Pago no debe ir en blanco / "
            Validacion = False
        End If

        If Lugar_Expedicion = "" Then
            Mensaje &= "El Lugar_Expedicion no debe ir en blanco / "
            Validacion = False
        End If

        If Metodo_Pago = "" Then
            Mensaje &= "El Metodo_Pago no debe ir en blanco / "
            Validacion = False
        End If

        If Tipo_Comprobante = "" Then
            Mensaje &= "El Tipo_Comprobante no debe ir en blanco / "
            Validacion = False
        End If

        If Tipo_Moneda = "" Then
            Mensaje &= "El Tipo_Moneda no debe ir en blanco / "
            Validacion = False
        End If

        If Forma_Pago = "" Then
            Mensaje &= "La Forma_Pago no debe ir en blanco / "
            Validacion = False
        End If

        If Serie = "" Then
            Mensaje &= "La Serie no debe ir en blanco / "
            Validacion = False
        End If

        If Folio = "" Then
            Mensaje &= "El Folio no debe ir en blanco / "
            Validacion = False
        End If

        If TipoCambio = "" Then
            Mensaje &= "El TipoCambio no debe ir en blanco / "
            Validacion = False
        End If

        '>----------------------------------EMISOR


        If Emisor_RazonSocial = "" Then
            Mensaje &= "El Emisor_RazonSocial no debe ir en blanco / "
            Validacion = False
        End If

        If Emisor_RFC = "" Then
            Mensaje &= "El Emisor_RFC no debe ir en blanco / "
            Validacion = False
        End If

        If Emisor_CodigoPostal = "" Then
            Mensaje &= "El Emisor_CodigoPostal no debe ir en blanco / "
            Validacion = False
        End If

        If Emisor_Pais = "" Then
            Mensaje &= "El Emisor_Pais no debe ir en blanco / "
            Validacion = False
        End If

        If Emisor_Estado = "" Then
            Mensaje &= "El Emisor_Estado no debe ir en blanco / "
            Validacion = False
        End If

        If Emisor_Municipio = "" Then
            Mensaje &= "El Emisor_Municipio no debe ir en blanco / "
            Validacion = False
        End If

        If Emisor_Colonia = "" Then
            Mensaje &= "El Emisor_Colonia no debe ir en blanco / "
            Validacion = False
        End If

        If Emisor_NoExterior = "" Then
            Mensaje &= "El Emisor_NoExterior no debe ir en blanco / "
            Validacion = False
        End If

        If Emisor_Calle = "" Then
            Mensaje &= "El Emisor_Calle no debe ir en blanco / "
            Validacion = False
        End If

        If Emisor_RegimenFiscal = "" Then
            Mensaje &= "El Emisor_RegimenFiscal no debe ir en blanco / "
            Validacion = False
        End If

        '---------------EMISOR EXPEDIDO EN---------------------------------------------------------

        If EmisorExpedidoEn_CodigoPostal = "" Then
            Mensaje &= "El EmisorExpedidoEn_CodigoPostal no debe ir en blanco / "
            Validacion = False
        End If

        If EmisorExpedidoEn_Pais = "" Then
            Mensaje &= "El EmisorExpedidoEn_Pais no debe ir en blanco / "
            Validacion = False
        End If

        If EmisorExpedidoEn_Estado = "" Then
            Mensaje &= "El EmisorExpedidoEn_Estado no debe ir en blanco / "
            Validacion = False
        End If

        If EmisorExpedidoEn_Municipio = "" Then
            Mensaje &= "El EmisorExpedidoEn_Municipio no debe ir en blanco / "
            Validacion = False
        End If

        If EmisorExpedidoEn_Colonia = "" Then
            Mensaje &= "El EmisorExpedidoEn_Colonia no debe ir en blanco / "
            Validacion = False
        End If

        If EmisorExpedidoEn_NoExterior = "" Then
            Mensaje &= "El EmisorExpedidoEn_NoExterior no debe ir en blanco / "
            Validacion = False
        End If

        If EmisorExpedidoEn_Calle = "" Then
            Mensaje &= "El EmisorExpedidoEn_Calle no debe ir en blanco / "
            Validacion = False
        End If

        '__________________________________________RECEPTOR___________________________________________-

        If Receptor_RazonSocial = "" Then
            Mensaje &= "El Receptor_RazonSocial no debe ir en blanco / "
            Validacion = False
        End If

        If Receptor_RFC = "" Then
            Mensaje &= "El Receptor_RFC no debe ir en blanco / "
            Validacion = False
        End If

        If Receptor_CodigoPostal = "" Then
            Mensaje &= "El Receptor_CodigoPostal no debe ir en blanco / "
            Validacion = False
        End If

        If Receptor_Pais = "" Then
            Mensaje &= "El Receptor_Pais no debe ir en blanco / "
            Validacion = False
        End If

        If Receptor_Estado = "" Then
            Mensaje &= "El Receptor_Estado no debe ir en blanco / "
            Validacion = False
        End If

        If Receptor_Municipio = "" Then
            Mensaje &= "El Receptor_Municipio no debe ir en blanco / "
            Validacion = False
        End If

        If Receptor_Colonia = "" Then
            Mensaje &= "El Receptor_Colonia no debe ir en blanco / "
            Validacion = False
        End If

        If Receptor_NoExterior = "" Then
            Mensaje &= "El Receptor_NoExterior no debe ir en blanco / "
            Validacion = False
        End If

        If Receptor_Calle = "" Then
            Mensaje &= "El Receptor_Calle no debe ir en blanco / "
            Validacion = False
        End If

        '________________________________IMPUESTOS TRASLADADOS Y RETENIDOS___________________________________________________

        If ImpuestosTrasladados_TipoImpuesto = "" Then
            Mensaje &= "Los ImpuestosTrasladados_TipoImpuesto no debe ir en blanco / "
            Validacion = False
        End If

        'Si hay impuestos retenidos
        If ImpuestosRetenidos_Importe > 0 Then
            ' Required only when there is a retained amount, matching the condition used when
            ' building the XML.
            If ImpuestosRetenidos_TipoImpuesto = "" Then
                Mensaje &= "Los ImpuestosRetenidos_TipoImpuesto no debe ir en blanco / "
                Validacion = False
            End If
        End If

        ' Every check runs without stopping early, so Mensaje lists all blank fields at once.
        ' Amounts, interior numbers, localidad and referencia are never checked.
        Return Validacion

    End Function

End Class
