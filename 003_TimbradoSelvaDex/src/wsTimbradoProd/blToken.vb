' Wraps a remote SOAP service with four operations: Generartimbre, fnIniciaSesion,
' fnVerificaLicenciaSICAI and fnVerificaTimbres. Each takes strings and returns one string. Every
' operation can be called blocking through Invoke, or started with InvokeAsync; the async result
' passes through a lazily created callback into a private handler, which raises a typed Completed
' event carrying an event-args object. The endpoint comes from application settings. The Url and
' UseDefaultCredentials properties share one flag, so default credentials switched on for a
' localhost endpoint are dropped when the URL moves to another host, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsTimbradoProd
    
    ''' <summary>
    ''' The base SoapHttpClientProtocol does the HTTP transport and SOAP serialization. The binding
    ''' attribute ties the operations below to the FuncionesGeneralesFacBinding binding name and
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FuncionesGeneralesFacBinding", [Namespace]:="../librerias/soap/")>  _
    Public Class FuncionesGeneralesFac
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per async operation. Each starts as Nothing, is created on the
        ''' first Async call for its operation, and is then reused for every later call.
        ''' </summary>
        Private GenerartimbreOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnIniciaSesionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnVerificaLicenciaSICAIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnVerificaTimbresOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller assigns UseDefaultCredentials, or when the constructor starts on a
        ''' non-local endpoint. The Url setter only clears default credentials while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint is read from the application settings entry, so the target can change
            ' through configuration without changing this class.
            Me.Url = My.MySettings.Default.TimbradoSelvaDex_wsTimbradoProd_FuncionesGeneralesFac
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowing property also sets the flag to True, so the next
                ' line must come after it to reset the flag. Swapping the two lines would leave
                ' the flag True, and later URL changes would keep these credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint counts as an explicit choice. Because nothing else
                ' sets the flag back to False, Url changes never touch credentials on this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that a move away from a local endpoint can adjust credentials
        ''' before the new address takes effect.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The check reads the old address from MyBase.Url, so it must run before the
                ' assignment below. Example: current URL on host localhost, port 8080; caller
                ' never set credentials; new URL names another host. All three tests pass, so
                ' default credentials are switched off for the new host.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the explicit flag stays False.
                    ' Going through Me.UseDefaultCredentials would mark it as the caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by a caller, even of the current value,
        ''' is recorded as explicit and protected from the Url setter.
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
        ''' Raised when the matching Async call finishes, whether it succeeded, failed or was
        ''' cancelled. It is raised only if at least one handler is attached.
        ''' </summary>
        Public Event GenerartimbreCompleted As GenerartimbreCompletedEventHandler
        
        Public Event fnIniciaSesionCompleted As fnIniciaSesionCompletedEventHandler
        
        Public Event fnVerificaLicenciaSICAICompleted As fnVerificaLicenciaSICAICompletedEventHandler
        
        Public Event fnVerificaTimbresCompleted As fnVerificaTimbresCompletedEventHandler
        
        ''' <summary>
        ''' RPC-style SOAP call. The action and the request and response namespaces must match the
        ''' service, and the return value is taken from the response element named return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("https://timbrado.example/facturacion/wsdl/timbrev33.php/Generartimbre", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function Generartimbre(ByVal xml As String, ByVal id_sesion As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Arguments go out in this array order, which must match the service's parameter
            ' order. A SOAP fault surfaces as an exception thrown from Invoke, not as a return
            ' value.
            Dim results() As Object = Me.Invoke("Generartimbre", New Object() {xml, id_sesion})
            ' The single output part is element 0 of the results array. CType converts it to
            ' String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the call cannot be singled out later by CancelAsync.
        ''' </summary>
        Public Overloads Sub GenerartimbreAsync(ByVal xml As String, ByVal id_sesion As String)
            Me.GenerartimbreAsync(xml, id_sesion, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call to CancelAsync and comes back in the event args.
        ''' Overlapping calls need distinct userState objects.
        ''' </summary>
        Public Overloads Sub GenerartimbreAsync(ByVal xml As String, ByVal id_sesion As String, ByVal userState As Object)
            If (Me.GenerartimbreOperationCompleted Is Nothing) Then
                Me.GenerartimbreOperationCompleted = AddressOf Me.OnGenerartimbreOperationCompleted
            End If
            Me.InvokeAsync("Generartimbre", New Object() {xml, id_sesion}, Me.GenerartimbreOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when InvokeAsync finishes. It copies the results, error, cancel flag and user
        ''' state from the base completion args into the operation's typed args.
        ''' </summary>
        Private Sub OnGenerartimbreOperationCompleted(ByVal arg As Object)
            ' GenerartimbreCompletedEvent is the hidden delegate field that Visual Basic creates
            ' for the event. When it is Nothing no handler is attached, and the outcome is dropped
            ' without being read.
            If (Not (Me.GenerartimbreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenerartimbreCompleted(Me, New GenerartimbreCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same RPC pattern as Generartimbre, with three string arguments sent as rfc, usuario and
        ''' pass in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("https://timbrado.example/facturacion/wsdl/timbrev33.php/fnIniciaSesion", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnIniciaSesion(ByVal rfc As String, ByVal usuario As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("fnIniciaSesion", New Object() {rfc, usuario, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnIniciaSesionAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String)
            Me.fnIniciaSesionAsync(rfc, usuario, pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback is created once and reused. Completion flows to
        ''' OnfnIniciaSesionOperationCompleted and then to the fnIniciaSesionCompleted event.
        ''' </summary>
        Public Overloads Sub fnIniciaSesionAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String, ByVal userState As Object)
            If (Me.fnIniciaSesionOperationCompleted Is Nothing) Then
                Me.fnIniciaSesionOperationCompleted = AddressOf Me.OnfnIniciaSesionOperationCompleted
            End If
            Me.InvokeAsync("fnIniciaSesion", New Object() {rfc, usuario, pass}, Me.fnIniciaSesionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Does nothing when no handler is attached to fnIniciaSesionCompleted.
        ''' </summary>
        Private Sub OnfnIniciaSesionOperationCompleted(ByVal arg As Object)
            If (Not (Me.fnIniciaSesionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fnIniciaSesionCompleted(Me, New fnIniciaSesionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two literals joined with the ampersand operator; the
        ''' joined text is the full action name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("https://timbrado.example/facturacion/wsdl/timbrev33.php/fnVerificaLicenciaS" & _
            "ICAI", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnVerificaLicenciaSICAI(ByVal rfc As String, ByVal usuario As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Sends the same three arguments as fnIniciaSesion, in the same order, under a
            ' different operation name.
            Dim results() As Object = Me.Invoke("fnVerificaLicenciaSICAI", New Object() {rfc, usuario, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnVerificaLicenciaSICAIAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String)
            Me.fnVerificaLicenciaSICAIAsync(rfc, usuario, pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' The first call creates the callback; later calls reuse it for this operation's
        ''' completions.
        ''' </summary>
        Public Overloads Sub fnVerificaLicenciaSICAIAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String, ByVal userState As Object)
            If (Me.fnVerificaLicenciaSICAIOperationCompleted Is Nothing) Then
                Me.fnVerificaLicenciaSICAIOperationCompleted = AddressOf Me.OnfnVerificaLicenciaSICAIOperationCompleted
            End If
            Me.InvokeAsync("fnVerificaLicenciaSICAI", New Object() {rfc, usuario, pass}, Me.fnVerificaLicenciaSICAIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw completion data in fnVerificaLicenciaSICAICompletedEventArgs before
        ''' raising the event.
        ''' </summary>
        Private Sub OnfnVerificaLicenciaSICAIOperationCompleted(ByVal arg As Object)
            If (Not (Me.fnVerificaLicenciaSICAICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fnVerificaLicenciaSICAICompleted(Me, New fnVerificaLicenciaSICAICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three-argument signature and argument order as fnIniciaSesion and
        ''' fnVerificaLicenciaSICAI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("https://timbrado.example/facturacion/wsdl/timbrev33.php/fnVerificaTimbres", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnVerificaTimbres(ByVal rfc As String, ByVal usuario As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("fnVerificaTimbres", New Object() {rfc, usuario, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnVerificaTimbresAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String)
            Me.fnVerificaTimbresAsync(rfc, usuario, pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is passed through to the completion args and serves as the key for
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub fnVerificaTimbresAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String, ByVal userState As Object)
            If (Me.fnVerificaTimbresOperationCompleted Is Nothing) Then
                Me.fnVerificaTimbresOperationCompleted = AddressOf Me.OnfnVerificaTimbresOperationCompleted
            End If
            Me.InvokeAsync("fnVerificaTimbres", New Object() {rfc, usuario, pass}, Me.fnVerificaTimbresOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises fnVerificaTimbresCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnfnVerificaTimbresOperationCompleted(ByVal arg As Object)
            If (Not (Me.fnVerificaTimbresCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fnVerificaTimbresCompleted(Me, New fnVerificaTimbresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight through to the base class, which cancels the pending asynchronous call
        ''' started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for host localhost, compared without regard to case, on a port of 1024
        ''' or higher. A Nothing URL returns False before any parsing happens.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address throws UriFormatException here, and that exception
            ' reaches the caller of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Handler type for GenerartimbreCompleted; e carries that call's outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GenerartimbreCompletedEventHandler(ByVal sender As Object, ByVal e As GenerartimbreCompletedEventArgs)
    
    ''' <summary>
    ''' Holds one Generartimbre async outcome. The base class keeps the error, cancel flag and user
    ''' state; this class adds the raw results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerartimbreCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The result array exactly as handed over at completion. It is only read through Result,
        ''' after the error and cancel checks.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates it, as OnGenerartimbreOperationCompleted
        ''' does.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before indexing: a TargetInvocationException wrapping Error if the call
                ' failed, or an InvalidOperationException if it was cancelled. results(0) is
                ' therefore read only after a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub fnIniciaSesionCompletedEventHandler(ByVal sender As Object, ByVal e As fnIniciaSesionCompletedEventArgs)
    
    ''' <summary>
    ''' Same shape as GenerartimbreCompletedEventArgs, carrying the outcome of an fnIniciaSesion
    ''' call.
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
                ' A failed or cancelled call throws here, so handlers should check Error and
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub fnVerificaLicenciaSICAICompletedEventHandler(ByVal sender As Object, ByVal e As fnVerificaLicenciaSICAICompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of an fnVerificaLicenciaSICAI call. Its constructor is Friend and is
    ''' called from the client's completion handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fnVerificaLicenciaSICAICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call, so element 0 is read only on success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub fnVerificaTimbresCompletedEventHandler(ByVal sender As Object, ByVal e As fnVerificaTimbresCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of an fnVerificaTimbres call, in the same form as the other three
    ''' event-args classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fnVerificaTimbresCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after an error or cancellation throws instead of returning the
                ' string in element 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
