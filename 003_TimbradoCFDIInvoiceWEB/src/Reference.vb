' Defines the request and reply messages for eight SOAP operations, one pair per operation, which
' a client channel writes into envelopes and reads back from replies. Each class is a wrapped
' message contract. Its outer element takes the operation name, or that name plus "Response", and
' its body fields become child elements in ascending Order. Five of the requests also carry a
' SoapHeaderAplicativoGratuito field that travels in the SOAP header instead of the body; the
' recuperaComprobanteXML, obtenerCFDIconReferencia and obtenerInfoIntegrador requests have no
' header. Each reply holds a single result field, and the classes contain no logic beyond
' constructors that copy arguments into fields.
Option Strict On
Option Explicit On


''' <summary>
''' IsWrapped puts every body field inside one ObtenerTFD element in the shared namespace, and that
''' name and namespace must match the service's operation element. DebuggerStepThrough makes the
''' debugger step over these members, and EditorBrowsable Advanced can hide the type from completion
''' lists.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerTFD", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class ObtenerTFDRequest

    ''' <summary>
    ''' Written as a SOAP header element outside the wrapper, so it takes no part in the Order
    ''' sequence of the body fields.
    ''' </summary>
    <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
    Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito

    ''' <summary>
    ''' No Name is given, so each element name is the field name itself; renaming nombreUsuario
    ''' changes the element the service receives. Order 0 places it before contrasena (1) and
    ''' xmlComprobante (2).
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public nombreUsuario As String

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
    Public contrasena As String

    ''' <summary>
    ''' The document travels as one string, so any markup inside it is escaped as text content
    ''' rather than embedded as child XML nodes.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
    Public xmlComprobante As String

    ''' <summary>
    ''' Leaves every field Nothing, so a caller can build the message and set its fields one by one.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Copies each argument unchecked, so Nothing or empty strings reach the wire unchanged. The
    ''' parameters share the field names, which is why the left side needs Me.; without it each
    ''' parameter would be assigned to itself and the fields would stay Nothing.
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
''' The reply wrapper name is the operation name plus Response, and it must match the outer element
''' of the service's reply for the result to be read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerTFDResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class ObtenerTFDResponse

    ''' <summary>
    ''' Sole body member. Its element name ObtenerTFDResult comes from the field name, so renaming
    ''' the field stops the reply's result from mapping onto it.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public ObtenerTFDResult As IOAcuseTimbradoCfdi

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Stores the given result as is, for building a reply object directly in code.
    ''' </summary>
    Public Sub New(ByVal ObtenerTFDResult As IOAcuseTimbradoCfdi)
        MyBase.New
        Me.ObtenerTFDResult = ObtenerTFDResult
    End Sub
End Class

''' <summary>
''' Same layout as ObtenerTFDRequest except that the first body field is named usuario, so the two
''' classes put different element names on the wire.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerCFDIPrueba", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class ObtenerCFDIPruebaRequest

    <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
    Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito

    ''' <summary>
    ''' The element name here is usuario, not nombreUsuario; making names consistent across classes
    ''' would change what this operation sends.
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
    ''' Arguments follow the header and then body Order 0 to 2. Like the other constructors, it
    ''' assigns without validation.
    ''' </summary>
    Public Sub New(ByVal SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito, ByVal usuario As String, ByVal contrasena As String, ByVal xmlComprobante As String)
        MyBase.New
        Me.SoapHeaderAplicativoGratuito = SoapHeaderAplicativoGratuito
        Me.usuario = usuario
        Me.contrasena = contrasena
        Me.xmlComprobante = xmlComprobante
    End Sub
End Class

''' <summary>
''' Returns the same IOAcuseTimbradoCfdi type as ObtenerTFDResponse, but under a different wrapper
''' and result element name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerCFDIPruebaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class ObtenerCFDIPruebaResponse

    ''' <summary>
    ''' The element name ObtenerCFDIPruebaResult comes from this field name, so the field must keep
    ''' that spelling.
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
''' The fields match ObtenerCFDIPruebaRequest, including the name usuario. Only the wrapper name
''' ObtenerTFDPrueba tells the two operations apart.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerTFDPrueba", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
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

''' <summary>
''' Reply for ObtenerTFDPrueba, with the result again typed IOAcuseTimbradoCfdi.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerTFDPruebaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class ObtenerTFDPruebaResponse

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
''' Carries six body fields at Order 0 to 5 plus the header, and the full constructor takes them in
''' that same sequence after the header.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="cancelaCFDI", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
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
    ''' Each Guid is written in its standard hyphenated text form as a repeated item inside this
    ''' element. The array's length sets how many items are sent.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
    Public listaUuid() As System.Guid

    ''' <summary>
    ''' Typed as String, so any encoding of binary content has to be done by the caller before the
    ''' message is built.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4)>  _
    Public pfxBase64 As String

    ''' <summary>
    ''' Distinct from contrasena at Order 1. Both are plain strings a few positions apart in the
    ''' constructor, so swapping them compiles without complaint.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=5)>  _
    Public contrasenaPfx As String

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Assigns all seven arguments. listaUuid is an array, so only its reference is stored, and
    ''' changes made to the caller's array before sending change what is sent.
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

