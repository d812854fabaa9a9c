' Wraps a SOAP endpoint through the SoapHttpClientProtocol base. Its operations stamp documents,
' cancel them, fetch receipts and status, and change the account password, sending strings and
' base64-encoded byte arrays. Each operation comes in three forms. A blocking method calls Invoke
' and returns the first result as Byte(). A short Async overload forwards with a Nothing user
' state. A full Async overload caches a SendOrPostCallback on first use and calls InvokeAsync.
' That callback, a private On...Completed method per operation, repackages the
' InvokeCompletedEventArgs into the matching Completed event. The endpoint comes from application
' settings at construction. A private flag links the shadowed Url and UseDefaultCredentials
' properties, so default credentials switched on for a local-host address are switched off when
' the address moves elsewhere, unless a caller chose them explicitly.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ServiceCaldaLioPro
    
    ''' <summary>
    ''' The binding name and namespace must match the service description; the same namespace is
    ''' repeated as RequestNamespace and ResponseNamespace on every operation below, so changing it
    ''' in one place only breaks serialization. DebuggerStepThrough makes the debugger step over
    ''' these members, so breakpoints belong in callers or event handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MassiveReceptionControllerImplPortBinding", [Namespace]:="http://impl.controllers.massive.fe.minovio.com/")>  _
    Public Class CfdMassStamper
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion callback for MassCancelCFDiAsync, and likewise one field per operation
        ''' below. Each stays Nothing until that operation's first Async call, then the same
        ''' delegate is reused for every later call on this instance.
        ''' </summary>
        Private MassCancelCFDiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAcuseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCancelAcuseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StampCFDQRCodeBytesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StampCFDBytesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StampCFDDigitalTaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetXMLStampedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetXMLStampedByParamsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDetailCountBillingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCFDIStatusSATOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelCFDiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StampCFDOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only in the state where the constructor itself switched on default credentials for
        ''' a local-host address; the Url setter clears those credentials only while this is False.
        ''' Any write through the shadowed UseDefaultCredentials property sets it True, and a
        ''' non-local starting address sets it True as well.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assignment goes through the shadowed Url setter below, while the flag still holds
            ' its Boolean default of False, so that setter's clearing rule is already active for
            ' this first assignment.
            Me.Url = Global.TimbradoCaldaLio.My.MySettings.Default.TimbradoCaldaLio_ServiceCaldaLioPro_CfdMassStamper
            ' For a settings value whose host is localhost on port 1024 or higher, the process
            ' identity's default credentials are sent; any other address leaves the base default.
            ' A non-empty value that System.Uri cannot parse as an absolute URI throws here, so
            ' construction fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the previous line: the shadowed UseDefaultCredentials setter has
                ' just set the flag to True, and resetting it marks these credentials as the
                ' constructor's own choice. Swapping the two lines would leave the flag True, and
                ' a later move to a remote address would keep sending default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local start counts as an explicit choice, so later Url changes never touch
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: only code holding a CfdMassStamper reference runs this setter;
        ''' assigning Url through a base-type reference reaches the base property directly and skips
        ''' the credential rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: current address local, credentials set by the
                ' constructor, new address not local. Example: starting at localhost port 8080
                ' with the flag False, moving to another host clears default credentials; moving
                ' to localhost port 9000 keeps them. The test on value runs last, so a malformed
                ' new value throws here only when the first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Nothing in this
                    ' setter turns credentials back on, so returning to a local address afterwards
                    ' leaves them off.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored after the test so the check above compares the old base address with the
                ' new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, True or False, marks the choice as explicit and permanently disables the
        ''' Url setter's automatic clearing for this instance; reads go straight to the base.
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
        ''' Raised only by OnMassCancelCFDiOperationCompleted after a MassCancelCFDiAsync call ends,
        ''' whether it succeeded, failed or was cancelled; the blocking MassCancelCFDi never raises
        ''' it. The other Completed events below follow the same rule for their operations.
        ''' </summary>
        Public Event MassCancelCFDiCompleted As MassCancelCFDiCompletedEventHandler
        
        Public Event GetAcuseCompleted As GetAcuseCompletedEventHandler
        
        Public Event GetCancelAcuseCompleted As GetCancelAcuseCompletedEventHandler
        
        Public Event StampCFDQRCodeBytesCompleted As StampCFDQRCodeBytesCompletedEventHandler
        
        Public Event StampCFDBytesCompleted As StampCFDBytesCompletedEventHandler
        
        Public Event StampCFDDigitalTaxCompleted As StampCFDDigitalTaxCompletedEventHandler
        
        Public Event GetXMLStampedCompleted As GetXMLStampedCompletedEventHandler
        
        Public Event GetXMLStampedByParamsCompleted As GetXMLStampedByParamsCompletedEventHandler
        
        Public Event GetDetailCountBillingCompleted As GetDetailCountBillingCompletedEventHandler
        
        Public Event GetCFDIStatusSATCompleted As GetCFDIStatusSATCompletedEventHandler
        
        Public Event ChangePasswordCompleted As ChangePasswordCompletedEventHandler
        
        Public Event CancelCFDiCompleted As CancelCFDiCompletedEventHandler
        
        Public Event StampCFDCompleted As StampCFDCompletedEventHandler
        
        ''' <summary>
        ''' Wrapped document-literal: the six arguments become unqualified child elements of a
        ''' MassCancelCFDi wrapper in the request namespace, and the answer is read from
        ''' massCancelResponse and decoded from base64. Because uuids carries XmlElement, each entry
        ''' is sent as its own repeated uuids element with no container element around them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MassCancelCFDi(<System.Xml.Serialization.XmlElementAttribute("uuids", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuids() As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal certificate() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal certPass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("massCancelResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            ' Invoke blocks until the response arrives. The object array must keep the declared
            ' parameter order, since the serializer pairs values with parameters by position. A
            ' SOAP fault surfaces as SoapException and transport failures as WebException, so no
            ' value is returned then.
            Dim results() As Object = Me.Invoke("MassCancelCFDi", New Object() {uuids, fiscalCode, certificate, certPass, user, password})
            ' Index 0 holds the return value. The response element is nillable, so a nil answer
            ' yields Nothing here, and callers must test for Nothing before reading bytes.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state. Completion still raises MassCancelCFDiCompleted, but
        ''' handlers cannot tell concurrent calls apart by state.
        ''' </summary>
        Public Overloads Sub MassCancelCFDiAsync(ByVal uuids() As String, ByVal fiscalCode As String, ByVal certificate() As Byte, ByVal certPass As String, ByVal user As String, ByVal password As String)
            Me.MassCancelCFDiAsync(uuids, fiscalCode, certificate, certPass, user, password, Nothing)
        End Sub
        
        Public Overloads Sub MassCancelCFDiAsync(ByVal uuids() As String, ByVal fiscalCode As String, ByVal certificate() As Byte, ByVal certPass As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            ' No lock guards this check; two threads racing here may each assign a delegate, and
            ' both point at the same method, so either one serves.
            If (Me.MassCancelCFDiOperationCompleted Is Nothing) Then
                Me.MassCancelCFDiOperationCompleted = AddressOf Me.OnMassCancelCFDiOperationCompleted
            End If
            ' Returns immediately; the request runs in the background and completion goes through
            ' the cached callback. The base class refuses a second outstanding call that reuses
            ' the same user state object, so overlapping calls need distinct state objects.
            Me.InvokeAsync("MassCancelCFDi", New Object() {uuids, fiscalCode, certificate, certPass, user, password}, Me.MassCancelCFDiOperationCompleted, userState)
        End Sub
        
        Private Sub OnMassCancelCFDiOperationCompleted(ByVal arg As Object)
            ' MassCancelCFDiCompletedEvent is the hidden delegate field Visual Basic creates
            ' behind the event; while no handler is attached it is Nothing and the outcome,
            ' including any Error, is dropped without notice.
            If (Not (Me.MassCancelCFDiCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, which carries the
                ' decoded results array along with the error, cancellation and state values.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Sender is this client, so one handler attached to several clients can tell which
                ' one finished.
                RaiseEvent MassCancelCFDiCompleted(Me, New MassCancelCFDiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped pattern with four strings in the order uuid, fiscalCode, user, password;
        ''' the bytes come back in acuseResponse and may be Nothing when the element is nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcuse(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("acuseResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetAcuse", New Object() {uuid, fiscalCode, user, password})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Nothing-state shortcut for GetAcuseAsync; results arrive only through GetAcuseCompleted.
        ''' </summary>
        Public Overloads Sub GetAcuseAsync(ByVal uuid As String, ByVal fiscalCode As String, ByVal user As String, ByVal password As String)
            Me.GetAcuseAsync(uuid, fiscalCode, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The passed userState comes back unchanged in the event arguments, which is how a handler
        ''' matches a result to its request.
        ''' </summary>
        Public Overloads Sub GetAcuseAsync(ByVal uuid As String, ByVal fiscalCode As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetAcuseOperationCompleted Is Nothing) Then
                Me.GetAcuseOperationCompleted = AddressOf Me.OnGetAcuseOperationCompleted
            End If
            ' Argument order here must match the synchronous GetAcuse call, because both are
            ' serialized against the same method description.
            Me.InvokeAsync("GetAcuse", New Object() {uuid, fiscalCode, user, password}, Me.GetAcuseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAcuseOperationCompleted(ByVal arg As Object)
            ' With no GetAcuseCompleted handler, a failed asynchronous call leaves no trace.
            If (Not (Me.GetAcuseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAcuseCompleted(Me, New GetAcuseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike GetAcuse, no fiscalCode is sent: only uuid and the account credentials, with the
        ''' answer read from acuseCancelResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCancelAcuse(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("acuseCancelResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetCancelAcuse", New Object() {uuid, user, password})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state to the full overload below.
        ''' </summary>
        Public Overloads Sub GetCancelAcuseAsync(ByVal uuid As String, ByVal user As String, ByVal password As String)
            Me.GetCancelAcuseAsync(uuid, user, password, Nothing)
        End Sub
        
        Public Overloads Sub GetCancelAcuseAsync(ByVal uuid As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetCancelAcuseOperationCompleted Is Nothing) Then
                Me.GetCancelAcuseOperationCompleted = AddressOf Me.OnGetCancelAcuseOperationCompleted
            End If
            ' Three arguments, matching the three declared parameters of GetCancelAcuse in the
            ' same order.
            Me.InvokeAsync("GetCancelAcuse", New Object() {uuid, user, password}, Me.GetCancelAcuseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCancelAcuseOperationCompleted(ByVal arg As Object)
            ' Handlers attached after the call started still receive this event, since the field
            ' is read only when the call completes.
            If (Not (Me.GetCancelAcuseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCancelAcuseCompleted(Me, New GetCancelAcuseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StampCFDQRCodeBytes, StampCFDBytes, StampCFDDigitalTax and StampCFD share one signature
        ''' and the same stampedDocument response element; only the operation name differs, so
        ''' calling the wrong one reaches a different server operation with no compile-time error.
        ''' documentSource is nillable, so Nothing is sent as a nil element rather than rejected
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampCFDQRCodeBytes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            ' The name string must equal the name of the method carrying this attribute, because
            ' Invoke looks up the serialization metadata by that name.
            Dim results() As Object = Me.Invoke("StampCFDQRCodeBytes", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Nothing-state shortcut; overlapping calls made through it cannot be told apart or
        ''' cancelled individually by state.
        ''' </summary>
        Public Overloads Sub StampCFDQRCodeBytesAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.StampCFDQRCodeBytesAsync(documentSource, user, password, Nothing)
        End Sub
        
        Public Overloads Sub StampCFDQRCodeBytesAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.StampCFDQRCodeBytesOperationCompleted Is Nothing) Then
                Me.StampCFDQRCodeBytesOperationCompleted = AddressOf Me.OnStampCFDQRCodeBytesOperationCompleted
            End If
            ' The byte array is referenced, not copied, by the argument array, so changing it
            ' before the request is serialized would change what is sent.
            Me.InvokeAsync("StampCFDQRCodeBytes", New Object() {documentSource, user, password}, Me.StampCFDQRCodeBytesOperationCompleted, userState)
        End Sub
        
        Private Sub OnStampCFDQRCodeBytesOperationCompleted(ByVal arg As Object)
            If (Not (Me.StampCFDQRCodeBytesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StampCFDQRCodeBytesCompleted(Me, New StampCFDQRCodeBytesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as StampCFDQRCodeBytes; the wrapper element is named StampCFDBytes, which
        ''' selects the server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampCFDBytes(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("StampCFDBytes", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub StampCFDBytesAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.StampCFDBytesAsync(documentSource, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses StampCFDBytesOperationCompleted after the first call; the field is never reset,
        ''' so the delegate lives as long as the client.
        ''' </summary>
        Public Overloads Sub StampCFDBytesAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.StampCFDBytesOperationCompleted Is Nothing) Then
                Me.StampCFDBytesOperationCompleted = AddressOf Me.OnStampCFDBytesOperationCompleted
            End If
            Me.InvokeAsync("StampCFDBytes", New Object() {documentSource, user, password}, Me.StampCFDBytesOperationCompleted, userState)
        End Sub
        
        Private Sub OnStampCFDBytesOperationCompleted(ByVal arg As Object)
            If (Not (Me.StampCFDBytesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StampCFDBytesCompleted(Me, New StampCFDBytesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as the other stamp operations; only the StampCFDDigitalTax wrapper name
        ''' distinguishes it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampCFDDigitalTax(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("StampCFDDigitalTax", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub StampCFDDigitalTaxAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.StampCFDDigitalTaxAsync(documentSource, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches its own callback, separate from the other stamp operations, so each raises only
        ''' its own Completed event.
        ''' </summary>
        Public Overloads Sub StampCFDDigitalTaxAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.StampCFDDigitalTaxOperationCompleted Is Nothing) Then
                Me.StampCFDDigitalTaxOperationCompleted = AddressOf Me.OnStampCFDDigitalTaxOperationCompleted
            End If
            Me.InvokeAsync("StampCFDDigitalTax", New Object() {documentSource, user, password}, Me.StampCFDDigitalTaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnStampCFDDigitalTaxOperationCompleted(ByVal arg As Object)
            If (Not (Me.StampCFDDigitalTaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StampCFDDigitalTaxCompleted(Me, New StampCFDDigitalTaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a whole document and reads the answer from xmlStamped; GetXMLStampedByParams
        ''' returns the same element but identifies the document by uuid and fiscal codes instead of
        ''' bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetXMLStamped(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("xmlStamped", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetXMLStamped", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetXMLStampedAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.GetXMLStampedAsync(documentSource, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Results surface only through GetXMLStampedCompleted, carrying whatever userState was
        ''' supplied here.
        ''' </summary>
        Public Overloads Sub GetXMLStampedAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetXMLStampedOperationCompleted Is Nothing) Then
                Me.GetXMLStampedOperationCompleted = AddressOf Me.OnGetXMLStampedOperationCompleted
            End If
            Me.InvokeAsync("GetXMLStamped", New Object() {documentSource, user, password}, Me.GetXMLStampedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetXMLStampedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetXMLStampedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetXMLStampedCompleted(Me, New GetXMLStampedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five strings in the order uuid, emitterFiscalCode, receiverFiscalCode, user, password;
        ''' swapping the two fiscal codes in a call compiles fine but sends them under each other's
        ''' element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetXMLStampedByParams(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal emitterFiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal receiverFiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("xmlStamped", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetXMLStampedByParams", New Object() {uuid, emitterFiscalCode, receiverFiscalCode, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetXMLStampedByParamsAsync(ByVal uuid As String, ByVal emitterFiscalCode As String, ByVal receiverFiscalCode As String, ByVal user As String, ByVal password As String)
            Me.GetXMLStampedByParamsAsync(uuid, emitterFiscalCode, receiverFiscalCode, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Argument order must match GetXMLStampedByParams exactly, as both serialize against one
        ''' description.
        ''' </summary>
        Public Overloads Sub GetXMLStampedByParamsAsync(ByVal uuid As String, ByVal emitterFiscalCode As String, ByVal receiverFiscalCode As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetXMLStampedByParamsOperationCompleted Is Nothing) Then
                Me.GetXMLStampedByParamsOperationCompleted = AddressOf Me.OnGetXMLStampedByParamsOperationCompleted
            End If
            Me.InvokeAsync("GetXMLStampedByParams", New Object() {uuid, emitterFiscalCode, receiverFiscalCode, user, password}, Me.GetXMLStampedByParamsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetXMLStampedByParamsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetXMLStampedByParamsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetXMLStampedByParamsCompleted(Me, New GetXMLStampedByParamsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends rfc with the credentials; the answer element is named return, as in
        ''' GetCFDIStatusSAT, and is decoded from base64 like every other result here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDetailCountBilling(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rfc As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetDetailCountBilling", New Object() {rfc, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetDetailCountBillingAsync(ByVal rfc As String, ByVal user As String, ByVal password As String)
            Me.GetDetailCountBillingAsync(rfc, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is reported through GetDetailCountBillingCompleted only.
        ''' </summary>
        Public Overloads Sub GetDetailCountBillingAsync(ByVal rfc As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetDetailCountBillingOperationCompleted Is Nothing) Then
                Me.GetDetailCountBillingOperationCompleted = AddressOf Me.OnGetDetailCountBillingOperationCompleted
            End If
            Me.InvokeAsync("GetDetailCountBilling", New Object() {rfc, user, password}, Me.GetDetailCountBillingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDetailCountBillingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDetailCountBillingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDetailCountBillingCompleted(Me, New GetDetailCountBillingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' total is a String, so whatever formatting the caller applies goes out unchanged; the
        ''' client does no numeric conversion or validation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCFDIStatusSAT(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal emitterFiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal receiverFiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal total As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetCFDIStatusSAT", New Object() {uuid, emitterFiscalCode, receiverFiscalCode, total, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetCFDIStatusSATAsync(ByVal uuid As String, ByVal emitterFiscalCode As String, ByVal receiverFiscalCode As String, ByVal total As String, ByVal user As String, ByVal password As String)
            Me.GetCFDIStatusSATAsync(uuid, emitterFiscalCode, receiverFiscalCode, total, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Seven parameters: the six request values followed by userState, which only travels
        ''' locally and is never sent.
        ''' </summary>
        Public Overloads Sub GetCFDIStatusSATAsync(ByVal uuid As String, ByVal emitterFiscalCode As String, ByVal receiverFiscalCode As String, ByVal total As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetCFDIStatusSATOperationCompleted Is Nothing) Then
                Me.GetCFDIStatusSATOperationCompleted = AddressOf Me.OnGetCFDIStatusSATOperationCompleted
            End If
            Me.InvokeAsync("GetCFDIStatusSAT", New Object() {uuid, emitterFiscalCode, receiverFiscalCode, total, user, password}, Me.GetCFDIStatusSATOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCFDIStatusSATOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCFDIStatusSATCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCFDIStatusSATCompleted(Me, New GetCFDIStatusSATCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' password is the current one and newPassword its replacement; the answer comes in
        ''' changePasswordResponse. Credentials are passed per call and never stored, so after a
        ''' change every later call must pass the new value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePassword(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal newPassword As String) As <System.Xml.Serialization.XmlElementAttribute("changePasswordResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("ChangePassword", New Object() {user, password, newPassword})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub ChangePasswordAsync(ByVal user As String, ByVal password As String, ByVal newPassword As String)
            Me.ChangePasswordAsync(user, password, newPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' The old and new passwords ride in the same request, so both appear in the asynchronous
        ''' argument array until it is sent.
        ''' </summary>
        Public Overloads Sub ChangePasswordAsync(ByVal user As String, ByVal password As String, ByVal newPassword As String, ByVal userState As Object)
            If (Me.ChangePasswordOperationCompleted Is Nothing) Then
                Me.ChangePasswordOperationCompleted = AddressOf Me.OnChangePasswordOperationCompleted
            End If
            Me.InvokeAsync("ChangePassword", New Object() {user, password, newPassword}, Me.ChangePasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnChangePasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.ChangePasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChangePasswordCompleted(Me, New ChangePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-document form of MassCancelCFDi: one uuid instead of an array, the same
        ''' certificate bytes and certPass, and cancelResponse in place of massCancelResponse.
        ''' certificate is nillable, so Nothing goes out as a nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelCFDi(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal certificate() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal certPass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("cancelResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("CancelCFDi", New Object() {uuid, fiscalCode, certificate, certPass, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub CancelCFDiAsync(ByVal uuid As String, ByVal fiscalCode As String, ByVal certificate() As Byte, ByVal certPass As String, ByVal user As String, ByVal password As String)
            Me.CancelCFDiAsync(uuid, fiscalCode, certificate, certPass, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same six values as MassCancelCFDiAsync except that uuid is a single string, serialized
        ''' as one element.
        ''' </summary>
        Public Overloads Sub CancelCFDiAsync(ByVal uuid As String, ByVal fiscalCode As String, ByVal certificate() As Byte, ByVal certPass As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.CancelCFDiOperationCompleted Is Nothing) Then
                Me.CancelCFDiOperationCompleted = AddressOf Me.OnCancelCFDiOperationCompleted
            End If
            Me.InvokeAsync("CancelCFDi", New Object() {uuid, fiscalCode, certificate, certPass, user, password}, Me.CancelCFDiOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelCFDiOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelCFDiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelCFDiCompleted(Me, New CancelCFDiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The plain stamp operation; its response element is stampedDocument, like the other stamp
        ''' variants.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampCFD(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("StampCFD", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub StampCFDAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.StampCFDAsync(documentSource, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Last operation's full async overload, following the same cache-then-InvokeAsync steps as
        ''' the others.
        ''' </summary>
        Public Overloads Sub StampCFDAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.StampCFDOperationCompleted Is Nothing) Then
                Me.StampCFDOperationCompleted = AddressOf Me.OnStampCFDOperationCompleted
            End If
            Me.InvokeAsync("StampCFD", New Object() {documentSource, user, password}, Me.StampCFDOperationCompleted, userState)
        End Sub
        
        Private Sub OnStampCFDOperationCompleted(ByVal arg As Object)
            ' Only path that raises StampCFDCompleted.
            If (Not (Me.StampCFDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StampCFDCompleted(Me, New StampCFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base's protected CancelAsync public. It targets the pending call started with
        ''' the same userState object; the cancelled call still completes through its callback, so
        ''' the matching Completed event fires with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Judges locality by host name text and port only: host localhost, compared ignoring case,
        ''' and port 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty address counts as non-local, so the constructor and Url setter
            ' can pass an unset address without reaching the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes this constructor throw UriFormatException,
            ' which propagates to the constructor or Url setter that asked.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit one, or the scheme default when none is written: localhost with
            ' port 8080 gives True, while plain localhost over http reports 80 and gives False. A
            ' loopback IP literal never matches, since only the host name text is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or any port below 1024, is treated as non-local.
            Return false
        End Function
    End Class
    
End Namespace
