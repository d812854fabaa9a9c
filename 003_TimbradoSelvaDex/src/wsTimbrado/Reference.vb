Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsTimbrado
    
    ''' <summary>
    ''' Wraps six SOAP RPC operations of a remote service, each offered as a blocking method and as
    ''' an event-based asynchronous method. A blocking call hands its arguments, in order, to the
    ''' base class's Invoke and casts the single returned part to String. An asynchronous call hands
    ''' the same arguments to InvokeAsync with a completion delegate for that operation. The
    ''' delegate packs the outcome into the operation's own CompletedEventArgs class, whose Result
    ''' repeats the same cast, and raises the matching event. The Url and UseDefaultCredentials
    ''' shadows share one flag, so default Windows credentials switched on automatically for a
    ''' localhost address are switched off when the client moves to another address.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FuncionesGeneralesFacBinding", [Namespace]:="../librerias/soap/")>  _
    Public Class FuncionesGeneralesFac
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for Generartimbre, left Nothing until the first asynchronous call
        ''' builds it. Each of the next five fields plays the same role for one other operation, and
        ''' none is ever cleared once set.
        ''' </summary>
        Private GenerartimbreOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnIniciaSesionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnListaDePreciosWSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnVerificaTimbresOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnVersionSICAIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private fnSolicitaSICAIPROOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once credentials count as chosen by the caller, either through the
        ''' UseDefaultCredentials setter or because the constructor found a non-local address. It
        ''' stays False only while the automatic choice made for a localhost address stands, and
        ''' only then can a Url change alter credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The address is read from settings, so a setting that is not empty yet not absolute makes
        ''' construction itself throw, through the Uri parse in IsLocalFileSystemWebService. An
        ''' empty setting skips that parse and is treated as non-local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so redirecting the client is a
            ' configuration change.
            Me.Url = My.MySettings.Default.TimbradoSelvaDex_wsTimbrado_FuncionesGeneralesFac
            ' Url is assigned first so the flag below reflects the configured address. A non-local
            ' address marks credentials as explicit, so no later Url change will switch them off.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which marks the choice as explicit. The
                ' assignment right after it undoes that mark, so these two steps must stay in this
                ' order or the automatic choice would look deliberate.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than Overrides, so code holding this object typed as
        ''' SoapHttpClientProtocol reaches the base Url directly and bypasses the credential check
        ''' in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Compares the old address (MyBase.Url) before assigning the new one. Default
                ' credentials are switched off only when they were turned on automatically for a
                ' local address and the client now moves to a non-local one. Without this, the
                ' current Windows identity would go on being offered to the new server.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Sets the base property, not the shadowed one, so the flag stays false and a
                    ' later move back to a local address can be treated as automatic again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Example: built with a localhost address on port 8080, the client has default
                ' credentials on and the flag False. Setting a remote address first turns the
                ' credentials off and then stores the address. A client given a remote address at
                ' construction keeps whatever credentials it has.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also shadowed, so only assignments made through this class's type are recorded in the
        ''' flag. An assignment through a base-typed reference leaves the flag unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even False, counts as explicit. After it, changing Url never
                ' alters credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each of the six events is raised only by its operation's completion method, on the
        ''' context captured when the call started. Its args class exposes the reply string through
        ''' Result.
        ''' </summary>
        Public Event GenerartimbreCompleted As GenerartimbreCompletedEventHandler
        
        Public Event fnIniciaSesionCompleted As fnIniciaSesionCompletedEventHandler
        
        Public Event fnListaDePreciosWSCompleted As fnListaDePreciosWSCompletedEventHandler
        
        Public Event fnVerificaTimbresCompleted As fnVerificaTimbresCompletedEventHandler
        
        Public Event fnVersionSICAICompleted As fnVersionSICAICompletedEventHandler
        
        Public Event fnSolicitaSICAIPROCompleted As fnSolicitaSICAIPROCompletedEventHandler
        
        ''' <summary>
        ''' With RPC encoding the parameter names become the element names on the wire. Renaming xml
        ''' or id_sesion changes the request the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://prueba.selvadex.com/facturacion/wsdl/timbrev33.php/Generartimbre", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function Generartimbre(ByVal xml As String, ByVal id_sesion As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The array order must match the parameter order of the RPC operation. Invoke throws a
            ' SoapException for a server fault and a WebException for transport failures.
            Dim results() As Object = Me.Invoke("Generartimbre", New Object() {xml, id_sesion})
            ' The single return part is cast to String. A reply of another type throws
            ' InvalidCastException here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so a handler receiving several such completions cannot tell
        ''' which call each belongs to.
        ''' </summary>
        Public Overloads Sub GenerartimbreAsync(ByVal xml As String, ByVal id_sesion As String)
            Me.GenerartimbreAsync(xml, id_sesion, Nothing)
        End Sub
        
        Public Overloads Sub GenerartimbreAsync(ByVal xml As String, ByVal id_sesion As String, ByVal userState As Object)
            ' The completion delegate is created once and reused by every later Generartimbre call
            ' on this instance.
            If (Me.GenerartimbreOperationCompleted Is Nothing) Then
                Me.GenerartimbreOperationCompleted = AddressOf Me.OnGenerartimbreOperationCompleted
            End If
            ' Completion is posted back through the synchronization context captured here. Started
            ' from a Windows Forms thread, the event is raised on that thread. Reusing a userState
            ' while an earlier call with it is still pending is rejected.
            Me.InvokeAsync("Generartimbre", New Object() {xml, id_sesion}, Me.GenerartimbreOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class. Its results, error,
        ''' cancellation flag and userState are passed unchanged into the typed args object, which
        ''' decides later whether reading Result throws.
        ''' </summary>
        Private Sub OnGenerartimbreOperationCompleted(ByVal arg As Object)
            ' When nothing subscribes to the event, the outcome is dropped, including any error.
            ' Subscribe before starting the call if failures must be seen.
            If (Not (Me.GenerartimbreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenerartimbreCompleted(Me, New GenerartimbreCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as Generartimbre, with three string arguments sent in the order rfc,
        ''' usuario, pass. The single returned part is handed back as the string the server sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://prueba.selvadex.com/facturacion/wsdl/timbrev33.php/fnIniciaSesion", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnIniciaSesion(ByVal rfc As String, ByVal usuario As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("fnIniciaSesion", New Object() {rfc, usuario, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnIniciaSesionAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String)
            Me.fnIniciaSesionAsync(rfc, usuario, pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Mirrors GenerartimbreAsync: the delegate is cached in the same way, the argument order
        ''' matches the blocking fnIniciaSesion, and the outcome arrives through
        ''' fnIniciaSesionCompleted.
        ''' </summary>
        Public Overloads Sub fnIniciaSesionAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String, ByVal userState As Object)
            If (Me.fnIniciaSesionOperationCompleted Is Nothing) Then
                Me.fnIniciaSesionOperationCompleted = AddressOf Me.OnfnIniciaSesionOperationCompleted
            End If
            Me.InvokeAsync("fnIniciaSesion", New Object() {rfc, usuario, pass}, Me.fnIniciaSesionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same forwarding as OnGenerartimbreOperationCompleted. With no subscriber, the outcome of
        ''' this call, including any fault, is not reported anywhere.
        ''' </summary>
        Private Sub OnfnIniciaSesionOperationCompleted(ByVal arg As Object)
            If (Not (Me.fnIniciaSesionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fnIniciaSesionCompleted(Me, New fnIniciaSesionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, yet the reply is still read as the first and only returned part.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://prueba.selvadex.com/facturacion/wsdl/timbrev33.php/fnListaDePreciosWS", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnListaDePreciosWS() As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' An empty argument array, because this operation takes no parameters.
            Dim results() As Object = Me.Invoke("fnListaDePreciosWS", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnListaDePreciosWSAsync()
            Me.fnListaDePreciosWSAsync(Nothing)
        End Sub
        
        Public Overloads Sub fnListaDePreciosWSAsync(ByVal userState As Object)
            If (Me.fnListaDePreciosWSOperationCompleted Is Nothing) Then
                Me.fnListaDePreciosWSOperationCompleted = AddressOf Me.OnfnListaDePreciosWSOperationCompleted
            End If
            ' In Visual Basic the bound given is the last index, so -1 produces a zero-length
            ' array. That matches the empty parameter list of the blocking form.
            Me.InvokeAsync("fnListaDePreciosWS", New Object(-1) {}, Me.fnListaDePreciosWSOperationCompleted, userState)
        End Sub
        
        Private Sub OnfnListaDePreciosWSOperationCompleted(ByVal arg As Object)
            ' Same forwarding. The args carry no request data, so a userState is the only means of
            ' telling overlapping calls of this operation apart.
            If (Not (Me.fnListaDePreciosWSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fnListaDePreciosWSCompleted(Me, New fnListaDePreciosWSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same three arguments in the same order as fnIniciaSesion. Only the operation
        ''' name in Invoke and in the attribute's action separates the two requests, so both must
        ''' change together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://prueba.selvadex.com/facturacion/wsdl/timbrev33.php/fnVerificaTimbres", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnVerificaTimbres(ByVal rfc As String, ByVal usuario As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("fnVerificaTimbres", New Object() {rfc, usuario, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnVerificaTimbresAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String)
            Me.fnVerificaTimbresAsync(rfc, usuario, pass, Nothing)
        End Sub
        
        Public Overloads Sub fnVerificaTimbresAsync(ByVal rfc As String, ByVal usuario As String, ByVal pass As String, ByVal userState As Object)
            ' Same caching of the completion delegate as in the other asynchronous methods, kept
            ' in this operation's own field.
            If (Me.fnVerificaTimbresOperationCompleted Is Nothing) Then
                Me.fnVerificaTimbresOperationCompleted = AddressOf Me.OnfnVerificaTimbresOperationCompleted
            End If
            Me.InvokeAsync("fnVerificaTimbres", New Object() {rfc, usuario, pass}, Me.fnVerificaTimbresOperationCompleted, userState)
        End Sub
        
        Private Sub OnfnVerificaTimbresOperationCompleted(ByVal arg As Object)
            If (Not (Me.fnVerificaTimbresCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fnVerificaTimbresCompleted(Me, New fnVerificaTimbresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only usuario and pass, with no rfc. Arrays built by copying another operation's
        ''' call would send an extra argument and not match this operation's parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://prueba.selvadex.com/facturacion/wsdl/timbrev33.php/fnVersionSICAI", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnVersionSICAI(ByVal usuario As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            Dim results() As Object = Me.Invoke("fnVersionSICAI", New Object() {usuario, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnVersionSICAIAsync(ByVal usuario As String, ByVal pass As String)
            Me.fnVersionSICAIAsync(usuario, pass, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern. The argument array here must match the blocking fnVersionSICAI element for
        ''' element, in the same order.
        ''' </summary>
        Public Overloads Sub fnVersionSICAIAsync(ByVal usuario As String, ByVal pass As String, ByVal userState As Object)
            If (Me.fnVersionSICAIOperationCompleted Is Nothing) Then
                Me.fnVersionSICAIOperationCompleted = AddressOf Me.OnfnVersionSICAIOperationCompleted
            End If
            Me.InvokeAsync("fnVersionSICAI", New Object() {usuario, pass}, Me.fnVersionSICAIOperationCompleted, userState)
        End Sub
        
        Private Sub OnfnVersionSICAIOperationCompleted(ByVal arg As Object)
            If (Not (Me.fnVersionSICAICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fnVersionSICAICompleted(Me, New fnVersionSICAICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Widest request in the class. The blocking form and the asynchronous form each build
        ''' their own five-element array, so a change to the parameters must be made in both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://prueba.selvadex.com/facturacion/wsdl/timbrev33.php/fnSolicitaSICAIPRO", RequestNamespace:="../librerias/soap/", ResponseNamespace:="../librerias/soap/")>  _
        Public Function fnSolicitaSICAIPRO(ByVal usuario As String, ByVal pass As String, ByVal nomApp As String, ByVal tel As String, ByVal mail As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Five arguments in this exact order. nomApp, tel and mail are all strings, so an
            ' ordering mistake compiles silently.
            Dim results() As Object = Me.Invoke("fnSolicitaSICAIPRO", New Object() {usuario, pass, nomApp, tel, mail})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub fnSolicitaSICAIPROAsync(ByVal usuario As String, ByVal pass As String, ByVal nomApp As String, ByVal tel As String, ByVal mail As String)
            Me.fnSolicitaSICAIPROAsync(usuario, pass, nomApp, tel, mail, Nothing)
        End Sub
        
        Public Overloads Sub fnSolicitaSICAIPROAsync(ByVal usuario As String, ByVal pass As String, ByVal nomApp As String, ByVal tel As String, ByVal mail As String, ByVal userState As Object)
            If (Me.fnSolicitaSICAIPROOperationCompleted Is Nothing) Then
                Me.fnSolicitaSICAIPROOperationCompleted = AddressOf Me.OnfnSolicitaSICAIPROOperationCompleted
            End If
            ' The order here is the same as in the blocking call: usuario, pass, nomApp, tel,
            ' mail.
            Me.InvokeAsync("fnSolicitaSICAIPRO", New Object() {usuario, pass, nomApp, tel, mail}, Me.fnSolicitaSICAIPROOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same forwarding as the other completion methods. An error from the server reaches the
        ''' subscriber through the args' Error property, not as a thrown exception.
        ''' </summary>
        Private Sub OnfnSolicitaSICAIPROOperationCompleted(ByVal arg As Object)
            If (Not (Me.fnSolicitaSICAIPROCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent fnSolicitaSICAIPROCompleted(Me, New fnSolicitaSICAIPROCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancellation is matched by userState. Pass a distinct userState when starting a call
        ''' that may need to be cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which matches pending calls by userState. When a matched
            ' call then completes as cancelled, reading Result on its args throws instead of
            ' returning a string.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Null or empty returns False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes this constructor throw, so Url must be
            ' absolute.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' When no port is written, Port gives the scheme's default, so a plain http address on
            ' localhost yields 80 and fails this test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries one operation's string result together with its error, cancellation flag and
    ''' userState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerartimbreCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw reply parts. Only the first is exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the completion methods above, can build
        ''' instances. The base constructor stores the error, cancellation flag and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled, so check Error and Cancelled
                ' before reading Result. On failure the results array may be empty or absent.
                Me.RaiseExceptionIfNecessary
                ' results(0) is the same single return part that the blocking Generartimbre casts.
                ' A reply of another type throws InvalidCastException here too.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as GenerartimbreCompletedEventArgs, for fnIniciaSesion. Result throws when Error
    ''' is set or Cancelled is true, and otherwise returns the first reply part as a string.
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
    ''' Same shape again, for fnListaDePreciosWS. Although the call sends no arguments, Result still
    ''' reads the first reply part and follows the same error and cancellation rules.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fnListaDePreciosWSCompletedEventArgs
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
    ''' Same shape, for fnVerificaTimbres. Result gives the reply string only after the error and
    ''' cancellation checks pass.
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
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape, for fnVersionSICAI. A handler should check Error and Cancelled before reading
    ''' Result, since Result throws in either case.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fnVersionSICAICompletedEventArgs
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
    ''' Same shape, for fnSolicitaSICAIPRO, the last of the six args classes. Each one keeps its own
    ''' results field and Result property, so a change to the reply type must be repeated in every
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class fnSolicitaSICAIPROCompletedEventArgs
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