''' <summary>
''' This reply's result type is IOAcuseCancelacion, unlike the IOAcuseTimbradoCfdi used by the
''' ObtenerTFD and ObtenerCFDIPrueba replies.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="cancelaCFDIResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class cancelaCFDIResponse

    ''' <summary>
    ''' The element name cancelaCFDIResult is taken from the field name.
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
''' The fields are identical to cancelaCFDIRequest in name, type and Order; only the wrapper name
''' cancelaCFDIPruebas separates the operations.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="cancelaCFDIPruebas", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class cancelaCFDIPruebasRequest

    <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
    Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public nombreUsuario As String

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
    Public contrasena As String

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
    Public rfcEmisor As String

    ''' <summary>
    ''' Same serialization as listaUuid in cancelaCFDIRequest: one item per Guid, in array order.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
    Public listaUuid() As System.Guid

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4)>  _
    Public pfxBase64 As String

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=5)>  _
    Public contrasenaPfx As String

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Same argument order as the cancelaCFDIRequest constructor, so a call can switch between the
    ''' two classes by changing only the type name.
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

''' <summary>
''' Returns IOAcuseCancelacion under the cancelaCFDIPruebasResult element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="cancelaCFDIPruebasResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class cancelaCFDIPruebasResponse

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
''' There is no header member, so nothing goes into the SOAP header for this operation. The document
''' field is named xml here rather than xmlComprobante.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="recuperaComprobanteXML", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class recuperaComprobanteXMLRequest

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public nombreUsuario As String

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
    Public contrasena As String

    ''' <summary>
    ''' The element name is xml, taken directly from the field.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
    Public xml As String

    ''' <summary>
    ''' A free string at Order 3, with no format enforced by this class.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
    Public referencia As String

    ''' <summary>
    ''' The Nullable Guid lets the identifier be left unset. When the XML serializer writes this
    ''' message, IsNullable True makes Nothing appear as an element marked nil instead of being
    ''' dropped.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4),  _
     System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public id_cliente As System.Nullable(Of System.Guid)

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Because the last parameter is Nullable(Of Guid), callers may pass Nothing. A plain Guid is
    ''' also accepted under Option Strict, because widening to Nullable is implicit.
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

''' <summary>
''' Returns the same IOAcuseTimbradoCfdi type as the stamping replies, in the
''' recuperaComprobanteXMLResult element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="recuperaComprobanteXMLResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class recuperaComprobanteXMLResponse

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
''' Same five-field layout as recuperaComprobanteXMLRequest, also without a header, except that the
''' document field is named xmlComprobante.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="obtenerCFDIconReferencia", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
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
    ''' Same nil handling as id_cliente in recuperaComprobanteXMLRequest when written by the XML
    ''' serializer.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4),  _
     System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public id_cliente As System.Nullable(Of System.Guid)

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Argument order matches body Order 0 to 4, with id_cliente last and optional in value only,
    ''' not in signature.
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
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="obtenerCFDIconReferenciaResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class obtenerCFDIconReferenciaResponse

    ''' <summary>
    ''' The result element name comes from this field, and its casing, starting with a lowercase o,
    ''' must stay as is.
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

''' <summary>
''' The smallest request: three body fields, no header and no document.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="obtenerInfoIntegrador", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class obtenerInfoIntegradorRequest

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public nombreUsuario As String

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
    Public contrasena As String

    ''' <summary>
    ''' Spelled and capitalised differently from id_cliente in the other requests. XML element names
    ''' are case-sensitive, so this exact spelling is what gets sent.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2),  _
     System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Id_Cliente_Integrador As System.Nullable(Of System.Guid)

    Public Sub New()
        MyBase.New
    End Sub

    Public Sub New(ByVal nombreUsuario As String, ByVal contrasena As String, ByVal Id_Cliente_Integrador As System.Nullable(Of System.Guid))
        MyBase.New
        Me.nombreUsuario = nombreUsuario
        Me.contrasena = contrasena
        Me.Id_Cliente_Integrador = Id_Cliente_Integrador
    End Sub
End Class

''' <summary>
''' The only reply here whose result type is InfoIntegrador rather than one of the acknowledgement
''' types.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="obtenerInfoIntegradorResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class obtenerInfoIntegradorResponse

    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public obtenerInfoIntegradorResult As InfoIntegrador

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Stores the given InfoIntegrador reference unchanged in the result field.
    ''' </summary>
    Public Sub New(ByVal obtenerInfoIntegradorResult As InfoIntegrador)
        MyBase.New
        Me.obtenerInfoIntegradorResult = obtenerInfoIntegradorResult
    End Sub
End Class
