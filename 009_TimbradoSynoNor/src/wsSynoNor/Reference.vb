' Defines the XML data shapes, SOAP header and asynchronous completion types that a SOAP web
' service client uses with XmlSerializer. Responses arrive as IOAcuseTimbradoCfdi (two XML
' strings), IOAcuseCancelacion (an acknowledgement string plus ComprobanteCancelado items, each
' tagged with an EnumCancelado status) or InfoIntegrador (counters), and requests can carry a
' SoapHeaderAplicativoGratuito wrapping an AppInfoCfdi. For the event-based asynchronous pattern,
' each operation has a CompletedEventArgs class and a matching handler delegate. The Result
' property of each CompletedEventArgs rethrows a stored error or cancellation before casting the
' first stored output. All XML types share one XML namespace, so element names and that namespace
' must match the service contract exactly. The two structures at the end sit outside the namespace
' and hold cancellation results as plain public fields.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSynoNor
    
    ''' <summary>
    ''' Inheriting SoapHeader lets the web services runtime put an instance in the SOAP Header block
    ''' instead of the Body. IsNullable false on XmlRoot keeps the serializer from writing the root
    ''' as an xsi:nil placeholder. The XML element names come from the property names, so renaming a
    ''' property changes the wire format and the service will no longer recognise it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2556.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/", IsNullable:=false)>  _
    Public Class SoapHeaderAplicativoGratuito
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' A Guid is a value type, so this element is always written and can never be omitted. On
        ''' read, text that is not a well-formed GUID makes the serializer throw, and the whole
        ''' header fails to deserialize.
        ''' </summary>
        Private id_TicketAplicativoGratuitoField As System.Guid
        
        ''' <summary>
        ''' Follows the same Guid rules as the ticket identifier. The class does not relate the two
        ''' identifiers, so any pairing between ticket and token is up to the caller and the
        ''' service.
        ''' </summary>
        Private id_TokenField As System.Guid
        
        ''' <summary>
        ''' Kept as a raw 64-bit integer and sent as xs:long. Nothing here turns it into a date, so
        ''' its unit and starting point are whatever callers and the service agree on, and any
        ''' conversion belongs to the caller.
        ''' </summary>
        Private fechaCreacionField As Long
        
        ''' <summary>
        ''' Independent of FechaCreacion. No check is made that it is larger, so a header whose
        ''' expiry is earlier than its creation value still serializes without error.
        ''' </summary>
        Private fechaExpiraField As Long
        
        ''' <summary>
        ''' Reference type without IsNullable, so when left as Nothing the InfoCfdi element is left
        ''' out of the header entirely rather than written as nil.
        ''' </summary>
        Private infoCfdiField As AppInfoCfdi
        
        ''' <summary>
        ''' Filled by the serializer with any attributes on the header element that no other member
        ''' maps. Unknown attributes from the service therefore survive a read and write cycle
        ''' instead of being dropped. It may be Nothing when none were present.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor to create instances while
        ''' reading. The same holds for every data class below, so none of these constructors can be
        ''' removed or made non-public.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Plain pass-through with no validation. Every property in this file follows that pattern,
        ''' so invariants such as required identifiers must be enforced by the calling code.
        ''' </summary>
        Public Property Id_TicketAplicativoGratuito() As System.Guid
            Get
                Return Me.id_TicketAplicativoGratuitoField
            End Get
            Set
                Me.id_TicketAplicativoGratuitoField = value
            End Set
        End Property
        
        Public Property Id_Token() As System.Guid
            Get
                Return Me.id_TokenField
            End Get
            Set
                Me.id_TokenField = value
            End Set
        End Property
        
        Public Property FechaCreacion() As Long
            Get
                Return Me.fechaCreacionField
            End Get
            Set
                Me.fechaCreacionField = value
            End Set
        End Property
        
        Public Property FechaExpira() As Long
            Get
                Return Me.fechaExpiraField
            End Get
            Set
                Me.fechaExpiraField = value
            End Set
        End Property
        
        Public Property InfoCfdi() As AppInfoCfdi
            Get
                Return Me.infoCfdiField
            End Get
            Set
                Me.infoCfdiField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAnyAttribute makes this array a catch-all. Adding a new property that maps one of
        ''' those attributes by name moves that attribute out of this array and into the new
        ''' property.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2556.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AppInfoCfdi
        
        ''' <summary>
        ''' The only Guid in AppInfoCfdi that is not Nullable, so it is always serialized. If the
        ''' element is absent on read, the property keeps its default instead of raising an error.
        ''' </summary>
        Private id_Num_EmisorField As System.Guid
        
        ''' <summary>
        ''' Nullable plus IsNullable true means Nothing is written as an element marked
        ''' xsi:nil="true" rather than omitted. The service therefore always sees the element, and
        ''' on read a nil element comes back as Nothing. The same rule applies to Id_Usuario,
        ''' Id_Oficina, Id_Folio and Folio.
        ''' </summary>
        Private id_Num_ReceptorField As System.Nullable(Of System.Guid)
        
        Private id_UsuarioField As System.Nullable(Of System.Guid)
        
        Private id_OficinaField As System.Nullable(Of System.Guid)
        
        ''' <summary>
        ''' Ordinary String without IsNullable, so Nothing leaves the element out entirely. This
        ''' differs from the Nullable members, which always appear. The same holds for every String
        ''' property in this class.
        ''' </summary>
        Private importeLetraField As String
        
        ''' <summary>
        ''' An integer code whose meanings are not defined in this code. Being a value type it is
        ''' always sent, carrying 0 if the caller never set it, so callers must set it explicitly
        ''' when 0 is not a valid code.
        ''' </summary>
        Private id_TipoFormaPagoField As Integer
        
        Private id_FolioField As System.Nullable(Of System.Guid)
        
        ''' <summary>
        ''' Another bare integer code, with the same always-sent behaviour as Id_TipoFormaPago. No
        ''' enum constrains it here, so out-of-range numbers pass through to the service unchecked.
        ''' </summary>
        Private id_TipoCFDIField As Integer
        
        ''' <summary>
        ''' Integer code sent as-is. Its mapping to actual values lives outside this class.
        ''' </summary>
        Private id_MonedaField As Integer
        
        ''' <summary>
        ''' Always written as true or false. Unlike the Nullable members, it cannot express "not
        ''' known", so an unset value reaches the service as False.
        ''' </summary>
        Private bit_PagadaField As Boolean
        
        ''' <summary>
        ''' Independent of Id_Folio: one is a Nullable Integer and the other a Nullable Guid. Both
        ''' can be set, both can be Nothing, and nothing here keeps them consistent.
        ''' </summary>
        Private folioField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Free text kept alongside the numeric Id_TipoFormaPago. No code here checks that the two
        ''' describe the same thing, so a caller changing one should update the other.
        ''' </summary>
        Private formaPagoTextoField As String
        
        Private comentarioConceptoField As String
        
        ''' <summary>
        ''' A plain string whose internal format, for example a separator between ticket
        ''' identifiers, is not parsed or enforced here.
        ''' </summary>
        Private id_tickets_ListaField As String
        
        ''' <summary>
        ''' Stored and sent exactly as given. Nothing in this class computes or verifies it against
        ''' Id_tickets_Lista, so keeping the pair consistent is the caller's job.
        ''' </summary>
        Private id_tickets_HASHField As String
        
        ''' <summary>
        ''' This run of free-text fields, through Observaciones, has no length or content checks
        ''' here. Any limits the service imposes surface only as a service-side error.
        ''' </summary>
        Private numeroClienteField As String
        
        Private numeroOrdenField As String
        
        Private numeroProveedorField As String
        
        Private nombreAgenteVentasField As String
        
        Private nombreCompradorField As String
        
        Private nombreComercialField As String
        
        Private observacionesField As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Setting this property is the only way the Guid gets a value besides deserialization.
        ''' Each of the other properties in this class likewise writes straight through to its
        ''' backing field.
        ''' </summary>
        Public Property Id_Num_Emisor() As System.Guid
            Get
                Return Me.id_Num_EmisorField
            End Get
            Set
                Me.id_Num_EmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable on the element attribute is what makes Nothing travel as xsi:nil. Removing it
        ''' would make the serializer omit the element instead, which changes what the service
        ''' receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Id_Num_Receptor() As System.Nullable(Of System.Guid)
            Get
                Return Me.id_Num_ReceptorField
            End Get
            Set
                Me.id_Num_ReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Id_Usuario() As System.Nullable(Of System.Guid)
            Get
                Return Me.id_UsuarioField
            End Get
            Set
                Me.id_UsuarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Id_Oficina() As System.Nullable(Of System.Guid)
            Get
                Return Me.id_OficinaField
            End Get
            Set
                Me.id_OficinaField = value
            End Set
        End Property
        
        Public Property ImporteLetra() As String
            Get
                Return Me.importeLetraField
            End Get
            Set
                Me.importeLetraField = value
            End Set
        End Property
        
        Public Property Id_TipoFormaPago() As Integer
            Get
                Return Me.id_TipoFormaPagoField
            End Get
            Set
                Me.id_TipoFormaPagoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Id_Folio() As System.Nullable(Of System.Guid)
            Get
                Return Me.id_FolioField
            End Get
            Set
                Me.id_FolioField = value
            End Set
        End Property
        
        Public Property Id_TipoCFDI() As Integer
            Get
                Return Me.id_TipoCFDIField
            End Get
            Set
                Me.id_TipoCFDIField = value
            End Set
        End Property
        
        Public Property Id_Moneda() As Integer
            Get
                Return Me.id_MonedaField
            End Get
            Set
                Me.id_MonedaField = value
            End Set
        End Property
        
        Public Property Bit_Pagada() As Boolean
            Get
                Return Me.bit_PagadaField
            End Get
            Set
                Me.bit_PagadaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Folio() As System.Nullable(Of Integer)
            Get
                Return Me.folioField
            End Get
            Set
                Me.folioField = value
            End Set
        End Property
        
        Public Property FormaPagoTexto() As String
            Get
                Return Me.formaPagoTextoField
            End Get
            Set
                Me.formaPagoTextoField = value
            End Set
        End Property
        
        Public Property ComentarioConcepto() As String
            Get
                Return Me.comentarioConceptoField
            End Get
            Set
                Me.comentarioConceptoField = value
            End Set
        End Property
        
        Public Property Id_tickets_Lista() As String
            Get
                Return Me.id_tickets_ListaField
            End Get
            Set
                Me.id_tickets_ListaField = value
            End Set
        End Property
        
        Public Property Id_tickets_HASH() As String
            Get
                Return Me.id_tickets_HASHField
            End Get
            Set
                Me.id_tickets_HASHField = value
            End Set
        End Property
        
        Public Property NumeroCliente() As String
            Get
                Return Me.numeroClienteField
            End Get
            Set
                Me.numeroClienteField = value
            End Set
        End Property
        
        Public Property NumeroOrden() As String
            Get
                Return Me.numeroOrdenField
            End Get
            Set
                Me.numeroOrdenField = value
            End Set
        End Property
        
        Public Property NumeroProveedor() As String
            Get
                Return Me.numeroProveedorField
            End Get
            Set
                Me.numeroProveedorField = value
            End Set
        End Property
        
        Public Property NombreAgenteVentas() As String
            Get
                Return Me.nombreAgenteVentasField
            End Get
            Set
                Me.nombreAgenteVentasField = value
            End Set
        End Property
        
        Public Property NombreComprador() As String
            Get
                Return Me.nombreCompradorField
            End Get
            Set
                Me.nombreCompradorField = value
            End Set
        End Property
        
        Public Property NombreComercial() As String
            Get
                Return Me.nombreComercialField
            End Get
            Set
                Me.nombreComercialField = value
            End Set
        End Property
        
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2556.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InfoIntegrador
        
        ''' <summary>
        ''' The Produccion_ and Pruebas_ pairs are separate counters with no link between them. No
        ''' remaining balance is stored, so a caller derives one by subtraction; for example, 100
        ''' total and 40 consumed leave 60.
        ''' </summary>
        Private produccion_FoliosTotalField As Integer
        
        Private produccion_FoliosConsumidosField As Integer
        
        Private pruebas_FoliosTotalField As Integer
        
        Private pruebas_FoliosConsumidosField As Integer
        
        ''' <summary>
        ''' Returned as text and not parsed here. Callers that need a date must parse it with the
        ''' format the service actually sends.
        ''' </summary>
        Private fechaConsultaField As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Property Produccion_FoliosTotal() As Integer
            Get
                Return Me.produccion_FoliosTotalField
            End Get
            Set
                Me.produccion_FoliosTotalField = value
            End Set
        End Property
        
        Public Property Produccion_FoliosConsumidos() As Integer
            Get
                Return Me.produccion_FoliosConsumidosField
            End Get
            Set
                Me.produccion_FoliosConsumidosField = value
            End Set
        End Property
        
        Public Property Pruebas_FoliosTotal() As Integer
            Get
                Return Me.pruebas_FoliosTotalField
            End Get
            Set
                Me.pruebas_FoliosTotalField = value
            End Set
        End Property
        
        Public Property Pruebas_FoliosConsumidos() As Integer
            Get
                Return Me.pruebas_FoliosConsumidosField
            End Get
            Set
                Me.pruebas_FoliosConsumidosField = value
            End Set
        End Property
        
        Public Property FechaConsulta() As String
            Get
                Return Me.fechaConsultaField
            End Get
            Set
                Me.fechaConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2556.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ComprobanteCancelado
        
        ''' <summary>
        ''' Identifies which comprobante this status belongs to. Callers match it against the UUIDs
        ''' they asked to cancel, since nothing here ties results to request order.
        ''' </summary>
        Private uUIDField As System.Guid
        
        ''' <summary>
        ''' XmlSerializer writes and reads this enum by member name, not by number. Renaming a
        ''' member breaks matching with the service. A name the service sends that is not listed in
        ''' EnumCancelado makes deserialization of the whole response fail. A same-named
        ''' EnumCancelado in wsSynoNorCancelaP is a separate type; values cross between the two
        ''' only through a conversion.
        ''' </summary>
        Private canceladoField As EnumCancelado
        
        ''' <summary>
        ''' Parameterless constructor kept for XmlSerializer. Instances are normally created by the
        ''' serializer while reading a cancellation response, not by callers.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Property UUID() As System.Guid
            Get
                Return Me.uUIDField
            End Get
            Set
                Me.uUIDField = value
            End Set
        End Property
        
        Public Property Cancelado() As EnumCancelado
            Get
                Return Me.canceladoField
            End Get
            Set
                Me.canceladoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2556.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class IOAcuseCancelacion
        
        ''' <summary>
        ''' Raw acknowledgement XML held as a string. It is neither parsed nor validated here, so
        ''' any reading of its contents is done by the caller.
        ''' </summary>
        Private xmlAcuseField As String
        
        ''' <summary>
        ''' Filled from the response; it may be Nothing when the element is absent, so callers
        ''' should test it before looping. When present, items appear in the order the service
        ''' returned them.
        ''' </summary>
        Private comprobantesCanceladoField() As ComprobanteCancelado
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Property XmlAcuse() As String
            Get
                Return Me.xmlAcuseField
            End Get
            Set
                Me.xmlAcuseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Exposes the same array instance the field holds. Changing an element through the
        ''' returned array changes this object's contents too.
        ''' </summary>
        Public Property ComprobantesCancelado() As ComprobanteCancelado()
            Get
                Return Me.comprobantesCanceladoField
            End Get
            Set
                Me.comprobantesCanceladoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2556.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class IOAcuseTimbradoCfdi
        
        ''' <summary>
        ''' The document text as returned by the service, stored as a string without parsing or
        ''' checks.
        ''' </summary>
        Private xmlField As String
        
        ''' <summary>
        ''' A second, independent XML string. Either this or Xml may be Nothing if the service
        ''' omitted it, so check each one separately.
        ''' </summary>
        Private xmlAcuseField As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Property Xml() As String
            Get
                Return Me.xmlField
            End Get
            Set
                Me.xmlField = value
            End Set
        End Property
        
        Public Property XmlAcuse() As String
            Get
                Return Me.xmlAcuseField
            End Get
            Set
                Me.xmlAcuseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ObtenerCFDICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the outputs of the completed asynchronous call. Result reads only element 0, which
        ''' carries the operation's return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in this assembly. Passing exception, cancelled and
        ''' userState to the base class is what makes Error, Cancelled and UserState report
        ''' correctly to handlers.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseTimbradoCfdi
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. A handler that reads Result
                ' without checking e.Error and e.Cancelled first will therefore throw.
                Me.RaiseExceptionIfNecessary
                ' Succeeds only when element 0 is an IOAcuseTimbradoCfdi or Nothing; any other
                ' type raises InvalidCastException. Further elements in the array are ignored.
                Return CType(Me.results(0),IOAcuseTimbradoCfdi)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ObtenerTFDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same storage and Result logic as ObtenerCFDICompletedEventArgs, and it keeps its own
        ''' copy of the outputs array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseTimbradoCfdi
            Get
                Me.RaiseExceptionIfNecessary
                ' Shares IOAcuseTimbradoCfdi as its result type with ObtenerCFDI, so one routine
                ' taking that type can serve both handlers.
                Return CType(Me.results(0),IOAcuseTimbradoCfdi)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ObtenerCFDIPruebaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' As in the other completion classes, only the base class keeps the error, cancellation
        ''' flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseTimbradoCfdi
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the same type as the non-Prueba operation, and nothing in the result
                ' tells a test result from a production one. A caller must track which operation
                ' it started, for example through UserState.
                Return CType(Me.results(0),IOAcuseTimbradoCfdi)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ObtenerTFDPruebaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseTimbradoCfdi
            Get
                Me.RaiseExceptionIfNecessary
                ' Same test-versus-production ambiguity as ObtenerCFDIPruebaCompletedEventArgs.
                ' Only the class type and UserState identify the operation.
                Return CType(Me.results(0),IOAcuseTimbradoCfdi)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelaCFDICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseCancelacion
            Get
                Me.RaiseExceptionIfNecessary
                ' The cancellation result's ComprobantesCancelado may still be Nothing even when
                ' no exception was raised, so check it after reading Result.
                Return CType(Me.results(0),IOAcuseCancelacion)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelaCFDIPruebasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseCancelacion
            Get
                Me.RaiseExceptionIfNecessary
                ' Same result type as cancelaCFDI. Per-UUID outcomes come from each item's
                ' Cancelado value, not from whether an exception was thrown.
                Return CType(Me.results(0),IOAcuseCancelacion)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelaCFDI_PEMCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseCancelacion
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns IOAcuseCancelacion like the other cancela variants, so the same handling
                ' code can serve all of them.
                Return CType(Me.results(0),IOAcuseCancelacion)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class obtieneAcuseCancelacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseTimbradoCfdi
            Get
                Me.RaiseExceptionIfNecessary
                ' Unlike the cancela operations, this returns IOAcuseTimbradoCfdi, so there is no
                ' per-UUID status array here. Only the two XML strings come back.
                Return CType(Me.results(0),IOAcuseTimbradoCfdi)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class obtieneNumeroCertificadoPACCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Under VB rules, CType from Object to String converts rather than just casts:
                ' Nothing stays Nothing, and a boxed non-string would become its text form instead
                ' of raising InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class obtieneFechaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The result is a String, not a Date. Parsing it, and handling any format or time
                ' zone, is left to the handler.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class recuperaComprobanteXMLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseTimbradoCfdi
            Get
                Me.RaiseExceptionIfNecessary
                ' Shares IOAcuseTimbradoCfdi with the ObtenerCFDI family, with the same
                ' rethrow-then-cast behaviour.
                Return CType(Me.results(0),IOAcuseTimbradoCfdi)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class obtenerCFDIconReferenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseTimbradoCfdi
            Get
                Me.RaiseExceptionIfNecessary
                ' Same result type and error behaviour as recuperaComprobanteXML.
                Return CType(Me.results(0),IOAcuseTimbradoCfdi)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class obtenerInfoIntegradorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As InfoIntegrador
            Get
                Me.RaiseExceptionIfNecessary
                ' Yields the counter object directly. Nothing here derives remaining counts or
                ' checks that consumed stays within total.
                Return CType(Me.results(0),InfoIntegrador)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelaSATCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseCancelacion
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns IOAcuseCancelacion, matching the other cancellation completions.
                Return CType(Me.results(0),IOAcuseCancelacion)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelaSATPruebasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IOAcuseCancelacion
            Get
                Me.RaiseExceptionIfNecessary
                ' Same result type as cancelaSAT, so only the class type or UserState
                ' distinguishes test from production cancellations.
                Return CType(Me.results(0),IOAcuseCancelacion)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2556.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Enum EnumCancelado
        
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
        
        '''<remarks/>
        RetencionCancelado = 24
        
        '''<remarks/>
        RetencionPreviamenteCancelado = 25
        
        '''<remarks/>
        RetencionNoCorrespondeEmisor = 26
        
        '''<remarks/>
        RetencionNoExiste = 27
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub ObtenerCFDICompletedEventHandler(ByVal sender As Object, ByVal e As ObtenerCFDICompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub ObtenerTFDCompletedEventHandler(ByVal sender As Object, ByVal e As ObtenerTFDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub ObtenerCFDIPruebaCompletedEventHandler(ByVal sender As Object, ByVal e As ObtenerCFDIPruebaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub ObtenerTFDPruebaCompletedEventHandler(ByVal sender As Object, ByVal e As ObtenerTFDPruebaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelaCFDICompletedEventHandler(ByVal sender As Object, ByVal e As cancelaCFDICompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelaCFDIPruebasCompletedEventHandler(ByVal sender As Object, ByVal e As cancelaCFDIPruebasCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelaCFDI_PEMCompletedEventHandler(ByVal sender As Object, ByVal e As cancelaCFDI_PEMCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub obtieneAcuseCancelacionCompletedEventHandler(ByVal sender As Object, ByVal e As obtieneAcuseCancelacionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub obtieneNumeroCertificadoPACCompletedEventHandler(ByVal sender As Object, ByVal e As obtieneNumeroCertificadoPACCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub obtieneFechaCompletedEventHandler(ByVal sender As Object, ByVal e As obtieneFechaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub recuperaComprobanteXMLCompletedEventHandler(ByVal sender As Object, ByVal e As recuperaComprobanteXMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub obtenerCFDIconReferenciaCompletedEventHandler(ByVal sender As Object, ByVal e As obtenerCFDIconReferenciaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub obtenerInfoIntegradorCompletedEventHandler(ByVal sender As Object, ByVal e As obtenerInfoIntegradorCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelaSATCompletedEventHandler(ByVal sender As Object, ByVal e As cancelaSATCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelaSATPruebasCompletedEventHandler(ByVal sender As Object, ByVal e As cancelaSATPruebasCompletedEventArgs)
    
End Namespace

''' <summary>
''' A value type, so assigning it copies its fields, but folios is an array reference and the copies
''' share one array. Changing an element through one copy shows up in the other.
''' </summary>
Public Structure ClsCancela
    ''' <summary>
    ''' Kept as plain text, with no parsing or validation at this level.
    ''' </summary>
    Public acuse As String
    ''' <summary>
    ''' A String rather than a number, so comparisons are textual: "1" and "01" are different values
    ''' unless the caller parses them first.
    ''' </summary>
    Public codEstatus As String
    ''' <summary>
    ''' Nothing until assigned, so the array must be created, or ReDim used, before elements are
    ''' written. Its length alone says how many items it holds.
    ''' </summary>
    Public folios() As folio
    Public mensaje As String
End Structure
''' <summary>
''' Each item mirrors a per-UUID cancellation outcome using only strings. Converting from
''' ComprobanteCancelado requires explicit conversions for UUID and status.
''' </summary>
Public Structure folio
    ''' <summary>
    ''' Holds text, not EnumCancelado. Filling it from the enum gives different results depending on
    ''' the conversion: ToString on EnumCancelado.Cancelado gives "Cancelado", while CInt and then
    ''' ToString gives "1".
    ''' </summary>
    Public estatusUUID As String
    ''' <summary>
    ''' Per-item message, kept apart from the overall mensaje in ClsCancela. The two are not linked
    ''' by any code here.
    ''' </summary>
    Public mensaje As String
    ''' <summary>
    ''' A String, not a Guid, so a match against ComprobanteCancelado.UUID depends on formatting and
    ''' letter case unless both sides are converted to Guid first.
    ''' </summary>
    Public uuid As String
End Structure
