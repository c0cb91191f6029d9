' Wraps a SOAP service for stamping and cancelling CFDI documents in a WCF client proxy.
' TimbreCFDISoapClient derives from ClientBase(Of TimbreCFDISoap), so the endpoint, binding and
' channel lifetime come from the base class and configuration. Most operations have two overloads.
' One takes a request object and forwards it unchanged to the channel. The other copies loose
' arguments into a new request object, sends it through that first overload, and returns only the
' result member of the reply. The obtenerInfoIntegrador request and response classes show how such
' message objects map to wrapped XML elements, and EnumCancelado names the integer cancellation
' status codes the service can report.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace InvoiceWEB
    
    ''' <summary>
    ''' Sent as a wrapped message: the three body members are written as child elements of an
    ''' obtenerInfoIntegrador element in the tempuri namespace, in the order given by each Order
    ''' value (0, 1, 2). Reordering those values changes the element order on the wire.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="obtenerInfoIntegrador", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class obtenerInfoIntegradorRequest
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public nombreUsuario As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public contrasena As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Id_Cliente_Integrador As System.Nullable(Of System.Guid)
        
        '''<remarks/>
        Public Sub New()
            ' Leaves every member at its default (Nothing), so the convenience overload in the
            ' client can fill the fields one by one before sending.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal Id_Cliente_Integrador As System.Nullable(Of System.Guid))
            ' Each parameter has the same name as a field, so the Me. prefix is what makes the
            ' assignments target the fields rather than the parameters themselves.
            MyBase.New
            Me.nombreUsuario = nombreUsuario
            Me.contrasena = contrasena
            ' Because this member is marked IsNullable, a Nothing value is written as an explicit
            ' nil element instead of being left out of the message.
            Me.Id_Cliente_Integrador = Id_Cliente_Integrador
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply side of obtenerInfoIntegrador: the single body member is read from inside an
    ''' obtenerInfoIntegradorResponse wrapper element, and the client overload hands only that
    ''' member back to callers.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="obtenerInfoIntegradorResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class obtenerInfoIntegradorResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public obtenerInfoIntegradorResult As InfoIntegrador
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal obtenerInfoIntegradorResult As InfoIntegrador)
            MyBase.New
            ' Only the result object is kept; nothing else from the reply body is mapped into this
            ' class.
            Me.obtenerInfoIntegradorResult = obtenerInfoIntegradorResult
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class TimbreCFDISoapClient
        Inherits System.ServiceModel.ClientBase(Of TimbreCFDISoap)
        Implements TimbreCFDISoap
        
        '''<remarks/>
        Public Sub New()
            ' With no arguments, ClientBase looks up the endpoint configured for the contract name
            ' InvoiceWEB.TimbreCFDISoap in the application configuration.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' Picks one named endpoint element from configuration, for when more than one endpoint
            ' is configured for this contract.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' Takes the binding and behaviours from the named configuration entry but sends to the
            ' address given in the string, for example to point the same settings at a different
            ' server.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Same as the string overload, but the address is already an EndpointAddress object.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Uses no configuration at all: the caller must supply both a binding and an address
            ' built in code.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ObtenerCFDI(ByVal request As ObtenerCFDIRequest) As ObtenerCFDIResponse Implements TimbreCFDISoap.ObtenerCFDI
            ' Passes the request object straight to the channel, which opens on first use. Because
            ' the contract sets SupportFaults, a SOAP fault from the service surfaces as a
            ' FaultException here rather than as a result value.
            Return MyBase.Channel.ObtenerCFDI(request)
        End Function
        
        '''<remarks/>
        Public Function ObtenerCFDI(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xmlComprobante As String) As IOAcuseTimbradoCfdi
            ' Convenience form: the header object and the three strings are copied into a fresh
            ' request, so the caller never builds the message object directly.
            Dim inValue As ObtenerCFDIRequest = New ObtenerCFDIRequest()
            ' The header object rides inside the request message; passing Nothing here still
            ' produces a request, with the header left unset.
            inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            inValue.nombreUsuario = nombreUsuario
            inValue.contrasena = contrasena
            inValue.xmlComprobante = xmlComprobante
            ' The cast sends the call to the overload that implements the interface member, so
            ' both forms share one path to the channel.
            Dim retVal As ObtenerCFDIResponse = CType(Me,TimbreCFDISoap).ObtenerCFDI(inValue)
            ' Only the acknowledgement is returned; the response wrapper itself is discarded.
            Return retVal.ObtenerCFDIResult
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ObtenerTFD(ByVal request As ObtenerTFDRequest) As ObtenerTFDResponse Implements TimbreCFDISoap.ObtenerTFD
            ' Same forwarding pattern as ObtenerCFDI, but for the ObtenerTFD action.
            Return MyBase.Channel.ObtenerTFD(request)
        End Function
        
        '''<remarks/>
        Public Function ObtenerTFD(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xmlComprobante As String) As IOAcuseTimbradoCfdi
            ' Filled the same way as the ObtenerCFDI request: header, user name, password and
            ' comprobante XML.
            Dim inValue As ObtenerTFDRequest = New ObtenerTFDRequest()
            inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            inValue.nombreUsuario = nombreUsuario
            inValue.contrasena = contrasena
            inValue.xmlComprobante = xmlComprobante
            ' The reply type differs from ObtenerCFDI, but the value handed back has the same
            ' acknowledgement type.
            Dim retVal As ObtenerTFDResponse = CType(Me,TimbreCFDISoap).ObtenerTFD(inValue)
            Return retVal.ObtenerTFDResult
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ObtenerCFDIPrueba(ByVal request As ObtenerCFDIPruebaRequest) As ObtenerCFDIPruebaResponse Implements TimbreCFDISoap.ObtenerCFDIPrueba
            ' Forwards the request for the ObtenerCFDIPrueba action unchanged.
            Return MyBase.Channel.ObtenerCFDIPrueba(request)
        End Function
        
        '''<remarks/>
        Public Function ObtenerCFDIPrueba(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal usuario As String, ByVal contrasena As String, ByVal xmlComprobante As String) As IOAcuseTimbradoCfdi
            ' Unlike the non-Prueba forms, this request names its user field usuario, so the
            ' assignment below must use that name.
            Dim inValue As ObtenerCFDIPruebaRequest = New ObtenerCFDIPruebaRequest()
            inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            inValue.usuario = usuario
            inValue.contrasena = contrasena
            inValue.xmlComprobante = xmlComprobante
            ' Routed through the interface overload exactly as in ObtenerCFDI.
            Dim retVal As ObtenerCFDIPruebaResponse = CType(Me,TimbreCFDISoap).ObtenerCFDIPrueba(inValue)
            Return retVal.ObtenerCFDIPruebaResult
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ObtenerTFDPrueba(ByVal request As ObtenerTFDPruebaRequest) As ObtenerTFDPruebaResponse Implements TimbreCFDISoap.ObtenerTFDPrueba
            ' Forwards the request for the ObtenerTFDPrueba action unchanged.
            Return MyBase.Channel.ObtenerTFDPrueba(request)
        End Function
        
        '''<remarks/>
        Public Function ObtenerTFDPrueba(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal usuario As String, ByVal contrasena As String, ByVal xmlComprobante As String) As IOAcuseTimbradoCfdi
            ' Builds the request with the usuario field, matching ObtenerCFDIPrueba rather than
            ' ObtenerTFD.
            Dim inValue As ObtenerTFDPruebaRequest = New ObtenerTFDPruebaRequest()
            inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            inValue.usuario = usuario
            inValue.contrasena = contrasena
            inValue.xmlComprobante = xmlComprobante
            ' The returned acknowledgement has the same type as the non-Prueba stamping calls.
            Dim retVal As ObtenerTFDPruebaResponse = CType(Me,TimbreCFDISoap).ObtenerTFDPrueba(inValue)
            Return retVal.ObtenerTFDPruebaResult
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function cancelaCFDI(ByVal request As cancelaCFDIRequest) As cancelaCFDIResponse Implements TimbreCFDISoap.cancelaCFDI
            ' Forwards a cancellation request object to the cancelaCFDI action.
            Return MyBase.Channel.cancelaCFDI(request)
        End Function
        
        '''<remarks/>
        Public Function cancelaCFDI(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal pfxBase64 As String, ByVal contrasenaPfx As String) As IOAcuseCancelacion
            ' Cancellation needs more than stamping does: the issuer RFC, the list of UUIDs to
            ' cancel, and a PFX file with its password, all copied into the request.
            Dim inValue As cancelaCFDIRequest = New cancelaCFDIRequest()
            inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            inValue.nombreUsuario = nombreUsuario
            inValue.contrasena = contrasena
            inValue.rfcEmisor = rfcEmisor
            ' The array reference is stored as given, so an empty or Nothing array is sent to the
            ' service as it is.
            inValue.listaUuid = listaUuid
            ' The PFX is passed as a Base64 string together with its password, and both travel in
            ' the message body beside the account credentials.
            inValue.pfxBase64 = pfxBase64
            inValue.contrasenaPfx = contrasenaPfx
            Dim retVal As cancelaCFDIResponse = CType(Me,TimbreCFDISoap).cancelaCFDI(inValue)
            ' Returns a cancellation acknowledgement rather than the stamping acknowledgement used
            ' by the Obtener calls.
            Return retVal.cancelaCFDIResult
        End Function
        
        '''<remarks/>
        Public Function cancelaCFDI_PEM(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal cerBase64 As String, ByVal keyPemBase64 As String) As IOAcuseCancelacion Implements TimbreCFDISoap.cancelaCFDI_PEM
            ' Has no request wrapper and no header argument: the six values go straight to the
            ' channel as separate parameters, with the certificate and PEM key each given as a
            ' Base64 string.
            Return MyBase.Channel.cancelaCFDI_PEM(nombreUsuario, contrasena, rfcEmisor, listaUuid, cerBase64, keyPemBase64)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function cancelaCFDIPruebas(ByVal request As cancelaCFDIPruebasRequest) As cancelaCFDIPruebasResponse Implements TimbreCFDISoap.cancelaCFDIPruebas
            ' Forwards the request object for the cancelaCFDIPruebas action.
            Return MyBase.Channel.cancelaCFDIPruebas(request)
        End Function
        
        '''<remarks/>
        Public Function cancelaCFDIPruebas(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal pfxBase64 As String, ByVal contrasenaPfx As String) As IOAcuseCancelacion
            ' Built field for field like cancelaCFDI, with the same PFX-based parameters.
            Dim inValue As cancelaCFDIPruebasRequest = New cancelaCFDIPruebasRequest()
            inValue.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            inValue.nombreUsuario = nombreUsuario
            inValue.contrasena = contrasena
            inValue.rfcEmisor = rfcEmisor
            inValue.listaUuid = listaUuid
            inValue.pfxBase64 = pfxBase64
            inValue.contrasenaPfx = contrasenaPfx
            Dim retVal As cancelaCFDIPruebasResponse = CType(Me,TimbreCFDISoap).cancelaCFDIPruebas(inValue)
            ' The unwrapped acknowledgement has the same type as the one from cancelaCFDI.
            Return retVal.cancelaCFDIPruebasResult
        End Function
        
        '''<remarks/>
        Public Function obtieneNumeroCertificadoPAC() As String Implements TimbreCFDISoap.obtieneNumeroCertificadoPAC
            ' Takes no input and returns the service's answer as a plain string.
            Return MyBase.Channel.obtieneNumeroCertificadoPAC
        End Function
        
        '''<remarks/>
        Public Function obtieneFecha() As String Implements TimbreCFDISoap.obtieneFecha
            ' The answer comes back as a string, not a DateTime, so any parsing into a date is up
            ' to the caller.
            Return MyBase.Channel.obtieneFecha
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function recuperaComprobanteXML(ByVal request As recuperaComprobanteXMLRequest) As recuperaComprobanteXMLResponse Implements TimbreCFDISoap.recuperaComprobanteXML
            ' Forwards the request object for the recuperaComprobanteXML action.
            Return MyBase.Channel.recuperaComprobanteXML(request)
        End Function
        
        '''<remarks/>
        Public Function recuperaComprobanteXML(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xml As String, ByVal referencia As String, ByVal id_cliente As System.Nullable(Of System.Guid)) As IOAcuseTimbradoCfdi
            ' Unlike the Obtener and cancela forms, this overload takes no header argument and
            ' sets only the five fields below.
            Dim inValue As recuperaComprobanteXMLRequest = New recuperaComprobanteXMLRequest()
            inValue.nombreUsuario = nombreUsuario
            inValue.contrasena = contrasena
            inValue.xml = xml
            inValue.referencia = referencia
            ' id_cliente is optional: Nothing leaves the Guid unset in the request.
            inValue.id_cliente = id_cliente
            Dim retVal As recuperaComprobanteXMLResponse = CType(Me,TimbreCFDISoap).recuperaComprobanteXML(inValue)
            ' Returns the same acknowledgement type as the stamping operations.
            Return retVal.recuperaComprobanteXMLResult
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function obtenerCFDIconReferencia(ByVal request As obtenerCFDIconReferenciaRequest) As obtenerCFDIconReferenciaResponse Implements TimbreCFDISoap.obtenerCFDIconReferencia
            ' Forwards the request object for the obtenerCFDIconReferencia action.
            Return MyBase.Channel.obtenerCFDIconReferencia(request)
        End Function
        
        '''<remarks/>
        Public Function obtenerCFDIconReferencia(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xmlComprobante As String, ByVal referencia As String, ByVal id_cliente As System.Nullable(Of System.Guid)) As IOAcuseTimbradoCfdi
            ' Carries a caller-chosen reference string and an optional client Guid beside the
            ' comprobante XML, with no header argument.
            Dim inValue As obtenerCFDIconReferenciaRequest = New obtenerCFDIconReferenciaRequest()
            inValue.nombreUsuario = nombreUsuario
            inValue.contrasena = contrasena
            inValue.xmlComprobante = xmlComprobante
            inValue.referencia = referencia
            inValue.id_cliente = id_cliente
            Dim retVal As obtenerCFDIconReferenciaResponse = CType(Me,TimbreCFDISoap).obtenerCFDIconReferencia(inValue)
            ' Only the acknowledgement from the reply is handed back.
            Return retVal.obtenerCFDIconReferenciaResult
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function obtenerInfoIntegrador(ByVal request As obtenerInfoIntegradorRequest) As obtenerInfoIntegradorResponse Implements TimbreCFDISoap.obtenerInfoIntegrador
            ' Forwards the message-contract request built from obtenerInfoIntegradorRequest.
            Return MyBase.Channel.obtenerInfoIntegrador(request)
        End Function
        
        '''<remarks/>
        Public Function obtenerInfoIntegrador(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal Id_Cliente_Integrador As System.Nullable(Of System.Guid)) As InfoIntegrador
            ' Uses the constructor with no arguments and then sets each field, which produces the
            ' same message as the three-argument constructor would.
            Dim inValue As obtenerInfoIntegradorRequest = New obtenerInfoIntegradorRequest()
            inValue.nombreUsuario = nombreUsuario
            inValue.contrasena = contrasena
            inValue.Id_Cliente_Integrador = Id_Cliente_Integrador
            Dim retVal As obtenerInfoIntegradorResponse = CType(Me,TimbreCFDISoap).obtenerInfoIntegrador(inValue)
            ' Returns the InfoIntegrador object from the response's only body member.
            Return retVal.obtenerInfoIntegradorResult
        End Function
        
        '''<remarks/>
        Public Function cancelaSAT(ByVal usuario As String, ByVal contrasena As String, ByVal xmlPeticionSAT As String) As IOAcuseCancelacion Implements TimbreCFDISoap.cancelaSAT
            ' Sends the credentials and an XML cancellation request as three separate parameters,
            ' with no wrapper object or header.
            Return MyBase.Channel.cancelaSAT(usuario, contrasena, xmlPeticionSAT)
        End Function
        
        '''<remarks/>
        Public Function cancelaSATPruebas(ByVal usuario As String, ByVal contrasena As String, ByVal xmlPeticionSAT As String) As IOAcuseCancelacion Implements TimbreCFDISoap.cancelaSATPruebas
            ' Same parameters and return type as cancelaSAT, routed to the cancelaSATPruebas
            ' action.
            Return MyBase.Channel.cancelaSATPruebas(usuario, contrasena, xmlPeticionSAT)
        End Function
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")>  _
    Public Enum EnumCancelado As Integer
        
        '''<remarks/>
        NoValido = 0
        
        '''<remarks/>
        Cancelado = 1
        
        '''<remarks/>
        PreviamenteCancelado = 2
        
        '''<remarks/>
        NoCorrespondeAlEmisor = 3
        
        '''<remarks/>
        NoAplicableParaCancelacion = 4
        
        '''<remarks/>
        UUIDNoExiste = 5
        
        '''<remarks/>
        NoIdentificado206 = 6
        
        '''<remarks/>
        NoIdentificado207 = 7
        
        '''<remarks/>
        NoIdentificado208 = 8
        
        '''<remarks/>
        NoIdentificado209 = 9
        
        '''<remarks/>
        NoIdentificado210 = 10
        
        '''<remarks/>
        NoVerificado = 11
        
        '''<remarks/>
        UsuarioNoExiste = 12
        
        '''<remarks/>
        NoCumpleConEstandarXSD = 13
        
        '''<remarks/>
        SelloDelEmisorInvalido = 14
        
        '''<remarks/>
        CSDEmisorNoCorrespondeRFC = 15
        
        '''<remarks/>
        CSDEmisorRevocado = 16
        
        '''<remarks/>
        FechaEmisionFueraDeVigencia = 17
        
        '''<remarks/>
        CSDesFIEL = 18
        
        '''<remarks/>
        TimbrePrevio = 19
        
        '''<remarks/>
        CSDNoValidoPorSAT = 20
        
        '''<remarks/>
        FechaMayor72Horas = 21
        
        '''<remarks/>
        RFCSinValidesDeObligacion = 22
        
        '''<remarks/>
        FechaInferiorAEnero = 23
    End Enum
    
    '''<remarks/>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="InvoiceWEB.TimbreCFDISoap"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface TimbreCFDISoap
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerCFDI", ReplyAction:="*")>  _
        Function ObtenerCFDI(ByVal request As ObtenerCFDIRequest) As ObtenerCFDIResponse
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerTFD", ReplyAction:="*")>  _
        Function ObtenerTFD(ByVal request As ObtenerTFDRequest) As ObtenerTFDResponse
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerCFDIPrueba", ReplyAction:="*")>  _
        Function ObtenerCFDIPrueba(ByVal request As ObtenerCFDIPruebaRequest) As ObtenerCFDIPruebaResponse
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ObtenerTFDPrueba", ReplyAction:="*")>  _
        Function ObtenerTFDPrueba(ByVal request As ObtenerTFDPruebaRequest) As ObtenerTFDPruebaResponse
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaCFDI", ReplyAction:="*")>  _
        Function cancelaCFDI(ByVal request As cancelaCFDIRequest) As cancelaCFDIResponse
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaCFDI_PEM", ReplyAction:="*")>  _
        Function cancelaCFDI_PEM(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal cerBase64 As String, ByVal keyPemBase64 As String) As IOAcuseCancelacion
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaCFDIPruebas", ReplyAction:="*")>  _
        Function cancelaCFDIPruebas(ByVal request As cancelaCFDIPruebasRequest) As cancelaCFDIPruebasResponse
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/obtieneNumeroCertificadoPAC", ReplyAction:="*")>  _
        Function obtieneNumeroCertificadoPAC() As String
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/obtieneFecha", ReplyAction:="*")>  _
        Function obtieneFecha() As String
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/recuperaComprobanteXML", ReplyAction:="*")>  _
        Function recuperaComprobanteXML(ByVal request As recuperaComprobanteXMLRequest) As recuperaComprobanteXMLResponse
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/obtenerCFDIconReferencia", ReplyAction:="*")>  _
        Function obtenerCFDIconReferencia(ByVal request As obtenerCFDIconReferenciaRequest) As obtenerCFDIconReferenciaResponse
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/obtenerInfoIntegrador", ReplyAction:="*")>  _
        Function obtenerInfoIntegrador(ByVal request As obtenerInfoIntegradorRequest) As obtenerInfoIntegradorResponse
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaSAT", ReplyAction:="*")>  _
        Function cancelaSAT(ByVal usuario As String, ByVal contrasena As String, ByVal xmlPeticionSAT As String) As IOAcuseCancelacion
        
        '''<remarks/>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/cancelaSATPruebas", ReplyAction:="*")>  _
        Function cancelaSATPruebas(ByVal usuario As String, ByVal contrasena As String, ByVal xmlPeticionSAT As String) As IOAcuseCancelacion
    End Interface
    
End Namespace
