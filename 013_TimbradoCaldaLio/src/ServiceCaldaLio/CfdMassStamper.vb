' Wraps a remote SOAP endpoint for stamping, retrieving, querying and cancelling documents behind
' ordinary .NET calls, and every operation returns its payload as a byte array carried as base64.
' Each operation appears in three forms that share one wire name. The blocking function calls
' Invoke and unwraps the first result. The async overload pair queues the same call through
' InvokeAsync with a cached callback. A private handler turns the completion arguments into that
' operation's public event. The endpoint address comes from application settings at construction,
' and the Url and UseDefaultCredentials properties share a flag that decides whether default
' credentials switched on for a local address are switched off again when the address moves
' elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ServiceCaldaLio
    
    ''' <summary>
    ''' The binding attribute ties every operation below to one named SOAP binding and namespace.
    ''' Inheriting SoapHttpClientProtocol supplies Invoke, InvokeAsync, CancelAsync, Url and
    ''' credential handling, so the members here declare message shapes and the event wiring around
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MassiveReceptionControllerImplPortBinding", [Namespace]:="http://impl.controllers.massive.fe.minovio.com/")>  _
    Public Class CfdMassStamper
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each callback field belongs to exactly one operation and stays Nothing until that
        ''' operation's first async call. That call fills it with a delegate to the matching private
        ''' completion handler, and later calls reuse the same delegate instead of building a new
        ''' one per request.
        ''' </summary>
        Private StampCFDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StampCFDBytesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StampCFDDigitalTaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetXMLStampedByParamsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCancelAcuseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCFDIStatusSATOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDetailCountBillingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChangePasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelCFDiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MassCancelCFDiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StampCFDQRCodeBytesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetXMLStampedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAcuseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by a caller (True) or switched on only
        ''' because the constructor found a local address (False). The Url setter turns default
        ''' credentials off again only in the False case.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Loads the endpoint from the project settings. When that address is a localhost port of
        ''' 1024 or above, it turns on default credentials without marking them as a caller's
        ''' choice.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowing Url setter, whose reset branch tests the
            ' address held before the assignment. It can therefore change credentials here only if
            ' the base already held a local address.
            Me.Url = My.MySettings.Default.TimbradoCaldaLio_ServiceCaldaLio_CfdMassStamper
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowing property also sets the explicit flag to True, so
                ' the next line must run after it to put the flag back to False. Swapping the two
                ' lines would leave the flag True and stop the Url setter from ever clearing these
                ' credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address the credential setting keeps whatever the base class
                ' holds. The flag is set True so that later Url changes never touch it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving away from a local address can undo default
        ''' credentials that the constructor turned on by itself and no caller asked for.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old address is local, the credentials came
                ' from the constructor rather than a caller, and the new address is not local.
                ' Example: with the flag False, moving from a localhost address on port 8080 to a
                ' remote host clears default credentials. Moving to localhost on port 9090 keeps
                ' them, because the new address still counts as local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. Going
                    ' through the shadowing setter would record this automatic reset as if a
                    ' caller had chosen it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored after the credential check because the check must compare
                ' the old address against the new value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property marks the setting as explicit, even one that stores
        ''' the value already held. After that the Url setter leaves credentials alone for the life
        ''' of the proxy.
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
        ''' Each event fires once per completed async call of its operation, through the handler
        ''' passed to InvokeAsync. Calls made through the blocking functions never raise these
        ''' events.
        ''' </summary>
        Public Event StampCFDCompleted As StampCFDCompletedEventHandler
        
        Public Event StampCFDBytesCompleted As StampCFDBytesCompletedEventHandler
        
        Public Event StampCFDDigitalTaxCompleted As StampCFDDigitalTaxCompletedEventHandler
        
        Public Event GetXMLStampedByParamsCompleted As GetXMLStampedByParamsCompletedEventHandler
        
        Public Event GetCancelAcuseCompleted As GetCancelAcuseCompletedEventHandler
        
        Public Event GetCFDIStatusSATCompleted As GetCFDIStatusSATCompletedEventHandler
        
        Public Event GetDetailCountBillingCompleted As GetDetailCountBillingCompletedEventHandler
        
        Public Event ChangePasswordCompleted As ChangePasswordCompletedEventHandler
        
        Public Event CancelCFDiCompleted As CancelCFDiCompletedEventHandler
        
        Public Event MassCancelCFDiCompleted As MassCancelCFDiCompletedEventHandler
        
        Public Event StampCFDQRCodeBytesCompleted As StampCFDQRCodeBytesCompletedEventHandler
        
        Public Event GetXMLStampedCompleted As GetXMLStampedCompletedEventHandler
        
        Public Event GetAcuseCompleted As GetAcuseCompletedEventHandler
        
        ''' <summary>
        ''' Sends documentSource, user and password as unqualified child elements of a wrapper
        ''' element named after the operation. A Nothing array goes out as a nil element because
        ''' IsNullable is True, and the reply is read from its stampedDocument element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampCFD(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            ' Invoke serializes the array in the order of the parameter list and blocks until the
            ' reply arrives. It throws, rather than returning, when the server answers with a SOAP
            ' fault or the transport fails.
            Dim results() As Object = Me.Invoke("StampCFD", New Object() {documentSource, user, password})
            ' The first element of the results is the return value. A nil stampedDocument in the
            ' reply arrives here as Nothing, so callers must check for Nothing before reading
            ' bytes.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completions of calls started this way carry no state to
        ''' tell them apart in the event handler.
        ''' </summary>
        Public Overloads Sub StampCFDAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.StampCFDAsync(documentSource, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once while the request runs in the background. Its outcome, a result or an
        ''' error, is reported only through StampCFDCompleted and never as an exception from this
        ''' call.
        ''' </summary>
        Public Overloads Sub StampCFDAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            ' Lazy creation keeps one callback delegate per operation for as long as the proxy
            ' lives.
            If (Me.StampCFDOperationCompleted Is Nothing) Then
                Me.StampCFDOperationCompleted = AddressOf Me.OnStampCFDOperationCompleted
            End If
            ' InvokeAsync posts the callback through the synchronization context captured when the
            ' call starts. In a UI application the event handler therefore runs on the thread that
            ' started the call.
            Me.InvokeAsync("StampCFD", New Object() {documentSource, user, password}, Me.StampCFDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class completion arguments and repackages the results array, error,
        ''' cancelled flag and caller's userState into the operation's own event arguments type.
        ''' </summary>
        Private Sub OnStampCFDOperationCompleted(ByVal arg As Object)
            ' StampCFDCompletedEvent is the hidden backing field that Visual Basic creates for the
            ' event. When no handler is attached, the outcome is dropped without notice, and that
            ' includes any error.
            If (Not (Me.StampCFDCompletedEvent) Is Nothing) Then
                ' The cast matches the argument type that the base class hands to callbacks
                ' registered through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StampCFDCompleted(Me, New StampCFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same request and reply shape as StampCFD, with stampedDocument as the reply
        ''' element. It is dispatched under its own operation name, so the server alone decides
        ''' which processing applies.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampCFDBytes(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            ' This name string must match the server's operation and the name used in the async
            ' overload below. If the two differed, the blocking and async paths would call
            ' different operations.
            Dim results() As Object = Me.Invoke("StampCFDBytes", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub StampCFDBytesAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.StampCFDBytesAsync(documentSource, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as StampCFDAsync but owns its own callback field and event.
        ''' Completions of the two stamping operations therefore never reach each other's handlers.
        ''' </summary>
        Public Overloads Sub StampCFDBytesAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.StampCFDBytesOperationCompleted Is Nothing) Then
                Me.StampCFDBytesOperationCompleted = AddressOf Me.OnStampCFDBytesOperationCompleted
            End If
            Me.InvokeAsync("StampCFDBytes", New Object() {documentSource, user, password}, Me.StampCFDBytesOperationCompleted, userState)
        End Sub
        
        Private Sub OnStampCFDBytesOperationCompleted(ByVal arg As Object)
            ' With no subscriber to StampCFDBytesCompleted, the reply bytes of an async call are
            ' discarded.
            If (Not (Me.StampCFDBytesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StampCFDBytesCompleted(Me, New StampCFDBytesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This third stamping operation takes the same three parameters and reads the same
        ''' stampedDocument reply element. Only the operation name sent to the server differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampCFDDigitalTax(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("StampCFDDigitalTax", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub StampCFDDigitalTaxAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.StampCFDDigitalTaxAsync(documentSource, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back untouched in StampCFDDigitalTaxCompleted. A caller sending several
        ''' documents at once can use it to match each completion to its source.
        ''' </summary>
        Public Overloads Sub StampCFDDigitalTaxAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.StampCFDDigitalTaxOperationCompleted Is Nothing) Then
                Me.StampCFDDigitalTaxOperationCompleted = AddressOf Me.OnStampCFDDigitalTaxOperationCompleted
            End If
            Me.InvokeAsync("StampCFDDigitalTax", New Object() {documentSource, user, password}, Me.StampCFDDigitalTaxOperationCompleted, userState)
        End Sub
        
        Private Sub OnStampCFDDigitalTaxOperationCompleted(ByVal arg As Object)
            ' The event arguments are built only when a handler exists, so with no subscriber
            ' nothing is allocated for the result.
            If (Not (Me.StampCFDDigitalTaxCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StampCFDDigitalTaxCompleted(Me, New StampCFDDigitalTaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks a document up by uuid together with the emitter and receiver codes instead of
        ''' sending its content. All five values travel as plain string elements, and the reply
        ''' comes from the xmlStamped element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetXMLStampedByParams(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal emitterFiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal receiverFiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("xmlStamped", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            ' Invoke maps array positions to the declared parameters, not names. Reordering this
            ' array without reordering the signature would put values into the wrong elements.
            Dim results() As Object = Me.Invoke("GetXMLStampedByParams", New Object() {uuid, emitterFiscalCode, receiverFiscalCode, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetXMLStampedByParamsAsync(ByVal uuid As String, ByVal emitterFiscalCode As String, ByVal receiverFiscalCode As String, ByVal user As String, ByVal password As String)
            Me.GetXMLStampedByParamsAsync(uuid, emitterFiscalCode, receiverFiscalCode, user, password, Nothing)
        End Sub
        
        Public Overloads Sub GetXMLStampedByParamsAsync(ByVal uuid As String, ByVal emitterFiscalCode As String, ByVal receiverFiscalCode As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetXMLStampedByParamsOperationCompleted Is Nothing) Then
                Me.GetXMLStampedByParamsOperationCompleted = AddressOf Me.OnGetXMLStampedByParamsOperationCompleted
            End If
            ' Sends the same five values in the same order as the blocking form and under the same
            ' operation name, so both paths produce identical requests.
            Me.InvokeAsync("GetXMLStampedByParams", New Object() {uuid, emitterFiscalCode, receiverFiscalCode, user, password}, Me.GetXMLStampedByParamsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetXMLStampedByParamsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetXMLStampedByParamsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetXMLStampedByParamsCompleted(Me, New GetXMLStampedByParamsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only a uuid plus credentials and returns the acuseCancelResponse element as bytes.
        ''' What those bytes contain is decided by the server, not by this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCancelAcuse(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("acuseCancelResponse", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetCancelAcuse", New Object() {uuid, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetCancelAcuseAsync(ByVal uuid As String, ByVal user As String, ByVal password As String)
            Me.GetCancelAcuseAsync(uuid, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' A call started with a given userState can later be cancelled by passing that same object
        ''' to CancelAsync.
        ''' </summary>
        Public Overloads Sub GetCancelAcuseAsync(ByVal uuid As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetCancelAcuseOperationCompleted Is Nothing) Then
                Me.GetCancelAcuseOperationCompleted = AddressOf Me.OnGetCancelAcuseOperationCompleted
            End If
            Me.InvokeAsync("GetCancelAcuse", New Object() {uuid, user, password}, Me.GetCancelAcuseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCancelAcuseOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCancelAcuseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCancelAcuseCompleted(Me, New GetCancelAcuseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' total is declared as a String, so the proxy sends it exactly as given and the caller
        ''' controls its number formatting. The reply element is named return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCFDIStatusSAT(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal emitterFiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal receiverFiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal total As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("return", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            ' The six values must stay in the declared order: uuid, both codes, total, then the
            ' credentials.
            Dim results() As Object = Me.Invoke("GetCFDIStatusSAT", New Object() {uuid, emitterFiscalCode, receiverFiscalCode, total, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetCFDIStatusSATAsync(ByVal uuid As String, ByVal emitterFiscalCode As String, ByVal receiverFiscalCode As String, ByVal total As String, ByVal user As String, ByVal password As String)
            Me.GetCFDIStatusSATAsync(uuid, emitterFiscalCode, receiverFiscalCode, total, user, password, Nothing)
        End Sub
        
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
        ''' Queries by rfc with credentials and reads its result from an element named return, the
        ''' same element name GetCFDIStatusSAT uses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDetailCountBilling(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rfc As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("return", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetDetailCountBilling", New Object() {rfc, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetDetailCountBillingAsync(ByVal rfc As String, ByVal user As String, ByVal password As String)
            Me.GetDetailCountBillingAsync(rfc, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' When the same async call is started again, it reuses the delegate cached on the first
        ''' call.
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
        ''' The current and new password both go into the request body as string elements. The reply
        ''' element changePasswordResponse comes back as raw bytes, not as a status value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePassword(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal newPassword As String) As <System.Xml.Serialization.XmlElementAttribute("changePasswordResponse", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("ChangePassword", New Object() {user, password, newPassword})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub ChangePasswordAsync(ByVal user As String, ByVal password As String, ByVal newPassword As String)
            Me.ChangePasswordAsync(user, password, newPassword, Nothing)
        End Sub
        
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
        ''' Sends the certificate as base64 alongside certPass and fiscalCode for a single uuid. A
        ''' Nothing certificate is sent as a nil element, and the result comes from cancelResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelCFDi(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal certificate() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal certPass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("cancelResponse", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("CancelCFDi", New Object() {uuid, fiscalCode, certificate, certPass, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub CancelCFDiAsync(ByVal uuid As String, ByVal fiscalCode As String, ByVal certificate() As Byte, ByVal certPass As String, ByVal user As String, ByVal password As String)
            Me.CancelCFDiAsync(uuid, fiscalCode, certificate, certPass, user, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Carries the certificate array to the background request as given. Changing its contents
        ''' after this call and before completion may affect what is sent.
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
        ''' The uuids array is serialized as one repeated uuids element per entry, placed directly
        ''' inside the wrapper rather than inside a container element. Example: two ids produce two
        ''' sibling uuids elements, each holding one id. An empty or Nothing array sends no uuids
        ''' elements at all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MassCancelCFDi(<System.Xml.Serialization.XmlElementAttribute("uuids", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuids() As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal certificate() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal certPass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("massCancelResponse", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            ' Only the uuids value differs from CancelCFDi's request. The certificate, certPass
            ' and credentials occupy the same positions after it.
            Dim results() As Object = Me.Invoke("MassCancelCFDi", New Object() {uuids, fiscalCode, certificate, certPass, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub MassCancelCFDiAsync(ByVal uuids() As String, ByVal fiscalCode As String, ByVal certificate() As Byte, ByVal certPass As String, ByVal user As String, ByVal password As String)
            Me.MassCancelCFDiAsync(uuids, fiscalCode, certificate, certPass, user, password, Nothing)
        End Sub
        
        Public Overloads Sub MassCancelCFDiAsync(ByVal uuids() As String, ByVal fiscalCode As String, ByVal certificate() As Byte, ByVal certPass As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.MassCancelCFDiOperationCompleted Is Nothing) Then
                Me.MassCancelCFDiOperationCompleted = AddressOf Me.OnMassCancelCFDiOperationCompleted
            End If
            ' The reply comes back through MassCancelCFDiCompleted as a single byte array that
            ' covers the whole batch.
            Me.InvokeAsync("MassCancelCFDi", New Object() {uuids, fiscalCode, certificate, certPass, user, password}, Me.MassCancelCFDiOperationCompleted, userState)
        End Sub
        
        Private Sub OnMassCancelCFDiOperationCompleted(ByVal arg As Object)
            If (Not (Me.MassCancelCFDiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MassCancelCFDiCompleted(Me, New MassCancelCFDiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another stamping variant with the same parameters and the stampedDocument reply element,
        ''' distinguished only by its operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampCFDQRCodeBytes(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("StampCFDQRCodeBytes", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub StampCFDQRCodeBytesAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.StampCFDQRCodeBytesAsync(documentSource, user, password, Nothing)
        End Sub
        
        Public Overloads Sub StampCFDQRCodeBytesAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.StampCFDQRCodeBytesOperationCompleted Is Nothing) Then
                Me.StampCFDQRCodeBytesOperationCompleted = AddressOf Me.OnStampCFDQRCodeBytesOperationCompleted
            End If
            ' Its completion is raised through StampCFDQRCodeBytesCompleted and stays separate
            ' from the other stamping events.
            Me.InvokeAsync("StampCFDQRCodeBytes", New Object() {documentSource, user, password}, Me.StampCFDQRCodeBytesOperationCompleted, userState)
        End Sub
        
        Private Sub OnStampCFDQRCodeBytesOperationCompleted(ByVal arg As Object)
            If (Not (Me.StampCFDQRCodeBytesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StampCFDQRCodeBytesCompleted(Me, New StampCFDQRCodeBytesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike GetXMLStampedByParams, this operation sends the document content itself rather
        ''' than lookup keys. It reads the reply from the same xmlStamped element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetXMLStamped(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("xmlStamped", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetXMLStamped", New Object() {documentSource, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetXMLStampedAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String)
            Me.GetXMLStampedAsync(documentSource, user, password, Nothing)
        End Sub
        
        Public Overloads Sub GetXMLStampedAsync(ByVal documentSource() As Byte, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetXMLStampedOperationCompleted Is Nothing) Then
                Me.GetXMLStampedOperationCompleted = AddressOf Me.OnGetXMLStampedOperationCompleted
            End If
            ' Requests for this operation and GetXMLStampedByParams run independently, each with
            ' its own callback and event.
            Me.InvokeAsync("GetXMLStamped", New Object() {documentSource, user, password}, Me.GetXMLStampedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetXMLStampedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetXMLStampedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetXMLStampedCompleted(Me, New GetXMLStampedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends uuid and fiscalCode with credentials and reads the acuseResponse element. Unlike
        ''' GetCancelAcuse, it also sends a fiscalCode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcuse(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("acuseResponse", DataType:="base64Binary", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> Byte()
            Dim results() As Object = Me.Invoke("GetAcuse", New Object() {uuid, fiscalCode, user, password})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetAcuseAsync(ByVal uuid As String, ByVal fiscalCode As String, ByVal user As String, ByVal password As String)
            Me.GetAcuseAsync(uuid, fiscalCode, user, password, Nothing)
        End Sub
        
        Public Overloads Sub GetAcuseAsync(ByVal uuid As String, ByVal fiscalCode As String, ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetAcuseOperationCompleted Is Nothing) Then
                Me.GetAcuseOperationCompleted = AddressOf Me.OnGetAcuseOperationCompleted
            End If
            ' The four values must stay in the declared order: uuid, fiscalCode, user, password.
            Me.InvokeAsync("GetAcuse", New Object() {uuid, fiscalCode, user, password}, Me.GetAcuseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAcuseOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAcuseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAcuseCompleted(Me, New GetAcuseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call registered under userState. The cancelled call then
        ''' completes with Cancelled set in its event arguments instead of carrying a result.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance itself, returns False before any parsing is
            ' attempted.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other string must be an absolute URI, because the Uri constructor throws on
            ' relative or malformed text. That exception then escapes from the class constructor
            ' or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' An address without an explicit port takes its scheme's default port, such as 80 for
            ' http or 443 for https, so such addresses never count as local here.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
