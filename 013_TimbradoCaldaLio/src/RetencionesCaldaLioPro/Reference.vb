' Implements a SOAP client for a remote service that works with retention documents. It stamps a
' source document, cancels one by uuid, fetches stamped XML either from the source bytes or by
' uuid and emitter code, and requests a billing count for an rfc. Each of the five operations has
' a blocking method that calls Invoke and casts the first result element to a byte array. Each
' also has a pair of Async overloads that call InvokeAsync with a callback created on first use;
' that callback wraps the outcome in the operation's own CompletedEventArgs class and raises the
' matching event. The constructor reads the endpoint from application settings. The Url and
' UseDefaultCredentials properties share one flag, which decides whether default credentials are
' turned off when the URL moves away from a local host.
Option Strict On
Option Explicit On


Namespace RetencionesCaldaLioPro
    
    ''' <summary>
    ''' The binding attribute ties every SOAP method below to one named binding and namespace, and
    ''' each method's request and response namespace repeats that same value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MassiveReceptionControllerImplPortBinding", [Namespace]:="http://impl.controllers.massive.fe.minovio.com/")>  _
    Public Class RetentionMassStamper
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks are kept one per operation; each starts as Nothing and is created
        ''' on that operation's first async call, then reused by later calls.
        ''' </summary>
        Private StampRetentionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelRetentionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRetentionXMLStampedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRetentionXMLStampedByParamsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRetentionDetailCountBillingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through this class, or when the URL
        ''' given at construction is not a local service. While it stays False, moving the URL from
        ''' a local endpoint to a non-local one turns default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings, so the target server can change without
        ''' rebuilding. Assigning to Me.Url runs the shadowed setter below, which is why the flag is
        ''' set only after that assignment.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.TimbradoCaldaLio_RetencionesCaldaLioPro_RetentionMassStamper
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint leaves the credential setting as the base class had it and
                ' marks it as settled, so later URL changes will not alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. The credential check in the
        ''' setter therefore runs only when the property is reached through a reference of this
        ''' class's type.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly so the explicit flag stays False; going through
                    ' this class's property would mark the value as chosen by the caller.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any write through this property counts as an explicit choice, and from then on the Url
        ''' setter no longer changes the credential setting.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised only from its operation's private completion handler, after an
        ''' Async call finishes. The arguments carry the result bytes or the error.
        ''' </summary>
        Public Event StampRetentionCompleted As StampRetentionCompletedEventHandler
        
        Public Event CancelRetentionCompleted As CancelRetentionCompletedEventHandler
        
        Public Event GetRetentionXMLStampedCompleted As GetRetentionXMLStampedCompletedEventHandler
        
        Public Event GetRetentionXMLStampedByParamsCompleted As GetRetentionXMLStampedByParamsCompletedEventHandler
        
        Public Event GetRetentionDetailCountBillingCompleted As GetRetentionDetailCountBillingCompletedEventHandler
        
        ''' <summary>
        ''' Sends the document bytes as base64 along with user and password as unqualified child
        ''' elements, and reads back the stampedDocument element. Because that element is nillable,
        ''' the returned array can be Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampRetention(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            ' Invoke maps this array onto the parameters of the method by position, so the order
            ' has to match the signature. A SOAP fault or transport failure comes out of Invoke as
            ' an exception.
            Dim results() As Object = Me.Invoke("StampRetention", New Object() {documentSource, user, password})
            ' Index 0 holds the return element. There are no out parameters, so the array has no
            ' other entries to read.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so completions from this overload cannot be told apart
        ''' by state, and CancelAsync(Nothing) is the only way to target them.
        ''' </summary>
        Public Overloads Sub StampRetentionAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.StampRetentionAsync(documentSource, user, password, Nothing)
        End Sub
        
        Public Overloads Sub StampRetentionAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            ' Creating the delegate only once avoids a new allocation on every call. Every
            ' StampRetention completion goes through the same handler.
            If (Me.StampRetentionOperationCompleted Is Nothing) Then
                Me.StampRetentionOperationCompleted = AddressOf Me.OnStampRetentionOperationCompleted
            End If
            ' The same argument order as the blocking call is required here. The userState travels
            ' with the request and comes back in the event arguments, which lets overlapping calls
            ' be matched to their results.
            Me.InvokeAsync("StampRetention", New Object() {documentSource, user, password}, Me.StampRetentionOperationCompleted, userState)
        End Sub
        
        Private Sub OnStampRetentionOperationCompleted(ByVal arg As Object)
            ' StampRetentionCompletedEvent is the backing field that Visual Basic creates for the
            ' event. When it is Nothing no one is listening, and the outcome is dropped without
            ' being unpacked.
            If (Not (Me.StampRetentionCompletedEvent) Is Nothing) Then
                ' The cast assumes the base class always hands this callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied as they are. Any error
                ' surfaces only when a subscriber reads Result.
                RaiseEvent StampRetentionCompleted(Me, New StampRetentionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends six arguments in this exact order: uuid, fiscalCode, certificate bytes as base64,
        ''' certPass, user and password. It returns the nillable cancelResponse element as raw
        ''' bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelRetention(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal certificate() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal certPass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("cancelResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("CancelRetention", New Object() {uuid, fiscalCode, certificate, certPass, user, password})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub CancelRetentionAsync(ByVal uuid As String, ByVal fiscalCode As String, ByVal certificate() As Byte, ByVal certPass As String, ByVal user As String, ByVal password As String)
            Me.CancelRetentionAsync(uuid, fiscalCode, certificate, certPass, user, password, Nothing)
        End Sub
        
        Public Overloads Sub CancelRetentionAsync(ByVal uuid As String, ByVal fiscalCode As String, ByVal certificate() As Byte, ByVal certPass As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            ' Creates the cancel callback on first use, in the same way as the stamping operation.
            If (Me.CancelRetentionOperationCompleted Is Nothing) Then
                Me.CancelRetentionOperationCompleted = AddressOf Me.OnCancelRetentionOperationCompleted
            End If
            Me.InvokeAsync("CancelRetention", New Object() {uuid, fiscalCode, certificate, certPass, user, password}, Me.CancelRetentionOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelRetentionOperationCompleted(ByVal arg As Object)
            ' Does nothing unless some handler is attached to CancelRetentionCompleted.
            If (Not (Me.CancelRetentionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelRetentionCompleted(Me, New CancelRetentionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same three inputs as StampRetention, but reads the response from an element
        ''' named xmlStamped rather than stampedDocument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRetentionXMLStamped(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("xmlStamped", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetRetentionXMLStamped", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetRetentionXMLStampedAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.GetRetentionXMLStampedAsync(documentSource, user, password, Nothing)
        End Sub
        
        Public Overloads Sub GetRetentionXMLStampedAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            ' Creates this operation's callback once and keeps it for later calls.
            If (Me.GetRetentionXMLStampedOperationCompleted Is Nothing) Then
                Me.GetRetentionXMLStampedOperationCompleted = AddressOf Me.OnGetRetentionXMLStampedOperationCompleted
            End If
            Me.InvokeAsync("GetRetentionXMLStamped", New Object() {documentSource, user, password}, Me.GetRetentionXMLStampedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRetentionXMLStampedOperationCompleted(ByVal arg As Object)
            ' Unpacks the completion only when a subscriber exists.
            If (Not (Me.GetRetentionXMLStampedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRetentionXMLStampedCompleted(Me, New GetRetentionXMLStampedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up a stamped XML by uuid and emitter fiscal code instead of by source bytes. The
        ''' response element has the same name, xmlStamped, as in GetRetentionXMLStamped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRetentionXMLStampedByParams(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal emitterFiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("xmlStamped", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            ' Four arguments go in this order: uuid, emitterFiscalCode, user and password.
            Dim results() As Object = Me.Invoke("GetRetentionXMLStampedByParams", New Object() {uuid, emitterFiscalCode, user, password})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetRetentionXMLStampedByParamsAsync(ByVal uuid As String, ByVal emitterFiscalCode As String, ByVal user As String, ByVal password As String)
            Me.GetRetentionXMLStampedByParamsAsync(uuid, emitterFiscalCode, user, password, Nothing)
        End Sub
        
        Public Overloads Sub GetRetentionXMLStampedByParamsAsync(ByVal uuid As String, ByVal emitterFiscalCode As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            ' Creates this operation's callback once and keeps it for later calls.
            If (Me.GetRetentionXMLStampedByParamsOperationCompleted Is Nothing) Then
                Me.GetRetentionXMLStampedByParamsOperationCompleted = AddressOf Me.OnGetRetentionXMLStampedByParamsOperationCompleted
            End If
            Me.InvokeAsync("GetRetentionXMLStampedByParams", New Object() {uuid, emitterFiscalCode, user, password}, Me.GetRetentionXMLStampedByParamsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRetentionXMLStampedByParamsOperationCompleted(ByVal arg As Object)
            ' Unpacks the completion only when a subscriber exists.
            If (Not (Me.GetRetentionXMLStampedByParamsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRetentionXMLStampedByParamsCompleted(Me, New GetRetentionXMLStampedByParamsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an rfc with the user and password. The response element is named return and is
        ''' read as base64 bytes, so the caller has to interpret what those bytes contain.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRetentionDetailCountBilling(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rfc As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetRetentionDetailCountBilling", New Object() {rfc, user, password})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with no user state.
        ''' </summary>
        Public Overloads Sub GetRetentionDetailCountBillingAsync(ByVal rfc As String, ByVal user As String, ByVal password As String)
            Me.GetRetentionDetailCountBillingAsync(rfc, user, password, Nothing)
        End Sub
        
        Public Overloads Sub GetRetentionDetailCountBillingAsync(ByVal rfc As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            ' Creates this operation's callback once and keeps it for later calls.
            If (Me.GetRetentionDetailCountBillingOperationCompleted Is Nothing) Then
                Me.GetRetentionDetailCountBillingOperationCompleted = AddressOf Me.OnGetRetentionDetailCountBillingOperationCompleted
            End If
            Me.InvokeAsync("GetRetentionDetailCountBilling", New Object() {rfc, user, password}, Me.GetRetentionDetailCountBillingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRetentionDetailCountBillingOperationCompleted(ByVal arg As Object)
            ' Unpacks the completion only when a subscriber exists.
            If (Not (Me.GetRetentionDetailCountBillingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRetentionDetailCountBillingCompleted(Me, New GetRetentionDetailCountBillingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes the user state to the base class, which cancels the pending async call started
        ''' with that state. The matching event then reports Cancelled, and reading Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local service. Only that case leads the constructor to
        ''' switch on default credentials, and only a move away from it leads the Url setter to turn
        ''' them off again.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A URL of Nothing returns False before any parsing is attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The System.Uri constructor throws on a relative or malformed string. A bad settings
            ' value therefore fails in the constructor, and a bad new value fails in the Url
            ' setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one async StampRetention call. The error, cancellation and user state
    ''' live in the base class; the raw results array is kept here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StampRetentionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array exactly as InvokeCompletedEventArgs returned it. When the call failed it may
        ''' be Nothing or empty, which is why Result checks for errors before indexing it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws the call's error, or reports the cancellation, before
        ''' any indexing happens. A failed call therefore never reaches results(0).
        ''' </summary>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one async CancelRetention call, with the cancel response bytes as its
    ''' result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelRetentionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws the stored error or cancellation first, then returns element 0 as bytes.
        ''' </summary>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one async GetRetentionXMLStamped call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRetentionXMLStampedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws the stored error or cancellation first, then returns the xmlStamped bytes, which
        ''' may be Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one async GetRetentionXMLStampedByParams call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRetentionXMLStampedByParamsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws the stored error or cancellation first, then returns the xmlStamped bytes.
        ''' </summary>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one async GetRetentionDetailCountBilling call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetRetentionDetailCountBillingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws the stored error or cancellation first, then returns the bytes from the return
        ''' element without reading them further.
        ''' </summary>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
End Namespace
