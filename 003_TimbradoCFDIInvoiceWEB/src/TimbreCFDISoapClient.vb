
''' <summary>
''' A client proxy for a SOAP timbrado and cancellation service, built on the WCF ClientBase over
''' the TimbreCFDISoap contract declared at the end of the file. Most operations come in two forms.
''' One form takes a request object and forwards it straight to the channel. The other takes loose
''' arguments, packs them into that request object, calls back through the interface and returns
''' only the single result member of the response. The remaining operations (cancelaCFDI_PEM,
''' obtieneNumeroCertificadoPAC, obtieneFecha, cancelaSAT, cancelaSATPruebas) take their parameters
''' directly and have no request wrapper. EnumCancelado is an XML-serializable status enumeration in
''' the same namespace the contract uses.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class TimbreCFDISoapClient
    Inherits System.ServiceModel.ClientBase(Of TimbreCFDISoap)
    Implements TimbreCFDISoap
    
    ''' <summary>
    ''' With no arguments, WCF looks for the one client endpoint in configuration whose contract is
    ''' "InvoiceWEB.TimbreCFDISoap". It throws when there is no such endpoint or when there are
    ''' several.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The name selects one of several configured endpoints for this contract, which avoids the
    ''' ambiguity of the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' Binding and behaviours still come from the named configuration entry, but the address given
    ''' here replaces the configured one, so the same settings can target another server.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Nothing is read from configuration here; the caller supplies the binding and address
    ''' completely.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Message-contract form: the request object already holds the header and body members, and
    ''' Channel is the proxy that ClientBase opens on first use. After a communication failure the
    ''' client faults and must be replaced rather than reused.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function ObtenerCFDI(ByVal request As ObtenerCFDIRequest) As ObtenerCFDIResponse Implements TimbreCFDISoap.ObtenerCFDI
        Return MyBase.Channel.ObtenerCFDI(request)
    End Function
    
    ''' <summary>
    ''' Convenience form: the four arguments become an ObtenerCFDIRequest, and the caller receives
    ''' only the acuse, not the response wrapper.
    ''' </summary>
    Public Function ObtenerCFDI(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xmlComprobante As String) As IOAcuseTimbradoCfdi
        Dim inValue As ObtenerCFDIRequest = New ObtenerCFDIRequest()
        inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
        inValue.nombreUsuario = nombreUsuario
        inValue.contrasena = contrasena
        inValue.xmlComprobante = xmlComprobante
        ' The cast to the interface dispatches to the Implements member above, which takes the
        ' request object, so this overload never calls itself.
        Dim retVal As ObtenerCFDIResponse = CType(Me,TimbreCFDISoap).ObtenerCFDI(inValue)
        ' Only ObtenerCFDIResult is kept; anything else the response carries is dropped.
        Return retVal.ObtenerCFDIResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function ObtenerTFD(ByVal request As ObtenerTFDRequest) As ObtenerTFDResponse Implements TimbreCFDISoap.ObtenerTFD
        Return MyBase.Channel.ObtenerTFD(request)
    End Function
    
    ''' <summary>
    ''' Same packing as ObtenerCFDI and the same IOAcuseTimbradoCfdi return type; only the request
    ''' and response types, and so the SOAP action, differ.
    ''' </summary>
    Public Function ObtenerTFD(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xmlComprobante As String) As IOAcuseTimbradoCfdi
        Dim inValue As ObtenerTFDRequest = New ObtenerTFDRequest()
        inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
        inValue.nombreUsuario = nombreUsuario
        inValue.contrasena = contrasena
        inValue.xmlComprobante = xmlComprobante
        Dim retVal As ObtenerTFDResponse = CType(Me,TimbreCFDISoap).ObtenerTFD(inValue)
        Return retVal.ObtenerTFDResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function ObtenerCFDIPrueba(ByVal request As ObtenerCFDIPruebaRequest) As ObtenerCFDIPruebaResponse Implements TimbreCFDISoap.ObtenerCFDIPrueba
        Return MyBase.Channel.ObtenerCFDIPrueba(request)
    End Function
    
    ''' <summary>
    ''' The Prueba variants fill a member named usuario, not nombreUsuario as the non-Prueba calls
    ''' do, so each call must use its own request type's member names.
    ''' </summary>
    Public Function ObtenerCFDIPrueba(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal usuario As String, ByVal contrasena As String, ByVal xmlComprobante As String) As IOAcuseTimbradoCfdi
        Dim inValue As ObtenerCFDIPruebaRequest = New ObtenerCFDIPruebaRequest()
        inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
        inValue.usuario = usuario
        inValue.contrasena = contrasena
        inValue.xmlComprobante = xmlComprobante
        Dim retVal As ObtenerCFDIPruebaResponse = CType(Me,TimbreCFDISoap).ObtenerCFDIPrueba(inValue)
        Return retVal.ObtenerCFDIPruebaResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function ObtenerTFDPrueba(ByVal request As ObtenerTFDPruebaRequest) As ObtenerTFDPruebaResponse Implements TimbreCFDISoap.ObtenerTFDPrueba
        Return MyBase.Channel.ObtenerTFDPrueba(request)
    End Function
    
    ''' <summary>
    ''' Mirrors ObtenerCFDIPrueba, but builds an ObtenerTFDPruebaRequest and unwraps
    ''' ObtenerTFDPruebaResult.
    ''' </summary>
    Public Function ObtenerTFDPrueba(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal usuario As String, ByVal contrasena As String, ByVal xmlComprobante As String) As IOAcuseTimbradoCfdi
        Dim inValue As ObtenerTFDPruebaRequest = New ObtenerTFDPruebaRequest()
        inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
        inValue.usuario = usuario
        inValue.contrasena = contrasena
        inValue.xmlComprobante = xmlComprobante
        Dim retVal As ObtenerTFDPruebaResponse = CType(Me,TimbreCFDISoap).ObtenerTFDPrueba(inValue)
        Return retVal.ObtenerTFDPruebaResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function cancelaCFDI(ByVal request As cancelaCFDIRequest) As cancelaCFDIResponse Implements TimbreCFDISoap.cancelaCFDI
        Return MyBase.Channel.cancelaCFDI(request)
    End Function
    
    ''' <summary>
    ''' Cancellation with a PFX: rfcEmisor, the listaUuid array, the Base64 PFX text and its
    ''' password are copied into the request unchanged, and the array reference is passed as is
    ''' rather than copied. The result is an IOAcuseCancelacion instead of a timbrado acuse.
    ''' </summary>
    Public Function cancelaCFDI(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal pfxBase64 As String, ByVal contrasenaPfx As String) As IOAcuseCancelacion
        Dim inValue As cancelaCFDIRequest = New cancelaCFDIRequest()
        inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
        inValue.nombreUsuario = nombreUsuario
        inValue.contrasena = contrasena
        inValue.rfcEmisor = rfcEmisor
        inValue.listaUuid = listaUuid
        inValue.pfxBase64 = pfxBase64
        inValue.contrasenaPfx = contrasenaPfx
        Dim retVal As cancelaCFDIResponse = CType(Me,TimbreCFDISoap).cancelaCFDI(inValue)
        Return retVal.cancelaCFDIResult
    End Function
    
    ''' <summary>
    ''' This operation has no request wrapper and no SoapHeaderAplicativoGratuito argument. Its six
    ''' parameters go to the channel as direct message parts, with a certificate and a PEM key in
    ''' Base64 in place of a PFX and password.
    ''' </summary>
    Public Function cancelaCFDI_PEM(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal cerBase64 As String, ByVal keyPemBase64 As String) As IOAcuseCancelacion Implements TimbreCFDISoap.cancelaCFDI_PEM
        Return MyBase.Channel.cancelaCFDI_PEM(nombreUsuario, contrasena, rfcEmisor, listaUuid, cerBase64, keyPemBase64)
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function cancelaCFDIPruebas(ByVal request As cancelaCFDIPruebasRequest) As cancelaCFDIPruebasResponse Implements TimbreCFDISoap.cancelaCFDIPruebas
        Return MyBase.Channel.cancelaCFDIPruebas(request)
    End Function
    
    ''' <summary>
    ''' Same fields and packing as cancelaCFDI; only the request type, result member and SOAP action
    ''' differ.
    ''' </summary>
    Public Function cancelaCFDIPruebas(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal pfxBase64 As String, ByVal contrasenaPfx As String) As IOAcuseCancelacion
        Dim inValue As cancelaCFDIPruebasRequest = New cancelaCFDIPruebasRequest()
        inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
        inValue.nombreUsuario = nombreUsuario
        inValue.contrasena = contrasena
        inValue.rfcEmisor = rfcEmisor
        inValue.listaUuid = listaUuid
        inValue.pfxBase64 = pfxBase64
        inValue.contrasenaPfx = contrasenaPfx
        Dim retVal As cancelaCFDIPruebasResponse = CType(Me,TimbreCFDISoap).cancelaCFDIPruebas(inValue)
        Return retVal.cancelaCFDIPruebasResult
    End Function
    
    ''' <summary>
    ''' The service's answer comes back as a raw string with no parsing or validation here.
    ''' </summary>
    Public Function obtieneNumeroCertificadoPAC() As String Implements TimbreCFDISoap.obtieneNumeroCertificadoPAC
        Return MyBase.Channel.obtieneNumeroCertificadoPAC
    End Function
    
    ''' <summary>
    ''' The value comes back as a string, not a DateTime, so any parsing and its format and culture
    ''' rules are up to the caller.
    ''' </summary>
    Public Function obtieneFecha() As String Implements TimbreCFDISoap.obtieneFecha
        Return MyBase.Channel.obtieneFecha
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function recuperaComprobanteXML(ByVal request As recuperaComprobanteXMLRequest) As recuperaComprobanteXMLResponse Implements TimbreCFDISoap.recuperaComprobanteXML
        Return MyBase.Channel.recuperaComprobanteXML(request)
    End Function
    
    ''' <summary>
    ''' Unlike the stamping calls, this one takes no SoapHeaderAplicativoGratuito. It sends the
    ''' document in a member named xml together with a referencia. id_cliente is a nullable Guid, so
    ''' Nothing is a valid value and is stored as is.
    ''' </summary>
    Public Function recuperaComprobanteXML(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xml As String, ByVal referencia As String, ByVal id_cliente As System.Nullable(Of System.Guid)) As IOAcuseTimbradoCfdi
        Dim inValue As recuperaComprobanteXMLRequest = New recuperaComprobanteXMLRequest()
        inValue.nombreUsuario = nombreUsuario
        inValue.contrasena = contrasena
        inValue.xml = xml
        inValue.referencia = referencia
        inValue.id_cliente = id_cliente
        Dim retVal As recuperaComprobanteXMLResponse = CType(Me,TimbreCFDISoap).recuperaComprobanteXML(inValue)
        Return retVal.recuperaComprobanteXMLResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function obtenerCFDIconReferencia(ByVal request As obtenerCFDIconReferenciaRequest) As obtenerCFDIconReferenciaResponse Implements TimbreCFDISoap.obtenerCFDIconReferencia
        Return MyBase.Channel.obtenerCFDIconReferencia(request)
    End Function
    
    ''' <summary>
    ''' Same argument set as recuperaComprobanteXML, except the document goes in xmlComprobante.
    ''' Both return the timbrado acuse type.
    ''' </summary>
    Public Function obtenerCFDIconReferencia(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xmlComprobante As String, ByVal referencia As String, ByVal id_cliente As System.Nullable(Of System.Guid)) As IOAcuseTimbradoCfdi
        Dim inValue As obtenerCFDIconReferenciaRequest = New obtenerCFDIconReferenciaRequest()
        inValue.nombreUsuario = nombreUsuario
        inValue.contrasena = contrasena
        inValue.xmlComprobante = xmlComprobante
        inValue.referencia = referencia
        inValue.id_cliente = id_cliente
        Dim retVal As obtenerCFDIconReferenciaResponse = CType(Me,TimbreCFDISoap).obtenerCFDIconReferencia(inValue)
        Return retVal.obtenerCFDIconReferenciaResult
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function obtenerInfoIntegrador(ByVal request As obtenerInfoIntegradorRequest) As obtenerInfoIntegradorResponse Implements TimbreCFDISoap.obtenerInfoIntegrador
        Return MyBase.Channel.obtenerInfoIntegrador(request)
    End Function
    
    ''' <summary>
    ''' Id_Cliente_Integrador may be Nothing. The unwrapped result is an InfoIntegrador rather than
    ''' an acuse.
    ''' </summary>
    Public Function obtenerInfoIntegrador(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal Id_Cliente_Integrador As System.Nullable(Of System.Guid)) As InfoIntegrador
        Dim inValue As obtenerInfoIntegradorRequest = New obtenerInfoIntegradorRequest()
        inValue.nombreUsuario = nombreUsuario
        inValue.contrasena = contrasena
        inValue.Id_Cliente_Integrador = Id_Cliente_Integrador
        Dim retVal As obtenerInfoIntegradorResponse = CType(Me,TimbreCFDISoap).obtenerInfoIntegrador(inValue)
        Return retVal.obtenerInfoIntegradorResult
    End Function
    
    ''' <summary>
    ''' The whole request travels as the xmlPeticionSAT string, which this client neither builds nor
    ''' checks.
    ''' </summary>
    Public Function cancelaSAT(ByVal usuario As String, ByVal contrasena As String, ByVal xmlPeticionSAT As String) As IOAcuseCancelacion Implements TimbreCFDISoap.cancelaSAT
        Return MyBase.Channel.cancelaSAT(usuario, contrasena, xmlPeticionSAT)
    End Function
    
    ''' <summary>
    ''' Same signature and pass-through as cancelaSAT, bound to a separate SOAP action.
    ''' </summary>
    Public Function cancelaSATPruebas(ByVal usuario As String, ByVal contrasena As String, ByVal xmlPeticionSAT As String) As IOAcuseCancelacion Implements TimbreCFDISoap.cancelaSATPruebas
        Return MyBase.Channel.cancelaSATPruebas(usuario, contrasena, xmlPeticionSAT)
    End Function
End Class

''' <summary>
''' XmlSerializer writes these members by name in the given namespace, so renaming a member changes
''' the text on the wire even though its number stays the same. The values run without gaps from 0
''' to 23.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Enum EnumCancelado As Integer
    
    NoValido = 0
    
    Cancelado = 1
    
    PreviamenteCancelado = 2
    
    NoCorrespondeAlEmisor = 3
    
    NoAplicableParaCancelacion = 4
    
    UUIDNoExiste = 5
    
    ''' <summary>
    ''' The digits in the NoIdentificado names do not match their values: NoIdentificado206 is 6 and
    ''' NoIdentificado210 is 10. Numeric comparisons must use the Integer value, not the number in
    ''' the name.
    ''' </summary>
    NoIdentificado206 = 6
    
    NoIdentificado207 = 7
    
    NoIdentificado208 = 8
    
    NoIdentificado209 = 9
    
    NoIdentificado210 = 10
    
    NoVerificado = 11
    
    UsuarioNoExiste = 12
    
    NoCumpleConEstandarXSD = 13
    
    SelloDelEmisorInvalido = 14
    
    CSDEmisorNoCorrespondeRFC = 15
    
    CSDEmisorRevocado = 16
    
    FechaEmisionFueraDeVigencia = 17
    
    CSDesFIEL = 18
    
    TimbrePrevio = 19
    
    CSDNoValidoPorSAT = 20
    
    FechaMayor72Horas = 21
    
    RFCSinValidesDeObligacion = 22
    
    FechaInferiorAEnero = 23
End Enum

''' <summary>
''' ConfigurationName is the contract string that configuration entries must use for the client
''' constructors to find their endpoint. Every operation uses XmlSerializer formatting with
''' SupportFaults, so fault details are read with the same serializer as the messages.
''' </summary>
<System.ServiceModel.ServiceContractAttribute(ConfigurationName:="InvoiceWEB.TimbreCFDISoap"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Interface TimbreCFDISoap
    
    ''' <summary>
    ''' Action must equal the SOAPAction the server dispatches on; changing it sends the call to a
    ''' different operation or to none. ReplyAction "*" accepts a reply whatever its action header.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerCFDI", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ObtenerCFDI(ByVal request As ObtenerCFDIRequest) As ObtenerCFDIResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerTFD", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ObtenerTFD(ByVal request As ObtenerTFDRequest) As ObtenerTFDResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerCFDIPrueba", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ObtenerCFDIPrueba(ByVal request As ObtenerCFDIPruebaRequest) As ObtenerCFDIPruebaResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerTFDPrueba", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ObtenerTFDPrueba(ByVal request As ObtenerTFDPruebaRequest) As ObtenerTFDPruebaResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaCFDI", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function cancelaCFDI(ByVal request As cancelaCFDIRequest) As cancelaCFDIResponse
    
    ''' <summary>
    ''' Without a request wrapper, WCF builds the message body from these parameter names, so
    ''' renaming a parameter changes the element names sent.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaCFDI_PEM", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function cancelaCFDI_PEM(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal cerBase64 As String, ByVal keyPemBase64 As String) As IOAcuseCancelacion
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaCFDIPruebas", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function cancelaCFDIPruebas(ByVal request As cancelaCFDIPruebasRequest) As cancelaCFDIPruebasResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/obtieneNumeroCertificadoPAC", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function obtieneNumeroCertificadoPAC() As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/obtieneFecha", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function obtieneFecha() As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/recuperaComprobanteXML", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function recuperaComprobanteXML(ByVal request As recuperaComprobanteXMLRequest) As recuperaComprobanteXMLResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/obtenerCFDIconReferencia", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function obtenerCFDIconReferencia(ByVal request As obtenerCFDIconReferenciaRequest) As obtenerCFDIconReferenciaResponse
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/obtenerInfoIntegrador", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function obtenerInfoIntegrador(ByVal request As obtenerInfoIntegradorRequest) As obtenerInfoIntegradorResponse
    
    ''' <summary>
    ''' Like cancelaCFDI_PEM, this takes plain parameters rather than a request object, and it
    ''' carries no header argument.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaSAT", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function cancelaSAT(ByVal usuario As String, ByVal contrasena As String, ByVal xmlPeticionSAT As String) As IOAcuseCancelacion
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaSATPruebas", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function cancelaSATPruebas(ByVal usuario As String, ByVal contrasena As String, ByVal xmlPeticionSAT As String) As IOAcuseCancelacion
End Interface
