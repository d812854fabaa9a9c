' Describes the SOAP header the service sends back with a response, plus the event-argument and
' delegate types through which an asynchronous call reports that it has finished. XmlSerializer
' reads and writes ResponseHeader. Its attribute-marked properties map to XML attributes of the
' header element, CFDI maps to a child element, and any attribute the class does not declare is
' collected in AnyAttr. When an asynchronous GeneraTimbre call finishes, its handler receives
' GeneraTimbreCompletedEventArgs. Result first rethrows a stored failure or cancellation and only
' then returns the first result as a Response. The delegates in the other two namespaces only fix
' handler signatures.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebReferencePruebas
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2", IsNullable:=false)>  _
    Public Class ResponseHeader
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' The CFDI property has no XmlAttribute marker, so this value is serialized as a child
        ''' element of the header; it stays Nothing until set or deserialized.
        ''' </summary>
        Private cFDIField As cfdi
        
        ''' <summary>
        ''' This and the other value-type fields keep their default of 0 when the incoming header
        ''' lacks the matching attribute, so a zero cannot be told apart from an absent value.
        ''' </summary>
        Private trackIdField As Long
        
        ''' <summary>
        ''' XmlSerializer writes and parses this attribute in xs:dateTime form, so the time-zone
        ''' handling follows the Date's Kind.
        ''' </summary>
        Private requestDateTimeField As Date
        
        Private iPCallerField As String
        
        Private clienteIdField As Integer
        
        Private estatusField As Integer
        
        Private idField As String
        
        Private detailField As String
        
        Private ambienteField As String
        
        ''' <summary>
        ''' Holds every attribute on the header element that no declared property claims, so unknown
        ''' attributes are kept rather than dropped when a header is read.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        '''<remarks/>
        Public Sub New()
            ' XmlSerializer needs a public parameterless constructor to create the header while
            ' deserializing.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Property CFDI() As cfdi
            Get
                Return Me.cFDIField
            End Get
            Set
                Me.cFDIField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property trackId() As Long
            Get
                Return Me.trackIdField
            End Get
            Set
                Me.trackIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequestDateTime() As Date
            Get
                Return Me.requestDateTimeField
            End Get
            Set
                Me.requestDateTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property IPCaller() As String
            Get
                Return Me.iPCallerField
            End Get
            Set
                Me.iPCallerField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ClienteId() As Integer
            Get
                Return Me.clienteIdField
            End Get
            Set
                Me.clienteIdField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Estatus() As Integer
            Get
                Return Me.estatusField
            End Get
            Set
                Me.estatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Detail() As String
            Get
                Return Me.detailField
            End Get
            Set
                Me.detailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Ambiente() As String
            Get
                Return Me.ambienteField
            End Get
            Set
                Me.ambienteField = value
            End Set
        End Property
        
        '''<remarks/>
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GeneraTimbreCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the web method's returned values in order; Result reads only the first slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Being Friend, this constructor can only be called from within the same assembly, which
        ''' is where the completed call's results, error and cancellation flag are handed in
        ''' together.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Response
            Get
                ' Throws TargetInvocationException wrapping Error if the call failed, or
                ' InvalidOperationException if it was cancelled, so Result never yields a value
                ' from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' The single return value sits at index 0; CType throws InvalidCastException if
                ' that slot holds a type other than Response, while Nothing passes through
                ' unchanged.
                Return CType(Me.results(0),Response)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GeneraTimbreCompletedEventHandler(ByVal sender As Object, ByVal e As GeneraTimbreCompletedEventArgs)
    
End Namespace

Namespace mx.com.timbrado.cfdi
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub CancelaCFDIsB64CompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDIsB64CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub CancelaCFDIsCompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDIsCompletedEventArgs)
    
End Namespace

Namespace mx.com.timbrado.cfdi33
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GeneraTimbreCompletedEventHandler(ByVal sender As Object, ByVal e As GeneraTimbreCompletedEventArgs)
    
End Namespace
