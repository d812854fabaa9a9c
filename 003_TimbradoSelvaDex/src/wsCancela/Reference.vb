' Wraps a SOAP RPC endpoint in a client class with three remote operations: session start,
' cancellation and acknowledgement retrieval. Each operation has a blocking form and an
' event-based asynchronous form. A blocking call passes its arguments, in declared order, to the
' base Invoke and returns the first element of the reply array as a string. An asynchronous call
' hands a lazily stored callback to InvokeAsync; that callback wraps the completion data in a
' typed event-args object and raises the matching event. The address comes from application
' settings, and Url and UseDefaultCredentials share a private flag so that credentials switched on
' automatically for a local endpoint are dropped when the address moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsCancela
    
    ''' <summary>
    ''' The binding attribute gives the namespace that the RPC requests and responses below also
    ''' use, and DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FuncionesGeneralesFacBinding", [Namespace]:="../librerias/soap/")>  _
    Public Class FuncionesGeneralesFac
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each completion callback is created on the first asynchronous call of its operation and
        ''' reused for every later call.
        ''' </summary>
        Private CancelarCFDIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnIniciaSesionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ObtenAcuseCancelacionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on by the constructor for a local
        ''' endpoint. Any explicit UseDefaultCredentials assignment, or a non-local starting
        ''' address, sets it true, and after that Url changes never touch credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The address is read from application settings, so changing that setting retargets
            ' every new instance.
            Me.Url = Global.TimbradoSelvaDex.My.MySettings.Default.TimbradoSelvaDex_wsCancela_FuncionesGeneralesFac
            ' For localhost on port 1024 or above, the process's default credentials are sent. The
            ' flag is cleared afterwards because the UseDefaultCredentials setter itself sets it
            ' true; reversing the two lines would stop the Url setter from ever undoing this.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other starting address counts as a caller decision, so later Url changes
                ' leave credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: built with localhost on port 8080, credentials are on and the flag is
                ' false. Setting an address on another host then turns credentials off, while
                ' moving to localhost port 9000 keeps them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays false and the shadowed
                    ' setter's side effect is avoided.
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
                ' Any assignment, even of the current value, marks credentials as chosen by the
                ' caller, which disables the reset in the Url setter.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires only if a handler is attached when the call completes; otherwise the
        ''' reply is dropped without being read.
        ''' </summary>
        Public Event CancelarCFDICompleted As CancelarCFDICompletedEventHandler
        
        Public Event fnIniciaSesionCompleted As fnIniciaSesionCompletedEventHandler
        
        Public Event ObtenAcuseCancelacionCompleted As ObtenAcuseCancelacionCompletedEventHandler
        
        ''' <summary>
        ''' The attribute sets the SOAPAction value and the request and response namespaces. The
        ''' reply element named return becomes the single string result, and faults or transport
        ''' errors surface as exceptions from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://prueba.selvadex.com/facturacion/wsdl/timbre_cancela33.php/CancelarCFDI", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function CancelarCFDI(ByVal xml_cancelar As String, ByVal id_sesion As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The array order must match this method's parameter order, because Invoke serializes
            ' the values against those parameters.
            Dim results() As Object = Me.Invoke("CancelarCFDI", New Object() {xml_cancelar, id_sesion})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CancelarCFDIAsync(ByVal xml_cancelar As String, ByVal id_sesion As String)
            Me.CancelarCFDIAsync(xml_cancelar, id_sesion, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged to the event args so a handler can tell concurrent calls
        ''' apart. It is also the key that CancelAsync takes.
        ''' </summary>
        Public Overloads Sub CancelarCFDIAsync(ByVal xml_cancelar As String, ByVal id_sesion As String, ByVal userState As Object)
            If (Me.CancelarCFDIOperationCompleted Is Nothing) Then
                Me.CancelarCFDIOperationCompleted = AddressOf Me.OnCancelarCFDIOperationCompleted
            End If
            Me.InvokeAsync("CancelarCFDI", New Object() {xml_cancelar, id_sesion}, Me.CancelarCFDIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the base InvokeCompletedEventArgs. Results is passed on unread, so a failure
        ''' reaches the handler through Error, or as an exception when Result is read.
        ''' </summary>
        Private Sub OnCancelarCFDIOperationCompleted(ByVal arg As Object)
            ' CancelarCFDICompletedEvent is the backing delegate that Visual Basic declares for
            ' the event; it is Nothing when no handler is attached.
            If (Not (Me.CancelarCFDICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelarCFDICompleted(Me, New CancelarCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends rfc, usuario and pass in that order and returns the reply string unchanged. The
        ''' other two operations each take an id_sesion string as their second argument and pass it
        ''' through as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://prueba.selvadex.com/facturacion/wsdl/timbre_cancela33.php/fnIniciaSesion", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnIniciaSesion(ByVal rfc As String, ByVal usuario As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("fnIniciaSesion", New Object() {rfc, usuario, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnIniciaSesionAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String)
            Me.fnIniciaSesionAsync(rfc, usuario, pass, Nothing)
        End Sub
        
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
        ''' The SOAPAction text is split across two lines and joined with &amp;; only the joined
        ''' value is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://prueba.selvadex.com/facturacion/wsdl/timbre_cancela33.php/ObtenAcuseCancel" & _ 
            "acion", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function ObtenAcuseCancelacion(ByVal uuid_acuse As String, ByVal id_sesion As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Sends uuid_acuse, then id_sesion, and returns the first reply element as a string.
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
        ''' Shadows the base method without adding behaviour. Pass the same userState given to an
        ''' Async call; that call's completion event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for a host named localhost, in any letter case, on port 1024 or higher. A null
        ''' address gives false, and text that is not an absolute URI makes the Uri constructor
        ''' throw. Example: localhost on port 80 gives false, and on port 8080 gives true; with no
        ''' explicit port, the scheme's default port is checked.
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
    ''' Reading Result first calls RaiseExceptionIfNecessary, which throws if the call failed or was
    ''' cancelled, so it yields the reply string at index 0 only after success.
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
    ''' Carries the session-start reply. Check Error or Cancelled before reading Result to avoid an
    ''' exception.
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
    ''' Holds the acknowledgement reply array exactly as the base class delivered it; Result reads
    ''' element 0 as a string.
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
