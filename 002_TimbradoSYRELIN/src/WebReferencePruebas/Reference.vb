' Wraps one SOAP operation that submits a byte array and returns a Response, which holds either a
' Timbre string or a ResponseError, along with the XML-serializable types that travel with it. The
' wsTimbrado client sends AuthenticationHeaderValue and TestConfigHeaderValue as request headers.
' After each call, it replaces ResponseHeaderValue with the header the service returns. Callers
' either block on GeneraTimbre or start GeneraTimbreAsync and receive the outcome through the
' GeneraTimbreCompleted event. The client also keeps UseDefaultCredentials in step with the
' endpoint: it is switched on for a localhost endpoint on port 1024 or above, and switched off
' when the URL moves away from one, unless the caller set it.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebReferencePruebas

    ''' <summary>
    ''' SOAP client for the GeneraTimbre operation. Headers are attached by looking up the
    ''' properties named in each method's SoapHeader attributes, so renaming a header property
    ''' breaks that link.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsTimbradoSoap", [Namespace]:="https://cfdi.timbrado.com.mx/timbradov2")>  _
    Public Class wsTimbrado
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Credentials header sent with every GeneraTimbre request; when left Nothing, no
        ''' authentication header is written.
        ''' </summary>
        Private authenticationHeaderValueField As AuthenticationHeader

        ''' <summary>
        ''' Optional request header with three switches; like the credentials header, it is sent
        ''' only when assigned.
        ''' </summary>
        Private testConfigHeaderValueField As TestConfigHeader

        ''' <summary>
        ''' Declared Out on GeneraTimbre, so the framework overwrites it from the reply after each
        ''' call; anything assigned beforehand is never sent.
        ''' </summary>
        Private responseHeaderValueField As ResponseHeader

        ''' <summary>
        ''' Completion callback for InvokeAsync, built on the first async call and reused for every
        ''' later one.
        ''' </summary>
        Private GeneraTimbreOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the caller has chosen UseDefaultCredentials, or whenever the starting endpoint
        ''' is not local; while False, the Url setter may turn default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Reads the endpoint from application settings through the shadowed Url setter; because
        ''' MyBase.Url is still empty at that point, the setter makes no credential change.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.TimbradoSYRELIN_WebReferencePruebas_wsTimbrado
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which marks the choice as explicit; the
                ' next line clears that mark so that a later move to a remote URL can still turn
                ' default credentials off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint counts as an explicit choice, so later Url changes
                ' never touch UseDefaultCredentials on this instance.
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

        Public Property TestConfigHeaderValue() As TestConfigHeader
            Get
                Return Me.testConfigHeaderValueField
            End Get
            Set
                Me.testConfigHeaderValueField = value
            End Set
        End Property

        Public Property ResponseHeaderValue() As ResponseHeader
            Get
                Return Me.responseHeaderValueField
            End Get
            Set
                Me.responseHeaderValueField = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base Url so that a change of endpoint can undo default credentials that were
        ''' switched on automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' For example, take an old URL on localhost port 8080 with the flag False and a
                ' new URL on another host: all three tests hold, so default credentials are
                ' cleared. If the new URL were on localhost port 9000, they would stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False and the setting is
                    ' still treated as automatic.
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
                ' Any assignment, even of the current value, marks the setting as explicit and
                ' stops the Url setter from overriding it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised when a GeneraTimbreAsync call finishes, but only if a handler is attached at that
        ''' moment.
        ''' </summary>
        Public Event GeneraTimbreCompleted As GeneraTimbreCompletedEventHandler

        ''' <summary>
        ''' Document-literal wrapped call: the byte array travels as a base64Binary element inside a
        ''' GeneraTimbre wrapper, the first two headers go out with the request, and
        ''' ResponseHeaderValue is filled from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfdi.timbrado.com.mx/timbradov2/GeneraTimbre", RequestNamespace:="https://cfdi.timbrado.com.mx/timbradov2", ResponseNamespace:="https://cfdi.timbrado.com.mx/timbradov2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("TestConfigHeaderValue"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("ResponseHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out)>  _
        Public Function GeneraTimbre(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal cfdiBytes() As Byte) As Response
            ' Blocks until the reply arrives; a SOAP fault surfaces here as a SoapException rather
            ' than as a Response.
            Dim results() As Object = Me.Invoke("GeneraTimbre", New Object() {cfdiBytes})
            ' The wrapper carries one result element, deserialized as Response; callers need to
            ' look at its Error member as well as Timbre.
            Return CType(results(0),Response)
        End Function

        ''' <summary>
        ''' Passes Nothing as user state, so the completion event carries Nothing in UserState.
        ''' </summary>
        Public Overloads Sub GeneraTimbreAsync(ByVal cfdiBytes() As Byte)
            Me.GeneraTimbreAsync(cfdiBytes, Nothing)
        End Sub

        Public Overloads Sub GeneraTimbreAsync(ByVal cfdiBytes() As Byte, ByVal userState As Object)
            ' The delegate is created lazily and cached in the field, so repeated calls share one
            ' callback.
            If (Me.GeneraTimbreOperationCompleted Is Nothing) Then
                Me.GeneraTimbreOperationCompleted = AddressOf Me.OnGeneraTimbreOperationCompleted
            End If
            ' Returns at once; the framework later posts the callback through the caller's
            ' synchronization context, so in a UI application the event runs on the UI thread.
            Me.InvokeAsync("GeneraTimbre", New Object() {cfdiBytes}, Me.GeneraTimbreOperationCompleted, userState)
        End Sub

        Private Sub OnGeneraTimbreOperationCompleted(ByVal arg As Object)
            ' Tests the event's implicit backing field, so no args are built and nothing is raised
            ' when no handler is attached.
            If (Not (Me.GeneraTimbreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState from the framework's completion
                ' args into the typed args handed to handlers.
                RaiseEvent GeneraTimbreCompleted(Me, New GeneraTimbreCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels the pending async call that was started with the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Treats a URL as local when its host is localhost, in any letter case, and its port is
        ''' 1024 or above. For example, localhost:8080 gives True, an http URL to localhost with no
        ''' port gives port 80 and so False, and any other host gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL is treated as non-local before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException, which
            ' then escapes from the client constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Request header sent with GeneraTimbre. Its three Boolean members serialize as child elements
    ''' and are always written, False included.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2", IsNullable:=false)>  _
    Public Class TestConfigHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        Private consultaDBField As Boolean

        Private uUIDPruebaField As Boolean

        Private timbrarDuplicadosField As Boolean

        ''' <summary>
        ''' Collects attributes on the header element that no member maps; thanks to XmlAnyAttribute
        ''' on AnyAttr, they are kept on read and written back on send.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute

        Public Property ConsultaDB() As Boolean
            Get
                Return Me.consultaDBField
            End Get
            Set
                Me.consultaDBField = value
            End Set
        End Property

        Public Property UUIDPrueba() As Boolean
            Get
                Return Me.uUIDPruebaField
            End Get
            Set
                Me.uUIDPruebaField = value
            End Set
        End Property

        Public Property TimbrarDuplicados() As Boolean
            Get
                Return Me.timbrarDuplicadosField
            End Get
            Set
                Me.timbrarDuplicadosField = value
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
    ''' A single verification failure. Both values are XML attributes, so either is Nothing when its
    ''' attribute is absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2")>  _
    Public Class VerificationError
        Inherits Object

        Private codigoField As String

        Private descripcionField As String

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
    ''' Error detail inside a Response: Codigo and Descripcion as attributes, plus an optional list
    ''' of verification failures.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34209"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://cfdi.timbrado.com.mx/timbradov2")>  _
    Public Class ResponseError
        Inherits Object

        Private erroresVerificacionField() As VerificationError

        Private codigoField As String

        Private descripcionField As String

        ''' <summary>
        ''' Items sit inside an ErroresVerificacion wrapper element. IsNullable False means a
        ''' Nothing entry is skipped rather than written as nil, and a missing wrapper leaves the
        ''' property Nothing.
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
    ''' Result of GeneraTimbre. The two members are independent elements, and nothing in this class
    ''' stops both, or neither, from being filled.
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
        ''' The name is bracketed because Error is a VB keyword; the XML element is still named
        ''' Error.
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
    ''' Describes one document. Every member is an XML attribute.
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
        ''' Date is a value type, so a missing FechaHora attribute leaves the type's default value
        ''' instead of Nothing.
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
    ''' Credentials header for GeneraTimbre. UserName and Password are written as plain child
    ''' elements of the header.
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
        ''' Keeps unmapped attributes of the header element so they survive a read-and-send round
        ''' trip.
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

End Namespace
