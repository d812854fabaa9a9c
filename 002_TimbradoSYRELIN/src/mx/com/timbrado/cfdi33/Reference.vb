' Holds two groups of SOAP types. The first group, in the cfdi33 namespace, describes the data of
' a GeneraTimbre exchange: Response, ResponseError, cfdi, AuthenticationHeader and the
' ResponseHeader the service returns, plus typed completion args for its async call, all mapped to
' the same XML namespace as the wsTimbrado types. The second group is the CancelaService client.
' It posts a byte array to one of two operations, CancelaCFDIs, which returns a string, or
' CancelaCFDIsB64, which returns bytes, and each has a blocking and an async form. Both operations
' send AuthenticationHeaderValue as their only header and read no response header. As in
' wsTimbrado, UseDefaultCredentials follows the endpoint automatically until the caller sets it.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.timbrado.cfdi33

    ''' <summary>
    ''' Has the same XML shape as the ResponseError beside wsTimbrado but is a separate .NET type,
    ''' so an instance of one cannot be assigned to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2")>  _
    Public Class ResponseError
        Inherits Object

        ''' <summary>
        ''' Stays Nothing when the reply has no ErroresVerificacion element.
        ''' </summary>
        Private erroresVerificacionField() As VerificationError

        Private codigoField As String

        Private descripcionField As String

        ''' <summary>
        ''' Items serialize as elements inside an ErroresVerificacion wrapper; Nothing entries are
        ''' left out when writing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property ErroresVerificacion() As VerificationError()
            Get
                Return Me.erroresVerificacionField
            End Get
            Set
                Me.erroresVerificacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Payload of GeneraTimbre. Timbre is a string element and Error a nested element, and either
    ''' is Nothing when its element is missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2")>  _
    Public Class Response
        Inherits Object

        Private timbreField As String

        Private errorField As ResponseError

        Public Property Timbre() As String
            Get
                Return Me.timbreField
            End Get
            Set
                Me.timbreField = value
            End Set
        End Property

        ''' <summary>
        ''' Bracketed because Error is a VB keyword; the element name on the wire is unchanged.
        ''' </summary>
        Public Property [Error]() As ResponseError
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifies one document inside ResponseHeader; all six members are attributes of the CFDI
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2")>  _
    Public Class cfdi
        Inherits Object

        Private idField As String

        ''' <summary>
        ''' A missing FechaHora attribute leaves the default Date, which cannot be told apart from a
        ''' real value equal to that default.
        ''' </summary>
        Private fechaHoraField As Date

        Private rFCEmisorField As String

        Private rFCReceptorField As String

        Private serieField As String

        Private folioField As String

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property FechaHora() As Date
            Get
                Return Me.fechaHoraField
            End Get
            Set
                Me.fechaHoraField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RFCEmisor() As String
            Get
                Return Me.rFCEmisorField
            End Get
            Set
                Me.rFCEmisorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RFCReceptor() As String
            Get
                Return Me.rFCReceptorField
            End Get
            Set
                Me.rFCReceptorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Serie() As String
            Get
                Return Me.serieField
            End Get
            Set
                Me.serieField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Folio() As String
            Get
                Return Me.folioField
            End Get
            Set
                Me.folioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request header carrying UserName and Password as child elements. It is declared as an XML
    ''' root so it can be written as a standalone header element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2", IsNullable:=false)>  _
    Public Class AuthenticationHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        Private userNameField As String

        Private passwordField As String

        Private anyAttrField() As System.Xml.XmlAttribute

        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property

        ''' <summary>
        ''' Keeps attributes of the header element that no member maps and writes them back out.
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

    ''' <summary>
    ''' Header sent back by the service. A client that declares it Out has values here only after a
    ''' call returns. Every scalar member is an attribute, while CFDI is a child element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2", IsNullable:=false)>  _
    Public Class ResponseHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' Nested element describing the processed document; Nothing when the reply omits it.
        ''' </summary>
        Private cFDIField As cfdi

        ''' <summary>
        ''' A trackId value outside the 64-bit range makes deserialization fail instead of being
        ''' truncated.
        ''' </summary>
        Private trackIdField As Long

        Private requestDateTimeField As Date

        Private iPCallerField As String

        Private clienteIdField As Integer

        Private estatusField As Integer

        Private idField As String

        Private detailField As String

        Private ambienteField As String

        Private anyAttrField() As System.Xml.XmlAttribute

        Public Property CFDI() As cfdi
            Get
                Return Me.cFDIField
            End Get
            Set
                Me.cFDIField = value
            End Set
        End Property

        ''' <summary>
        ''' The property name is lowercase, so the attribute is named trackId exactly. XML names are
        ''' case-sensitive, so renaming this property changes the name expected on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property trackId() As Long
            Get
                Return Me.trackIdField
            End Get
            Set
                Me.trackIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Non-nullable, so a missing RequestDateTime attribute leaves the default Date.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property RequestDateTime() As Date
            Get
                Return Me.requestDateTimeField
            End Get
            Set
                Me.requestDateTimeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property IPCaller() As String
            Get
                Return Me.iPCallerField
            End Get
            Set
                Me.iPCallerField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ClienteId() As Integer
            Get
                Return Me.clienteIdField
            End Get
            Set
                Me.clienteIdField = value
            End Set
        End Property

        ''' <summary>
        ''' The integer is passed through unchanged; nothing in this class interprets its values.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Estatus() As Integer
            Get
                Return Me.estatusField
            End Get
            Set
                Me.estatusField = value
            End Set
        End Property

        ''' <summary>
        ''' Separate from cfdi.Id; as a string, it stays Nothing when the ID attribute is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Detail() As String
            Get
                Return Me.detailField
            End Get
            Set
                Me.detailField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Ambiente() As String
            Get
                Return Me.ambienteField
            End Get
            Set
                Me.ambienteField = value
            End Set
        End Property

        ''' <summary>
        ''' Collects attributes of the response header that no member maps.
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

    ''' <summary>
    ''' Typed completion args for an async GeneraTimbre call; Error, Cancelled and UserState come
    ''' from the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GeneraTimbreCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Result array from the framework; element 0 holds the deserialized Response.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can create these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Response
            Get
                ' Throws the stored Error wrapped in TargetInvocationException, or
                ' InvalidOperationException when the call was cancelled, so results is indexed
                ' only after a successful call.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element casts to Nothing; an element of another type would throw
                ' InvalidCastException.
                Return CType(Me.results(0),Response)
            End Get
        End Property
    End Class
