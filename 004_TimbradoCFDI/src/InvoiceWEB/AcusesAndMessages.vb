' Defines the data classes and SOAP message contracts that a client uses to call a remote invoice
' service. Three XML-serializable data classes (ComprobanteCancelado, IOAcuseCancelacion and
' IOAcuseTimbradoCfdi) hold what the service returns, and each raises PropertyChanged whenever a
' property is assigned. The remaining classes come in request/response pairs, one pair per service
' operation. A caller fills a request through its full constructor, and the serializer writes the
' body fields inside one wrapper element named after the operation, in their Order sequence. The
' reply is read back into the matching response class, whose single field holds either an
' IOAcuseTimbradoCfdi or, for the two cancellation operations, an IOAcuseCancelacion. No state is
' shared between instances, and the classes depend on each other only through the types of their
' fields.
Option Strict On
Option Explicit On


Namespace InvoiceWEB
    
    ''' <summary>
    ''' Holds one entry of a cancellation result, pairing a Guid with an EnumCancelado value. The
    ''' XmlType namespace must match the one the service uses, or the serializer will not recognise
    ''' the elements in the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ComprobanteCancelado
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Stays Guid.Empty until it is assigned, for example when a reply leaves out the UUID
        ''' element.
        ''' </summary>
        Private uUIDField As System.Guid
        
        ''' <summary>
        ''' Holds the EnumCancelado member whose numeric value is zero until it is assigned, so an
        ''' absent element cannot be told apart from that member.
        ''' </summary>
        Private canceladoField As EnumCancelado
        
        ''' <summary>
        ''' Order 0 here and Order 1 on Cancelado fix the element sequence, so UUID must come before
        ''' Cancelado in the XML; swapping the values changes the wire format.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property UUID() As System.Guid
            Get
                Return Me.uUIDField
            End Get
            Set
                Me.uUIDField = value
                ' Raised after the field is stored, so a handler that reads UUID sees the new
                ' value. It fires on every assignment, including one that repeats the current
                ' value and each assignment the serializer makes while reading a reply.
                Me.RaisePropertyChanged("UUID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Cancelado() As EnumCancelado
            Get
                Return Me.canceladoField
            End Get
            Set
                Me.canceladoField = value
                Me.RaisePropertyChanged("Cancelado")
            End Set
        End Property
        
        ''' <summary>
        ''' Declaring the event creates the hidden delegate field PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Copies the delegate into a local before testing it, so a handler removed on another
        ''' thread between the test and the call cannot cause a NullReferenceException. With no
        ''' subscribers it does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Not binds more loosely than Is in VB, so this reads as Not (propertyChanged Is
            ' Nothing): true only when at least one handler is attached.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Result of the cancellation operations: the acknowledgement text together with one
    ''' ComprobanteCancelado for each invoice the service reports on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class IOAcuseCancelacion
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Kept as raw text; nothing in this class parses or checks the acknowledgement XML.
        ''' </summary>
        Private xmlAcuseField As String
        
        ''' <summary>
        ''' Stays Nothing until it is assigned, so callers should test for Nothing before looping
        ''' over the entries.
        ''' </summary>
        Private comprobantesCanceladoField() As ComprobanteCancelado
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property XmlAcuse() As String
            Get
                Return Me.xmlAcuseField
            End Get
            Set
                Me.xmlAcuseField = value
                Me.RaisePropertyChanged("XmlAcuse")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes one wrapper element that contains a child for each ComprobanteCancelado,
        ''' instead of repeating the entries directly under the parent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Order:=1)>  _
        Public Property ComprobantesCancelado() As ComprobanteCancelado()
            Get
                Return Me.comprobantesCanceladoField
            End Get
            Set
                Me.comprobantesCanceladoField = value
                ' Only replacing the whole array raises the notification. Changing an element
                ' inside the existing array raises no event on this object.
                Me.RaisePropertyChanged("ComprobantesCancelado")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same null-safe copy-then-invoke pattern as in ComprobanteCancelado; each class keeps its
        ''' own handler list.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Result shared by six of the response classes: an XML document and an acknowledgement, both
    ''' carried as plain strings with Xml written before XmlAcuse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class IOAcuseTimbradoCfdi
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds whatever text the service returned; an empty or missing element leaves it empty or
        ''' Nothing, with no validation here.
        ''' </summary>
        Private xmlField As String
        
        Private xmlAcuseField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Xml() As String
            Get
                Return Me.xmlField
            End Get
            Set
                Me.xmlField = value
                Me.RaisePropertyChanged("Xml")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property XmlAcuse() As String
            Get
                Return Me.xmlAcuseField
            End Get
            Set
                Me.xmlAcuseField = value
                Me.RaisePropertyChanged("XmlAcuse")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' IsWrapped places every body field inside one element named by WrapperName, and the service
    ''' uses that element to pick the operation. Changing WrapperName or its namespace means
    ''' requests no longer match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerCFDI", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ObtenerCFDIRequest
        
        ''' <summary>
        ''' Sent as a SOAP header rather than inside the wrapper element. It is a public field, so
        ''' the header is whatever instance the caller supplies.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
        Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito
        
        ''' <summary>
        ''' Element names come from the field names because no Name is given, so renaming
        ''' nombreUsuario, contrasena or xmlComprobante changes the elements the service receives.
        ''' Order 0 to 2 keeps them in this sequence.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public nombreUsuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public contrasena As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public xmlComprobante As String
        
        ''' <summary>
        ''' Lets the message serializer create an empty instance and then fill the public fields one
        ''' by one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters share the field names (VB ignores case), so Me. is what makes each
        ''' assignment go to the field instead of the parameter itself.
        ''' </summary>
        Public Sub New(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xmlComprobante As String)
            MyBase.New
            Me.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            Me.nombreUsuario = nombreUsuario
            Me.contrasena = contrasena
            Me.xmlComprobante = xmlComprobante
        End Sub
    End Class
    
    ''' <summary>
    ''' The wrapper element is the operation name plus "Response". Its single body field receives
    ''' the deserialized IOAcuseTimbradoCfdi.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerCFDIResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ObtenerCFDIResponse
        
        ''' <summary>
        ''' Left as Nothing if the reply has no result element, so callers should check it before
        ''' reading Xml or XmlAcuse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public ObtenerCFDIResult As IOAcuseTimbradoCfdi
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ObtenerCFDIResult As IOAcuseTimbradoCfdi)
            MyBase.New
            Me.ObtenerCFDIResult = ObtenerCFDIResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Same header and body as ObtenerCFDIRequest. Only the wrapper name differs, and that alone
    ''' selects the other operation on the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerTFD", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ObtenerTFDRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
        Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public nombreUsuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public contrasena As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public xmlComprobante As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xmlComprobante As String)
            MyBase.New
            Me.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            Me.nombreUsuario = nombreUsuario
            Me.contrasena = contrasena
            Me.xmlComprobante = xmlComprobante
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerTFDResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ObtenerTFDResponse
        
        ''' <summary>
        ''' The result has the same IOAcuseTimbradoCfdi shape as ObtenerCFDIResponse; the two are
        ''' told apart only by their wrapper element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public ObtenerTFDResult As IOAcuseTimbradoCfdi
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ObtenerTFDResult As IOAcuseTimbradoCfdi)
            MyBase.New
            Me.ObtenerTFDResult = ObtenerTFDResult
        End Sub
    End Class
    
    ''' <summary>
    ''' The first body field here is named usuario, not nombreUsuario, so the element sent is
    ''' usuario. Aligning its name with the other requests would change the message the service
    ''' receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerCFDIPrueba", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ObtenerCFDIPruebaRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
        Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito
        
        ''' <summary>
        ''' Keep this name as it stands; the element name comes straight from the field name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public usuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public contrasena As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public xmlComprobante As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order follows the body Order values: header first, then usuario, contrasena
        ''' and xmlComprobante.
        ''' </summary>
        Public Sub New(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal usuario As String, ByVal contrasena As String, ByVal xmlComprobante As String)
            MyBase.New
            Me.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            Me.usuario = usuario
            Me.contrasena = contrasena
            Me.xmlComprobante = xmlComprobante
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerCFDIPruebaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ObtenerCFDIPruebaResponse
        
        ''' <summary>
        ''' The test-operation reply reuses IOAcuseTimbradoCfdi, so the same code that reads the
        ''' regular reply can read this one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public ObtenerCFDIPruebaResult As IOAcuseTimbradoCfdi
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ObtenerCFDIPruebaResult As IOAcuseTimbradoCfdi)
            MyBase.New
            Me.ObtenerCFDIPruebaResult = ObtenerCFDIPruebaResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Matches ObtenerCFDIPruebaRequest field for field, including the usuario name; only
    ''' WrapperName differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerTFDPrueba", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ObtenerTFDPruebaRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
        Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public usuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public contrasena As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public xmlComprobante As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal usuario As String, ByVal contrasena As String, ByVal xmlComprobante As String)
            MyBase.New
            Me.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            Me.usuario = usuario
            Me.contrasena = contrasena
            Me.xmlComprobante = xmlComprobante
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerTFDPruebaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ObtenerTFDPruebaResponse
        
        ''' <summary>
        ''' Nothing when the reply lacks the result element, as with the other responses.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public ObtenerTFDPruebaResult As IOAcuseTimbradoCfdi
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal ObtenerTFDPruebaResult As IOAcuseTimbradoCfdi)
            MyBase.New
            Me.ObtenerTFDPruebaResult = ObtenerTFDPruebaResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Cancellation request. After the credentials it carries the issuer identifier, the list of
    ''' Guids to cancel, and a certificate bundle with its password, in Order 0 to 5.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="cancelaCFDI", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class cancelaCFDIRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
        Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public nombreUsuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public contrasena As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public rfcEmisor As String
        
        ''' <summary>
        ''' Sent as a sequence of Guid elements. The array is passed on as given, with no check here
        ''' for Nothing, an empty list or duplicates.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public listaUuid() As System.Guid
        
        ''' <summary>
        ''' Expected to be Base64 text already; this class does no encoding, so the caller must
        ''' convert the certificate bytes before setting this field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4)>  _
        Public pfxBase64 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=5)>  _
        Public contrasenaPfx As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigning listaUuid stores a reference to the caller's array, not a copy, so changing
        ''' that array before the message is sent changes what is sent.
        ''' </summary>
        Public Sub New(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal pfxBase64 As String, ByVal contrasenaPfx As String)
            MyBase.New
            Me.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            Me.nombreUsuario = nombreUsuario
            Me.contrasena = contrasena
            Me.rfcEmisor = rfcEmisor
            Me.listaUuid = listaUuid
            Me.pfxBase64 = pfxBase64
            Me.contrasenaPfx = contrasenaPfx
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="cancelaCFDIResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class cancelaCFDIResponse
        
        ''' <summary>
        ''' Holds an IOAcuseCancelacion, which has the acknowledgement text and one
        ''' ComprobanteCancelado for each reported invoice, rather than the IOAcuseTimbradoCfdi used
        ''' by the other replies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public cancelaCFDIResult As IOAcuseCancelacion
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal cancelaCFDIResult As IOAcuseCancelacion)
            MyBase.New
            Me.cancelaCFDIResult = cancelaCFDIResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Same six body fields and header as cancelaCFDIRequest, and unlike the Prueba retrieval
    ''' requests it keeps the name nombreUsuario. Only the wrapper name differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="cancelaCFDIPruebas", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class cancelaCFDIPruebasRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
        Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public nombreUsuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public contrasena As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public rfcEmisor As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public listaUuid() As System.Guid
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4)>  _
        Public pfxBase64 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=5)>  _
        Public contrasenaPfx As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal nombreUsuario As String, ByVal contrasena As String, ByVal rfcEmisor As String, ByVal listaUuid() As System.Guid, ByVal pfxBase64 As String, ByVal contrasenaPfx As String)
            MyBase.New
            Me.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
            Me.nombreUsuario = nombreUsuario
            Me.contrasena = contrasena
            Me.rfcEmisor = rfcEmisor
            Me.listaUuid = listaUuid
            Me.pfxBase64 = pfxBase64
            Me.contrasenaPfx = contrasenaPfx
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="cancelaCFDIPruebasResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class cancelaCFDIPruebasResponse
        
        ''' <summary>
        ''' Deserialized the same way as cancelaCFDIResult; check for Nothing before reading
        ''' ComprobantesCancelado.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public cancelaCFDIPruebasResult As IOAcuseCancelacion
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal cancelaCFDIPruebasResult As IOAcuseCancelacion)
            MyBase.New
            Me.cancelaCFDIPruebasResult = cancelaCFDIPruebasResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike the six requests above, this one has no SOAP header field, so only the body fields
    ''' are sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="recuperaComprobanteXML", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class recuperaComprobanteXMLRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public nombreUsuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public contrasena As String
        
        ''' <summary>
        ''' The document field is named xml here, not xmlComprobante, so the element the service
        ''' receives is xml.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public xml As String
        
        ''' <summary>
        ''' Plain text passed through unchanged; no format is enforced on this side.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public referencia As String
        
        ''' <summary>
        ''' Nullable Guid. IsNullable tells XmlSerializer to write an element marked as nil when
        ''' there is no value, instead of leaving the element out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public id_cliente As System.Nullable(Of System.Guid)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Pass Nothing for id_cliente to send the nil element described above, meaning no client
        ''' identifier.
        ''' </summary>
        Public Sub New(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xml As String, ByVal referencia As String, ByVal id_cliente As System.Nullable(Of System.Guid))
            MyBase.New
            Me.nombreUsuario = nombreUsuario
            Me.contrasena = contrasena
            Me.xml = xml
            Me.referencia = referencia
            Me.id_cliente = id_cliente
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="recuperaComprobanteXMLResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class recuperaComprobanteXMLResponse
        
        ''' <summary>
        ''' Reuses IOAcuseTimbradoCfdi, so the same reading code serves this reply and the
        ''' ObtenerCFDI replies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public recuperaComprobanteXMLResult As IOAcuseTimbradoCfdi
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal recuperaComprobanteXMLResult As IOAcuseTimbradoCfdi)
            MyBase.New
            Me.recuperaComprobanteXMLResult = recuperaComprobanteXMLResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Same fields and order as recuperaComprobanteXMLRequest, and also no header, except that the
    ''' document field is named xmlComprobante instead of xml.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="obtenerCFDIconReferencia", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class obtenerCFDIconReferenciaRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public nombreUsuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public contrasena As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public xmlComprobante As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public referencia As String
        
        ''' <summary>
        ''' As in recuperaComprobanteXMLRequest, a missing value is written as a nil element rather
        ''' than left out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public id_cliente As System.Nullable(Of System.Guid)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order follows the body Order values 0 to 4, so callers pass the arguments in
        ''' the same order the elements are written.
        ''' </summary>
        Public Sub New(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal xmlComprobante As String, ByVal referencia As String, ByVal id_cliente As System.Nullable(Of System.Guid))
            MyBase.New
            Me.nombreUsuario = nombreUsuario
            Me.contrasena = contrasena
            Me.xmlComprobante = xmlComprobante
            Me.referencia = referencia
            Me.id_cliente = id_cliente
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="obtenerCFDIconReferenciaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class obtenerCFDIconReferenciaResponse
        
        ''' <summary>
        ''' Nothing if the reply carries no result element; otherwise it holds the returned Xml and
        ''' XmlAcuse strings.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public obtenerCFDIconReferenciaResult As IOAcuseTimbradoCfdi
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal obtenerCFDIconReferenciaResult As IOAcuseTimbradoCfdi)
            MyBase.New
            Me.obtenerCFDIconReferenciaResult = obtenerCFDIconReferenciaResult
        End Sub
    End Class
    
End Namespace
