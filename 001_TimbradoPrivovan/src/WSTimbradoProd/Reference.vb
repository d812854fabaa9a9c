' Provides a SOAP client for five remote operations, each available as a blocking call and as an
' event-based asynchronous call. Blocking calls pass their arguments, in parameter order, to
' Invoke and cast the first result to String. Async calls give the same arguments to InvokeAsync
' along with a per-operation callback that is created on first use. That callback wraps the
' outcome in an operation-specific event args class and raises the matching Completed event. The
' endpoint URL comes from application settings, and a shared flag records whether default
' credentials were chosen by the caller or switched on automatically for a localhost URL.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSTimbradoProd
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and namespace that every operation method below
    ''' refers to through its SoapDocumentMethod attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TimbradoCFDServiceExternalSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoCFDServiceExternal
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per operation; each stays Nothing until the first async call
        ''' of its operation creates it, and is then reused for every later call.
        ''' </summary>
        Private EnviarXmlCancelacionCFDIUsrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaCancelacionCFDIUsrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TimbradoCFDStrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TimbradoCFDStrXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEstatuUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the constructor found a
        ''' non-local URL; it is False only while default credentials were switched on automatically
        ''' for a localhost URL, which is the one case where the Url setter switches them back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below, not straight to the base
            ' property.
            Me.Url = My.MySettings.Default.TimbradoPrivovan_WSTimbradoProd_TimbradoCFDServiceExternal
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets the flag to True, so the next line
                ' must come after it to mark the choice as automatic; if the two lines were
                ' swapped, the flag would stay True and the Url setter would never revert the
                ' credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting URL counts as an explicit choice, so later Url changes
                ' never touch the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the check, because the check must read the
                ' old URL from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even one that repeats the current value, marks the choice as
                ' explicit, so the Url setter stops adjusting it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised by its private completion handler only when at least one handler is
        ''' attached; an async call made with no handler attached completes without notifying
        ''' anyone.
        ''' </summary>
        Public Event EnviarXmlCancelacionCFDIUsrCompleted As EnviarXmlCancelacionCFDIUsrCompletedEventHandler
        
        Public Event ConsultaCancelacionCFDIUsrCompleted As ConsultaCancelacionCFDIUsrCompletedEventHandler
        
        Public Event TimbradoCFDStrCompleted As TimbradoCFDStrCompletedEventHandler
        
        Public Event TimbradoCFDStrXMLCompleted As TimbradoCFDStrXMLCompletedEventHandler
        
        Public Event GetEstatuUserCompleted As GetEstatuUserCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and the wrapped, literal style set here tell Invoke how to frame the
        ''' request; the byte array is sent as base64 text because of the XmlElement attribute on
        ''' the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EnviarXmlCancelacionCFDIUsr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnviarXmlCancelacionCFDIUsr(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal xmlCancelacion() As Byte, ByVal strUser As String, ByVal strPwd As String) As String
            ' Invoke finds the operation by this method's name, so the array must list the
            ' arguments in parameter order; it blocks until the reply arrives and throws on a SOAP
            ' fault or a transport error, and results(0) holds the single string returned.
            Dim results() As Object = Me.Invoke("EnviarXmlCancelacionCFDIUsr", New Object() {xmlCancelacion, strUser, strPwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EnviarXmlCancelacionCFDIUsrAsync(ByVal xmlCancelacion() As Byte, ByVal strUser As String, ByVal strPwd As String)
            Me.EnviarXmlCancelacionCFDIUsrAsync(xmlCancelacion, strUser, strPwd, Nothing)
        End Sub
        
        Public Overloads Sub EnviarXmlCancelacionCFDIUsrAsync(ByVal xmlCancelacion() As Byte, ByVal strUser As String, ByVal strPwd As String, ByVal userState As Object)
            ' The delegate is created only once and cached, so repeated async calls do not
            ' allocate a new one each time.
            If (Me.EnviarXmlCancelacionCFDIUsrOperationCompleted Is Nothing) Then
                Me.EnviarXmlCancelacionCFDIUsrOperationCompleted = AddressOf Me.OnEnviarXmlCancelacionCFDIUsrOperationCompleted
            End If
            ' userState is passed through unchanged and comes back in the event args; it is also
            ' the key that CancelAsync uses to pick out this call.
            Me.InvokeAsync("EnviarXmlCancelacionCFDIUsr", New Object() {xmlCancelacion, strUser, strPwd}, Me.EnviarXmlCancelacionCFDIUsrOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnviarXmlCancelacionCFDIUsrOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the outcome is dropped without being wrapped.
            If (Not (Me.EnviarXmlCancelacionCFDIUsrCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs that InvokeAsync gives its callback; its
                ' Results array is handed over as is and is cast to String only when a handler
                ' reads Result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnviarXmlCancelacionCFDIUsrCompleted(Me, New EnviarXmlCancelacionCFDIUsrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultaCancelacionCFDIUsr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaCancelacionCFDIUsr(ByVal UUIDs() As String, ByVal strUser As String, ByVal strPwd As String) As String
            ' UUIDs is sent as a string array in the order given; an empty array is still sent as
            ' an element with no items.
            Dim results() As Object = Me.Invoke("ConsultaCancelacionCFDIUsr", New Object() {UUIDs, strUser, strPwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsultaCancelacionCFDIUsrAsync(ByVal UUIDs() As String, ByVal strUser As String, ByVal strPwd As String)
            Me.ConsultaCancelacionCFDIUsrAsync(UUIDs, strUser, strPwd, Nothing)
        End Sub
        
        Public Overloads Sub ConsultaCancelacionCFDIUsrAsync(ByVal UUIDs() As String, ByVal strUser As String, ByVal strPwd As String, ByVal userState As Object)
            If (Me.ConsultaCancelacionCFDIUsrOperationCompleted Is Nothing) Then
                ' Same lazy caching as the cancellation callback above, but kept in its own field
                ' so that each operation raises only its own event.
                Me.ConsultaCancelacionCFDIUsrOperationCompleted = AddressOf Me.OnConsultaCancelacionCFDIUsrOperationCompleted
            End If
            Me.InvokeAsync("ConsultaCancelacionCFDIUsr", New Object() {UUIDs, strUser, strPwd}, Me.ConsultaCancelacionCFDIUsrOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaCancelacionCFDIUsrOperationCompleted(ByVal arg As Object)
            ' Even when the call failed or was cancelled, the handler still receives the event;
            ' the error is exposed through the args rather than thrown here.
            If (Not (Me.ConsultaCancelacionCFDIUsrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaCancelacionCFDIUsrCompleted(Me, New ConsultaCancelacionCFDIUsrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbradoCFDStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbradoCFDStr(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String) As String
            ' Invoke sends strXML as a plain string element, so it is escaped as text rather than
            ' embedded as XML nodes.
            Dim results() As Object = Me.Invoke("TimbradoCFDStr", New Object() {strXML, strUser, strPass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TimbradoCFDStrAsync(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String)
            Me.TimbradoCFDStrAsync(strXML, strUser, strPass, Nothing)
        End Sub
        
        Public Overloads Sub TimbradoCFDStrAsync(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String, ByVal userState As Object)
            If (Me.TimbradoCFDStrOperationCompleted Is Nothing) Then
                Me.TimbradoCFDStrOperationCompleted = AddressOf Me.OnTimbradoCFDStrOperationCompleted
            End If
            ' Several TimbradoCFDStr calls may be pending at once; their completions are told
            ' apart only by the userState each one was started with.
            Me.InvokeAsync("TimbradoCFDStr", New Object() {strXML, strUser, strPass}, Me.TimbradoCFDStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbradoCFDStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbradoCFDStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object holds the result array rather than copying it out, and it defers
                ' any error until Result is read.
                RaiseEvent TimbradoCFDStrCompleted(Me, New TimbradoCFDStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbradoCFDStrXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbradoCFDStrXML(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String) As String
            ' Takes the same three strings as TimbradoCFDStr and differs only in the operation
            ' name and SOAP action sent.
            Dim results() As Object = Me.Invoke("TimbradoCFDStrXML", New Object() {strXML, strUser, strPass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TimbradoCFDStrXMLAsync(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String)
            Me.TimbradoCFDStrXMLAsync(strXML, strUser, strPass, Nothing)
        End Sub
        
        Public Overloads Sub TimbradoCFDStrXMLAsync(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String, ByVal userState As Object)
            If (Me.TimbradoCFDStrXMLOperationCompleted Is Nothing) Then
                Me.TimbradoCFDStrXMLOperationCompleted = AddressOf Me.OnTimbradoCFDStrXMLOperationCompleted
            End If
            ' This call shares the cancellation and completion machinery of the base class with
            ' the other operations, and each one is tracked by its userState.
            Me.InvokeAsync("TimbradoCFDStrXML", New Object() {strXML, strUser, strPass}, Me.TimbradoCFDStrXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbradoCFDStrXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbradoCFDStrXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TimbradoCFDStrXMLCompleted(Me, New TimbradoCFDStrXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetEstatuUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEstatuUser(ByVal strUser As String, ByVal strPass As String) As String
            ' This operation takes only two arguments, so its array has two entries, in the same
            ' order as the parameters.
            Dim results() As Object = Me.Invoke("GetEstatuUser", New Object() {strUser, strPass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEstatuUserAsync(ByVal strUser As String, ByVal strPass As String)
            Me.GetEstatuUserAsync(strUser, strPass, Nothing)
        End Sub
        
        Public Overloads Sub GetEstatuUserAsync(ByVal strUser As String, ByVal strPass As String, ByVal userState As Object)
            If (Me.GetEstatuUserOperationCompleted Is Nothing) Then
                Me.GetEstatuUserOperationCompleted = AddressOf Me.OnGetEstatuUserOperationCompleted
            End If
            ' The callback field ties this call's completion to GetEstatuUserCompleted alone.
            Me.InvokeAsync("GetEstatuUser", New Object() {strUser, strPass}, Me.GetEstatuUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEstatuUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEstatuUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object passes Error, Cancelled and UserState to the base class and
                ' keeps Results for its Result property.
                RaiseEvent GetEstatuUserCompleted(Me, New GetEstatuUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending async call that was started with
        ''' the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is localhost, compared without regard
        ''' to case, and whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw a UriFormatException,
            ' which reaches whoever assigned Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one async cancellation call; the error, the cancel flag and userState
    ''' live in the base class, and the raw result array lives here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EnviarXmlCancelacionCFDIUsrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws an InvalidOperationException if the call was
                ' cancelled, or a TargetInvocationException wrapping Error if it failed, so
                ' results(0) is read only after success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaCancelacionCFDIUsrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Like the other args classes, Result is evaluated on every read rather than cached, so
        ''' each read of a failed call throws again.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TimbradoCFDStrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A successful call has exactly one result, the operation's return string, at
                ' index 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TimbradoCFDStrXMLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast fails only if the response held something other than a string, which
                ' the String return type of the operation rules out.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEstatuUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The same guarded read as in the other args classes: checking Error or Cancelled
                ' first avoids the exception.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