End Namespace

Namespace mx.com.timbrado.cfdi

    ''' <summary>
    ''' SOAP client for the two cancellation operations, bound to its own XML namespace; its header
    ''' and event args are separate types from the GeneraTimbre ones even where their shapes match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CancelaServiceSoap", [Namespace]:="https://cfdi.timbrado.com.mx/cancelacfdi/")>  _
    Public Class CancelaService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Sent as the request header on both operations; when left Nothing, no authentication
        ''' header is written.
        ''' </summary>
        Private authenticationHeaderValueField As AuthenticationHeader

        ''' <summary>
        ''' One cached callback per operation, so each operation's completion raises its own event.
        ''' </summary>
        Private CancelaCFDIsOperationCompleted As System.Threading.SendOrPostCallback

        Private CancelaCFDIsB64OperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Same meaning as in wsTimbrado: while False, a move from a local URL to a remote one
        ''' clears default credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Reads its endpoint from its own application setting, separate from the one wsTimbrado
        ''' uses.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.TimbradoSYRELIN_mx_com_timbrado_cfdi_CancelaService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowed setter marks the choice as explicit, and the next line clears that
                ' mark so the setting still counts as automatic.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Remote starting endpoint: the credential choice is locked as explicit, and later
                ' Url changes leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Property AuthenticationHeaderValue() As AuthenticationHeader
            Get
                Return Me.authenticationHeaderValueField
            End Get
            Set
                Me.authenticationHeaderValueField = value
            End Set
        End Property

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only on a move from a local to a non-local URL while
                ' the setting is still automatic. For example, localhost port 5000 to a remote
                ' host clears them, while localhost port 5000 to localhost port 6000 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property so the flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, True or False, ends the automatic handling for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised when CancelaCFDIsAsync finishes, only if a handler is attached at that moment.
        ''' </summary>
        Public Event CancelaCFDIsCompleted As CancelaCFDIsCompletedEventHandler

        ''' <summary>
        ''' Raised when CancelaCFDIsB64Async finishes, separately from CancelaCFDIsCompleted.
        ''' </summary>
        Public Event CancelaCFDIsB64Completed As CancelaCFDIsB64CompletedEventHandler

        ''' <summary>
        ''' Wrapped document-literal call: xmlBytes travels as a base64Binary element inside a
        ''' CancelaCFDIs wrapper, with AuthenticationHeaderValue as the only header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfdi.timbrado.com.mx/cancelacfdi/CancelaCFDIs", RequestNamespace:="https://cfdi.timbrado.com.mx/cancelacfdi/", ResponseNamespace:="https://cfdi.timbrado.com.mx/cancelacfdi/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDIs(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal xmlBytes() As Byte) As String
            ' Blocks until the reply arrives; SOAP faults and HTTP errors are thrown here.
            Dim results() As Object = Me.Invoke("CancelaCFDIs", New Object() {xmlBytes})
            ' The single result element is returned as a string, with no interpretation.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub CancelaCFDIsAsync(ByVal xmlBytes() As Byte)
            Me.CancelaCFDIsAsync(xmlBytes, Nothing)
        End Sub

        Public Overloads Sub CancelaCFDIsAsync(ByVal xmlBytes() As Byte, ByVal userState As Object)
            ' The callback is built on first use and reused afterward.
            If (Me.CancelaCFDIsOperationCompleted Is Nothing) Then
                Me.CancelaCFDIsOperationCompleted = AddressOf Me.OnCancelaCFDIsOperationCompleted
            End If
            ' Returns immediately; completion reaches OnCancelaCFDIsOperationCompleted through the
            ' captured synchronization context.
            Me.InvokeAsync("CancelaCFDIs", New Object() {xmlBytes}, Me.CancelaCFDIsOperationCompleted, userState)
        End Sub

        Private Sub OnCancelaCFDIsOperationCompleted(ByVal arg As Object)
            ' Skips building args when no handler is attached to CancelaCFDIsCompleted.
            If (Not (Me.CancelaCFDIsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelaCFDIsCompleted(Me, New CancelaCFDIsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the same kind of request as CancelaCFDIs, but the reply element is base64Binary
        ''' and is decoded into a byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfdi.timbrado.com.mx/cancelacfdi/CancelaCFDIsB64", RequestNamespace:="https://cfdi.timbrado.com.mx/cancelacfdi/", ResponseNamespace:="https://cfdi.timbrado.com.mx/cancelacfdi/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDIsB64(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal xmlBytes() As Byte) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("CancelaCFDIsB64", New Object() {xmlBytes})
            ' The bytes are returned already decoded, not as base64 text.
            Return CType(results(0),Byte())
        End Function

        ''' <summary>
        ''' Starts the call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub CancelaCFDIsB64Async(ByVal xmlBytes() As Byte)
            Me.CancelaCFDIsB64Async(xmlBytes, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own callback field, so this operation and CancelaCFDIs can be pending together
        ''' and still raise the right event.
        ''' </summary>
        Public Overloads Sub CancelaCFDIsB64Async(ByVal xmlBytes() As Byte, ByVal userState As Object)
            If (Me.CancelaCFDIsB64OperationCompleted Is Nothing) Then
                Me.CancelaCFDIsB64OperationCompleted = AddressOf Me.OnCancelaCFDIsB64OperationCompleted
            End If
            Me.InvokeAsync("CancelaCFDIsB64", New Object() {xmlBytes}, Me.CancelaCFDIsB64OperationCompleted, userState)
        End Sub

        Private Sub OnCancelaCFDIsB64OperationCompleted(ByVal arg As Object)
            ' Skips building args when no handler is attached to CancelaCFDIsB64Completed.
            If (Not (Me.CancelaCFDIsB64CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelaCFDIsB64Completed(Me, New CancelaCFDIsB64CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels the pending async call whose userState is the same object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Applies the same test as in wsTimbrado: host localhost, in any letter case, and port
        ''' 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for a relative or malformed URL.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Separate from the GeneraTimbre header type because its XML namespace differs, so an instance
    ''' of the other type cannot be assigned to AuthenticationHeaderValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/cancelacfdi/"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="https://cfdi.timbrado.com.mx/cancelacfdi/", IsNullable:=false)>  _
    Public Class AuthenticationHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        Private userNameField As String

        Private passwordField As String

        ''' <summary>
        ''' Keeps unmapped attributes of the header element for the round trip.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute

        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property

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

    ''' <summary>
    ''' Typed completion args for CancelaCFDIsAsync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelaCFDIsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a stored error or the cancellation before results is read.
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the string reply.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Typed completion args for CancelaCFDIsB64Async.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelaCFDIsB64CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Byte()
            Get
                ' Rethrows a stored error or the cancellation before results is read.
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the decoded byte array.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
End Namespace
