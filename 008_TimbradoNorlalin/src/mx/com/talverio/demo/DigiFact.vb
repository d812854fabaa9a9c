Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.demo
    
    ''' <summary>
    ''' The web-reference tool produces this class from the service description. Updating the
    ''' reference rewrites the whole file, so hand edits here are lost. DebuggerStepThrough makes
    ''' the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DigiFactSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class DigiFact
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one completion delegate. It is created on the first asynchronous call
        ''' and reused by every later call.
        ''' </summary>
        Private GeneraCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GeneraCFDIV33CPagos. It stays Nothing until the two-argument
        ''' GeneraCFDIV33CPagosAsync overload first runs, and from then on that overload passes the
        ''' same delegate to InvokeAsync.
        ''' </summary>
        Private GeneraCFDIV33CPagosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GeneraCFDINomina12. It is bound to
        ''' OnGeneraCFDINomina12OperationCompleted the first time the two-argument async overload
        ''' runs, and the synchronous GeneraCFDINomina12 never reads it.
        ''' </summary>
        Private GeneraCFDINomina12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GeneraCFDINomina12V33. It is separate from the
        ''' GeneraCFDINomina12 field, so completions of the two payroll variants never share a
        ''' handler.
        ''' </summary>
        Private GeneraCFDINomina12V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CancelaCFDINomina12. It is created lazily by
        ''' CancelaCFDINomina12Async and never reset.
        ''' </summary>
        Private CancelaCFDINomina12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CancelaCFDINomina12V33. It is created lazily by
        ''' CancelaCFDINomina12V33Async and never reset.
        ''' </summary>
        Private CancelaCFDINomina12V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CancelaCFDIV33. It is Nothing until the first asynchronous
        ''' cancel request on this instance.
        ''' </summary>
        Private CancelaCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for the operation spelled GeneraCFDIComerioExterior11. The field,
        ''' handler and event names all carry that spelling, and the async method refers to each of
        ''' them by it.
        ''' </summary>
        Private GeneraCFDIComerioExterior11OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GeneraCFDIComerioExterior11V33, with the same spelling as its
        ''' non-V33 counterpart.
        ''' </summary>
        Private GeneraCFDIComerioExterior11V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CambiaEstatusFactura33. It is created on the first
        ''' CambiaEstatusFactura33Async call.
        ''' </summary>
        Private CambiaEstatusFactura33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for TimbraCFDIPlusV33. It is created on the first
        ''' TimbraCFDIPlusV33Async call.
        ''' </summary>
        Private TimbraCFDIPlusV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CancelaTFDV33. It is created on the first CancelaTFDV33Async
        ''' call.
        ''' </summary>
        Private CancelaTFDV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GeneraCFDPlusV33ComplementoDePagos. Note the CFD rather than
        ''' CFDI in the name, which the async method, handler and event all repeat.
        ''' </summary>
        Private GeneraCFDPlusV33ComplementoDePagosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for TimbraCFDINominaPlus12. It is created on the first
        ''' TimbraCFDINominaPlus12Async call.
        ''' </summary>
        Private TimbraCFDINominaPlus12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for TimbraCFDINominaPlus12V33. It is created on the first
        ''' TimbraCFDINominaPlus12V33Async call.
        ''' </summary>
        Private TimbraCFDINominaPlus12V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CancelaCFDINominaPlus12. It is created on the first
        ''' CancelaCFDINominaPlus12Async call.
        ''' </summary>
        Private CancelaCFDINominaPlus12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CancelaCFDINominaPlus12V33. It is created on the first
        ''' CancelaCFDINominaPlus12V33Async call.
        ''' </summary>
        Private CancelaCFDINominaPlus12V33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for TimbraCFDIComercioExteriorplus11. The lowercase plus is part of
        ''' every related member name.
        ''' </summary>
        Private TimbraCFDIComercioExteriorplus11OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GeneraPDFNomina12. It is created on the first
        ''' GeneraPDFNomina12Async call.
        ''' </summary>
        Private GeneraPDFNomina12OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GeneraPDFCFDIV33. It is created on the first
        ''' GeneraPDFCFDIV33Async call.
        ''' </summary>
        Private GeneraPDFCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for TimbraCFDIV33. It is created on the first TimbraCFDIV33Async
        ''' call.
        ''' </summary>
        Private TimbraCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for IntroduceDatosTicketV33. It is created on the first
        ''' IntroduceDatosTicketV33Async call.
        ''' </summary>
        Private IntroduceDatosTicketV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for GeneraPDFTickets. It is created on the first
        ''' GeneraPDFTicketsAsync call.
        ''' </summary>
        Private GeneraPDFTicketsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for ValidaCFDIV33, the last of the per-operation delegates. Each
        ''' operation has exactly one such field, and each field is used only by its own
        ''' two-argument async overload.
        ''' </summary>
        Private ValidaCFDIV33OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Starts False. The constructor sets it one way or the other, the shadowed
        ''' UseDefaultCredentials setter sets it True, and only the shadowed Url setter reads it.
        ''' Worked case: built with a localhost endpoint on port 8080, credentials are True and this
        ''' flag is False; setting Url to a remote host then clears UseDefaultCredentials; setting
        ''' Url back to localhost afterwards leaves them False, because no code path here turns them
        ''' on again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Binds the client to the endpoint stored in application settings, then decides whether
        ''' the process's default credentials go out with requests. They are enabled only when that
        ''' stored endpoint counts as local, meaning host localhost and port 1024 or above, as
        ''' IsLocalFileSystemWebService decides.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the base Url and UseDefaultCredentials hold
            ' their base defaults before this constructor changes them.
            MyBase.New
            ' The endpoint comes from application settings and passes through the shadowed Url
            ' setter. MyBase.Url is still Nothing at this point, so that setter's reset test is
            ' False and it only assigns.
            Me.Url = My.MySettings.Default.TimbradoNorlalin_mx_com_talverio_demo_CFD
            ' The test reads the address back through the Url getter, so it checks exactly what
            ' MyBase.Url now holds. A localhost endpoint on port 8080 yields True. A localhost
            ' endpoint with no port takes the scheme default, such as 80 for http, and yields
            ' False.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, so MyBase.UseDefaultCredentials becomes
                ' True and the tracking flag is set True as a side effect.
                Me.UseDefaultCredentials = true
                ' This must come after the line above, because the shadowed UseDefaultCredentials
                ' setter sets this flag to True. Clearing it here marks the credentials as the
                ' constructor's choice rather than the caller's, so the Url setter may still turn
                ' them off later.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint is treated as an explicit choice. Later Url
                ' changes on this instance therefore never change UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code that holds this object
        ''' as SoapHttpClientProtocol reaches the base Url, and that path skips the credential
        ''' handling below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The base value is returned directly. An address assigned through a base-class
                ' reference, which skips the setter below, is still what this getter reports.
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url is read before the assignment below, so this compares the previous
                ' endpoint with the new one. Assigning first would make both checks see the same
                ' address, and the reset would never happen.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property rather than Me.UseDefaultCredentials, so the
                    ' tracking flag stays False. Going through the shadowed setter would set the
                    ' flag True and block every later reset. Only the local-to-non-local move
                    ' changes credentials, and it only ever turns them off.
                    MyBase.UseDefaultCredentials = false
                End If
                ' AndAlso stops at the first False term, so the new value is parsed by
                ' IsLocalFileSystemWebService only when the old endpoint was local and the flag
                ' was False. In every other case the address is stored here without being parsed,
                ' and a malformed value is found only when a request uses it.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this is hidden, not overridden. Setting the property through a base-class
        ''' reference leaves the tracking flag unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads straight from the base, so it reflects assignments made through either the
                ' shadowed or the base property.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Assigning the value it already holds still counts. Setting True while it is
                ' already True sets the flag and disables the Url setter's reset for the rest of
                ' this instance's life.
                MyBase.UseDefaultCredentials = value
                ' Any direct assignment, True or False, stops the Url setter from overriding the
                ' caller's choice afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Only the matching ...Async overloads raise these events. Synchronous calls return the
        ''' response directly and never raise them.
        ''' </summary>
        Public Event GeneraCFDIV33Completed As GeneraCFDIV33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGeneraCFDIV33CPagosOperationCompleted, with this client as sender.
        ''' </summary>
        Public Event GeneraCFDIV33CPagosCompleted As GeneraCFDIV33CPagosCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGeneraCFDINomina12OperationCompleted, once per GeneraCFDINomina12Async
        ''' call that completes while a handler is attached.
        ''' </summary>
        Public Event GeneraCFDINomina12Completed As GeneraCFDINomina12CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGeneraCFDINomina12V33OperationCompleted. Handlers of the non-V33
        ''' payroll event do not see these completions.
        ''' </summary>
        Public Event GeneraCFDINomina12V33Completed As GeneraCFDINomina12V33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnCancelaCFDINomina12OperationCompleted, including for calls that failed
        ''' or were cancelled.
        ''' </summary>
        Public Event CancelaCFDINomina12Completed As CancelaCFDINomina12CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnCancelaCFDINomina12V33OperationCompleted, including for calls that
        ''' failed or were cancelled.
        ''' </summary>
        Public Event CancelaCFDINomina12V33Completed As CancelaCFDINomina12V33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnCancelaCFDIV33OperationCompleted, with this client as sender.
        ''' </summary>
        Public Event CancelaCFDIV33Completed As CancelaCFDIV33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGeneraCFDIComerioExterior11OperationCompleted. Subscribers must use
        ''' this exact spelling.
        ''' </summary>
        Public Event GeneraCFDIComerioExterior11Completed As GeneraCFDIComerioExterior11CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGeneraCFDIComerioExterior11V33OperationCompleted.
        ''' </summary>
        Public Event GeneraCFDIComerioExterior11V33Completed As GeneraCFDIComerioExterior11V33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnCambiaEstatusFactura33OperationCompleted.
        ''' </summary>
        Public Event CambiaEstatusFactura33Completed As CambiaEstatusFactura33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnTimbraCFDIPlusV33OperationCompleted.
        ''' </summary>
        Public Event TimbraCFDIPlusV33Completed As TimbraCFDIPlusV33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnCancelaTFDV33OperationCompleted.
        ''' </summary>
        Public Event CancelaTFDV33Completed As CancelaTFDV33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGeneraCFDPlusV33ComplementoDePagosOperationCompleted.
        ''' </summary>
        Public Event GeneraCFDPlusV33ComplementoDePagosCompleted As GeneraCFDPlusV33ComplementoDePagosCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnTimbraCFDINominaPlus12OperationCompleted.
        ''' </summary>
        Public Event TimbraCFDINominaPlus12Completed As TimbraCFDINominaPlus12CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnTimbraCFDINominaPlus12V33OperationCompleted.
        ''' </summary>
        Public Event TimbraCFDINominaPlus12V33Completed As TimbraCFDINominaPlus12V33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnCancelaCFDINominaPlus12OperationCompleted.
        ''' </summary>
        Public Event CancelaCFDINominaPlus12Completed As CancelaCFDINominaPlus12CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnCancelaCFDINominaPlus12V33OperationCompleted.
        ''' </summary>
        Public Event CancelaCFDINominaPlus12V33Completed As CancelaCFDINominaPlus12V33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnTimbraCFDIComercioExteriorplus11OperationCompleted.
        ''' </summary>
        Public Event TimbraCFDIComercioExteriorplus11Completed As TimbraCFDIComercioExteriorplus11CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGeneraPDFNomina12OperationCompleted.
        ''' </summary>
        Public Event GeneraPDFNomina12Completed As GeneraPDFNomina12CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGeneraPDFCFDIV33OperationCompleted.
        ''' </summary>
        Public Event GeneraPDFCFDIV33Completed As GeneraPDFCFDIV33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnTimbraCFDIV33OperationCompleted.
        ''' </summary>
        Public Event TimbraCFDIV33Completed As TimbraCFDIV33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnIntroduceDatosTicketV33OperationCompleted.
        ''' </summary>
        Public Event IntroduceDatosTicketV33Completed As IntroduceDatosTicketV33CompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnGeneraPDFTicketsOperationCompleted.
        ''' </summary>
        Public Event GeneraPDFTicketsCompleted As GeneraPDFTicketsCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnValidaCFDIV33OperationCompleted. A handler attached after a call
        ''' finishes does not receive that call's result, because the handler test happens at
        ''' completion time.
        ''' </summary>
        Public Event ValidaCFDIV33Completed As ValidaCFDIV33CompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service exactly,
        ''' because the server dispatches on them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDIV33(ByVal CFDIRequest As CFDIRequest) As CFDIResponse
            ' Invoke finds this method's SOAP settings by the name passed, so the string must stay
            ' identical to the method name. In the wrapped literal body the parameter name
            ' CFDIRequest becomes the XML element name, so renaming the parameter changes the
            ' request the server receives.
            Dim results() As Object = Me.Invoke("GeneraCFDIV33", New Object() {CFDIRequest})
            ' results(0) holds the return value. Invoke raises a SOAP fault from the server as an
            ' exception, so this line runs only on a normal reply.
            Return CType(results(0),CFDIResponse)
        End Function
        
        ''' <summary>
        ''' Returns before any reply arrives. The outcome is visible only through
        ''' GeneraCFDIV33Completed.
        ''' </summary>
        Public Overloads Sub GeneraCFDIV33Async(ByVal CFDIRequest As CFDIRequest)
            ' This overload passes Nothing as userState, so CancelAsync cannot single out this
            ' call with a state object.
            Me.GeneraCFDIV33Async(CFDIRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both async overloads funnel here, so this is the one place where the GeneraCFDIV33
        ''' callback is created and the call is handed to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GeneraCFDIV33Async(ByVal CFDIRequest As CFDIRequest, ByVal userState As Object)
            ' Once set, the field is never cleared, so every call after the first skips this
            ' branch and reuses the delegate.
            If (Me.GeneraCFDIV33OperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so GeneraCFDIV33 completions come
                ' back to this client's own handler.
                Me.GeneraCFDIV33OperationCompleted = AddressOf Me.OnGeneraCFDIV33OperationCompleted
            End If
            ' InvokeAsync returns at once. Completion is posted through the SynchronizationContext
            ' captured here, so a call started on a Windows Forms UI thread raises its Completed
            ' event on that thread. userState is the key that CancelAsync uses to find this call.
            Me.InvokeAsync("GeneraCFDIV33", New Object() {CFDIRequest}, Me.GeneraCFDIV33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs for each finished GeneraCFDIV33Async call, whether it succeeded, failed or was
        ''' cancelled, and turns the generic completion data into the operation's typed event.
        ''' </summary>
        Private Sub OnGeneraCFDIV33OperationCompleted(ByVal arg As Object)
            ' This tests the event's hidden backing field. With no handler attached, the outcome,
            ' including any error, is discarded without notice.
            If (Not (Me.GeneraCFDIV33CompletedEvent) Is Nothing) Then
                ' The completion data arrives as a plain Object. The cast recovers Results, Error,
                ' Cancelled and UserState, and the whole Results array is passed on, not just its
                ' first element.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so a handler must check them
                ' before using the result.
                RaiseEvent GeneraCFDIV33Completed(Me, New GeneraCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation has its own SOAP action. The wrapped request again uses the element name
        ''' CFDIRequest, the same one GeneraCFDIV33 uses, but here that element holds a
        ''' CFDIRequestComplementoDePago.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDIV33CPagos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDIV33CPagos(ByVal CFDIRequest As CFDIRequestComplementoDePago) As CFDIResponseComplementoDePagos
            ' The name passed to Invoke selects this method's SOAP attribute, so it must match the
            ' method name exactly, including the CPagos suffix.
            Dim results() As Object = Me.Invoke("GeneraCFDIV33CPagos", New Object() {CFDIRequest})
            ' If results(0) is Nothing, CType yields Nothing instead of throwing, so callers
            ' should test the response before reading its members. An object of another type would
            ' raise InvalidCastException here.
            Return CType(results(0),CFDIResponseComplementoDePagos)
        End Function
        
        ''' <summary>
        ''' Passes a Nothing userState to the two-argument overload, the same as the other
        ''' one-argument async overloads.
        ''' </summary>
        Public Overloads Sub GeneraCFDIV33CPagosAsync(ByVal CFDIRequest As CFDIRequestComplementoDePago)
            Me.GeneraCFDIV33CPagosAsync(CFDIRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Any object may serve as userState. The same object comes back as UserState in the event
        ''' args, which lets a caller tell which of several pending calls finished.
        ''' </summary>
        Public Overloads Sub GeneraCFDIV33CPagosAsync(ByVal CFDIRequest As CFDIRequestComplementoDePago, ByVal userState As Object)
            ' The delegate is created on first use and then reused, as with every other operation.
            If (Me.GeneraCFDIV33CPagosOperationCompleted Is Nothing) Then
                Me.GeneraCFDIV33CPagosOperationCompleted = AddressOf Me.OnGeneraCFDIV33CPagosOperationCompleted
            End If
            ' The request goes into a one-element argument array, matching the single wrapped
            ' parameter of the synchronous method.
            Me.InvokeAsync("GeneraCFDIV33CPagos", New Object() {CFDIRequest}, Me.GeneraCFDIV33CPagosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion of GeneraCFDIV33CPagos into
        ''' GeneraCFDIV33CPagosCompleted, and does nothing when no handler is attached.
        ''' </summary>
        Private Sub OnGeneraCFDIV33CPagosOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraCFDIV33CPagosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded unchanged. A handler that reads the result
                ' without checking them can act on a failed call.
                RaiseEvent GeneraCFDIV33CPagosCompleted(Me, New GeneraCFDIV33CPagosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and method name both end in Nomina12. The V33 variant below is a
        ''' separate operation with different request and response types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDINomina12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDINomina12(ByVal nominarequest As CFDINominaRequest) As CFDINominaResponse
            ' The parameter name nominarequest is the wire element name. Its lowercase form must
            ' be kept.
            Dim results() As Object = Me.Invoke("GeneraCFDINomina12", New Object() {nominarequest})
            ' Returns Nothing if results(0) is Nothing, so a caller should test the response
            ' before reading its members.
            Return CType(results(0),CFDINominaResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub GeneraCFDINomina12Async(ByVal nominarequest As CFDINominaRequest)
            Me.GeneraCFDINomina12Async(nominarequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState passed here is the key CancelAsync needs to cancel this payroll call.
        ''' </summary>
        Public Overloads Sub GeneraCFDINomina12Async(ByVal nominarequest As CFDINominaRequest, ByVal userState As Object)
            If (Me.GeneraCFDINomina12OperationCompleted Is Nothing) Then
                Me.GeneraCFDINomina12OperationCompleted = AddressOf Me.OnGeneraCFDINomina12OperationCompleted
            End If
            ' Sends nominarequest under the operation name GeneraCFDINomina12. The string and the
            ' attribute above must name the same operation.
            Me.InvokeAsync("GeneraCFDINomina12", New Object() {nominarequest}, Me.GeneraCFDINomina12OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of GeneraCFDINomina12Async.
        ''' </summary>
        Private Sub OnGeneraCFDINomina12OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraCFDINomina12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw Results array taken from the completion data.
                RaiseEvent GeneraCFDINomina12Completed(Me, New GeneraCFDINomina12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped element name, nominarequest, as GeneraCFDINomina12, but it carries a
        ''' CFDINominaRequest33 and the reply is read as CFDINominaResponse33.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDINomina12V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDINomina12V33(ByVal nominarequest As CFDINominaRequest33) As CFDINominaResponse33
            ' Invoke serializes nominarequest under the operation GeneraCFDINomina12V33 and blocks
            ' until the reply or a fault arrives.
            Dim results() As Object = Me.Invoke("GeneraCFDINomina12V33", New Object() {nominarequest})
            ' The cast uses the V33 response type. Mixing this up with the non-V33 type would fail
            ' at run time with InvalidCastException, not at compile time.
            Return CType(results(0),CFDINominaResponse33)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub GeneraCFDINomina12V33Async(ByVal nominarequest As CFDINominaRequest33)
            Me.GeneraCFDINomina12V33Async(nominarequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the V33 payroll operation without blocking the caller.
        ''' </summary>
        Public Overloads Sub GeneraCFDINomina12V33Async(ByVal nominarequest As CFDINominaRequest33, ByVal userState As Object)
            If (Me.GeneraCFDINomina12V33OperationCompleted Is Nothing) Then
                Me.GeneraCFDINomina12V33OperationCompleted = AddressOf Me.OnGeneraCFDINomina12V33OperationCompleted
            End If
            ' The completion is routed through GeneraCFDINomina12V33OperationCompleted, which is
            ' never confused with the non-V33 field.
            Me.InvokeAsync("GeneraCFDINomina12V33", New Object() {nominarequest}, Me.GeneraCFDINomina12V33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of GeneraCFDINomina12V33Async.
        ''' </summary>
        Private Sub OnGeneraCFDINomina12V33OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraCFDINomina12V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the V33 event only. Handlers of GeneraCFDINomina12Completed are not
                ' called.
                RaiseEvent GeneraCFDINomina12V33Completed(Me, New GeneraCFDINomina12V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancellation for the Nomina12 payroll operation. Its request type,
        ''' CFDICancelacionNominaRequest, differs from the one used by CancelaCFDIV33.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDINomina12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDINomina12(ByVal cancelacionrequest As CFDICancelacionNominaRequest) As CFDINominaCancelacionResponse
            ' The parameter name cancelacionrequest is the wire element name. Its lowercase form
            ' must be kept.
            Dim results() As Object = Me.Invoke("CancelaCFDINomina12", New Object() {cancelacionrequest})
            ' Returns Nothing if results(0) is Nothing. Callers should check before reading the
            ' cancellation result.
            Return CType(results(0),CFDINominaCancelacionResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub CancelaCFDINomina12Async(ByVal cancelacionrequest As CFDICancelacionNominaRequest)
            Me.CancelaCFDINomina12Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the payroll cancellation without blocking. Its outcome arrives through
        ''' CancelaCFDINomina12Completed.
        ''' </summary>
        Public Overloads Sub CancelaCFDINomina12Async(ByVal cancelacionrequest As CFDICancelacionNominaRequest, ByVal userState As Object)
            If (Me.CancelaCFDINomina12OperationCompleted Is Nothing) Then
                Me.CancelaCFDINomina12OperationCompleted = AddressOf Me.OnCancelaCFDINomina12OperationCompleted
            End If
            ' The request is wrapped under the element name cancelacionrequest, which the wire
            ' format takes from the parameter name.
            Me.InvokeAsync("CancelaCFDINomina12", New Object() {cancelacionrequest}, Me.CancelaCFDINomina12OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of CancelaCFDINomina12Async.
        ''' </summary>
        Private Sub OnCancelaCFDINomina12OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaCFDINomina12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A server fault arrives here as Error, not as an exception, so nothing is thrown
                ' on this path.
                RaiseEvent CancelaCFDINomina12Completed(Me, New CancelaCFDINomina12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The V33 form of payroll cancellation, with its own SOAP action and request and response
        ''' types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDINomina12V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDINomina12V33(ByVal cancelacionrequest As CFDICancelacionNominaRequest33) As CFDINominaCancelacionResponse33
            ' Blocks until the server replies. A SOAP fault surfaces as an exception from this
            ' line.
            Dim results() As Object = Me.Invoke("CancelaCFDINomina12V33", New Object() {cancelacionrequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),CFDINominaCancelacionResponse33)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub CancelaCFDINomina12V33Async(ByVal cancelacionrequest As CFDICancelacionNominaRequest33)
            Me.CancelaCFDINomina12V33Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the V33 payroll cancellation without blocking.
        ''' </summary>
        Public Overloads Sub CancelaCFDINomina12V33Async(ByVal cancelacionrequest As CFDICancelacionNominaRequest33, ByVal userState As Object)
            If (Me.CancelaCFDINomina12V33OperationCompleted Is Nothing) Then
                Me.CancelaCFDINomina12V33OperationCompleted = AddressOf Me.OnCancelaCFDINomina12V33OperationCompleted
            End If
            ' The operation name string must match CancelaCFDINomina12V33 exactly, or Invoke
            ' cannot find this method's SOAP settings.
            Me.InvokeAsync("CancelaCFDINomina12V33", New Object() {cancelacionrequest}, Me.CancelaCFDINomina12V33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of CancelaCFDINomina12V33Async.
        ''' </summary>
        Private Sub OnCancelaCFDINomina12V33OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaCFDINomina12V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry UserState back unchanged, so the handler can match the completion
                ' to the call that started it.
                RaiseEvent CancelaCFDINomina12V33Completed(Me, New CancelaCFDINomina12V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a version 3.3 document. It reuses the parameter name cancelacionrequest, and
        ''' therefore the same wire element name as the payroll cancellations, but with a
        ''' CFDIv33CancelacionRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDIV33(ByVal cancelacionrequest As CFDIv33CancelacionRequest) As CFDIv33CancelacionResponse
            ' The only argument is the cancellation request. Invoke serializes it and waits for
            ' the reply.
            Dim results() As Object = Me.Invoke("CancelaCFDIV33", New Object() {cancelacionrequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),CFDIv33CancelacionResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub CancelaCFDIV33Async(ByVal cancelacionrequest As CFDIv33CancelacionRequest)
            Me.CancelaCFDIV33Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CancelaCFDIV33 without blocking.
        ''' </summary>
        Public Overloads Sub CancelaCFDIV33Async(ByVal cancelacionrequest As CFDIv33CancelacionRequest, ByVal userState As Object)
            If (Me.CancelaCFDIV33OperationCompleted Is Nothing) Then
                Me.CancelaCFDIV33OperationCompleted = AddressOf Me.OnCancelaCFDIV33OperationCompleted
            End If
            ' The result is read later from CancelaCFDIV33Completed, never from this call.
            Me.InvokeAsync("CancelaCFDIV33", New Object() {cancelacionrequest}, Me.CancelaCFDIV33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of CancelaCFDIV33Async.
        ''' </summary>
        Private Sub OnCancelaCFDIV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaCFDIV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' If the call was cancelled through CancelAsync, Cancelled is True here and a
                ' handler should not rely on any result.
                RaiseEvent CancelaCFDIV33Completed(Me, New CancelaCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action ends in GeneraCFDIComerioExterior11. The request travels under the
        ''' element name comerciorequest, taken from the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDIComerioExterior11", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDIComerioExterior11(ByVal comerciorequest As CFDIComercioExteriorRequest) As CFDIComercioExteriorResponse
            ' The operation name is spelled GeneraCFDIComerioExterior11 on the service. It must
            ' stay exactly as written, both here and in the method name, for Invoke and the server
            ' to match it.
            Dim results() As Object = Me.Invoke("GeneraCFDIComerioExterior11", New Object() {comerciorequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),CFDIComercioExteriorResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub GeneraCFDIComerioExterior11Async(ByVal comerciorequest As CFDIComercioExteriorRequest)
            Me.GeneraCFDIComerioExterior11Async(comerciorequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GeneraCFDIComerioExterior11 without blocking.
        ''' </summary>
        Public Overloads Sub GeneraCFDIComerioExterior11Async(ByVal comerciorequest As CFDIComercioExteriorRequest, ByVal userState As Object)
            If (Me.GeneraCFDIComerioExterior11OperationCompleted Is Nothing) Then
                Me.GeneraCFDIComerioExterior11OperationCompleted = AddressOf Me.OnGeneraCFDIComerioExterior11OperationCompleted
            End If
            ' The name passed here carries the same spelling as the SOAP action above. Changing
            ' either one alone breaks the call.
            Me.InvokeAsync("GeneraCFDIComerioExterior11", New Object() {comerciorequest}, Me.GeneraCFDIComerioExterior11OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of GeneraCFDIComerioExterior11Async.
        ''' </summary>
        Private Sub OnGeneraCFDIComerioExterior11OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraCFDIComerioExterior11CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the Results array, Error, Cancelled flag and UserState
                ' exactly as reported.
                RaiseEvent GeneraCFDIComerioExterior11Completed(Me, New GeneraCFDIComerioExterior11CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A separate operation from GeneraCFDIComerioExterior11, taking
        ''' CFDIComercioExteriorRequest33 and returning CFDIComercioExteriorResponse33.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDIComerioExterior11V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDIComerioExterior11V33(ByVal comerciorequest As CFDIComercioExteriorRequest33) As CFDIComercioExteriorResponse33
            ' This follows the same spelling rule as GeneraCFDIComerioExterior11, with the V33
            ' suffix.
            Dim results() As Object = Me.Invoke("GeneraCFDIComerioExterior11V33", New Object() {comerciorequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),CFDIComercioExteriorResponse33)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub GeneraCFDIComerioExterior11V33Async(ByVal comerciorequest As CFDIComercioExteriorRequest33)
            Me.GeneraCFDIComerioExterior11V33Async(comerciorequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the V33 foreign-trade operation without blocking.
        ''' </summary>
        Public Overloads Sub GeneraCFDIComerioExterior11V33Async(ByVal comerciorequest As CFDIComercioExteriorRequest33, ByVal userState As Object)
            If (Me.GeneraCFDIComerioExterior11V33OperationCompleted Is Nothing) Then
                Me.GeneraCFDIComerioExterior11V33OperationCompleted = AddressOf Me.OnGeneraCFDIComerioExterior11V33OperationCompleted
            End If
            ' The string and the SOAP action share the GeneraCFDIComerioExterior11V33 spelling.
            Me.InvokeAsync("GeneraCFDIComerioExterior11V33", New Object() {comerciorequest}, Me.GeneraCFDIComerioExterior11V33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of GeneraCFDIComerioExterior11V33Async.
        ''' </summary>
        Private Sub OnGeneraCFDIComerioExterior11V33OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraCFDIComerioExterior11V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only the V33 event for this operation.
                RaiseEvent GeneraCFDIComerioExterior11V33Completed(Me, New GeneraCFDIComerioExterior11V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request is wrapped under the element name cambiorequest, taken from the parameter,
        ''' so renaming the parameter changes the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CambiaEstatusFactura33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CambiaEstatusFactura33(ByVal cambiorequest As CambiaEstatus33Request) As CambiaEstatus33Response
            ' Blocks until the status change is answered or a fault is thrown.
            Dim results() As Object = Me.Invoke("CambiaEstatusFactura33", New Object() {cambiorequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),CambiaEstatus33Response)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub CambiaEstatusFactura33Async(ByVal cambiorequest As CambiaEstatus33Request)
            Me.CambiaEstatusFactura33Async(cambiorequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CambiaEstatusFactura33 without blocking.
        ''' </summary>
        Public Overloads Sub CambiaEstatusFactura33Async(ByVal cambiorequest As CambiaEstatus33Request, ByVal userState As Object)
            If (Me.CambiaEstatusFactura33OperationCompleted Is Nothing) Then
                Me.CambiaEstatusFactura33OperationCompleted = AddressOf Me.OnCambiaEstatusFactura33OperationCompleted
            End If
            ' Reuses the cached CambiaEstatusFactura33 delegate on every call after the first.
            Me.InvokeAsync("CambiaEstatusFactura33", New Object() {cambiorequest}, Me.CambiaEstatusFactura33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of CambiaEstatusFactura33Async.
        ''' </summary>
        Private Sub OnCambiaEstatusFactura33OperationCompleted(ByVal arg As Object)
            If (Not (Me.CambiaEstatusFactura33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no handler attached the block above is skipped, so a failed status change
                ' started asynchronously goes unnoticed.
                RaiseEvent CambiaEstatusFactura33Completed(Me, New CambiaEstatusFactura33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is again named CFDIRequest, so the wire element matches GeneraCFDIV33's,
        ''' but it holds a CFDITimbradoPlusRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDIPlusV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDIPlusV33(ByVal CFDIRequest As CFDITimbradoPlusRequest) As CFDITimbradoPlusReponse
            ' Invoke serializes the request for TimbraCFDIPlusV33 and waits for the reply.
            Dim results() As Object = Me.Invoke("TimbraCFDIPlusV33", New Object() {CFDIRequest})
            ' The reply type is named CFDITimbradoPlusReponse, and the cast must use that name
            ' exactly as declared.
            Return CType(results(0),CFDITimbradoPlusReponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub TimbraCFDIPlusV33Async(ByVal CFDIRequest As CFDITimbradoPlusRequest)
            Me.TimbraCFDIPlusV33Async(CFDIRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts TimbraCFDIPlusV33 without blocking.
        ''' </summary>
        Public Overloads Sub TimbraCFDIPlusV33Async(ByVal CFDIRequest As CFDITimbradoPlusRequest, ByVal userState As Object)
            If (Me.TimbraCFDIPlusV33OperationCompleted Is Nothing) Then
                Me.TimbraCFDIPlusV33OperationCompleted = AddressOf Me.OnTimbraCFDIPlusV33OperationCompleted
            End If
            ' Completion is posted through the context captured at this call.
            Me.InvokeAsync("TimbraCFDIPlusV33", New Object() {CFDIRequest}, Me.TimbraCFDIPlusV33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of TimbraCFDIPlusV33Async.
        ''' </summary>
        Private Sub OnTimbraCFDIPlusV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDIPlusV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives this client as sender along with the typed args.
                RaiseEvent TimbraCFDIPlusV33Completed(Me, New TimbraCFDIPlusV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type Timbradov33CancelacionRequest is used with the wire element
        ''' cancelacionrequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaTFDV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaTFDV33(ByVal cancelacionrequest As Timbradov33CancelacionRequest) As Timbradov33CancelacionResponse
            ' Blocks until the cancellation is answered or a fault is thrown.
            Dim results() As Object = Me.Invoke("CancelaTFDV33", New Object() {cancelacionrequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),Timbradov33CancelacionResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub CancelaTFDV33Async(ByVal cancelacionrequest As Timbradov33CancelacionRequest)
            Me.CancelaTFDV33Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CancelaTFDV33 without blocking.
        ''' </summary>
        Public Overloads Sub CancelaTFDV33Async(ByVal cancelacionrequest As Timbradov33CancelacionRequest, ByVal userState As Object)
            If (Me.CancelaTFDV33OperationCompleted Is Nothing) Then
                Me.CancelaTFDV33OperationCompleted = AddressOf Me.OnCancelaTFDV33OperationCompleted
            End If
            ' The operation name string must match CancelaTFDV33 exactly.
            Me.InvokeAsync("CancelaTFDV33", New Object() {cancelacionrequest}, Me.CancelaTFDV33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of CancelaTFDV33Async.
        ''' </summary>
        Private Sub OnCancelaTFDV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaTFDV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded rather than thrown, so the handler has to check it.
                RaiseEvent CancelaTFDV33Completed(Me, New CancelaTFDV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The name uses CFD rather than CFDI, and that spelling must be kept in the SOAP action,
        ''' the Invoke string and the method name. The wire element is CFDIRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraCFDPlusV33ComplementoDePagos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraCFDPlusV33ComplementoDePagos(ByVal CFDIRequest As CFDITimbradoPlusRequestComplementoDePagos) As CFDITimbradoPlusReponseComplementoDePagos
            ' The Invoke string has the same CFD spelling as the SOAP action.
            Dim results() As Object = Me.Invoke("GeneraCFDPlusV33ComplementoDePagos", New Object() {CFDIRequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),CFDITimbradoPlusReponseComplementoDePagos)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub GeneraCFDPlusV33ComplementoDePagosAsync(ByVal CFDIRequest As CFDITimbradoPlusRequestComplementoDePagos)
            Me.GeneraCFDPlusV33ComplementoDePagosAsync(CFDIRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GeneraCFDPlusV33ComplementoDePagos without blocking.
        ''' </summary>
        Public Overloads Sub GeneraCFDPlusV33ComplementoDePagosAsync(ByVal CFDIRequest As CFDITimbradoPlusRequestComplementoDePagos, ByVal userState As Object)
            If (Me.GeneraCFDPlusV33ComplementoDePagosOperationCompleted Is Nothing) Then
                Me.GeneraCFDPlusV33ComplementoDePagosOperationCompleted = AddressOf Me.OnGeneraCFDPlusV33ComplementoDePagosOperationCompleted
            End If
            ' Uses the cached delegate for this operation.
            Me.InvokeAsync("GeneraCFDPlusV33ComplementoDePagos", New Object() {CFDIRequest}, Me.GeneraCFDPlusV33ComplementoDePagosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of GeneraCFDPlusV33ComplementoDePagosAsync.
        ''' </summary>
        Private Sub OnGeneraCFDPlusV33ComplementoDePagosOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraCFDPlusV33ComplementoDePagosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GeneraCFDPlusV33ComplementoDePagosCompleted with the raw completion data.
                RaiseEvent GeneraCFDPlusV33ComplementoDePagosCompleted(Me, New GeneraCFDPlusV33ComplementoDePagosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The payroll operation in its TimbraCFDINominaPlus12 form. The request goes out under the
        ''' element nominarequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDINominaPlus12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDINominaPlus12(ByVal nominarequest As TimbradoPlusNominaRequest) As TimbradoPlusNominaResponse
            ' Blocks until the reply or a fault.
            Dim results() As Object = Me.Invoke("TimbraCFDINominaPlus12", New Object() {nominarequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),TimbradoPlusNominaResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub TimbraCFDINominaPlus12Async(ByVal nominarequest As TimbradoPlusNominaRequest)
            Me.TimbraCFDINominaPlus12Async(nominarequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts TimbraCFDINominaPlus12 without blocking.
        ''' </summary>
        Public Overloads Sub TimbraCFDINominaPlus12Async(ByVal nominarequest As TimbradoPlusNominaRequest, ByVal userState As Object)
            If (Me.TimbraCFDINominaPlus12OperationCompleted Is Nothing) Then
                Me.TimbraCFDINominaPlus12OperationCompleted = AddressOf Me.OnTimbraCFDINominaPlus12OperationCompleted
            End If
            ' Completion is routed to the Nomina12 handler, not the V33 one.
            Me.InvokeAsync("TimbraCFDINominaPlus12", New Object() {nominarequest}, Me.TimbraCFDINominaPlus12OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of TimbraCFDINominaPlus12Async.
        ''' </summary>
        Private Sub OnTimbraCFDINominaPlus12OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDINominaPlus12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only TimbraCFDINominaPlus12Completed.
                RaiseEvent TimbraCFDINominaPlus12Completed(Me, New TimbraCFDINominaPlus12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Separate from TimbraCFDINominaPlus12, with the 33-suffixed request and response types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDINominaPlus12V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDINominaPlus12V33(ByVal nominarequest As TimbradoPlusNominaRequest33) As TimbradoPlusNominaResponse33
            ' Blocks until the reply or a fault.
            Dim results() As Object = Me.Invoke("TimbraCFDINominaPlus12V33", New Object() {nominarequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),TimbradoPlusNominaResponse33)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub TimbraCFDINominaPlus12V33Async(ByVal nominarequest As TimbradoPlusNominaRequest33)
            Me.TimbraCFDINominaPlus12V33Async(nominarequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts TimbraCFDINominaPlus12V33 without blocking.
        ''' </summary>
        Public Overloads Sub TimbraCFDINominaPlus12V33Async(ByVal nominarequest As TimbradoPlusNominaRequest33, ByVal userState As Object)
            If (Me.TimbraCFDINominaPlus12V33OperationCompleted Is Nothing) Then
                Me.TimbraCFDINominaPlus12V33OperationCompleted = AddressOf Me.OnTimbraCFDINominaPlus12V33OperationCompleted
            End If
            ' Uses the V33 delegate field for the completion.
            Me.InvokeAsync("TimbraCFDINominaPlus12V33", New Object() {nominarequest}, Me.TimbraCFDINominaPlus12V33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of TimbraCFDINominaPlus12V33Async.
        ''' </summary>
        Private Sub OnTimbraCFDINominaPlus12V33OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDINominaPlus12V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only TimbraCFDINominaPlus12V33Completed.
                RaiseEvent TimbraCFDINominaPlus12V33Completed(Me, New TimbraCFDINominaPlus12V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type is spelled TibradoPlusNominaCancelacioRequest, and that name is used as
        ''' declared. The wire element is cancelacionrequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDINominaPlus12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDINominaPlus12(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest) As TimbradoPlusNominaCancelacionResponse
            ' Blocks until the reply or a fault.
            Dim results() As Object = Me.Invoke("CancelaCFDINominaPlus12", New Object() {cancelacionrequest})
            ' The response type name, TimbradoPlusNominaCancelacionResponse, is spelled
            ' differently from the request type's, and each must be used as declared.
            Return CType(results(0),TimbradoPlusNominaCancelacionResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub CancelaCFDINominaPlus12Async(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest)
            Me.CancelaCFDINominaPlus12Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CancelaCFDINominaPlus12 without blocking.
        ''' </summary>
        Public Overloads Sub CancelaCFDINominaPlus12Async(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest, ByVal userState As Object)
            If (Me.CancelaCFDINominaPlus12OperationCompleted Is Nothing) Then
                Me.CancelaCFDINominaPlus12OperationCompleted = AddressOf Me.OnCancelaCFDINominaPlus12OperationCompleted
            End If
            ' The operation name string must match the method name exactly.
            Me.InvokeAsync("CancelaCFDINominaPlus12", New Object() {cancelacionrequest}, Me.CancelaCFDINominaPlus12OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of CancelaCFDINominaPlus12Async.
        ''' </summary>
        Private Sub OnCancelaCFDINominaPlus12OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaCFDINominaPlus12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only CancelaCFDINominaPlus12Completed.
                RaiseEvent CancelaCFDINominaPlus12Completed(Me, New CancelaCFDINominaPlus12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The V33 form of the cancellation above, with request type
        ''' TibradoPlusNominaCancelacioRequest33.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDINominaPlus12V33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelaCFDINominaPlus12V33(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest33) As TimbradoPlusNominaCancelacionResponse33
            ' Blocks until the reply or a fault.
            Dim results() As Object = Me.Invoke("CancelaCFDINominaPlus12V33", New Object() {cancelacionrequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),TimbradoPlusNominaCancelacionResponse33)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub CancelaCFDINominaPlus12V33Async(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest33)
            Me.CancelaCFDINominaPlus12V33Async(cancelacionrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CancelaCFDINominaPlus12V33 without blocking.
        ''' </summary>
        Public Overloads Sub CancelaCFDINominaPlus12V33Async(ByVal cancelacionrequest As TibradoPlusNominaCancelacioRequest33, ByVal userState As Object)
            If (Me.CancelaCFDINominaPlus12V33OperationCompleted Is Nothing) Then
                Me.CancelaCFDINominaPlus12V33OperationCompleted = AddressOf Me.OnCancelaCFDINominaPlus12V33OperationCompleted
            End If
            ' Uses the V33 delegate for the completion.
            Me.InvokeAsync("CancelaCFDINominaPlus12V33", New Object() {cancelacionrequest}, Me.CancelaCFDINominaPlus12V33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of CancelaCFDINominaPlus12V33Async.
        ''' </summary>
        Private Sub OnCancelaCFDINominaPlus12V33OperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelaCFDINominaPlus12V33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only CancelaCFDINominaPlus12V33Completed.
                RaiseEvent CancelaCFDINominaPlus12V33Completed(Me, New CancelaCFDINominaPlus12V33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action name has a lowercase plus, TimbraCFDIComercioExteriorplus11, which must be
        ''' kept exactly. The element is comerciorequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDIComercioExteriorplus11", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDIComercioExteriorplus11(ByVal comerciorequest As TimbradoPlusComercioExteriorRequest) As TimbradoPlusComercioExteriorResponse
            ' The Invoke string must keep the same lowercase plus as the method name.
            Dim results() As Object = Me.Invoke("TimbraCFDIComercioExteriorplus11", New Object() {comerciorequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),TimbradoPlusComercioExteriorResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub TimbraCFDIComercioExteriorplus11Async(ByVal comerciorequest As TimbradoPlusComercioExteriorRequest)
            Me.TimbraCFDIComercioExteriorplus11Async(comerciorequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts TimbraCFDIComercioExteriorplus11 without blocking.
        ''' </summary>
        Public Overloads Sub TimbraCFDIComercioExteriorplus11Async(ByVal comerciorequest As TimbradoPlusComercioExteriorRequest, ByVal userState As Object)
            If (Me.TimbraCFDIComercioExteriorplus11OperationCompleted Is Nothing) Then
                Me.TimbraCFDIComercioExteriorplus11OperationCompleted = AddressOf Me.OnTimbraCFDIComercioExteriorplus11OperationCompleted
            End If
            ' Completion comes back through the cached delegate for this operation.
            Me.InvokeAsync("TimbraCFDIComercioExteriorplus11", New Object() {comerciorequest}, Me.TimbraCFDIComercioExteriorplus11OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of TimbraCFDIComercioExteriorplus11Async.
        ''' </summary>
        Private Sub OnTimbraCFDIComercioExteriorplus11OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDIComercioExteriorplus11CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only TimbraCFDIComercioExteriorplus11Completed.
                RaiseEvent TimbraCFDIComercioExteriorplus11Completed(Me, New TimbraCFDIComercioExteriorplus11CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type is named PDFNominaRquest and is used as declared. The wire element name
        ''' is pdfrequest, taken from the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPDFNomina12", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPDFNomina12(ByVal pdfrequest As PDFNominaRquest) As PDFNominaResponse
            ' Blocks until the reply or a fault.
            Dim results() As Object = Me.Invoke("GeneraPDFNomina12", New Object() {pdfrequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),PDFNominaResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub GeneraPDFNomina12Async(ByVal pdfrequest As PDFNominaRquest)
            Me.GeneraPDFNomina12Async(pdfrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GeneraPDFNomina12 without blocking.
        ''' </summary>
        Public Overloads Sub GeneraPDFNomina12Async(ByVal pdfrequest As PDFNominaRquest, ByVal userState As Object)
            If (Me.GeneraPDFNomina12OperationCompleted Is Nothing) Then
                Me.GeneraPDFNomina12OperationCompleted = AddressOf Me.OnGeneraPDFNomina12OperationCompleted
            End If
            ' The operation name string must match GeneraPDFNomina12 exactly.
            Me.InvokeAsync("GeneraPDFNomina12", New Object() {pdfrequest}, Me.GeneraPDFNomina12OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of GeneraPDFNomina12Async.
        ''' </summary>
        Private Sub OnGeneraPDFNomina12OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPDFNomina12CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only GeneraPDFNomina12Completed.
                RaiseEvent GeneraPDFNomina12Completed(Me, New GeneraPDFNomina12CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same element name, pdfrequest, as GeneraPDFNomina12, but with a PDFCFDIRquest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPDFCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPDFCFDIV33(ByVal pdfrequest As PDFCFDIRquest) As PDFCFDIResponse
            ' Blocks until the reply or a fault.
            Dim results() As Object = Me.Invoke("GeneraPDFCFDIV33", New Object() {pdfrequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),PDFCFDIResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub GeneraPDFCFDIV33Async(ByVal pdfrequest As PDFCFDIRquest)
            Me.GeneraPDFCFDIV33Async(pdfrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GeneraPDFCFDIV33 without blocking.
        ''' </summary>
        Public Overloads Sub GeneraPDFCFDIV33Async(ByVal pdfrequest As PDFCFDIRquest, ByVal userState As Object)
            If (Me.GeneraPDFCFDIV33OperationCompleted Is Nothing) Then
                Me.GeneraPDFCFDIV33OperationCompleted = AddressOf Me.OnGeneraPDFCFDIV33OperationCompleted
            End If
            ' Uses the cached GeneraPDFCFDIV33 delegate.
            Me.InvokeAsync("GeneraPDFCFDIV33", New Object() {pdfrequest}, Me.GeneraPDFCFDIV33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of GeneraPDFCFDIV33Async.
        ''' </summary>
        Private Sub OnGeneraPDFCFDIV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPDFCFDIV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only GeneraPDFCFDIV33Completed.
                RaiseEvent GeneraPDFCFDIV33Completed(Me, New GeneraPDFCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Separate from TimbraCFDIPlusV33, taking a TimbraCFDI33Request and returning a
        ''' TimbraCFDI33Response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbraCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbraCFDIV33(ByVal timbraRequest As TimbraCFDI33Request) As TimbraCFDI33Response
            ' The parameter name timbraRequest is the wire element name, so its casing matters.
            Dim results() As Object = Me.Invoke("TimbraCFDIV33", New Object() {timbraRequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),TimbraCFDI33Response)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub TimbraCFDIV33Async(ByVal timbraRequest As TimbraCFDI33Request)
            Me.TimbraCFDIV33Async(timbraRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts TimbraCFDIV33 without blocking.
        ''' </summary>
        Public Overloads Sub TimbraCFDIV33Async(ByVal timbraRequest As TimbraCFDI33Request, ByVal userState As Object)
            If (Me.TimbraCFDIV33OperationCompleted Is Nothing) Then
                Me.TimbraCFDIV33OperationCompleted = AddressOf Me.OnTimbraCFDIV33OperationCompleted
            End If
            ' Completion is routed to OnTimbraCFDIV33OperationCompleted.
            Me.InvokeAsync("TimbraCFDIV33", New Object() {timbraRequest}, Me.TimbraCFDIV33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of TimbraCFDIV33Async.
        ''' </summary>
        Private Sub OnTimbraCFDIV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbraCFDIV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only TimbraCFDIV33Completed.
                RaiseEvent TimbraCFDIV33Completed(Me, New TimbraCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a TicketRequest and returns a TicketResponse through the IntroduceDatosTicketV33
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IntroduceDatosTicketV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IntroduceDatosTicketV33(ByVal Request As TicketRequest) As TicketResponse
            ' The parameter name Request is the wire element name, so its capital R matters.
            Dim results() As Object = Me.Invoke("IntroduceDatosTicketV33", New Object() {Request})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),TicketResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub IntroduceDatosTicketV33Async(ByVal Request As TicketRequest)
            Me.IntroduceDatosTicketV33Async(Request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts IntroduceDatosTicketV33 without blocking.
        ''' </summary>
        Public Overloads Sub IntroduceDatosTicketV33Async(ByVal Request As TicketRequest, ByVal userState As Object)
            If (Me.IntroduceDatosTicketV33OperationCompleted Is Nothing) Then
                Me.IntroduceDatosTicketV33OperationCompleted = AddressOf Me.OnIntroduceDatosTicketV33OperationCompleted
            End If
            ' The argument array holds the single Request object.
            Me.InvokeAsync("IntroduceDatosTicketV33", New Object() {Request}, Me.IntroduceDatosTicketV33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of IntroduceDatosTicketV33Async.
        ''' </summary>
        Private Sub OnIntroduceDatosTicketV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.IntroduceDatosTicketV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only IntroduceDatosTicketV33Completed.
                RaiseEvent IntroduceDatosTicketV33Completed(Me, New IntroduceDatosTicketV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request type is named PDFTicketRquest, and the wire element is pdfrequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GeneraPDFTickets", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneraPDFTickets(ByVal pdfrequest As PDFTicketRquest) As PDFTicketResponse
            ' Blocks until the reply or a fault.
            Dim results() As Object = Me.Invoke("GeneraPDFTickets", New Object() {pdfrequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),PDFTicketResponse)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub GeneraPDFTicketsAsync(ByVal pdfrequest As PDFTicketRquest)
            Me.GeneraPDFTicketsAsync(pdfrequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts GeneraPDFTickets without blocking.
        ''' </summary>
        Public Overloads Sub GeneraPDFTicketsAsync(ByVal pdfrequest As PDFTicketRquest, ByVal userState As Object)
            If (Me.GeneraPDFTicketsOperationCompleted Is Nothing) Then
                Me.GeneraPDFTicketsOperationCompleted = AddressOf Me.OnGeneraPDFTicketsOperationCompleted
            End If
            ' Uses the cached GeneraPDFTickets delegate.
            Me.InvokeAsync("GeneraPDFTickets", New Object() {pdfrequest}, Me.GeneraPDFTicketsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of GeneraPDFTicketsAsync.
        ''' </summary>
        Private Sub OnGeneraPDFTicketsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneraPDFTicketsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only GeneraPDFTicketsCompleted.
                RaiseEvent GeneraPDFTicketsCompleted(Me, New GeneraPDFTicketsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a ValidaCFDI33Request and returns a ValidaCFDI33Response through the ValidaCFDIV33
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ValidaCFDIV33", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidaCFDIV33(ByVal validaRequest As ValidaCFDI33Request) As ValidaCFDI33Response
            ' The parameter name validaRequest is the wire element name, so its casing matters.
            Dim results() As Object = Me.Invoke("ValidaCFDIV33", New Object() {validaRequest})
            ' Returns Nothing if results(0) is Nothing.
            Return CType(results(0),ValidaCFDI33Response)
        End Function
        
        ''' <summary>
        ''' Gives the call a Nothing userState.
        ''' </summary>
        Public Overloads Sub ValidaCFDIV33Async(ByVal validaRequest As ValidaCFDI33Request)
            Me.ValidaCFDIV33Async(validaRequest, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ValidaCFDIV33 without blocking.
        ''' </summary>
        Public Overloads Sub ValidaCFDIV33Async(ByVal validaRequest As ValidaCFDI33Request, ByVal userState As Object)
            If (Me.ValidaCFDIV33OperationCompleted Is Nothing) Then
                Me.ValidaCFDIV33OperationCompleted = AddressOf Me.OnValidaCFDIV33OperationCompleted
            End If
            ' Completion is routed to OnValidaCFDIV33OperationCompleted.
            Me.InvokeAsync("ValidaCFDIV33", New Object() {validaRequest}, Me.ValidaCFDIV33OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of ValidaCFDIV33Async.
        ''' </summary>
        Private Sub OnValidaCFDIV33OperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidaCFDIV33CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises only ValidaCFDIV33Completed.
                RaiseEvent ValidaCFDIV33Completed(Me, New ValidaCFDIV33CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This cancels the pending call that was started with the same userState. That call then
        ''' completes with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base with no extra bookkeeping. A call started through a
            ' one-argument overload carries a Nothing userState, so no distinct state object
            ' exists to single it out.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the credential rules in the constructor
        ''' and the Url setter. Exactly two things are tested: the port must be 1024 or higher, and
        ''' the host must equal localhost, ignoring case. A localhost address on port 8080 gives
        ''' True. The same host on port 80, a loopback IP written in digits, or a machine name gives
        ''' False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return False before any parsing is attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning here means Nothing never reaches the Uri constructor, which would
                ' throw ArgumentNullException.
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw UriFormatException.
            ' That exception then surfaces from the constructor or from the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or the scheme's default. An address with no port therefore
            ' gets 80 for http or 443 for https and fails the 1024 test, and a file address
            ' reports -1 and fails as well. AndAlso skips the host comparison whenever the port
            ' test fails.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Only an address on localhost at port 1024 or above gets here.
                Return true
            End If
            ' Every other parsed address ends here, remote hosts and low ports alike.
            Return false
        End Function
    End Class
    
End Namespace
