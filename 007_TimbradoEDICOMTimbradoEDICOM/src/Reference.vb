' Wraps a remote SOAP service in a client class built on SoapHttpClientProtocol, with one set of
' members per remote operation. Each synchronous function puts its arguments, in declaration
' order, into an object array, passes it to the base Invoke under the operation's name, and casts
' the first element of the returned array to the declared result type. Each operation also has two
' Async overloads that start the same call through InvokeAsync with a completion delegate created
' on first use, plus a private handler that turns the base completion data into a typed event. The
' endpoint address comes from application settings. The Url and UseDefaultCredentials properties
' share one flag, which decides whether moving away from a localhost endpoint turns default
' credentials off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The binding attribute sets the SOAP binding name and target namespace. Every
''' SoapDocumentMethodAttribute below repeats that same namespace for its request and response
''' elements, so changing it in one place but not the others would put message elements in a
''' namespace that no longer matches the binding. DebuggerStepThrough makes the debugger step over
''' these members instead of into them. The class inherits the HTTP transport, XML serialization and
''' the event-based async machinery from SoapHttpClientProtocol.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="CFDiSoapBinding", [Namespace]:="http://cfdi.service.ediwinws.edicom.com")>  _
Public Class CFDiService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each operation has one SendOrPostCallback field like this. It stays Nothing until the first
    ''' Async call of that operation assigns it, and later async calls reuse the same delegate. The
    ''' delegate points at the matching private On...OperationCompleted handler.
    ''' </summary>
    Private changePasswordOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached completion delegate for the getUUID operation, assigned on the first getUUIDAsync
    ''' call.
    ''' </summary>
    Private getUUIDOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached completion delegate for getCfdi. It follows the same lazy pattern, so it is Nothing
    ''' until getCfdiAsync runs once.
    ''' </summary>
    Private getCfdiOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getTimbreCfdiOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached completion delegate shared by every cancelaCFDiAsync call on this instance.
    ''' </summary>
    Private cancelaCFDiOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCfdiTestOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getTimbreCfdiTestOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getUUIDTestOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached completion delegate for cancelaCFDiSigned, created on the first call of its Async
    ''' overload.
    ''' </summary>
    Private cancelaCFDiSignedOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCfdiAckOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCfdiFromUUIDOperationCompleted As System.Threading.SendOrPostCallback
    
    Private exportCfdiOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCfdiRetencionesTestOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getTimbreCfdiRetencionesTestOperationCompleted As System.Threading.SendOrPostCallback
    
    Private cancelaCFDiRetencionesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private cancelaCFDiRetencionesSignedOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached completion delegate for the remote operation named cancelCFDiSignedAsync. The "Async"
    ''' in the field name is part of the operation name and does not mark it as the async wrapper.
    ''' </summary>
    Private cancelCFDiSignedAsyncOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCFDiStatusOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached completion delegate for the remote operation cancelCFDiAsync, which is started
    ''' asynchronously through cancelCFDiAsyncAsync.
    ''' </summary>
    Private cancelCFDiAsyncOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCfdiExtOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCfdiExtTestOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getTimbreCfdiRetencionesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCfdiRetencionesOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Records whether UseDefaultCredentials counts as chosen by the caller. While it is False, the
    ''' Url setter may switch default credentials off when the address moves from a localhost
    ''' endpoint to another one. It is True for any instance whose first address is not local, and
    ''' every assignment through the shadowing UseDefaultCredentials property sets it to True.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        ' Runs the base constructor first, so the inherited transport state exists before the
        ' address and credential settings below are applied.
        MyBase.New
        ' Takes the address from the project settings and assigns it through the shadowing Url
        ' property, so the setter's credential check also runs for this first assignment.
        Me.Url = My.MySettings.Default.TimbradoEDICOM_TmbradoEDICOM_CFDiService
        ' Local here means the host is localhost and the port is 1024 or higher. For such an
        ' endpoint the proxy sends the credentials of the current security context.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' This goes through the shadowing property, whose setter also sets the explicit flag
            ' to True.
            Me.UseDefaultCredentials = true
            ' This must come after the line above, which set the flag to True. It restores False
            ' so the credentials count as automatic, and the Url setter may still clear them if
            ' the address later moves away from localhost.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a non-local starting address the flag is True from the start. Later Url changes
            ' then never touch UseDefaultCredentials, which keeps whatever value the base class or
            ' the caller gives it.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Declared Shadows rather than Overrides. Code that assigns Url through a variable typed as
    ''' the base class goes straight to the base property and skips the credential logic in this
    ''' setter.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Three conditions must all hold before credentials are cleared: the old address was
            ' local, the caller never set UseDefaultCredentials, and the new address is not local.
            ' Example: an instance built for localhost on port 8080 has default credentials on and
            ' the flag False; assigning a remote host clears them, while assigning localhost on
            ' port 9000 leaves them on. AndAlso short-circuits, so the new value is parsed only
            ' when the first two tests pass.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Writes to MyBase rather than Me so the flag stays False. Nothing in this setter
                ' ever turns default credentials back on, so moving back to a localhost address
                ' later leaves them off.
                MyBase.UseDefaultCredentials = false
            End If
            ' The old address must be tested before this assignment overwrites it, which is why
            ' the check comes first.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Also shadows the base property, so assignments through a base-typed variable do not set the
    ''' explicit flag.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' Passes the value through unchanged; the only extra effect of this setter is on the
            ' flag.
            MyBase.UseDefaultCredentials = value
            ' Any assignment marks the choice as explicit, even one that repeats the current
            ' value. From then on, Url changes never alter the credentials.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event changePasswordCompleted As changePasswordCompletedEventHandler
    
    '''<remarks/>
    Public Event getUUIDCompleted As getUUIDCompletedEventHandler
    
    '''<remarks/>
    Public Event getCfdiCompleted As getCfdiCompletedEventHandler
    
    '''<remarks/>
    Public Event getTimbreCfdiCompleted As getTimbreCfdiCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelaCFDiCompleted As cancelaCFDiCompletedEventHandler
    
    '''<remarks/>
    Public Event getCfdiTestCompleted As getCfdiTestCompletedEventHandler
    
    '''<remarks/>
    Public Event getTimbreCfdiTestCompleted As getTimbreCfdiTestCompletedEventHandler
    
    '''<remarks/>
    Public Event getUUIDTestCompleted As getUUIDTestCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelaCFDiSignedCompleted As cancelaCFDiSignedCompletedEventHandler
    
    '''<remarks/>
    Public Event getCfdiAckCompleted As getCfdiAckCompletedEventHandler
    
    '''<remarks/>
    Public Event getCfdiFromUUIDCompleted As getCfdiFromUUIDCompletedEventHandler
    
    '''<remarks/>
    Public Event exportCfdiCompleted As exportCfdiCompletedEventHandler
    
    '''<remarks/>
    Public Event getCfdiRetencionesTestCompleted As getCfdiRetencionesTestCompletedEventHandler
    
    '''<remarks/>
    Public Event getTimbreCfdiRetencionesTestCompleted As getTimbreCfdiRetencionesTestCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelaCFDiRetencionesCompleted As cancelaCFDiRetencionesCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelaCFDiRetencionesSignedCompleted As cancelaCFDiRetencionesSignedCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelCFDiSignedAsyncCompleted As cancelCFDiSignedAsyncCompletedEventHandler
    
    '''<remarks/>
    Public Event getCFDiStatusCompleted As getCFDiStatusCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelCFDiAsyncCompleted As cancelCFDiAsyncCompletedEventHandler
    
    '''<remarks/>
    Public Event getCfdiExtCompleted As getCfdiExtCompletedEventHandler
    
    '''<remarks/>
    Public Event getCfdiExtTestCompleted As getCfdiExtTestCompletedEventHandler
    
    '''<remarks/>
    Public Event getTimbreCfdiRetencionesCompleted As getTimbreCfdiRetencionesCompletedEventHandler
    
    '''<remarks/>
    Public Event getCfdiRetencionesCompleted As getCfdiRetencionesCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function changePassword(ByVal user As String, ByVal password As String, ByVal newPassword As String) As <System.Xml.Serialization.XmlElementAttribute("changePasswordReturn")> Boolean
        ' The name string must match this method's name, because the base class looks up the
        ' method's SOAP attributes by that name to serialize the call. The array must list the
        ' arguments in parameter order, since they are written positionally as child elements of
        ' the wrapped request. A SOAP fault from the server is thrown from Invoke as a
        ' SoapException.
        Dim results() As Object = Me.Invoke("changePassword", New Object() {user, password, newPassword})
        ' The first element of the result array holds the deserialized changePasswordReturn
        ' element, which is cast here to Boolean.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub changePasswordAsync(ByVal user As String, ByVal password As String, ByVal newPassword As String)
        ' The short overload passes Nothing as userState, so the completion event reports Nothing
        ' as UserState and cannot tell this call apart from other calls started the same way.
        Me.changePasswordAsync(user, password, newPassword, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub changePasswordAsync(ByVal user As String, ByVal password As String, ByVal newPassword As String, ByVal userState As Object)
        ' Creates the delegate only on first use; later calls find it already set and reuse it.
        If (Me.changePasswordOperationCompleted Is Nothing) Then
            Me.changePasswordOperationCompleted = AddressOf Me.OnchangePasswordOperationCompleted
        End If
        ' Returns at once. The base class sends the request and later invokes the callback with an
        ' InvokeCompletedEventArgs, posted through the synchronization context that was current
        ' when this call started. In a UI application the handler therefore runs on the UI thread.
        Me.InvokeAsync("changePassword", New Object() {user, password, newPassword}, Me.changePasswordOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the base completion data as Object, because SendOrPostCallback takes a single
    ''' untyped argument.
    ''' </summary>
    Private Sub OnchangePasswordOperationCompleted(ByVal arg As Object)
        ' Tests the hidden backing delegate that Visual Basic creates for the
        ' changePasswordCompleted event. With no subscribers, the result, including any error, is
        ' dropped without building an event argument.
        If (Not (Me.changePasswordCompletedEvent) Is Nothing) Then
            ' The cast is valid because InvokeAsync always calls this callback with an
            ' InvokeCompletedEventArgs.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Copies the raw result array, the error, the cancelled flag and the caller's
            ' userState into the typed argument class, which exposes the result to subscribers.
            RaiseEvent changePasswordCompleted(Me, New changePasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getUUID(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getUUIDReturn")> String
        ' The file bytes are sent as base64 text, because of the DataType on the parameter. The
        ' reply is read from the getUUIDReturn element as a string.
        Dim results() As Object = Me.Invoke("getUUID", New Object() {user, password, file})
        ' A string result is cast directly, with no further decoding.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getUUIDAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        ' Forwards with a Nothing userState, like every short Async overload in this class.
        Me.getUUIDAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getUUIDAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        ' Same lazy delegate setup as for changePassword, keyed to this operation's own field and
        ' handler.
        If (Me.getUUIDOperationCompleted Is Nothing) Then
            Me.getUUIDOperationCompleted = AddressOf Me.OngetUUIDOperationCompleted
        End If
        ' Sends the same three-element argument array as the synchronous getUUID, so both paths
        ' produce the same request.
        Me.InvokeAsync("getUUID", New Object() {user, password, file}, Me.getUUIDOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler for getUUID completions. It raises getUUIDCompleted only when at least one handler
    ''' is attached.
    ''' </summary>
    Private Sub OngetUUIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.getUUIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed argument is built from the whole Results array; the string value is its
            ' first element.
            RaiseEvent getUUIDCompleted(Me, New getUUIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getCfdi(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getCfdiReturn", DataType:="base64Binary")> Byte()
        ' Both the uploaded file and the returned getCfdiReturn value are base64-encoded byte
        ' arrays in the XML. The caller passes and receives raw bytes.
        Dim results() As Object = Me.Invoke("getCfdi", New Object() {user, password, file})
        ' Casts the deserialized base64 content back to a byte array.
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCfdiAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getCfdiAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCfdiAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getCfdiOperationCompleted Is Nothing) Then
            Me.getCfdiOperationCompleted = AddressOf Me.OngetCfdiOperationCompleted
        End If
        ' Uses the getCfdi operation name. A wrong string here would be looked up against a
        ' different method's SOAP attributes.
        Me.InvokeAsync("getCfdi", New Object() {user, password, file}, Me.getCfdiOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler that turns getCfdi completions into the getCfdiCompleted event.
    ''' </summary>
    Private Sub OngetCfdiOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCfdiCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCfdiCompleted(Me, New getCfdiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getTimbreCfdi(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getTimbreCfdiReturn", DataType:="base64Binary")> Byte()
        ' Same request and response shape as getCfdi; only the operation name and the return
        ' element name differ.
        Dim results() As Object = Me.Invoke("getTimbreCfdi", New Object() {user, password, file})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getTimbreCfdiAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getTimbreCfdiAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getTimbreCfdiAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getTimbreCfdiOperationCompleted Is Nothing) Then
            Me.getTimbreCfdiOperationCompleted = AddressOf Me.OngetTimbreCfdiOperationCompleted
        End If
        ' Starts getTimbreCfdi with the user, password and file bytes in that order.
        Me.InvokeAsync("getTimbreCfdi", New Object() {user, password, file}, Me.getTimbreCfdiOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises getTimbreCfdiCompleted when subscribers exist; otherwise the finished call is
    ''' ignored.
    ''' </summary>
    Private Sub OngetTimbreCfdiOperationCompleted(ByVal arg As Object)
        If (Not (Me.getTimbreCfdiCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getTimbreCfdiCompleted(Me, New getTimbreCfdiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function cancelaCFDi(ByVal user As String, ByVal password As String, ByVal rfc As String, <System.Xml.Serialization.XmlElementAttribute("uuid")> ByVal uuid() As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pfx() As Byte, ByVal pfxPassword As String, ByVal motivo As String, ByVal sustitucion As String) As <System.Xml.Serialization.XmlElementAttribute("cancelaCFDiReturn")> CancelaResponse
        ' Because of the XmlElement attribute, each entry of the uuid array is written as its own
        ' uuid element with no wrapping element, so an empty array sends no uuid elements at all.
        ' The pfx bytes travel as base64 text. The reply is deserialized into a CancelaResponse
        ' object.
        Dim results() As Object = Me.Invoke("cancelaCFDi", New Object() {user, password, rfc, uuid, pfx, pfxPassword, motivo, sustitucion})
        ' Casts the first result to CancelaResponse; its members are defined by that class, not
        ' here.
        Return CType(results(0),CancelaResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelaCFDiAsync(ByVal user As String, ByVal password As String, ByVal rfc As String, ByVal uuid() As String, ByVal pfx() As Byte, ByVal pfxPassword As String, ByVal motivo As String, ByVal sustitucion As String)
        ' Forwards all eight arguments unchanged and adds a Nothing userState.
        Me.cancelaCFDiAsync(user, password, rfc, uuid, pfx, pfxPassword, motivo, sustitucion, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelaCFDiAsync(ByVal user As String, ByVal password As String, ByVal rfc As String, ByVal uuid() As String, ByVal pfx() As Byte, ByVal pfxPassword As String, ByVal motivo As String, ByVal sustitucion As String, ByVal userState As Object)
        ' Lazy setup of the cancelaCFDi completion delegate, done once per instance.
        If (Me.cancelaCFDiOperationCompleted Is Nothing) Then
            Me.cancelaCFDiOperationCompleted = AddressOf Me.OncancelaCFDiOperationCompleted
        End If
        ' The argument order rfc, uuid, pfx, pfxPassword, motivo, sustitucion must stay the same
        ' as in the synchronous method, since both feed the same positional serialization.
        Me.InvokeAsync("cancelaCFDi", New Object() {user, password, rfc, uuid, pfx, pfxPassword, motivo, sustitucion}, Me.cancelaCFDiOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Wraps the cancelaCFDi result in cancelaCFDiCompletedEventArgs for subscribers.
    ''' </summary>
    Private Sub OncancelaCFDiOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelaCFDiCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent cancelaCFDiCompleted(Me, New cancelaCFDiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getCfdiTest(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getCfdiTestReturn", DataType:="base64Binary")> Byte()
        ' Same shape as getCfdi (user, password, file bytes in, bytes out) but calls the operation
        ' named getCfdiTest.
        Dim results() As Object = Me.Invoke("getCfdiTest", New Object() {user, password, file})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCfdiTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getCfdiTestAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCfdiTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        ' Creates the getCfdiTest completion delegate on first use.
        If (Me.getCfdiTestOperationCompleted Is Nothing) Then
            Me.getCfdiTestOperationCompleted = AddressOf Me.OngetCfdiTestOperationCompleted
        End If
        Me.InvokeAsync("getCfdiTest", New Object() {user, password, file}, Me.getCfdiTestOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises getCfdiTestCompleted with the result, error and cancellation state of the finished
    ''' call.
    ''' </summary>
    Private Sub OngetCfdiTestOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCfdiTestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCfdiTestCompleted(Me, New getCfdiTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getTimbreCfdiTest(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getTimbreCfdiTestReturn", DataType:="base64Binary")> Byte()
        ' Same shape as getTimbreCfdi, sent under the getTimbreCfdiTest operation name.
        Dim results() As Object = Me.Invoke("getTimbreCfdiTest", New Object() {user, password, file})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getTimbreCfdiTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getTimbreCfdiTestAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getTimbreCfdiTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getTimbreCfdiTestOperationCompleted Is Nothing) Then
            Me.getTimbreCfdiTestOperationCompleted = AddressOf Me.OngetTimbreCfdiTestOperationCompleted
        End If
        ' Starts getTimbreCfdiTest asynchronously with the same three-element argument array.
        Me.InvokeAsync("getTimbreCfdiTest", New Object() {user, password, file}, Me.getTimbreCfdiTestOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler for getTimbreCfdiTest completions; it does nothing when no handler is attached.
    ''' </summary>
    Private Sub OngetTimbreCfdiTestOperationCompleted(ByVal arg As Object)
        If (Not (Me.getTimbreCfdiTestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getTimbreCfdiTestCompleted(Me, New getTimbreCfdiTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getUUIDTest(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getUUIDTestReturn")> String
        ' Same shape as getUUID: file bytes in, string out, read from the getUUIDTestReturn
        ' element.
        Dim results() As Object = Me.Invoke("getUUIDTest", New Object() {user, password, file})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getUUIDTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getUUIDTestAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getUUIDTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getUUIDTestOperationCompleted Is Nothing) Then
            Me.getUUIDTestOperationCompleted = AddressOf Me.OngetUUIDTestOperationCompleted
        End If
        ' Starts getUUIDTest. The userState passed here comes back unchanged in the completion
        ' event.
        Me.InvokeAsync("getUUIDTest", New Object() {user, password, file}, Me.getUUIDTestOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises getUUIDTestCompleted, passing on the caller's userState so the caller can match the
    ''' result to its request.
    ''' </summary>
    Private Sub OngetUUIDTestOperationCompleted(ByVal arg As Object)
        If (Not (Me.getUUIDTestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getUUIDTestCompleted(Me, New getUUIDTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function cancelaCFDiSigned(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal sign() As Byte) As <System.Xml.Serialization.XmlElementAttribute("cancelaCFDiSignedReturn")> CancelaResponse
        ' Takes a single byte array named sign in place of the rfc, uuid list and pfx data used by
        ' cancelaCFDi, yet returns the same CancelaResponse type.
        Dim results() As Object = Me.Invoke("cancelaCFDiSigned", New Object() {user, password, sign})
        Return CType(results(0),CancelaResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelaCFDiSignedAsync(ByVal user As String, ByVal password As String, ByVal sign() As Byte)
        Me.cancelaCFDiSignedAsync(user, password, sign, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelaCFDiSignedAsync(ByVal user As String, ByVal password As String, ByVal sign() As Byte, ByVal userState As Object)
        If (Me.cancelaCFDiSignedOperationCompleted Is Nothing) Then
            Me.cancelaCFDiSignedOperationCompleted = AddressOf Me.OncancelaCFDiSignedOperationCompleted
        End If
        ' Sends user, password and the base64-encoded sign bytes in that order.
        Me.InvokeAsync("cancelaCFDiSigned", New Object() {user, password, sign}, Me.cancelaCFDiSignedOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises cancelaCFDiSignedCompleted once the call ends, whether it succeeded, failed or was
    ''' cancelled.
    ''' </summary>
    Private Sub OncancelaCFDiSignedOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelaCFDiSignedCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent cancelaCFDiSignedCompleted(Me, New cancelaCFDiSignedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getCfdiAck(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute("uuid")> ByVal uuid() As String) As <System.Xml.Serialization.XmlElementAttribute("getCfdiAckReturn", DataType:="base64Binary")> Byte()
        ' Sends only a list of uuid strings, each as a separate uuid element, and receives a
        ' base64 byte array.
        Dim results() As Object = Me.Invoke("getCfdiAck", New Object() {user, password, uuid})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCfdiAckAsync(ByVal user As String, ByVal password As String, ByVal uuid() As String)
        Me.getCfdiAckAsync(user, password, uuid, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCfdiAckAsync(ByVal user As String, ByVal password As String, ByVal uuid() As String, ByVal userState As Object)
        If (Me.getCfdiAckOperationCompleted Is Nothing) Then
            Me.getCfdiAckOperationCompleted = AddressOf Me.OngetCfdiAckOperationCompleted
        End If
        ' The uuid argument is the whole array, placed as a single element of the argument array;
        ' the serializer expands it into repeated elements.
        Me.InvokeAsync("getCfdiAck", New Object() {user, password, uuid}, Me.getCfdiAckOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler for getCfdiAck that raises getCfdiAckCompleted.
    ''' </summary>
    Private Sub OngetCfdiAckOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCfdiAckCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCfdiAckCompleted(Me, New getCfdiAckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getCfdiFromUUID(ByVal user As String, ByVal password As String, ByVal rfc As String, <System.Xml.Serialization.XmlElementAttribute("uuid")> ByVal uuid() As String) As <System.Xml.Serialization.XmlElementAttribute("getCfdiFromUUIDReturn", DataType:="base64Binary")> Byte()
        ' Like getCfdiAck, but with an rfc string placed before the uuid list. The order user,
        ' password, rfc, uuid must match the parameters.
        Dim results() As Object = Me.Invoke("getCfdiFromUUID", New Object() {user, password, rfc, uuid})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCfdiFromUUIDAsync(ByVal user As String, ByVal password As String, ByVal rfc As String, ByVal uuid() As String)
        Me.getCfdiFromUUIDAsync(user, password, rfc, uuid, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCfdiFromUUIDAsync(ByVal user As String, ByVal password As String, ByVal rfc As String, ByVal uuid() As String, ByVal userState As Object)
        If (Me.getCfdiFromUUIDOperationCompleted Is Nothing) Then
            Me.getCfdiFromUUIDOperationCompleted = AddressOf Me.OngetCfdiFromUUIDOperationCompleted
        End If
        ' Starts getCfdiFromUUID with the same four arguments as the synchronous call.
        Me.InvokeAsync("getCfdiFromUUID", New Object() {user, password, rfc, uuid}, Me.getCfdiFromUUIDOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises getCfdiFromUUIDCompleted with the typed result wrapper.
    ''' </summary>
    Private Sub OngetCfdiFromUUIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCfdiFromUUIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCfdiFromUUIDCompleted(Me, New getCfdiFromUUIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function exportCfdi(ByVal user As String, ByVal password As String, ByVal rfc As String, ByVal iniDate As Date, ByVal endDate As Date) As <System.Xml.Serialization.XmlElementAttribute("exportCfdiReturn", DataType:="base64Binary")> Byte()
        ' The two Date arguments are boxed into the object array and written by the XML serializer
        ' as dateTime values. The result is a base64 byte array.
        Dim results() As Object = Me.Invoke("exportCfdi", New Object() {user, password, rfc, iniDate, endDate})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub exportCfdiAsync(ByVal user As String, ByVal password As String, ByVal rfc As String, ByVal iniDate As Date, ByVal endDate As Date)
        Me.exportCfdiAsync(user, password, rfc, iniDate, endDate, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub exportCfdiAsync(ByVal user As String, ByVal password As String, ByVal rfc As String, ByVal iniDate As Date, ByVal endDate As Date, ByVal userState As Object)
        If (Me.exportCfdiOperationCompleted Is Nothing) Then
            Me.exportCfdiOperationCompleted = AddressOf Me.OnexportCfdiOperationCompleted
        End If
        ' Starts exportCfdi. iniDate and endDate keep their relative order, so swapping them would
        ' swap the range sent.
        Me.InvokeAsync("exportCfdi", New Object() {user, password, rfc, iniDate, endDate}, Me.exportCfdiOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler for exportCfdi; the bytes reach subscribers through exportCfdiCompletedEventArgs.
    ''' </summary>
    Private Sub OnexportCfdiOperationCompleted(ByVal arg As Object)
        If (Not (Me.exportCfdiCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent exportCfdiCompleted(Me, New exportCfdiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getCfdiRetencionesTest(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getCfdiRetencionesTestReturn", DataType:="base64Binary")> Byte()
        ' Same file-in, bytes-out shape, under the getCfdiRetencionesTest operation name.
        Dim results() As Object = Me.Invoke("getCfdiRetencionesTest", New Object() {user, password, file})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCfdiRetencionesTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getCfdiRetencionesTestAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCfdiRetencionesTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getCfdiRetencionesTestOperationCompleted Is Nothing) Then
            Me.getCfdiRetencionesTestOperationCompleted = AddressOf Me.OngetCfdiRetencionesTestOperationCompleted
        End If
        ' Starts getCfdiRetencionesTest asynchronously.
        Me.InvokeAsync("getCfdiRetencionesTest", New Object() {user, password, file}, Me.getCfdiRetencionesTestOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises getCfdiRetencionesTestCompleted when it has subscribers.
    ''' </summary>
    Private Sub OngetCfdiRetencionesTestOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCfdiRetencionesTestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCfdiRetencionesTestCompleted(Me, New getCfdiRetencionesTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getTimbreCfdiRetencionesTest(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getTimbreCfdiRetencionesTestReturn", DataType:="base64Binary")> Byte()
        ' Same shape again, under the getTimbreCfdiRetencionesTest operation name with its own
        ' return element.
        Dim results() As Object = Me.Invoke("getTimbreCfdiRetencionesTest", New Object() {user, password, file})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getTimbreCfdiRetencionesTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getTimbreCfdiRetencionesTestAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getTimbreCfdiRetencionesTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getTimbreCfdiRetencionesTestOperationCompleted Is Nothing) Then
            Me.getTimbreCfdiRetencionesTestOperationCompleted = AddressOf Me.OngetTimbreCfdiRetencionesTestOperationCompleted
        End If
        ' Starts getTimbreCfdiRetencionesTest with user, password and file bytes.
        Me.InvokeAsync("getTimbreCfdiRetencionesTest", New Object() {user, password, file}, Me.getTimbreCfdiRetencionesTestOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler that raises getTimbreCfdiRetencionesTestCompleted.
    ''' </summary>
    Private Sub OngetTimbreCfdiRetencionesTestOperationCompleted(ByVal arg As Object)
        If (Not (Me.getTimbreCfdiRetencionesTestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getTimbreCfdiRetencionesTestCompleted(Me, New getTimbreCfdiRetencionesTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function cancelaCFDiRetenciones(ByVal user As String, ByVal password As String, ByVal rfc As String, <System.Xml.Serialization.XmlElementAttribute("uuid")> ByVal uuid() As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pfx() As Byte, ByVal pfxPassword As String, ByVal motivo As String, ByVal sustitucion As String) As <System.Xml.Serialization.XmlElementAttribute("cancelaCFDiRetencionesReturn")> CancelaResponse
        ' Takes exactly the same parameters in the same order as cancelaCFDi and returns
        ' CancelaResponse, but calls the cancelaCFDiRetenciones operation.
        Dim results() As Object = Me.Invoke("cancelaCFDiRetenciones", New Object() {user, password, rfc, uuid, pfx, pfxPassword, motivo, sustitucion})
        Return CType(results(0),CancelaResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelaCFDiRetencionesAsync(ByVal user As String, ByVal password As String, ByVal rfc As String, ByVal uuid() As String, ByVal pfx() As Byte, ByVal pfxPassword As String, ByVal motivo As String, ByVal sustitucion As String)
        Me.cancelaCFDiRetencionesAsync(user, password, rfc, uuid, pfx, pfxPassword, motivo, sustitucion, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelaCFDiRetencionesAsync(ByVal user As String, ByVal password As String, ByVal rfc As String, ByVal uuid() As String, ByVal pfx() As Byte, ByVal pfxPassword As String, ByVal motivo As String, ByVal sustitucion As String, ByVal userState As Object)
        If (Me.cancelaCFDiRetencionesOperationCompleted Is Nothing) Then
            Me.cancelaCFDiRetencionesOperationCompleted = AddressOf Me.OncancelaCFDiRetencionesOperationCompleted
        End If
        ' Argument order must match the synchronous cancelaCFDiRetenciones, just as for
        ' cancelaCFDi.
        Me.InvokeAsync("cancelaCFDiRetenciones", New Object() {user, password, rfc, uuid, pfx, pfxPassword, motivo, sustitucion}, Me.cancelaCFDiRetencionesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises cancelaCFDiRetencionesCompleted with the CancelaResponse held in the result array.
    ''' </summary>
    Private Sub OncancelaCFDiRetencionesOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelaCFDiRetencionesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent cancelaCFDiRetencionesCompleted(Me, New cancelaCFDiRetencionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function cancelaCFDiRetencionesSigned(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal sign() As Byte) As <System.Xml.Serialization.XmlElementAttribute("cancelaCFDiRetencionesSignedReturn")> CancelaResponse
        ' The signed variant for Retenciones: user, password and a base64 sign payload, returning
        ' CancelaResponse.
        Dim results() As Object = Me.Invoke("cancelaCFDiRetencionesSigned", New Object() {user, password, sign})
        Return CType(results(0),CancelaResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelaCFDiRetencionesSignedAsync(ByVal user As String, ByVal password As String, ByVal sign() As Byte)
        Me.cancelaCFDiRetencionesSignedAsync(user, password, sign, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelaCFDiRetencionesSignedAsync(ByVal user As String, ByVal password As String, ByVal sign() As Byte, ByVal userState As Object)
        If (Me.cancelaCFDiRetencionesSignedOperationCompleted Is Nothing) Then
            Me.cancelaCFDiRetencionesSignedOperationCompleted = AddressOf Me.OncancelaCFDiRetencionesSignedOperationCompleted
        End If
        ' Starts cancelaCFDiRetencionesSigned asynchronously.
        Me.InvokeAsync("cancelaCFDiRetencionesSigned", New Object() {user, password, sign}, Me.cancelaCFDiRetencionesSignedOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler that raises cancelaCFDiRetencionesSignedCompleted.
    ''' </summary>
    Private Sub OncancelaCFDiRetencionesSignedOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelaCFDiRetencionesSignedCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent cancelaCFDiRetencionesSignedCompleted(Me, New cancelaCFDiRetencionesSignedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function cancelCFDiSignedAsync(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal sign() As Byte, ByVal rfcE As String, ByVal rfcR As String, ByVal uuid As String, ByVal total As Double, ByVal test As Boolean) As <System.Xml.Serialization.XmlElementAttribute("cancelCFDiSignedAsyncReturn")> CancelData
        ' Despite its name, this method blocks until the reply arrives, because "Async" is part of
        ' the remote operation name. Here uuid is a single string, not an array. The Double total
        ' and Boolean test are boxed into the object array, and the reply is deserialized as
        ' CancelData.
        Dim results() As Object = Me.Invoke("cancelCFDiSignedAsync", New Object() {user, password, sign, rfcE, rfcR, uuid, total, test})
        Return CType(results(0),CancelData)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelCFDiSignedAsyncAsync(ByVal user As String, ByVal password As String, ByVal sign() As Byte, ByVal rfcE As String, ByVal rfcR As String, ByVal uuid As String, ByVal total As Double, ByVal test As Boolean)
        ' The double "Async" suffix comes from adding the async wrapper suffix to an operation
        ' name that already ends in Async.
        Me.cancelCFDiSignedAsyncAsync(user, password, sign, rfcE, rfcR, uuid, total, test, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelCFDiSignedAsyncAsync(ByVal user As String, ByVal password As String, ByVal sign() As Byte, ByVal rfcE As String, ByVal rfcR As String, ByVal uuid As String, ByVal total As Double, ByVal test As Boolean, ByVal userState As Object)
        If (Me.cancelCFDiSignedAsyncOperationCompleted Is Nothing) Then
            Me.cancelCFDiSignedAsyncOperationCompleted = AddressOf Me.OncancelCFDiSignedAsyncOperationCompleted
        End If
        ' Order sign, rfcE, rfcR, uuid, total, test must match the synchronous method exactly.
        Me.InvokeAsync("cancelCFDiSignedAsync", New Object() {user, password, sign, rfcE, rfcR, uuid, total, test}, Me.cancelCFDiSignedAsyncOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises cancelCFDiSignedAsyncCompleted, carrying the CancelData result.
    ''' </summary>
    Private Sub OncancelCFDiSignedAsyncOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelCFDiSignedAsyncCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent cancelCFDiSignedAsyncCompleted(Me, New cancelCFDiSignedAsyncCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getCFDiStatus(ByVal user As String, ByVal password As String, ByVal rfcE As String, ByVal rfcR As String, ByVal uuid As String, ByVal total As Double, ByVal test As Boolean) As <System.Xml.Serialization.XmlElementAttribute("getCFDiStatusReturn")> CancelQueryData
        ' Uses the same rfcE, rfcR, uuid, total and test values as cancelCFDiSignedAsync, without
        ' a sign payload, and returns CancelQueryData.
        Dim results() As Object = Me.Invoke("getCFDiStatus", New Object() {user, password, rfcE, rfcR, uuid, total, test})
        Return CType(results(0),CancelQueryData)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCFDiStatusAsync(ByVal user As String, ByVal password As String, ByVal rfcE As String, ByVal rfcR As String, ByVal uuid As String, ByVal total As Double, ByVal test As Boolean)
        Me.getCFDiStatusAsync(user, password, rfcE, rfcR, uuid, total, test, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCFDiStatusAsync(ByVal user As String, ByVal password As String, ByVal rfcE As String, ByVal rfcR As String, ByVal uuid As String, ByVal total As Double, ByVal test As Boolean, ByVal userState As Object)
        If (Me.getCFDiStatusOperationCompleted Is Nothing) Then
            Me.getCFDiStatusOperationCompleted = AddressOf Me.OngetCFDiStatusOperationCompleted
        End If
        ' Starts getCFDiStatus with seven arguments in parameter order.
        Me.InvokeAsync("getCFDiStatus", New Object() {user, password, rfcE, rfcR, uuid, total, test}, Me.getCFDiStatusOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler that raises getCFDiStatusCompleted with the CancelQueryData result.
    ''' </summary>
    Private Sub OngetCFDiStatusOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCFDiStatusCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCFDiStatusCompleted(Me, New getCFDiStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function cancelCFDiAsync(ByVal user As String, ByVal password As String, ByVal rfcE As String, ByVal rfcR As String, ByVal uuid As String, ByVal total As Double, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pfx() As Byte, ByVal pfxPassword As String, ByVal motivo As String, ByVal sustitucion As String, ByVal test As Boolean) As <System.Xml.Serialization.XmlElementAttribute("cancelCFDiAsyncReturn")> CancelData
        ' Eleven arguments. Here pfx and pfxPassword come after total and before motivo and
        ' sustitucion, and test is last, which differs from the order in cancelaCFDi. Any change
        ' to the parameter list must change this array the same way.
        Dim results() As Object = Me.Invoke("cancelCFDiAsync", New Object() {user, password, rfcE, rfcR, uuid, total, pfx, pfxPassword, motivo, sustitucion, test})
        Return CType(results(0),CancelData)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelCFDiAsyncAsync(ByVal user As String, ByVal password As String, ByVal rfcE As String, ByVal rfcR As String, ByVal uuid As String, ByVal total As Double, ByVal pfx() As Byte, ByVal pfxPassword As String, ByVal motivo As String, ByVal sustitucion As String, ByVal test As Boolean)
        ' Passes the eleven arguments to the full overload with a Nothing userState.
        Me.cancelCFDiAsyncAsync(user, password, rfcE, rfcR, uuid, total, pfx, pfxPassword, motivo, sustitucion, test, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelCFDiAsyncAsync(ByVal user As String, ByVal password As String, ByVal rfcE As String, ByVal rfcR As String, ByVal uuid As String, ByVal total As Double, ByVal pfx() As Byte, ByVal pfxPassword As String, ByVal motivo As String, ByVal sustitucion As String, ByVal test As Boolean, ByVal userState As Object)
        If (Me.cancelCFDiAsyncOperationCompleted Is Nothing) Then
            Me.cancelCFDiAsyncOperationCompleted = AddressOf Me.OncancelCFDiAsyncOperationCompleted
        End If
        ' Uses the same eleven-element ordering as the synchronous cancelCFDiAsync.
        Me.InvokeAsync("cancelCFDiAsync", New Object() {user, password, rfcE, rfcR, uuid, total, pfx, pfxPassword, motivo, sustitucion, test}, Me.cancelCFDiAsyncOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises cancelCFDiAsyncCompleted, carrying the CancelData reply.
    ''' </summary>
    Private Sub OncancelCFDiAsyncOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelCFDiAsyncCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent cancelCFDiAsyncCompleted(Me, New cancelCFDiAsyncCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getCfdiExt(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getCfdiExtReturn", DataType:="base64Binary")> Byte()
        ' File-in, bytes-out call under the getCfdiExt operation name.
        Dim results() As Object = Me.Invoke("getCfdiExt", New Object() {user, password, file})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCfdiExtAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getCfdiExtAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCfdiExtAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getCfdiExtOperationCompleted Is Nothing) Then
            Me.getCfdiExtOperationCompleted = AddressOf Me.OngetCfdiExtOperationCompleted
        End If
        ' Starts getCfdiExt asynchronously.
        Me.InvokeAsync("getCfdiExt", New Object() {user, password, file}, Me.getCfdiExtOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler that raises getCfdiExtCompleted.
    ''' </summary>
    Private Sub OngetCfdiExtOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCfdiExtCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCfdiExtCompleted(Me, New getCfdiExtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getCfdiExtTest(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getCfdiExtTestReturn", DataType:="base64Binary")> Byte()
        ' Same as getCfdiExt, but under the getCfdiExtTest operation name.
        Dim results() As Object = Me.Invoke("getCfdiExtTest", New Object() {user, password, file})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCfdiExtTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getCfdiExtTestAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCfdiExtTestAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getCfdiExtTestOperationCompleted Is Nothing) Then
            Me.getCfdiExtTestOperationCompleted = AddressOf Me.OngetCfdiExtTestOperationCompleted
        End If
        ' Starts getCfdiExtTest asynchronously.
        Me.InvokeAsync("getCfdiExtTest", New Object() {user, password, file}, Me.getCfdiExtTestOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler that raises getCfdiExtTestCompleted.
    ''' </summary>
    Private Sub OngetCfdiExtTestOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCfdiExtTestCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCfdiExtTestCompleted(Me, New getCfdiExtTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getTimbreCfdiRetenciones(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getTimbreCfdiRetencionesReturn", DataType:="base64Binary")> Byte()
        ' File-in, bytes-out call under the getTimbreCfdiRetenciones operation name.
        Dim results() As Object = Me.Invoke("getTimbreCfdiRetenciones", New Object() {user, password, file})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getTimbreCfdiRetencionesAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getTimbreCfdiRetencionesAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getTimbreCfdiRetencionesAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getTimbreCfdiRetencionesOperationCompleted Is Nothing) Then
            Me.getTimbreCfdiRetencionesOperationCompleted = AddressOf Me.OngetTimbreCfdiRetencionesOperationCompleted
        End If
        ' Starts getTimbreCfdiRetenciones asynchronously.
        Me.InvokeAsync("getTimbreCfdiRetenciones", New Object() {user, password, file}, Me.getTimbreCfdiRetencionesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler that raises getTimbreCfdiRetencionesCompleted.
    ''' </summary>
    Private Sub OngetTimbreCfdiRetencionesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getTimbreCfdiRetencionesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getTimbreCfdiRetencionesCompleted(Me, New getTimbreCfdiRetencionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://cfdi.service.ediwinws.edicom.com", ResponseNamespace:="http://cfdi.service.ediwinws.edicom.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function getCfdiRetenciones(ByVal user As String, ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal file() As Byte) As <System.Xml.Serialization.XmlElementAttribute("getCfdiRetencionesReturn", DataType:="base64Binary")> Byte()
        ' File-in, bytes-out call under the getCfdiRetenciones operation name.
        Dim results() As Object = Me.Invoke("getCfdiRetenciones", New Object() {user, password, file})
        Return CType(results(0),Byte())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCfdiRetencionesAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte)
        Me.getCfdiRetencionesAsync(user, password, file, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCfdiRetencionesAsync(ByVal user As String, ByVal password As String, ByVal file() As Byte, ByVal userState As Object)
        If (Me.getCfdiRetencionesOperationCompleted Is Nothing) Then
            Me.getCfdiRetencionesOperationCompleted = AddressOf Me.OngetCfdiRetencionesOperationCompleted
        End If
        ' Starts getCfdiRetenciones asynchronously.
        Me.InvokeAsync("getCfdiRetenciones", New Object() {user, password, file}, Me.getCfdiRetencionesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handler that raises getCfdiRetencionesCompleted.
    ''' </summary>
    Private Sub OngetCfdiRetencionesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCfdiRetencionesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCfdiRetencionesCompleted(Me, New getCfdiRetencionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Forwards to the base class, which cancels the pending async call started with this same
        ' userState. That call's completion event then reports Cancelled as True. Calls started
        ' with the short overloads all carry Nothing as userState.
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether an address counts as local for the credential rules in the constructor and
    ''' the Url setter.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        ' A missing address is treated as not local and is never parsed.
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' The Uri constructor throws UriFormatException for a relative or malformed string. Such
        ' an address therefore fails here, in the constructor or in the Url setter, before any
        ' request is sent.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        ' Any other host, or a localhost port below 1024, falls through to False.
        Return false
    End Function
End Class
