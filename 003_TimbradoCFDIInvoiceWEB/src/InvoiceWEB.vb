' Defines the XML-serializable data types and the SOAP message contracts for a single service
' call, ObtenerCFDI. The request carries a SoapHeaderAplicativoGratuito object, which nests an
' AppInfoCfdi, in the SOAP header, and three strings in the body. The response wraps one
' IOAcuseTimbradoCfdi holding two strings. InfoIntegrador, ComprobanteCancelado and
' IOAcuseCancelacion follow the same pattern but are not referenced by the two message classes
' here. Every data class keeps its values in private fields, exposes them through properties whose
' Order values fix the XML element sequence, and raises PropertyChanged on every assignment.
Imports System.Xml.Serialization


''' <summary>
''' Travels as the SOAP header of ObtenerCFDIRequest. XmlType puts its child elements in the service
''' namespace, so renaming a property or changing that namespace changes the element names the
''' serializer expects. Service and client would then stop recognising each other's elements.
''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class SoapHeaderAplicativoGratuito
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Backing fields hold the state directly. Each property reads and writes its own field with no
    ''' validation, so any value, including a default one, is accepted and later serialized.
    ''' </summary>
    Private id_TicketAplicativoGratuitoField As System.Guid
    
    Private id_TokenField As System.Guid
    
    ''' <summary>
    ''' Both timestamps are plain Long values. Nothing here converts or compares them, so a creation
    ''' value later than the expiry value is accepted unchanged.
    ''' </summary>
    Private fechaCreacionField As Long
    
    Private fechaExpiraField As Long
    
    ''' <summary>
    ''' Reference-typed member. When left as Nothing, the InfoCfdi element is left out of the XML,
    ''' because it is not marked IsNullable.
    ''' </summary>
    Private infoCfdiField As AppInfoCfdi
    
    ''' <summary>
    ''' Holds whatever XML attributes on the header element do not map to a property. Nothing until
    ''' deserialization finds such attributes or a caller assigns an array.
    ''' </summary>
    Private anyAttrField() As System.Xml.XmlAttribute
    
    ''' <summary>
    ''' XmlSerializer requires that once one element member carries an Order, every element member
    ''' of the class carries one. A property added without Order, or with a duplicate number, makes
    ''' building the serializer fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Id_TicketAplicativoGratuito() As System.Guid
        Get
            Return Me.id_TicketAplicativoGratuitoField
        End Get
        Set
            ' The field is stored first and the event is raised afterwards, so a handler that
            ' reads the property back sees the new value.
            Me.id_TicketAplicativoGratuitoField = value
            ' Raised on every assignment, even when the new value equals the old one. Handlers
            ' must therefore tolerate repeated notifications, including those fired while the
            ' deserializer fills the object.
            Me.RaisePropertyChanged("Id_TicketAplicativoGratuito")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Id_Token() As System.Guid
        Get
            Return Me.id_TokenField
        End Get
        Set
            Me.id_TokenField = value
            Me.RaisePropertyChanged("Id_Token")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property FechaCreacion() As Long
        Get
            Return Me.fechaCreacionField
        End Get
        Set
            Me.fechaCreacionField = value
            Me.RaisePropertyChanged("FechaCreacion")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property FechaExpira() As Long
        Get
            Return Me.fechaExpiraField
        End Get
        Set
            Me.fechaExpiraField = value
            Me.RaisePropertyChanged("FechaExpira")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property InfoCfdi() As AppInfoCfdi
        Get
            Return Me.infoCfdiField
        End Get
        Set
            Me.infoCfdiField = value
            Me.RaisePropertyChanged("InfoCfdi")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlAnyAttribute catches unmatched attributes on read and writes them back on write, so they
    ''' survive a round trip. Attributes carry no position, which is why this member needs no Order.
    ''' </summary>
    <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
    Public Property AnyAttr() As System.Xml.XmlAttribute()
        Get
            Return Me.anyAttrField
        End Get
        Set
            Me.anyAttrField = value
            Me.RaisePropertyChanged("AnyAttr")
        End Set
    End Property
    
    ''' <summary>
    ''' Implements INotifyPropertyChanged so that bound UI or other listeners can react to edits
    ''' made through the properties.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' RaiseEvent in VB does nothing when no handler is attached, so no null check is needed.
        ' The sender is always this instance, and the argument is the exact property name passed
        ' by the setter.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Nested inside the header as its InfoCfdi element. The order and nullability of its 22 members
''' define the element layout that the service reads.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class AppInfoCfdi
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Guid is a value type, so this element is written on every send even when never assigned.
    ''' </summary>
    Private id_Num_EmisorField As System.Guid
    
    ''' <summary>
    ''' Nullable Guid lets the caller express "no value", unlike Id_Num_Emisor, which always carries
    ''' one.
    ''' </summary>
    Private id_Num_ReceptorField As System.Nullable(Of System.Guid)
    
    Private id_UsuarioField As System.Nullable(Of System.Guid)
    
    Private id_OficinaField As System.Nullable(Of System.Guid)
    
    ''' <summary>
    ''' String members without IsNullable: Nothing is left out of the XML, while an empty string is
    ''' still written as an empty element.
    ''' </summary>
    Private importeLetraField As String
    
    ''' <summary>
    ''' Integer members are value types, so zero is serialized like any other number. The receiver
    ''' cannot tell an unset value from an explicit 0.
    ''' </summary>
    Private id_TipoFormaPagoField As Integer
    
    Private id_FolioField As System.Nullable(Of System.Guid)
    
    Private id_TipoCFDIField As Integer
    
    Private id_MonedaField As Integer
    
    Private bit_PagadaField As Boolean
    
    Private folioField As System.Nullable(Of Integer)
    
    Private formaPagoTextoField As String
    
    Private comentarioConceptoField As String
    
    Private id_tickets_ListaField As String
    
    Private id_tickets_HASHField As String
    
    Private numeroClienteField As String
    
    Private numeroOrdenField As String
    
    Private numeroProveedorField As String
    
    Private nombreAgenteVentasField As String
    
    Private nombreCompradorField As String
    
    Private nombreComercialField As String
    
    Private observacionesField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Id_Num_Emisor() As System.Guid
        Get
            Return Me.id_Num_EmisorField
        End Get
        Set
            Me.id_Num_EmisorField = value
            Me.RaisePropertyChanged("Id_Num_Emisor")
        End Set
    End Property
    
    ''' <summary>
    ''' IsNullable:=true writes Nothing as an element marked xsi:nil instead of dropping it. The
    ''' element is therefore always present, and reading xsi:nil back yields Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Id_Num_Receptor() As System.Nullable(Of System.Guid)
        Get
            Return Me.id_Num_ReceptorField
        End Get
        Set
            Me.id_Num_ReceptorField = value
            Me.RaisePropertyChanged("Id_Num_Receptor")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
    Public Property Id_Usuario() As System.Nullable(Of System.Guid)
        Get
            Return Me.id_UsuarioField
        End Get
        Set
            Me.id_UsuarioField = value
            Me.RaisePropertyChanged("Id_Usuario")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)>  _
    Public Property Id_Oficina() As System.Nullable(Of System.Guid)
        Get
            Return Me.id_OficinaField
        End Get
        Set
            Me.id_OficinaField = value
            Me.RaisePropertyChanged("Id_Oficina")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property ImporteLetra() As String
        Get
            Return Me.importeLetraField
        End Get
        Set
            Me.importeLetraField = value
            Me.RaisePropertyChanged("ImporteLetra")
        End Set
    End Property
    
    ''' <summary>
    ''' The integer and the text form of the payment type are independent fields. Setting one never
    ''' updates the other, so callers must keep them consistent themselves.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property Id_TipoFormaPago() As Integer
        Get
            Return Me.id_TipoFormaPagoField
        End Get
        Set
            Me.id_TipoFormaPagoField = value
            Me.RaisePropertyChanged("Id_TipoFormaPago")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)>  _
    Public Property Id_Folio() As System.Nullable(Of System.Guid)
        Get
            Return Me.id_FolioField
        End Get
        Set
            Me.id_FolioField = value
            Me.RaisePropertyChanged("Id_Folio")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Id_TipoCFDI() As Integer
        Get
            Return Me.id_TipoCFDIField
        End Get
        Set
            Me.id_TipoCFDIField = value
            Me.RaisePropertyChanged("Id_TipoCFDI")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property Id_Moneda() As Integer
        Get
            Return Me.id_MonedaField
        End Get
        Set
            Me.id_MonedaField = value
            Me.RaisePropertyChanged("Id_Moneda")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property Bit_Pagada() As Boolean
        Get
            Return Me.bit_PagadaField
        End Get
        Set
            Me.bit_PagadaField = value
            Me.RaisePropertyChanged("Bit_Pagada")
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable Integer with IsNullable, so a missing number travels as a nil element rather than
    ''' as 0.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=10)>  _
    Public Property Folio() As System.Nullable(Of Integer)
        Get
            Return Me.folioField
        End Get
        Set
            Me.folioField = value
            Me.RaisePropertyChanged("Folio")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property FormaPagoTexto() As String
        Get
            Return Me.formaPagoTextoField
        End Get
        Set
            Me.formaPagoTextoField = value
            Me.RaisePropertyChanged("FormaPagoTexto")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property ComentarioConcepto() As String
        Get
            Return Me.comentarioConceptoField
        End Get
        Set
            Me.comentarioConceptoField = value
            Me.RaisePropertyChanged("ComentarioConcepto")
        End Set
    End Property
    
    ''' <summary>
    ''' Id_tickets_Lista and Id_tickets_HASH are separate strings. The class neither computes one
    ''' from the other nor checks that they agree.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property Id_tickets_Lista() As String
        Get
            Return Me.id_tickets_ListaField
        End Get
        Set
            Me.id_tickets_ListaField = value
            Me.RaisePropertyChanged("Id_tickets_Lista")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property Id_tickets_HASH() As String
        Get
            Return Me.id_tickets_HASHField
        End Get
        Set
            Me.id_tickets_HASHField = value
            Me.RaisePropertyChanged("Id_tickets_HASH")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
    Public Property NumeroCliente() As String
        Get
            Return Me.numeroClienteField
        End Get
        Set
            Me.numeroClienteField = value
            Me.RaisePropertyChanged("NumeroCliente")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
    Public Property NumeroOrden() As String
        Get
            Return Me.numeroOrdenField
        End Get
        Set
            Me.numeroOrdenField = value
            Me.RaisePropertyChanged("NumeroOrden")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
    Public Property NumeroProveedor() As String
        Get
            Return Me.numeroProveedorField
        End Get
        Set
            Me.numeroProveedorField = value
            Me.RaisePropertyChanged("NumeroProveedor")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
    Public Property NombreAgenteVentas() As String
        Get
            Return Me.nombreAgenteVentasField
        End Get
        Set
            Me.nombreAgenteVentasField = value
            Me.RaisePropertyChanged("NombreAgenteVentas")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
    Public Property NombreComprador() As String
        Get
            Return Me.nombreCompradorField
        End Get
        Set
            Me.nombreCompradorField = value
            Me.RaisePropertyChanged("NombreComprador")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
    Public Property NombreComercial() As String
        Get
            Return Me.nombreComercialField
        End Get
        Set
            Me.nombreComercialField = value
            Me.RaisePropertyChanged("NombreComercial")
        End Set
    End Property
    
    ''' <summary>
    ''' Highest Order in this class. A new element appended here should take 22; inserting one
    ''' earlier shifts the sequence the service parses.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
    Public Property Observaciones() As String
        Get
            Return Me.observacionesField
        End Get
        Set
            Me.observacionesField = value
            Me.RaisePropertyChanged("Observaciones")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Same notification helper as in the header class. Each data class declares its own copy
    ''' because they share no base type.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Returned-data shape holding two pairs of counters, one for production and one for testing. The
''' class only stores them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class InfoIntegrador
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Nothing enforces that consumed counts stay at or below totals, or that any count is
    ''' non-negative. Callers deriving a remaining figure must handle negative results.
    ''' </summary>
    Private produccion_FoliosTotalField As Integer
    
    Private produccion_FoliosConsumidosField As Integer
    
    Private pruebas_FoliosTotalField As Integer
    
    Private pruebas_FoliosConsumidosField As Integer
    
    ''' <summary>
    ''' Kept as a string, so no date parsing happens during deserialization and any text is
    ''' accepted.
    ''' </summary>
    Private fechaConsultaField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Produccion_FoliosTotal() As Integer
        Get
            Return Me.produccion_FoliosTotalField
        End Get
        Set
            Me.produccion_FoliosTotalField = value
            Me.RaisePropertyChanged("Produccion_FoliosTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Produccion_FoliosConsumidos() As Integer
        Get
            Return Me.produccion_FoliosConsumidosField
        End Get
        Set
            Me.produccion_FoliosConsumidosField = value
            Me.RaisePropertyChanged("Produccion_FoliosConsumidos")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Pruebas_FoliosTotal() As Integer
        Get
            Return Me.pruebas_FoliosTotalField
        End Get
        Set
            Me.pruebas_FoliosTotalField = value
            Me.RaisePropertyChanged("Pruebas_FoliosTotal")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Pruebas_FoliosConsumidos() As Integer
        Get
            Return Me.pruebas_FoliosConsumidosField
        End Get
        Set
            Me.pruebas_FoliosConsumidosField = value
            Me.RaisePropertyChanged("Pruebas_FoliosConsumidos")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property FechaConsulta() As String
        Get
            Return Me.fechaConsultaField
        End Get
        Set
            Me.fechaConsultaField = value
            Me.RaisePropertyChanged("FechaConsulta")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' One entry of the list inside IOAcuseCancelacion, pairing a Guid with a status enum value.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class ComprobanteCancelado
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private uUIDField As System.Guid
    
    ''' <summary>
    ''' XmlSerializer writes enum members by name. An incoming name that matches no enum member
    ''' makes deserialization throw.
    ''' </summary>
    Private canceladoField As EnumCancelado
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property UUID() As System.Guid
        Get
            Return Me.uUIDField
        End Get
        Set
            Me.uUIDField = value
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
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Combines one XML text string with a per-item status list.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
Public Class IOAcuseCancelacion
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private xmlAcuseField As String
    
    ''' <summary>
    ''' Array-typed backing field. It stays Nothing until deserialization or a caller assigns it, so
    ''' readers must check for Nothing before iterating.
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
    ''' XmlArray writes a wrapper element with one child per item. A Nothing array drops the
    ''' wrapper, while an empty array writes an empty wrapper. Both read back as distinct results.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=1)>  _
    Public Property ComprobantesCancelado() As ComprobanteCancelado()
        Get
            Return Me.comprobantesCanceladoField
        End Get
        Set
            Me.comprobantesCanceladoField = value
            Me.RaisePropertyChanged("ComprobantesCancelado")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Result type of ObtenerCFDI, made of two strings. Xml comes first and XmlAcuse second, as fixed
''' by their Order values.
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
    ''' Both members are plain strings, so any XML they hold is escaped as text content rather than
    ''' embedded as child elements. The receiver must parse it separately.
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
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' WCF message contract. IsWrapped:=true puts the body members inside one element named after
''' WrapperName, matching the operation's request element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerCFDI", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class ObtenerCFDIRequest
    
    ''' <summary>
    ''' MessageHeader sends this object in the SOAP header rather than the body. It may be Nothing
    ''' if the caller does not supply it.
    ''' </summary>
    <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://tempuri.org/")>  _
    Public SoapHeaderAplicativoGratuito As SoapHeaderAplicativoGratuito
    
    ''' <summary>
    ''' Body members are written in Order sequence (user name, password, then the XML payload).
    ''' Reordering them changes the wrapper's content layout.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public nombreUsuario As String
    
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
    Public contrasena As String
    
    ''' <summary>
    ''' Carries the document as a single string. The class does not validate or parse it.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
    Public xmlComprobante As String
    
    ''' <summary>
    ''' Parameterless constructor that WCF uses to create the object before filling its fields from
    ''' an incoming message.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Convenience constructor for callers building a request in one step. It simply copies each
    ''' argument into the matching public field.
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
''' Response message contract, wrapped in an element named after WrapperName. It has no header
''' member, so only the body is read.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="ObtenerCFDIResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
Public Class ObtenerCFDIResponse
    
    ''' <summary>
    ''' Sole body member. If the reply lacks this element, the field is left as Nothing.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
    Public ObtenerCFDIResult As IOAcuseTimbradoCfdi
    
    ''' <summary>
    ''' Needed so WCF can instantiate the response while reading a reply.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Lets code construct a response around an existing result, for example when building the
    ''' reply message or in tests.
    ''' </summary>
    Public Sub New(ByVal ObtenerCFDIResult As IOAcuseTimbradoCfdi)
        MyBase.New
        Me.ObtenerCFDIResult = ObtenerCFDIResult
    End Sub
End Class
