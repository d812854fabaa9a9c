' Exposes a remote SOAP service as a client class. For each remote operation there is a blocking
' method that sends one request object and casts the first returned value to that operation's
' response type. Each operation also has a pair of ...Async overloads and a private handler that
' turns the framework's completion callback into a public ...Completed event. The constructor
' reads the endpoint URL from application settings. The Url and UseDefaultCredentials properties
' share the useDefaultCredentialsSetExplicitly flag, so default credentials enabled for a
' localhost endpoint are dropped when the URL moves elsewhere, unless the caller set the
' credential choice. Each operation creates its completion delegate lazily and reuses it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.cfd
    
    ''' <summary>
    ''' The binding attribute names the service binding that every operation below belongs to. Each
    ''' operation uses the same request and response namespace, literal encoding and wrapped
    ''' parameter style. DebuggerStepThrough makes the debugger step over these members when
    ''' stepping through calling code. DesignerCategory "code" keeps the designer from opening the
    ''' class as a component surface. SoapHttpClientProtocol supplies Invoke, InvokeAsync,
    ''' CancelAsync and the timeout, credential and proxy settings every member relies on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DigiFactSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class DigiFact
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the delegate for OnGeneraCFDIV33OperationCompleted. It stays Nothing until
        ''' GeneraCFDIV33Async first runs and is then reused for every later async call of that
        ''' operation. Each operation has its own field of this kind, and pairing a field with the
        ''' wrong handler would raise the wrong Completed event.
        ''' </summary>
        Private GeneraCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set by the two-argument GeneraCFDIV33CPagosAsync on first use and pointing at
        ''' OnGeneraCFDIV33CPagosOperationCompleted afterwards.
        ''' </summary>
        Private GeneraCFDIV33CPagosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled lazily by GeneraCFDINomina12Async; it is Nothing until that method runs.
        ''' </summary>
        Private GeneraCFDINomina12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for the payroll V33 generation call, created on the first
        ''' GeneraCFDINomina12V33Async call.
        ''' </summary>
        Private GeneraCFDINomina12V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate reused by every CancelaCFDINomina12Async call after the first.
        ''' </summary>
        Private CancelaCFDINomina12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound to OnCancelaCFDINomina12V33OperationCompleted the first time
        ''' CancelaCFDINomina12V33Async runs.
        ''' </summary>
        Private CancelaCFDINomina12V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for CancelaCFDIV33Async, built once per client instance.
        ''' </summary>
        Private CancelaCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GeneraCFDIComerioExterior11Async. The field keeps the
        ''' operation's spelling, which must match the handler name used with AddressOf.
        ''' </summary>
        Private GeneraCFDIComerioExterior11OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily bound to OnGeneraCFDIComerioExterior11V33OperationCompleted.
        ''' </summary>
        Private GeneraCFDIComerioExterior11V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for the status-change call, set on the first
        ''' CambiaEstatusFactura33Async call.
        ''' </summary>
        Private CambiaEstatusFactura33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for TimbraCFDIPlusV33Async.
        ''' </summary>
        Private TimbraCFDIPlusV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for CancelaTFDV33Async.
        ''' </summary>
        Private CancelaTFDV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for GeneraCFDPlusV33ComplementoDePagosAsync.
        ''' </summary>
        Private GeneraCFDPlusV33ComplementoDePagosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for TimbraCFDINominaPlus12Async.
        ''' </summary>
        Private TimbraCFDINominaPlus12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for TimbraCFDINominaPlus12V33Async.
        ''' </summary>
        Private TimbraCFDINominaPlus12V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for CancelaCFDINominaPlus12Async.
        ''' </summary>
        Private CancelaCFDINominaPlus12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for CancelaCFDINominaPlus12V33Async.
        ''' </summary>
        Private CancelaCFDINominaPlus12V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for TimbraCFDIComercioExteriorplus11Async.
        ''' </summary>
        Private TimbraCFDIComercioExteriorplus11OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for GeneraPDFNomina12Async.
        ''' </summary>
        Private GeneraPDFNomina12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for GeneraPDFCFDIV33Async.
        ''' </summary>
        Private GeneraPDFCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for TimbraCFDIV33Async.
        ''' </summary>
        Private TimbraCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for IntroduceDatosTicketV33Async.
        ''' </summary>
        Private IntroduceDatosTicketV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for GeneraPDFTicketsAsync.
        ''' </summary>
        Private GeneraPDFTicketsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for ValidaCFDIV33Async.
        ''' </summary>
        Private ValidaCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the credential choice came from the caller rather than from the
        ''' constructor's local-endpoint rule. It is False only when the constructor turned default
        ''' credentials on for a local URL. The Url setter reads it to decide whether it may turn
        ''' them off again. Any assignment through this class's UseDefaultCredentials property sets
        ''' it True for the rest of the instance's life.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from settings and decides credentials from it. Example: a configured
        ''' URL on localhost port 8080 turns default credentials on and leaves the flag False, so a
        ''' later move to a remote host turns them off. A remote URL, or localhost on port 80, keeps
        ''' the base default and sets the flag True, so later Url changes never touch credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url property, so its setter runs. That setter only
            ' changes credentials when the URL already stored in the base class is local, the flag
            ' is False and the new value is not local.
            Me.Url = My.MySettings.Default.TimbradoNorlalin_mx_com_talverio_cfd_CFD
            ' A null or empty setting returns False and takes the Else branch. A value that is not
            ' an absolute URI makes System.Uri throw inside the check, so construction fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed property, whose setter sets the flag True. The next
                ' line must run after it to reset the flag to False; otherwise a later switch to a
                ' remote URL would keep sending default credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Non-local endpoint: the base credential setting is left as it is. Marking the
                ' flag True stops the Url setter from ever changing it for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base property. Code holding this object through a
        ''' base-class reference sets the base Url directly and bypasses the credential rule below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the stored URL is local, the constructor rather
                ' than the caller enabled credentials, and the new URL is not local. Example:
                ' moving from localhost port 8080 to a remote host turns default credentials off,
                ' while moving between two local URLs changes nothing. AndAlso means the new value
                ' is parsed as a URI only when the first two conditions pass, so a malformed value
                ' can throw here only in that case.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check has to see the previous URL in
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed like Url, so the flag is set only when callers go through this class's type.
        ''' Assignments through a base-class reference leave it unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment, even of the value already in place, counts as an explicit
                ' choice.
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter never resets credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by OnGeneraCFDIV33OperationCompleted whether the call succeeded, failed or was
        ''' cancelled. The args carry the results array, the error, the cancelled flag and the
        ''' caller's user state, so handlers need to check the error and cancelled values before
        ''' using a result.
        ''' </summary>
        Public Event GeneraCFDIV33Completed As GeneraCFDIV33CompletedEventHandler
        
        ''' <summary>
        ''' Raised once per completed GeneraCFDIV33CPagosAsync call. Handlers must be attached
        ''' before the call completes, or the outcome is lost.
        ''' </summary>
        Public Event GeneraCFDIV33CPagosCompleted As GeneraCFDIV33CPagosCompletedEventHandler
        
        ''' <summary>
        ''' Completion event for the payroll generation call; its args type is specific to this
        ''' operation.
        ''' </summary>
        Public Event GeneraCFDINomina12Completed As GeneraCFDINomina12CompletedEventHandler
        
        Public Event GeneraCFDINomina12V33Completed As GeneraCFDINomina12V33CompletedEventHandler
        
        ''' <summary>
        ''' Raised for cancellation-request calls started with CancelaCFDINomina12Async. That is
        ''' unrelated to CancelAsync, which aborts a pending call.
        ''' </summary>
        Public Event CancelaCFDINomina12Completed As CancelaCFDINomina12CompletedEventHandler
        
        Public Event CancelaCFDINomina12V33Completed As CancelaCFDINomina12V33CompletedEventHandler
        
        Public Event CancelaCFDIV33Completed As CancelaCFDIV33CompletedEventHandler
        
        Public Event GeneraCFDIComerioExterior11Completed As GeneraCFDIComerioExterior11CompletedEventHandler
        
        Public Event GeneraCFDIComerioExterior11V33Completed As GeneraCFDIComerioExterior11V33CompletedEventHandler
        
        ''' <summary>
        ''' Completion event for the status-change operation.
        ''' </summary>
        Public Event CambiaEstatusFactura33Completed As CambiaEstatusFactura33CompletedEventHandler
        
        Public Event TimbraCFDIPlusV33Completed As TimbraCFDIPlusV33CompletedEventHandler
        
        Public Event CancelaTFDV33Completed As CancelaTFDV33CompletedEventHandler
        
        Public Event GeneraCFDPlusV33ComplementoDePagosCompleted As GeneraCFDPlusV33ComplementoDePagosCompletedEventHandler
        
        Public Event TimbraCFDINominaPlus12Completed As TimbraCFDINominaPlus12CompletedEventHandler
        
        Public Event TimbraCFDINominaPlus12V33Completed As TimbraCFDINominaPlus12V33CompletedEventHandler
        
        Public Event CancelaCFDINominaPlus12Completed As CancelaCFDINominaPlus12CompletedEventHandler
        
        Public Event CancelaCFDINominaPlus12V33Completed As CancelaCFDINominaPlus12V33CompletedEventHandler
        
        Public Event TimbraCFDIComercioExteriorplus11Completed As TimbraCFDIComercioExteriorplus11CompletedEventHandler
        
        Public Event GeneraPDFNomina12Completed As GeneraPDFNomina12CompletedEventHandler
        
        Public Event GeneraPDFCFDIV33Completed As GeneraPDFCFDIV33CompletedEventHandler
        
        ''' <summary>
        ''' Completion event for TimbraCFDIV33Async, raised on the synchronization context captured
        ''' when the call began.
        ''' </summary>
        Public Event TimbraCFDIV33Completed As TimbraCFDIV33CompletedEventHandler
        
        Public Event IntroduceDatosTicketV33Completed As IntroduceDatosTicketV33CompletedEventHandler
        
        Public Event GeneraPDFTicketsCompleted As GeneraPDFTicketsCompletedEventHandler
        
        ''' <summary>
        ''' Completion event for ValidaCFDIV33Async, the last operation event in the class.
        ''' </summary>
        Public Event ValidaCFDIV33Completed As ValidaCFDIV33CompletedEventHandler
        
        ''' <summary>
        ''' Wrapped literal style places the request inside an element named after the operation,
        ''' with the parameter as a child element named after the parameter. Renaming the method or
        ''' the CFDIRequest parameter therefore changes the XML the service receives. The SOAP
        ''' action string has to match the one the service expects for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDIV33(ByVal CFDIRequest As CFDIRequest) As CFDIResponse
            ' Invoke looks up this method's serialization metadata by the name passed in, so the
            ' string must equal the method's own name. The call blocks until the response arrives
            ' or the Timeout elapses. A SOAP fault from the service surfaces as a SoapException.
            Dim results() As Object = Me.Invoke("GeneraCFDIV33", New Object() {CFDIRequest})
            ' The wrapped response carries a single return value at index 0. CType passes Nothing
            ' through when the service returns an empty result and throws InvalidCastException if
            ' the deserialized object is of another type.
            Return CType(results(0),CFDIResponse)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, so the completion event's UserState is Nothing and
        ''' handlers cannot tell concurrent calls apart by state.
        ''' </summary>
        Public Overloads Sub GeneraCFDIV33Async(ByVal CFDIRequest As CFDIRequest)
            Me.GeneraCFDIV33Async(CFDIRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the response reaches the caller only through GeneraCFDIV33Completed.
        ''' userState comes back in that event and is the value CancelAsync uses to find this
        ''' pending call.
        ''' </summary>
        Public Overloads Sub GeneraCFDIV33Async(ByVal CFDIRequest As CFDIRequest, ByVal userState As Object)
            ' Creation is not synchronized. Two threads starting the first call together may each
            ' build a delegate, but both target the same handler, so the same event is raised.
            If (Me.GeneraCFDIV33OperationCompleted Is Nothing) Then
                Me.GeneraCFDIV33OperationCompleted = AddressOf Me.OnGeneraCFDIV33OperationCompleted
            End If
            ' InvokeAsync posts the callback through the synchronization context captured when the
            ' call starts. In a UI application the event therefore fires on the thread that began
            ' the call.
            Me.InvokeAsync("GeneraCFDIV33", New Object() {CFDIRequest}, Me.GeneraCFDIV33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the framework's completion object typed as Object and runs for success, failure
        ''' and cancellation alike.
        ''' </summary>
        Private Sub OnGeneraCFDIV33OperationCompleted(ByVal arg As Object)
            ' GeneraCFDIV33CompletedEvent is the backing field Visual Basic creates for the event.
            ' It is Nothing when no handler is attached, and then the outcome, including any
            ' error, is discarded.
            If (Not (Me.GeneraCFDIV33CompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands this callback an InvokeCompletedEventArgs, so the cast
                ' matches as long as the handler is wired only to that source.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the results array, error, cancelled flag and user state into the
                ' operation's own args type, with this client as sender.
                RaiseEvent GeneraCFDIV33Completed(Me, New GeneraCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named CFDIRequest, as in GeneraCFDIV33, so the child element name is
        ''' the same, but it is serialized as CFDIRequestComplementoDePago. Keep that name and type
        ''' in step with the service contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDIV33CPagos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDIV33CPagos(ByVal CFDIRequest As CFDIRequestComplementoDePago) As CFDIResponseComplementoDePagos
            ' The operation name must stay identical to the method name for Invoke to find its
            ' metadata.
            Dim results() As Object = Me.Invoke("GeneraCFDIV33CPagos", New Object() {CFDIRequest})
            ' Converts the single return value to CFDIResponseComplementoDePagos; a null result
            ' stays Nothing.
            Return CType(results(0),CFDIResponseComplementoDePagos)
        End Function
        
        Public Overloads Sub GeneraCFDIV33CPagosAsync(ByVal CFDIRequest As CFDIRequestComplementoDePago)
            Me.GeneraCFDIV33CPagosAsync(CFDIRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of the payment-complement call; the outcome arrives through
        ''' GeneraCFDIV33CPagosCompleted.
        ''' </summary>
        Public Overloads Sub GeneraCFDIV33CPagosAsync(ByVal CFDIRequest As CFDIRequestComplementoDePago, ByVal userState As Object)
            If (Me.GeneraCFDIV33CPagosOperationCompleted Is Nothing) Then
                Me.GeneraCFDIV33CPagosOperationCompleted = AddressOf Me.OnGeneraCFDIV33CPagosOperationCompleted
            End If
            Me.InvokeAsync("GeneraCFDIV33CPagos", New Object() {CFDIRequest}, Me.GeneraCFDIV33CPagosOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraCFDIV33CPagosOperationCompleted(ByVal arg As Object)
            ' Without an attached handler the completion is dropped silently.
            If (Not (Me.GeneraCFDIV33CPagosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraCFDIV33CPagosCompleted(Me, New GeneraCFDIV33CPagosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter name nominarequest is all lower case. XML element names are
        ''' case-sensitive, so changing its casing changes the request element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDINomina12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDINomina12(ByVal nominarequest As CFDINominaRequest) As CFDINominaResponse
            ' Sends the payroll request synchronously and waits for the reply or the timeout.
            Dim results() As Object = Me.Invoke("GeneraCFDINomina12", New Object() {nominarequest})
            ' Casts the result to CFDINominaResponse, the response type of this operation only.
            Return CType(results(0),CFDINominaResponse)
        End Function
        
        Public Overloads Sub GeneraCFDINomina12Async(ByVal nominarequest As CFDINominaRequest)
            Me.GeneraCFDINomina12Async(nominarequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async call keeps the caller's state for the Completed event and for CancelAsync.
        ''' </summary>
        Public Overloads Sub GeneraCFDINomina12Async(ByVal nominarequest As CFDINominaRequest, ByVal userState As Object)
            If (Me.GeneraCFDINomina12OperationCompleted Is Nothing) Then
                Me.GeneraCFDINomina12OperationCompleted = AddressOf Me.OnGeneraCFDINomina12OperationCompleted
            End If
            Me.InvokeAsync("GeneraCFDINomina12", New Object() {nominarequest}, Me.GeneraCFDINomina12OperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraCFDINomina12OperationCompleted(ByVal arg As Object)
            ' The check uses the hidden event field; attaching a handler later does not recover an
            ' outcome already dropped.
            If (Not (Me.GeneraCFDINomina12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraCFDINomina12Completed(Me, New GeneraCFDINomina12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same element name, nominarequest, as GeneraCFDINomina12, but typed CFDINominaRequest33;
        ''' the two operations are told apart only by SOAP action and method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDINomina12V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDINomina12V33(ByVal nominarequest As CFDINominaRequest33) As CFDINominaResponse33
            Dim results() As Object = Me.Invoke("GeneraCFDINomina12V33", New Object() {nominarequest})
            ' The result must deserialize as CFDINominaResponse33; a CFDINominaResponse object
            ' would fail this cast.
            Return CType(results(0),CFDINominaResponse33)
        End Function
        
        Public Overloads Sub GeneraCFDINomina12V33Async(ByVal nominarequest As CFDINominaRequest33)
            Me.GeneraCFDINomina12V33Async(nominarequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the payroll V33 call without blocking; passing the same state object to several
        ''' calls makes them indistinguishable in the event and in CancelAsync.
        ''' </summary>
        Public Overloads Sub GeneraCFDINomina12V33Async(ByVal nominarequest As CFDINominaRequest33, ByVal userState As Object)
            If (Me.GeneraCFDINomina12V33OperationCompleted Is Nothing) Then
                Me.GeneraCFDINomina12V33OperationCompleted = AddressOf Me.OnGeneraCFDINomina12V33OperationCompleted
            End If
            Me.InvokeAsync("GeneraCFDINomina12V33", New Object() {nominarequest}, Me.GeneraCFDINomina12V33OperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraCFDINomina12V33OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraCFDINomina12V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the V33 payroll args type, which differs from the one raised by
                ' GeneraCFDINomina12Completed.
                RaiseEvent GeneraCFDINomina12V33Completed(Me, New GeneraCFDINomina12V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a single cancelacionrequest element of type CFDICancelacionNominaRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDINomina12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDINomina12(ByVal cancelacionrequest As CFDICancelacionNominaRequest) As CFDINominaCancelacionResponse
            ' Blocks until the cancellation reply arrives; faults become exceptions rather than a
            ' response object.
            Dim results() As Object = Me.Invoke("CancelaCFDINomina12", New Object() {cancelacionrequest})
            ' The response type here is CFDINominaCancelacionResponse, whose name orders its words
            ' differently from the request type.
            Return CType(results(0),CFDINominaCancelacionResponse)
        End Function
        
        Public Overloads Sub CancelaCFDINomina12Async(ByVal cancelacionrequest As CFDICancelacionNominaRequest)
            Me.CancelaCFDINomina12Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here is matched by CancelAsync, which aborts the HTTP call itself;
        ''' that is distinct from the remote cancellation this operation requests.
        ''' </summary>
        Public Overloads Sub CancelaCFDINomina12Async(ByVal cancelacionrequest As CFDICancelacionNominaRequest, ByVal userState As Object)
            If (Me.CancelaCFDINomina12OperationCompleted Is Nothing) Then
                Me.CancelaCFDINomina12OperationCompleted = AddressOf Me.OnCancelaCFDINomina12OperationCompleted
            End If
            Me.InvokeAsync("CancelaCFDINomina12", New Object() {cancelacionrequest}, Me.CancelaCFDINomina12OperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaCFDINomina12OperationCompleted(ByVal arg As Object)
            ' No handler attached means a failed remote cancellation goes unreported in async use.
            If (Not (Me.CancelaCFDINomina12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelaCFDINomina12Completed(Me, New CancelaCFDINomina12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same element name as CancelaCFDINomina12, with the V33 request type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDINomina12V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDINomina12V33(ByVal cancelacionrequest As CFDICancelacionNominaRequest33) As CFDINominaCancelacionResponse33
            Dim results() As Object = Me.Invoke("CancelaCFDINomina12V33", New Object() {cancelacionrequest})
            ' Casts to CFDINominaCancelacionResponse33.
            Return CType(results(0),CFDINominaCancelacionResponse33)
        End Function
        
        Public Overloads Sub CancelaCFDINomina12V33Async(ByVal cancelacionrequest As CFDICancelacionNominaRequest33)
            Me.CancelaCFDINomina12V33Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily wires the V33 payroll cancellation callback, then starts the call.
        ''' </summary>
        Public Overloads Sub CancelaCFDINomina12V33Async(ByVal cancelacionrequest As CFDICancelacionNominaRequest33, ByVal userState As Object)
            If (Me.CancelaCFDINomina12V33OperationCompleted Is Nothing) Then
                Me.CancelaCFDINomina12V33OperationCompleted = AddressOf Me.OnCancelaCFDINomina12V33OperationCompleted
            End If
            Me.InvokeAsync("CancelaCFDINomina12V33", New Object() {cancelacionrequest}, Me.CancelaCFDINomina12V33OperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaCFDINomina12V33OperationCompleted(ByVal arg As Object)
            ' Event backing field check for the V33 payroll cancellation.
            If (Not (Me.CancelaCFDINomina12V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelaCFDINomina12V33Completed(Me, New CancelaCFDINomina12V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Invoice cancellation for version 3.3 uses CFDIv33CancelacionRequest, whose name has a
        ''' lower-case v, unlike the payroll request types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDIV33(ByVal cancelacionrequest As CFDIv33CancelacionRequest) As CFDIv33CancelacionResponse
            ' Blocking send of the invoice cancellation request.
            Dim results() As Object = Me.Invoke("CancelaCFDIV33", New Object() {cancelacionrequest})
            ' Result cast to CFDIv33CancelacionResponse.
            Return CType(results(0),CFDIv33CancelacionResponse)
        End Function
        
        Public Overloads Sub CancelaCFDIV33Async(ByVal cancelacionrequest As CFDIv33CancelacionRequest)
            Me.CancelaCFDIV33Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async variant; results arrive through CancelaCFDIV33Completed.
        ''' </summary>
        Public Overloads Sub CancelaCFDIV33Async(ByVal cancelacionrequest As CFDIv33CancelacionRequest, ByVal userState As Object)
            If (Me.CancelaCFDIV33OperationCompleted Is Nothing) Then
                Me.CancelaCFDIV33OperationCompleted = AddressOf Me.OnCancelaCFDIV33OperationCompleted
            End If
            Me.InvokeAsync("CancelaCFDIV33", New Object() {cancelacionrequest}, Me.CancelaCFDIV33OperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaCFDIV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaCFDIV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with CancelaCFDIV33CompletedEventArgs built from the framework's
                ' completion values.
                RaiseEvent CancelaCFDIV33Completed(Me, New CancelaCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and operation name use the spelling Comerio, and the service must expose
        ''' exactly that name. Correcting the spelling on the client alone would break the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDIComerioExterior11", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDIComerioExterior11(ByVal comerciorequest As CFDIComercioExteriorRequest) As CFDIComercioExteriorResponse
            ' The operation string has the same spelling as the method so Invoke can find it.
            Dim results() As Object = Me.Invoke("GeneraCFDIComerioExterior11", New Object() {comerciorequest})
            ' Returns the result as CFDIComercioExteriorResponse.
            Return CType(results(0),CFDIComercioExteriorResponse)
        End Function
        
        Public Overloads Sub GeneraCFDIComerioExterior11Async(ByVal comerciorequest As CFDIComercioExteriorRequest)
            Me.GeneraCFDIComerioExterior11Async(comerciorequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form shares the unusual spelling in its field, handler and event names.
        ''' </summary>
        Public Overloads Sub GeneraCFDIComerioExterior11Async(ByVal comerciorequest As CFDIComercioExteriorRequest, ByVal userState As Object)
            If (Me.GeneraCFDIComerioExterior11OperationCompleted Is Nothing) Then
                Me.GeneraCFDIComerioExterior11OperationCompleted = AddressOf Me.OnGeneraCFDIComerioExterior11OperationCompleted
            End If
            Me.InvokeAsync("GeneraCFDIComerioExterior11", New Object() {comerciorequest}, Me.GeneraCFDIComerioExterior11OperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraCFDIComerioExterior11OperationCompleted(ByVal arg As Object)
            ' Dropped completions apply here as for every other operation when no handler is
            ' attached.
            If (Not (Me.GeneraCFDIComerioExterior11CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GeneraCFDIComerioExterior11Completed(Me, New GeneraCFDIComerioExterior11CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' V33 variant of the same operation; the request element is comerciorequest of type
        ''' CFDIComercioExteriorRequest33.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDIComerioExterior11V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDIComerioExterior11V33(ByVal comerciorequest As CFDIComercioExteriorRequest33) As CFDIComercioExteriorResponse33
            Dim results() As Object = Me.Invoke("GeneraCFDIComerioExterior11V33", New Object() {comerciorequest})
            ' Cast to CFDIComercioExteriorResponse33.
            Return CType(results(0),CFDIComercioExteriorResponse33)
        End Function
        
        Public Overloads Sub GeneraCFDIComerioExterior11V33Async(ByVal comerciorequest As CFDIComercioExteriorRequest33)
            Me.GeneraCFDIComerioExterior11V33Async(comerciorequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for the V33 foreign-trade generation call.
        ''' </summary>
        Public Overloads Sub GeneraCFDIComerioExterior11V33Async(ByVal comerciorequest As CFDIComercioExteriorRequest33, ByVal userState As Object)
            If (Me.GeneraCFDIComerioExterior11V33OperationCompleted Is Nothing) Then
                Me.GeneraCFDIComerioExterior11V33OperationCompleted = AddressOf Me.OnGeneraCFDIComerioExterior11V33OperationCompleted
            End If
            Me.InvokeAsync("GeneraCFDIComerioExterior11V33", New Object() {comerciorequest}, Me.GeneraCFDIComerioExterior11V33OperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraCFDIComerioExterior11V33OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraCFDIComerioExterior11V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the V33 foreign-trade event with this operation's args type.
                RaiseEvent GeneraCFDIComerioExterior11V33Completed(Me, New GeneraCFDIComerioExterior11V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single request element cambiorequest of type CambiaEstatus33Request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CambiaEstatusFactura33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CambiaEstatusFactura33(ByVal cambiorequest As CambiaEstatus33Request) As CambiaEstatus33Response
            ' Blocking status-change call.
            Dim results() As Object = Me.Invoke("CambiaEstatusFactura33", New Object() {cambiorequest})
            ' Result cast to CambiaEstatus33Response.
            Return CType(results(0),CambiaEstatus33Response)
        End Function
        
        Public Overloads Sub CambiaEstatusFactura33Async(ByVal cambiorequest As CambiaEstatus33Request)
            Me.CambiaEstatusFactura33Async(cambiorequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async status change; the caller's state flows back in CambiaEstatusFactura33Completed.
        ''' </summary>
        Public Overloads Sub CambiaEstatusFactura33Async(ByVal cambiorequest As CambiaEstatus33Request, ByVal userState As Object)
            If (Me.CambiaEstatusFactura33OperationCompleted Is Nothing) Then
                Me.CambiaEstatusFactura33OperationCompleted = AddressOf Me.OnCambiaEstatusFactura33OperationCompleted
            End If
            Me.InvokeAsync("CambiaEstatusFactura33", New Object() {cambiorequest}, Me.CambiaEstatusFactura33OperationCompleted, userState)
        End Sub
        
        Private Sub OnCambiaEstatusFactura33OperationCompleted(ByVal arg As Object)
            If (Not (Me.CambiaEstatusFactura33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once per completed status-change call.
                RaiseEvent CambiaEstatusFactura33Completed(Me, New CambiaEstatusFactura33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response type is spelled CFDITimbradoPlusReponse, without the s, and must be used as
        ''' it stands.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDIPlusV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDIPlusV33(ByVal CFDIRequest As CFDITimbradoPlusRequest) As CFDITimbradoPlusReponse
            ' Sends CFDITimbradoPlusRequest under the CFDIRequest element name.
            Dim results() As Object = Me.Invoke("TimbraCFDIPlusV33", New Object() {CFDIRequest})
            ' Casts to CFDITimbradoPlusReponse.
            Return CType(results(0),CFDITimbradoPlusReponse)
        End Function
        
        Public Overloads Sub TimbraCFDIPlusV33Async(ByVal CFDIRequest As CFDITimbradoPlusRequest)
            Me.TimbraCFDIPlusV33Async(CFDIRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of TimbraCFDIPlusV33.
        ''' </summary>
        Public Overloads Sub TimbraCFDIPlusV33Async(ByVal CFDIRequest As CFDITimbradoPlusRequest, ByVal userState As Object)
            If (Me.TimbraCFDIPlusV33OperationCompleted Is Nothing) Then
                Me.TimbraCFDIPlusV33OperationCompleted = AddressOf Me.OnTimbraCFDIPlusV33OperationCompleted
            End If
            Me.InvokeAsync("TimbraCFDIPlusV33", New Object() {CFDIRequest}, Me.TimbraCFDIPlusV33OperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbraCFDIPlusV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDIPlusV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Event args built from the same four completion values as every other operation.
                RaiseEvent TimbraCFDIPlusV33Completed(Me, New TimbraCFDIPlusV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type is Timbradov33CancelacionRequest, not one of the CFDI cancellation
        ''' request types above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaTFDV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaTFDV33(ByVal cancelacionrequest As Timbradov33CancelacionRequest) As Timbradov33CancelacionResponse
            ' Blocking call to CancelaTFDV33.
            Dim results() As Object = Me.Invoke("CancelaTFDV33", New Object() {cancelacionrequest})
            ' Result cast to Timbradov33CancelacionResponse.
            Return CType(results(0),Timbradov33CancelacionResponse)
        End Function
        
        Public Overloads Sub CancelaTFDV33Async(ByVal cancelacionrequest As Timbradov33CancelacionRequest)
            Me.CancelaTFDV33Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form; cancellation of the HTTP call itself is done through CancelAsync with the
        ''' same userState.
        ''' </summary>
        Public Overloads Sub CancelaTFDV33Async(ByVal cancelacionrequest As Timbradov33CancelacionRequest, ByVal userState As Object)
            If (Me.CancelaTFDV33OperationCompleted Is Nothing) Then
                Me.CancelaTFDV33OperationCompleted = AddressOf Me.OnCancelaTFDV33OperationCompleted
            End If
            Me.InvokeAsync("CancelaTFDV33", New Object() {cancelacionrequest}, Me.CancelaTFDV33OperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaTFDV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaTFDV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with CancelaTFDV33CompletedEventArgs.
                RaiseEvent CancelaTFDV33Completed(Me, New CancelaTFDV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name starts GeneraCFD, without the I, and the service must use that exact
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDPlusV33ComplementoDePagos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDPlusV33ComplementoDePagos(ByVal CFDIRequest As CFDITimbradoPlusRequestComplementoDePagos) As CFDITimbradoPlusReponseComplementoDePagos
            ' Sends CFDITimbradoPlusRequestComplementoDePagos under the CFDIRequest element.
            Dim results() As Object = Me.Invoke("GeneraCFDPlusV33ComplementoDePagos", New Object() {CFDIRequest})
            ' Cast to CFDITimbradoPlusReponseComplementoDePagos.
            Return CType(results(0),CFDITimbradoPlusReponseComplementoDePagos)
        End Function
        
        Public Overloads Sub GeneraCFDPlusV33ComplementoDePagosAsync(ByVal CFDIRequest As CFDITimbradoPlusRequestComplementoDePagos)
            Me.GeneraCFDPlusV33ComplementoDePagosAsync(CFDIRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of the payment-complement operation with the Plus request type.
        ''' </summary>
        Public Overloads Sub GeneraCFDPlusV33ComplementoDePagosAsync(ByVal CFDIRequest As CFDITimbradoPlusRequestComplementoDePagos, ByVal userState As Object)
            If (Me.GeneraCFDPlusV33ComplementoDePagosOperationCompleted Is Nothing) Then
                Me.GeneraCFDPlusV33ComplementoDePagosOperationCompleted = AddressOf Me.OnGeneraCFDPlusV33ComplementoDePagosOperationCompleted
            End If
            Me.InvokeAsync("GeneraCFDPlusV33ComplementoDePagos", New Object() {CFDIRequest}, Me.GeneraCFDPlusV33ComplementoDePagosOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraCFDPlusV33ComplementoDePagosOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraCFDPlusV33ComplementoDePagosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with this operation's own args type.
                RaiseEvent GeneraCFDPlusV33ComplementoDePagosCompleted(Me, New GeneraCFDPlusV33ComplementoDePagosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Request element nominarequest, typed TimbradoPlusNominaRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDINominaPlus12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDINominaPlus12(ByVal nominarequest As TimbradoPlusNominaRequest) As TimbradoPlusNominaResponse
            ' Blocking call; the Timeout inherited from the base class limits how long it waits.
            Dim results() As Object = Me.Invoke("TimbraCFDINominaPlus12", New Object() {nominarequest})
            ' Cast to TimbradoPlusNominaResponse.
            Return CType(results(0),TimbradoPlusNominaResponse)
        End Function
        
        Public Overloads Sub TimbraCFDINominaPlus12Async(ByVal nominarequest As TimbradoPlusNominaRequest)
            Me.TimbraCFDINominaPlus12Async(nominarequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for TimbraCFDINominaPlus12.
        ''' </summary>
        Public Overloads Sub TimbraCFDINominaPlus12Async(ByVal nominarequest As TimbradoPlusNominaRequest, ByVal userState As Object)
            If (Me.TimbraCFDINominaPlus12OperationCompleted Is Nothing) Then
                Me.TimbraCFDINominaPlus12OperationCompleted = AddressOf Me.OnTimbraCFDINominaPlus12OperationCompleted
            End If
            Me.InvokeAsync("TimbraCFDINominaPlus12", New Object() {nominarequest}, Me.TimbraCFDINominaPlus12OperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbraCFDINominaPlus12OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDINominaPlus12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Event raised for TimbraCFDINominaPlus12 completions.
                RaiseEvent TimbraCFDINominaPlus12Completed(Me, New TimbraCFDINominaPlus12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' V33 variant taking TimbradoPlusNominaRequest33.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDINominaPlus12V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDINominaPlus12V33(ByVal nominarequest As TimbradoPlusNominaRequest33) As TimbradoPlusNominaResponse33
            Dim results() As Object = Me.Invoke("TimbraCFDINominaPlus12V33", New Object() {nominarequest})
            ' Cast to TimbradoPlusNominaResponse33.
            Return CType(results(0),TimbradoPlusNominaResponse33)
        End Function
        
        Public Overloads Sub TimbraCFDINominaPlus12V33Async(ByVal nominarequest As TimbradoPlusNominaRequest33)
            Me.TimbraCFDINominaPlus12V33Async(nominarequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for the V33 variant.
        ''' </summary>
        Public Overloads Sub TimbraCFDINominaPlus12V33Async(ByVal nominarequest As TimbradoPlusNominaRequest33, ByVal userState As Object)
            If (Me.TimbraCFDINominaPlus12V33OperationCompleted Is Nothing) Then
                Me.TimbraCFDINominaPlus12V33OperationCompleted = AddressOf Me.OnTimbraCFDINominaPlus12V33OperationCompleted
            End If
            Me.InvokeAsync("TimbraCFDINominaPlus12V33", New Object() {nominarequest}, Me.TimbraCFDINominaPlus12V33OperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbraCFDINominaPlus12V33OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDINominaPlus12V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with TimbraCFDINominaPlus12V33CompletedEventArgs.
                RaiseEvent TimbraCFDINominaPlus12V33Completed(Me, New TimbraCFDINominaPlus12V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type is spelled TibradoPlusNominaCancelacioRequest and must be used as it
        ''' stands, since changing it would change the serialized type name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDINominaPlus12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDINominaPlus12(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest) As TimbradoPlusNominaCancelacionResponse
            ' Blocking call to CancelaCFDINominaPlus12.
            Dim results() As Object = Me.Invoke("CancelaCFDINominaPlus12", New Object() {cancelacionrequest})
            ' Cast to TimbradoPlusNominaCancelacionResponse, whose spelling differs from the
            ' request type's.
            Return CType(results(0),TimbradoPlusNominaCancelacionResponse)
        End Function
        
        Public Overloads Sub CancelaCFDINominaPlus12Async(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest)
            Me.CancelaCFDINominaPlus12Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for CancelaCFDINominaPlus12.
        ''' </summary>
        Public Overloads Sub CancelaCFDINominaPlus12Async(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest, ByVal userState As Object)
            If (Me.CancelaCFDINominaPlus12OperationCompleted Is Nothing) Then
                Me.CancelaCFDINominaPlus12OperationCompleted = AddressOf Me.OnCancelaCFDINominaPlus12OperationCompleted
            End If
            Me.InvokeAsync("CancelaCFDINominaPlus12", New Object() {cancelacionrequest}, Me.CancelaCFDINominaPlus12OperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaCFDINominaPlus12OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaCFDINominaPlus12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised for completed CancelaCFDINominaPlus12 calls.
                RaiseEvent CancelaCFDINominaPlus12Completed(Me, New CancelaCFDINominaPlus12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' V33 variant, with the request type TibradoPlusNominaCancelacioRequest33.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDINominaPlus12V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDINominaPlus12V33(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest33) As TimbradoPlusNominaCancelacionResponse33
            Dim results() As Object = Me.Invoke("CancelaCFDINominaPlus12V33", New Object() {cancelacionrequest})
            ' Cast to TimbradoPlusNominaCancelacionResponse33.
            Return CType(results(0),TimbradoPlusNominaCancelacionResponse33)
        End Function
        
        Public Overloads Sub CancelaCFDINominaPlus12V33Async(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest33)
            Me.CancelaCFDINominaPlus12V33Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for the V33 payroll cancellation with the Plus request type.
        ''' </summary>
        Public Overloads Sub CancelaCFDINominaPlus12V33Async(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest33, ByVal userState As Object)
            If (Me.CancelaCFDINominaPlus12V33OperationCompleted Is Nothing) Then
                Me.CancelaCFDINominaPlus12V33OperationCompleted = AddressOf Me.OnCancelaCFDINominaPlus12V33OperationCompleted
            End If
            Me.InvokeAsync("CancelaCFDINominaPlus12V33", New Object() {cancelacionrequest}, Me.CancelaCFDINominaPlus12V33OperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelaCFDINominaPlus12V33OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaCFDINominaPlus12V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with the V33 args type.
                RaiseEvent CancelaCFDINominaPlus12V33Completed(Me, New CancelaCFDINominaPlus12V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name ends in lower-case plus11, which must match the service's operation
        ''' name exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDIComercioExteriorplus11", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDIComercioExteriorplus11(ByVal comerciorequest As TimbradoPlusComercioExteriorRequest) As TimbradoPlusComercioExteriorResponse
            ' Sends comerciorequest typed TimbradoPlusComercioExteriorRequest.
            Dim results() As Object = Me.Invoke("TimbraCFDIComercioExteriorplus11", New Object() {comerciorequest})
            ' Cast to TimbradoPlusComercioExteriorResponse.
            Return CType(results(0),TimbradoPlusComercioExteriorResponse)
        End Function
        
        Public Overloads Sub TimbraCFDIComercioExteriorplus11Async(ByVal comerciorequest As TimbradoPlusComercioExteriorRequest)
            Me.TimbraCFDIComercioExteriorplus11Async(comerciorequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for TimbraCFDIComercioExteriorplus11.
        ''' </summary>
        Public Overloads Sub TimbraCFDIComercioExteriorplus11Async(ByVal comerciorequest As TimbradoPlusComercioExteriorRequest, ByVal userState As Object)
            If (Me.TimbraCFDIComercioExteriorplus11OperationCompleted Is Nothing) Then
                Me.TimbraCFDIComercioExteriorplus11OperationCompleted = AddressOf Me.OnTimbraCFDIComercioExteriorplus11OperationCompleted
            End If
            Me.InvokeAsync("TimbraCFDIComercioExteriorplus11", New Object() {comerciorequest}, Me.TimbraCFDIComercioExteriorplus11OperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbraCFDIComercioExteriorplus11OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDIComercioExteriorplus11CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised for this operation's completions.
                RaiseEvent TimbraCFDIComercioExteriorplus11Completed(Me, New TimbraCFDIComercioExteriorplus11CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type is spelled PDFNominaRquest and must be used as it stands; it is sent
        ''' under the pdfrequest element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPDFNomina12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPDFNomina12(ByVal pdfrequest As PDFNominaRquest) As PDFNominaResponse
            ' Blocking call; PDF content, if the response holds any, arrives inside the response
            ' object.
            Dim results() As Object = Me.Invoke("GeneraPDFNomina12", New Object() {pdfrequest})
            ' Cast to PDFNominaResponse.
            Return CType(results(0),PDFNominaResponse)
        End Function
        
        Public Overloads Sub GeneraPDFNomina12Async(ByVal pdfrequest As PDFNominaRquest)
            Me.GeneraPDFNomina12Async(pdfrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for GeneraPDFNomina12.
        ''' </summary>
        Public Overloads Sub GeneraPDFNomina12Async(ByVal pdfrequest As PDFNominaRquest, ByVal userState As Object)
            If (Me.GeneraPDFNomina12OperationCompleted Is Nothing) Then
                Me.GeneraPDFNomina12OperationCompleted = AddressOf Me.OnGeneraPDFNomina12OperationCompleted
            End If
            Me.InvokeAsync("GeneraPDFNomina12", New Object() {pdfrequest}, Me.GeneraPDFNomina12OperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraPDFNomina12OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPDFNomina12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with GeneraPDFNomina12CompletedEventArgs.
                RaiseEvent GeneraPDFNomina12Completed(Me, New GeneraPDFNomina12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses PDFCFDIRquest, with the same spelling pattern as the payroll PDF request type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPDFCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPDFCFDIV33(ByVal pdfrequest As PDFCFDIRquest) As PDFCFDIResponse
            ' Blocking call to GeneraPDFCFDIV33.
            Dim results() As Object = Me.Invoke("GeneraPDFCFDIV33", New Object() {pdfrequest})
            ' Cast to PDFCFDIResponse.
            Return CType(results(0),PDFCFDIResponse)
        End Function
        
        Public Overloads Sub GeneraPDFCFDIV33Async(ByVal pdfrequest As PDFCFDIRquest)
            Me.GeneraPDFCFDIV33Async(pdfrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for GeneraPDFCFDIV33.
        ''' </summary>
        Public Overloads Sub GeneraPDFCFDIV33Async(ByVal pdfrequest As PDFCFDIRquest, ByVal userState As Object)
            If (Me.GeneraPDFCFDIV33OperationCompleted Is Nothing) Then
                Me.GeneraPDFCFDIV33OperationCompleted = AddressOf Me.OnGeneraPDFCFDIV33OperationCompleted
            End If
            Me.InvokeAsync("GeneraPDFCFDIV33", New Object() {pdfrequest}, Me.GeneraPDFCFDIV33OperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraPDFCFDIV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPDFCFDIV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised for completed invoice PDF calls.
                RaiseEvent GeneraPDFCFDIV33Completed(Me, New GeneraPDFCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named timbraRequest, in camel case; its element name is case-sensitive
        ''' like the others.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDIV33(ByVal timbraRequest As TimbraCFDI33Request) As TimbraCFDI33Response
            ' Blocking call to TimbraCFDIV33.
            Dim results() As Object = Me.Invoke("TimbraCFDIV33", New Object() {timbraRequest})
            ' Cast to TimbraCFDI33Response.
            Return CType(results(0),TimbraCFDI33Response)
        End Function
        
        Public Overloads Sub TimbraCFDIV33Async(ByVal timbraRequest As TimbraCFDI33Request)
            Me.TimbraCFDIV33Async(timbraRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for TimbraCFDIV33.
        ''' </summary>
        Public Overloads Sub TimbraCFDIV33Async(ByVal timbraRequest As TimbraCFDI33Request, ByVal userState As Object)
            If (Me.TimbraCFDIV33OperationCompleted Is Nothing) Then
                Me.TimbraCFDIV33OperationCompleted = AddressOf Me.OnTimbraCFDIV33OperationCompleted
            End If
            Me.InvokeAsync("TimbraCFDIV33", New Object() {timbraRequest}, Me.TimbraCFDIV33OperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbraCFDIV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDIV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with TimbraCFDIV33CompletedEventArgs.
                RaiseEvent TimbraCFDIV33Completed(Me, New TimbraCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named Request with a capital R, so the request element is Request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IntroduceDatosTicketV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IntroduceDatosTicketV33(ByVal Request As TicketRequest) As TicketResponse
            ' Blocking call to IntroduceDatosTicketV33.
            Dim results() As Object = Me.Invoke("IntroduceDatosTicketV33", New Object() {Request})
            ' Cast to TicketResponse.
            Return CType(results(0),TicketResponse)
        End Function
        
        Public Overloads Sub IntroduceDatosTicketV33Async(ByVal Request As TicketRequest)
            Me.IntroduceDatosTicketV33Async(Request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for IntroduceDatosTicketV33.
        ''' </summary>
        Public Overloads Sub IntroduceDatosTicketV33Async(ByVal Request As TicketRequest, ByVal userState As Object)
            If (Me.IntroduceDatosTicketV33OperationCompleted Is Nothing) Then
                Me.IntroduceDatosTicketV33OperationCompleted = AddressOf Me.OnIntroduceDatosTicketV33OperationCompleted
            End If
            Me.InvokeAsync("IntroduceDatosTicketV33", New Object() {Request}, Me.IntroduceDatosTicketV33OperationCompleted, userState)
        End Sub
        
        Private Sub OnIntroduceDatosTicketV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.IntroduceDatosTicketV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised for completed ticket-data calls.
                RaiseEvent IntroduceDatosTicketV33Completed(Me, New IntroduceDatosTicketV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes PDFTicketRquest under the pdfrequest element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPDFTickets", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPDFTickets(ByVal pdfrequest As PDFTicketRquest) As PDFTicketResponse
            ' Blocking call to GeneraPDFTickets.
            Dim results() As Object = Me.Invoke("GeneraPDFTickets", New Object() {pdfrequest})
            ' Cast to PDFTicketResponse.
            Return CType(results(0),PDFTicketResponse)
        End Function
        
        Public Overloads Sub GeneraPDFTicketsAsync(ByVal pdfrequest As PDFTicketRquest)
            Me.GeneraPDFTicketsAsync(pdfrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for GeneraPDFTickets.
        ''' </summary>
        Public Overloads Sub GeneraPDFTicketsAsync(ByVal pdfrequest As PDFTicketRquest, ByVal userState As Object)
            If (Me.GeneraPDFTicketsOperationCompleted Is Nothing) Then
                Me.GeneraPDFTicketsOperationCompleted = AddressOf Me.OnGeneraPDFTicketsOperationCompleted
            End If
            Me.InvokeAsync("GeneraPDFTickets", New Object() {pdfrequest}, Me.GeneraPDFTicketsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneraPDFTicketsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPDFTicketsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised for completed ticket PDF calls.
                RaiseEvent GeneraPDFTicketsCompleted(Me, New GeneraPDFTicketsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named validaRequest, in camel case.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ValidaCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaCFDIV33(ByVal validaRequest As ValidaCFDI33Request) As ValidaCFDI33Response
            ' Blocking call to ValidaCFDIV33.
            Dim results() As Object = Me.Invoke("ValidaCFDIV33", New Object() {validaRequest})
            ' Cast to ValidaCFDI33Response.
            Return CType(results(0),ValidaCFDI33Response)
        End Function
        
        Public Overloads Sub ValidaCFDIV33Async(ByVal validaRequest As ValidaCFDI33Request)
            Me.ValidaCFDIV33Async(validaRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async start for ValidaCFDIV33.
        ''' </summary>
        Public Overloads Sub ValidaCFDIV33Async(ByVal validaRequest As ValidaCFDI33Request, ByVal userState As Object)
            If (Me.ValidaCFDIV33OperationCompleted Is Nothing) Then
                Me.ValidaCFDIV33OperationCompleted = AddressOf Me.OnValidaCFDIV33OperationCompleted
            End If
            Me.InvokeAsync("ValidaCFDIV33", New Object() {validaRequest}, Me.ValidaCFDIV33OperationCompleted, userState)
        End Sub
        
        Private Sub OnValidaCFDIV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidaCFDIV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with ValidaCFDIV33CompletedEventArgs.
                RaiseEvent ValidaCFDIV33Completed(Me, New ValidaCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base implementation, which looks up the pending async call started with
        ''' this same userState object. Calls started through the one-argument overloads have
        ''' Nothing as their state. Shadowing only republishes the method on this type without
        ''' changing its behavior.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Null or empty input returns False before parsing, because System.Uri would reject
            ' it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here. Nothing catches it, so
            ' it reaches the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The bound is inclusive, so port 1024 counts as local. The host comparison ignores
            ' case, so LOCALHOST matches.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
