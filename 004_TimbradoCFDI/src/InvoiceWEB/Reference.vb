' SoapHeaderAplicativoGratuito, AppInfoCfdi and InfoIntegrador are plain data classes that
' XmlSerializer reads and writes. SoapHeaderAplicativoGratuito holds two Guid identifiers, two
' Long values and a nested AppInfoCfdi, while InfoIntegrador is a separate flat record of four
' counts and a text value. Each class keeps one private backing field per property. Every setter
' stores the value first and then calls RaisePropertyChanged with the property's name, so
' listeners see the change. The Order values on XmlElementAttribute fix the sequence in which
' XmlSerializer writes the elements, and AnyAttr keeps any XML attributes that no other member
' claims.
Option Strict On
Option Explicit On

Imports System

Namespace InvoiceWEB
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Partial Public Class SoapHeaderAplicativoGratuito
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for the properties below. XmlSerializer works only through the public
        ''' properties and ignores these private fields, so every value that is read or written
        ''' passes through a setter.
        ''' </summary>
        Private id_TicketAplicativoGratuitoField As System.Guid
        
        Private id_TokenField As System.Guid
        
        ''' <summary>
        ''' FechaCreacion and FechaExpira are stored as raw Long values with no conversion or range
        ''' check, so whatever number a caller assigns is serialized as a plain integer element.
        ''' </summary>
        Private fechaCreacionField As Long
        
        Private fechaExpiraField As Long
        
        Private infoCfdiField As AppInfoCfdi
        
        ''' <summary>
        ''' On deserialization this receives the element's attributes that no other member maps. On
        ''' serialization those same attributes are written back out, so unknown attributes survive
        ''' a round trip.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Id_TicketAplicativoGratuito() As System.Guid
            Get
                Return Me.id_TicketAplicativoGratuitoField
            End Get
            Set
                Me.id_TicketAplicativoGratuitoField = value
                ' The event is raised after the store, so a handler that reads
                ' Id_TicketAplicativoGratuito sees the new Guid. There is no equality check, so
                ' assigning the same value raises the event again.
                Me.RaisePropertyChanged("Id_TicketAplicativoGratuito")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Id_Token() As System.Guid
            Get
                Return Me.id_TokenField
            End Get
            Set
                Me.id_TokenField = value
                ' The string must match the property name exactly, or listeners keyed on the name
                ' miss the change. Renaming a property means updating this literal as well.
                Me.RaisePropertyChanged("Id_Token")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property InfoCfdi() As AppInfoCfdi
            Get
                Return Me.infoCfdiField
            End Get
            Set
                ' Nothing is accepted here. With no IsNullable on this element, XmlSerializer then
                ' leaves InfoCfdi out of the output instead of writing an empty or nil element.
                Me.infoCfdiField = value
                Me.RaisePropertyChanged("InfoCfdi")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                ' The getter returns the stored array itself, so changing its items from outside
                ' alters this object without raising PropertyChanged. Only replacing the whole
                ' array notifies listeners.
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
                Me.RaisePropertyChanged("AnyAttr")
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event because the three share no base class other than
        ''' Object. The Implements clause lets code that only knows INotifyPropertyChanged subscribe
        ''' to it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. During deserialization the
            ' setters run on a freshly created object that has no handlers yet, so nothing fires
            ' then. Handlers run synchronously on the setter's thread, and an exception thrown by
            ' one propagates out of the property assignment.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AppInfoCfdi
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Id_Num_Emisor is a plain Guid, so it is always written, holding the default Guid when it
        ''' was never set. The optional identifiers below use Nullable(Of Guid) instead.
        ''' </summary>
        Private id_Num_EmisorField As System.Guid
        
        ''' <summary>
        ''' With IsNullable:=true, a Nothing value is written as an element marked xsi:nil="true"
        ''' rather than being dropped, and reading such an element yields Nothing.
        ''' </summary>
        Private id_Num_ReceptorField As System.Nullable(Of System.Guid)
        
        Private id_UsuarioField As System.Nullable(Of System.Guid)
        
        Private id_OficinaField As System.Nullable(Of System.Guid)
        
        ''' <summary>
        ''' String members without IsNullable behave differently from the nullable Guids: a Nothing
        ''' string is left out of the XML entirely.
        ''' </summary>
        Private importeLetraField As String
        
        ''' <summary>
        ''' Id_TipoFormaPago, Id_TipoCFDI and Id_Moneda are unvalidated integers. When unset they
        ''' default to 0, which is serialized like any other value.
        ''' </summary>
        Private id_TipoFormaPagoField As Integer
        
        Private id_FolioField As System.Nullable(Of System.Guid)
        
        Private id_TipoCFDIField As Integer
        
        Private id_MonedaField As Integer
        
        ''' <summary>
        ''' Bit_Pagada defaults to False and is always written, so an object that never sets it
        ''' sends false.
        ''' </summary>
        Private bit_PagadaField As Boolean
        
        ''' <summary>
        ''' Folio is an optional Integer, unlike the Guid Id_Folio. Both use IsNullable, so a
        ''' missing value is sent as xsi:nil.
        ''' </summary>
        Private folioField As System.Nullable(Of Integer)
        
        Private formaPagoTextoField As String
        
        Private comentarioConceptoField As String
        
        ''' <summary>
        ''' Id_tickets_Lista and Id_tickets_HASH are kept as opaque strings. Nothing here splits the
        ''' list or checks one value against the other.
        ''' </summary>
        Private id_tickets_ListaField As String
        
        Private id_tickets_HASHField As String
        
        Private numeroClienteField As String
        
        Private numeroOrdenField As String
        
        Private numeroProveedorField As String
        
        Private nombreAgenteVentasField As String
        
        Private nombreCompradorField As String
        
        Private nombreComercialField As String
        
        ''' <summary>
        ''' Observaciones is the last element, at Order 21. A new element property must also get an
        ''' Order, because XmlSerializer rejects a class in which some elements have Order and
        ''' others do not.
        ''' </summary>
        Private observacionesField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property Id_Num_Receptor() As System.Nullable(Of System.Guid)
            Get
                Return Me.id_Num_ReceptorField
            End Get
            Set
                Me.id_Num_ReceptorField = value
                ' Assigning Nothing still raises the event, so listeners can clear what they
                ' display.
                Me.RaisePropertyChanged("Id_Num_Receptor")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Partial Public Class InfoIntegrador
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Four counters form a Produccion pair and a Pruebas pair, each a total and a consumed
        ''' count. Nothing here keeps consumed at or below total, so a difference a caller computes
        ''' can come out negative.
        ''' </summary>
        Private produccion_FoliosTotalField As Integer
        
        Private produccion_FoliosConsumidosField As Integer
        
        Private pruebas_FoliosTotalField As Integer
        
        Private pruebas_FoliosConsumidosField As Integer
        
        ''' <summary>
        ''' FechaConsulta is kept as a string, so its text passes through exactly as received, with
        ''' no date parsing or culture conversion.
        ''' </summary>
        Private fechaConsultaField As String
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
            ' This is the same pattern as in the other two classes, with a separate copy in each
            ' because no shared base class provides it.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
