' Client proxy for a SOAP service over HTTP: TimbradoServiceService passes arguments to the
' inherited Invoke or InvokeAsync, which serialize them to XML and post them, and it casts the
' first element of the reply array to the declared return type. solCancelacion and resultado are
' the serializable request and reply shapes. Each operation has a blocking form, two async
' overloads, a lazily created callback field and an event raised with a per-operation args class
' whose Result rethrows any call error. Url and UseDefaultCredentials share a flag, so credentials
' are switched off automatically only when the caller never set them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace timbradoT
    
    ''' <summary>
    ''' Binds the proxy to TimbradoServicePortBinding; building, sending and parsing SOAP messages
    ''' all come from the inherited SoapHttpClientProtocol, and DebuggerStepThrough makes the
    ''' debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TimbradoServicePortBinding", [Namespace]:="http://fenbevel.com")>  _
    Public Class TimbradoServiceService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for cancelacionAsync; it stays Nothing until the first async call
        ''' and is then reused. The base class posts it through the synchronization context captured
        ''' when the call began, so in a UI app the event fires on the UI thread.
        ''' </summary>
        Private cancelacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy callback role as the field above, here and in the next three fields, for
        ''' timbradoAsync, cancelacionAcuseAsync, pideConfirmacionAsync and
        ''' cancelacionAcuseXmlAsync.
        ''' </summary>
        Private timbradoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelacionAcuseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pideConfirmacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelacionAcuseXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or once the constructor found a
        ''' non-local URL; while false, the Url setter may turn default credentials off when moving
        ''' away from a local endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' A local endpoint (host localhost, port 1024 or higher) gets the current Windows user's
        ''' credentials without marking them as explicit, so that a later move to a remote URL can
        ''' undo that choice.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The endpoint address comes from the application settings, so it can be changed in
            ' the config file without rebuilding.
            Me.Url = Global.TimbradoFenbevel.My.MySettings.Default.TimbradoFenbevel_timbradoT_TimbradoServiceService
            ' Example: localhost on port 8080 is local, so credentials are turned on and the flag
            ' stays false; any other host sets the flag true, and the credential setting is then
            ' left alone.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above, because the shadowed
                ' UseDefaultCredentials setter just set the flag to true; resetting it marks the
                ' credentials as automatic rather than chosen by the caller.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that switching from a local endpoint to a remote one drops
        ''' default credentials that were only enabled automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old base URL is tested before it is overwritten. Example: old URL
                ' localhost:8080, flag false, new URL a remote host, so credentials go off; had
                ' the caller set credentials, the flag would be true and they would stay.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays false; going through the
                    ' shadowed setter would mark the change as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored in every case; only the credential side effect depends on
                ' the test above.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the current value, counts as the caller's choice and stops the
        ''' Url setter from changing credentials later.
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
        ''' This event and the four below are raised only from the matching On...OperationCompleted
        ''' callback, and only when a handler is attached; synchronous calls never raise them.
        ''' </summary>
        Public Event cancelacionCompleted As cancelacionCompletedEventHandler
        
        Public Event timbradoCompleted As timbradoCompletedEventHandler
        
        Public Event cancelacionAcuseCompleted As cancelacionAcuseCompletedEventHandler
        
        Public Event pideConfirmacionCompleted As pideConfirmacionCompletedEventHandler
        
        Public Event cancelacionAcuseXmlCompleted As cancelacionAcuseXmlCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call: Invoke finds this method's SOAP attributes by name, serializes the three
        ''' parameters as unqualified child elements of a wrapper element, waits for the reply and
        ''' returns its elements, with the return element at index 0. SOAP faults and network errors
        ''' surface as exceptions from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As solCancelacion, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            Dim results() As Object = Me.Invoke("cancelacion", New Object() {solicitud, usuario, clave})
            ' CType of Nothing yields Nothing, so a reply without a return element gives Nothing
            ' rather than an error.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand that passes Nothing as the user state, so the completion event carries no
        ''' UserState.
        ''' </summary>
        Public Overloads Sub cancelacionAsync(ByVal solicitud As solCancelacion, ByVal usuario As String, ByVal clave As String)
            Me.cancelacionAsync(solicitud, usuario, clave, Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync returns at once; the reply later reaches OncancelacionOperationCompleted
        ''' through the callback delegate, which is built on the first call only.
        ''' </summary>
        Public Overloads Sub cancelacionAsync(ByVal solicitud As solCancelacion, ByVal usuario As String, ByVal clave As String, ByVal userState As Object)
            If (Me.cancelacionOperationCompleted Is Nothing) Then
                Me.cancelacionOperationCompleted = AddressOf Me.OncancelacionOperationCompleted
            End If
            ' userState comes back untouched in the event args, so a handler can tell which of
            ' several requests finished.
            Me.InvokeAsync("cancelacion", New Object() {solicitud, usuario, clave}, Me.cancelacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call ends, whether it succeeded, failed or was cancelled, and
        ''' repacks the base InvokeCompletedEventArgs into the typed args. If no handler is
        ''' attached, the result is dropped.
        ''' </summary>
        Private Sub OncancelacionOperationCompleted(ByVal arg As Object)
            ' cancelacionCompletedEvent is the hidden backing field VB creates for the event;
            ' testing it skips building the args when nobody is listening.
            If (Not (Me.cancelacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancelacionCompleted(Me, New cancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as cancelacion, but it sends the cfdi text with the credentials and returns
        ''' a resultado that the XML serializer fills from the response element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function timbrado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cfdi As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> resultado
            Dim results() As Object = Me.Invoke("timbrado", New Object() {cfdi, usuario, clave})
            ' If the reply lacks a return element, the result is Nothing, and reading codigo or
            ' status on it throws NullReferenceException.
            Return CType(results(0),resultado)
        End Function
        
        Public Overloads Sub timbradoAsync(ByVal cfdi As String, ByVal usuario As String, ByVal clave As String)
            Me.timbradoAsync(cfdi, usuario, clave, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback is created once per proxy instance and shared by every later timbradoAsync
        ''' call.
        ''' </summary>
        Public Overloads Sub timbradoAsync(ByVal cfdi As String, ByVal usuario As String, ByVal clave As String, ByVal userState As Object)
            If (Me.timbradoOperationCompleted Is Nothing) Then
                Me.timbradoOperationCompleted = AddressOf Me.OntimbradoOperationCompleted
            End If
            Me.InvokeAsync("timbrado", New Object() {cfdi, usuario, clave}, Me.timbradoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion args into timbradoCompletedEventArgs, whose Result is typed
        ''' as resultado.
        ''' </summary>
        Private Sub OntimbradoOperationCompleted(ByVal arg As Object)
            If (Not (Me.timbradoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent timbradoCompleted(Me, New timbradoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same solCancelacion request and credentials as cancelacion and also returns a
        ''' string; within this class, only the operation name sent on the wire differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelacionAcuse(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As solCancelacion, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            Dim results() As Object = Me.Invoke("cancelacionAcuse", New Object() {solicitud, usuario, clave})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub cancelacionAcuseAsync(ByVal solicitud As solCancelacion, ByVal usuario As String, ByVal clave As String)
            Me.cancelacionAcuseAsync(solicitud, usuario, clave, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-callback and InvokeAsync pattern as cancelacionAsync, routed to
        ''' OncancelacionAcuseOperationCompleted.
        ''' </summary>
        Public Overloads Sub cancelacionAcuseAsync(ByVal solicitud As solCancelacion, ByVal usuario As String, ByVal clave As String, ByVal userState As Object)
            If (Me.cancelacionAcuseOperationCompleted Is Nothing) Then
                Me.cancelacionAcuseOperationCompleted = AddressOf Me.OncancelacionAcuseOperationCompleted
            End If
            Me.InvokeAsync("cancelacionAcuse", New Object() {solicitud, usuario, clave}, Me.cancelacionAcuseOperationCompleted, userState)
        End Sub
        
        Private Sub OncancelacionAcuseOperationCompleted(ByVal arg As Object)
            If (Not (Me.cancelacionAcuseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancelacionAcuseCompleted(Me, New cancelacionAcuseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' monto and tipoCambio are Doubles, which the XML serializer writes in culture-independent
        ''' form: 1234.5 goes out as 1234.5 even on a machine that uses a decimal comma.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pideConfirmacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rfcEmisor As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rfcReceptor As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal monto As Double, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoCambio As Double) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' The array must list arguments in the same order as the method's parameters, because
            ' Invoke pairs them by position.
            Dim results() As Object = Me.Invoke("pideConfirmacion", New Object() {usuario, clave, rfcEmisor, rfcReceptor, monto, tipoCambio})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub pideConfirmacionAsync(ByVal usuario As String, ByVal clave As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal monto As Double, ByVal tipoCambio As Double)
            Me.pideConfirmacionAsync(usuario, clave, rfcEmisor, rfcReceptor, monto, tipoCambio, Nothing)
        End Sub
        
        Public Overloads Sub pideConfirmacionAsync(ByVal usuario As String, ByVal clave As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal monto As Double, ByVal tipoCambio As Double, ByVal userState As Object)
            If (Me.pideConfirmacionOperationCompleted Is Nothing) Then
                Me.pideConfirmacionOperationCompleted = AddressOf Me.OnpideConfirmacionOperationCompleted
            End If
            Me.InvokeAsync("pideConfirmacion", New Object() {usuario, clave, rfcEmisor, rfcReceptor, monto, tipoCambio}, Me.pideConfirmacionOperationCompleted, userState)
        End Sub
        
        Private Sub OnpideConfirmacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.pideConfirmacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pideConfirmacionCompleted(Me, New pideConfirmacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike cancelacionAcuse, the request is a plain string, so the serializer sends it as
        ''' escaped text content; any markup inside it arrives as characters, not as child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelacionAcuseXml(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            Dim results() As Object = Me.Invoke("cancelacionAcuseXml", New Object() {solicitud, usuario, clave})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub cancelacionAcuseXmlAsync(ByVal solicitud As String, ByVal usuario As String, ByVal clave As String)
            Me.cancelacionAcuseXmlAsync(solicitud, usuario, clave, Nothing)
        End Sub
        
        Public Overloads Sub cancelacionAcuseXmlAsync(ByVal solicitud As String, ByVal usuario As String, ByVal clave As String, ByVal userState As Object)
            If (Me.cancelacionAcuseXmlOperationCompleted Is Nothing) Then
                Me.cancelacionAcuseXmlOperationCompleted = AddressOf Me.OncancelacionAcuseXmlOperationCompleted
            End If
            Me.InvokeAsync("cancelacionAcuseXml", New Object() {solicitud, usuario, clave}, Me.cancelacionAcuseXmlOperationCompleted, userState)
        End Sub
        
        Private Sub OncancelacionAcuseXmlOperationCompleted(ByVal arg As Object)
            If (Not (Me.cancelacionAcuseXmlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancelacionAcuseXmlCompleted(Me, New cancelacionAcuseXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base CancelAsync public. The pending call started with this userState is
        ''' aborted, and its completion event reports Cancelled as True, so reading its Result
        ''' throws InvalidOperationException.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL is reported as not local before it reaches the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address, so such a URL
            ' raises an exception here instead of returning false.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Request body for cancelacion and cancelacionAcuse; the XML serializer writes each public
    ''' property as an unqualified child element inside the service namespace type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fenbevel.com")>  _
    Public Class solCancelacion
        
        ''' <summary>
        ''' Backing fields; serialization reads and writes the public properties below, not these
        ''' fields directly.
        ''' </summary>
        Private certificadoField As String
        
        Private llavePrivadaField As String
        
        Private passwordField As String
        
        Private uuidField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certificado() As String
            Get
                Return Me.certificadoField
            End Get
            Set
                Me.certificadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property llavePrivada() As String
            Get
                Return Me.llavePrivadaField
            End Get
            Set
                Me.llavePrivadaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each array item becomes its own repeated uuid element with no wrapping element. With
        ''' IsNullable, a Nothing item is sent as an element marked xsi:nil instead of being
        ''' skipped, and a Nothing array writes no uuid elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("uuid", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property uuid() As String()
            Get
                Return Me.uuidField
            End Get
            Set
                Me.uuidField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply of timbrado, filled by the XML serializer from unqualified codigo, status and timbre
    ''' elements; any element missing from the reply leaves its property Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fenbevel.com")>  _
    Public Class resultado
        
        Private codigoField As String
        
        Private statusField As String
        
        Private timbreField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property timbre() As String
            Get
                Return Me.timbreField
            End Get
            Set
                Me.timbreField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelacionCompletedEventHandler(ByVal sender As Object, ByVal e As cancelacionCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the raw results array from InvokeAsync together with the base error, cancelled flag
    ''' and user state; the Friend constructor means only code in this assembly, such as the proxy,
    ''' can create it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply elements exactly as the service call returned them; only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws first if the call failed or was cancelled, so check
        ''' Error and Cancelled before reading Result; only on success is results(0) cast to String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub timbradoCompletedEventHandler(ByVal sender As Object, ByVal e As timbradoCompletedEventArgs)
    
    ''' <summary>
    ''' Same shape as cancelacionCompletedEventArgs, but its Result is typed as resultado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class timbradoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on error or cancellation; otherwise returns the deserialized resultado, which may
        ''' be Nothing if the reply had no return element.
        ''' </summary>
        Public ReadOnly Property Result() As resultado
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),resultado)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelacionAcuseCompletedEventHandler(ByVal sender As Object, ByVal e As cancelacionAcuseCompletedEventArgs)
    
    ''' <summary>
    ''' Completion args for cancelacionAcuseAsync, built the same way as for cancelacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelacionAcuseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The same guard applies: Result throws unless the call succeeded, then casts the first
        ''' reply element to String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub pideConfirmacionCompletedEventHandler(ByVal sender As Object, ByVal e As pideConfirmacionCompletedEventArgs)
    
    ''' <summary>
    ''' Completion args for pideConfirmacionAsync; the six request values are not kept, only the
    ''' reply array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pideConfirmacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result throws on error or cancellation, then returns the first reply element as String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelacionAcuseXmlCompletedEventHandler(ByVal sender As Object, ByVal e As cancelacionAcuseXmlCompletedEventArgs)
    
    ''' <summary>
    ''' Completion args for cancelacionAcuseXmlAsync, following the same results-array pattern.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelacionAcuseXmlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result throws on error or cancellation, then returns the first reply element as String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
