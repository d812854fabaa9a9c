' Exposes a SOAP RPC service as a client class offering three remote calls: session start,
' cancellation by UUID and acknowledgement retrieval. Every call exists as a synchronous method,
' which returns the reply element at index 0 as a string, and as an asynchronous pair that reports
' back through a typed event. The async path runs from the public Async method through the base
' InvokeAsync to a private completion handler, which builds the event-args object and raises the
' event. The constructor reads the address from application settings, and a private flag lets the
' Url setter revoke credentials that were enabled automatically for a localhost address.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsCancelaProd
    
    ''' <summary>
    ''' Requests are bound to the named WSDL binding and namespace, and DebuggerStepThrough hides
    ''' these members from step-into.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FuncionesGeneralesFacBinding", [Namespace]:="../librerias/soap/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FuncionesGeneralesFac
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created lazily per operation and reused afterwards, so repeated async calls do not
        ''' allocate a new delegate.
        ''' </summary>
        Private CancelarCFDIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnIniciaSesionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ObtenAcuseCancelacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays false only when the constructor itself enabled default credentials for localhost.
        ''' Any later assignment through UseDefaultCredentials sets it permanently true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The address comes from the settings entry for this client, so each instance starts
            ' on the configured address.
            Me.Url = Global.TimbradoSelvaDex.My.MySettings.Default.TimbradoSelvaDex_wsCancelaProd_FuncionesGeneralesFac
            ' A localhost address on port 1024 or above enables the process's default credentials.
            ' Clearing the flag must follow, because the property setter has just set it true.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For other addresses, credentials are treated as chosen by the caller, so later
                ' address changes never alter them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: created on localhost port 5000, then pointed at a remote host,
                ' credentials become false; pointed instead at localhost port 6000, they stay
                ' true. The reset happens at most while the flag is false.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Goes through MyBase so the flag is not set and the shadowed setter is
                    ' bypassed.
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
                ' Setting any value, even the current one, marks credentials as explicit and stops
                ' the Url setter from resetting them.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' A completion event is raised only when a handler is attached at completion time.
        ''' </summary>
        Public Event CancelarCFDICompleted As CancelarCFDICompletedEventHandler
        
        Public Event fnIniciaSesionCompleted As fnIniciaSesionCompletedEventHandler
        
        Public Event ObtenAcuseCancelacionCompleted As ObtenAcuseCancelacionCompletedEventHandler
        
        ''' <summary>
        ''' Sends uuid_cancelar and id_sesion as RPC parameters under the namespace below, and
        ''' returns the element named return as a string. SOAP faults and network failures are
        ''' thrown from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("https://timbradows.selvadex.com/facturacion/wsdl/timbre_cancela33.php/CancelarCF"& _ 
            "DI", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function CancelarCFDI(ByVal uuid_cancelar As String, ByVal id_sesion As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The array order must match the parameter order, which Invoke uses to serialize the
            ' request.
            Dim results() As Object = Me.Invoke("CancelarCFDI", New Object() {uuid_cancelar, id_sesion})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CancelarCFDIAsync(ByVal uuid_cancelar As String, ByVal id_sesion As String)
            Me.CancelarCFDIAsync(uuid_cancelar, id_sesion, Nothing)
        End Sub
        
        ''' <summary>
        ''' The optional userState is handed back in the event args and identifies this call to
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub CancelarCFDIAsync(ByVal uuid_cancelar As String, ByVal id_sesion As String, ByVal userState As Object)
            If (Me.CancelarCFDIOperationCompleted Is Nothing) Then
                Me.CancelarCFDIOperationCompleted = AddressOf Me.OnCancelarCFDIOperationCompleted
            End If
            Me.InvokeAsync("CancelarCFDI", New Object() {uuid_cancelar, id_sesion}, Me.CancelarCFDIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion handler copies Results, Error, Cancelled and UserState into the typed
        ''' args without reading the result itself.
        ''' </summary>
        Private Sub OnCancelarCFDIOperationCompleted(ByVal arg As Object)
            ' CancelarCFDICompletedEvent is the implicit backing field of the event and is Nothing
            ' when no handlers exist.
            If (Not (Me.CancelarCFDICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelarCFDICompleted(Me, New CancelarCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends rfc, usuario and pass in that order and returns the reply string as received.
        ''' Nothing in this class stores the reply or requires this call before the others;
        ''' id_sesion is passed to them as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("https://timbradows.selvadex.com/facturacion/wsdl/timbre_cancela33.php/fnIniciaSe"& _ 
            "sion", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnIniciaSesion(ByVal rfc As String, ByVal usuario As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("fnIniciaSesion", New Object() {rfc, usuario, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnIniciaSesionAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String)
            Me.fnIniciaSesionAsync(rfc, usuario, pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback assignment runs once; later calls reuse the stored delegate.
        ''' </summary>
        Public Overloads Sub fnIniciaSesionAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String, ByVal userState As Object)
            If (Me.fnIniciaSesionOperationCompleted Is Nothing) Then
                Me.fnIniciaSesionOperationCompleted = AddressOf Me.OnfnIniciaSesionOperationCompleted
            End If
            Me.InvokeAsync("fnIniciaSesion", New Object() {rfc, usuario, pass}, Me.fnIniciaSesionOperationCompleted, userState)
        End Sub
        
        Private Sub OnfnIniciaSesionOperationCompleted(ByVal arg As Object)
            If (Not (Me.fnIniciaSesionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fnIniciaSesionCompleted(Me, New fnIniciaSesionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction literal is split with &amp; across two lines, and only the concatenated
        ''' text is used.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("https://timbradows.selvadex.com/facturacion/wsdl/timbre_cancela33.php/ObtenAcuse"& _ 
            "Cancelacion", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function ObtenAcuseCancelacion(ByVal uuid_acuse As String, ByVal id_sesion As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Sends uuid_acuse, then id_sesion, and returns the reply element as a string.
            Dim results() As Object = Me.Invoke("ObtenAcuseCancelacion", New Object() {uuid_acuse, id_sesion})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ObtenAcuseCancelacionAsync(ByVal uuid_acuse As String, ByVal id_sesion As String)
            Me.ObtenAcuseCancelacionAsync(uuid_acuse, id_sesion, Nothing)
        End Sub
        
        Public Overloads Sub ObtenAcuseCancelacionAsync(ByVal uuid_acuse As String, ByVal id_sesion As String, ByVal userState As Object)
            If (Me.ObtenAcuseCancelacionOperationCompleted Is Nothing) Then
                Me.ObtenAcuseCancelacionOperationCompleted = AddressOf Me.OnObtenAcuseCancelacionOperationCompleted
            End If
            Me.InvokeAsync("ObtenAcuseCancelacion", New Object() {uuid_acuse, id_sesion}, Me.ObtenAcuseCancelacionOperationCompleted, userState)
        End Sub
        
        Private Sub OnObtenAcuseCancelacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.ObtenAcuseCancelacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ObtenAcuseCancelacionCompleted(Me, New ObtenAcuseCancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class unchanged. The argument must be the userState of a pending
        ''' Async call, whose event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns true only when the host equals localhost, ignoring case, and the port is 1024 or
        ''' more. A null address returns false, while non-absolute text throws from the Uri
        ''' constructor. Example: localhost on port 443 gives false, and on port 1024 gives true.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Result calls RaiseExceptionIfNecessary before indexing, so it throws when the call failed or
    ''' was cancelled and returns element 0 only after success.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelarCFDICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the session-start reply; handlers should test Error and Cancelled before reading
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fnIniciaSesionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Stores the acknowledgement reply array as delivered, and Result converts element 0 to a
    ''' string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ObtenAcuseCancelacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
