' SOAP client for a remote service with five operations: EnviarXmlCancelacionCFDIUsr,
' ConsultaCancelacionCFDIUsr, TimbradoCFDStr, TimbradoCFDStrXML and GetEstatuUser, each taking a
' user and password and returning a single string. Each operation has a blocking function that
' calls Invoke and casts the first result to String. It also has a pair of async overloads that
' call InvokeAsync with a callback created on first use. That callback raises the matching
' Completed event carrying a typed EventArgs whose Result rethrows any failure. Url and
' UseDefaultCredentials are shadowed and share a flag, so default credentials switched on by the
' constructor for a localhost endpoint are dropped again when the URL moves to a non-local host.
Namespace WSTimbrado
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TimbradoCFDServiceExternalSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoCFDServiceExternal
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback for async EnviarXmlCancelacionCFDIUsr completions; it stays Nothing until the
        ''' first async call, which creates it, and later calls reuse the same delegate.
        ''' </summary>
        Private EnviarXmlCancelacionCFDIUsrOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy callback pattern for ConsultaCancelacionCFDIUsr; the following three fields do
        ''' the same for their own operations.
        ''' </summary>
        Private ConsultaCancelacionCFDIUsrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TimbradoCFDStrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TimbradoCFDStrXMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEstatuUserOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the default credentials in effect are the ones the constructor chose
        ''' for a localhost URL. Any write through the UseDefaultCredentials property sets it to
        ''' True. Once it is True, the Url setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings and is assigned through the shadowed
            ' Url setter, which changes credentials only when the previous URL was a local one.
            Me.Url = My.MySettings.Default.TimbradoPrivovan_WSTimbrado_TimbradoCFDServiceExternal
            ' A host equal to localhost on port 1024 or higher counts as local. For example, port
            ' 8080 gives True, while port 80 or a numeric loopback address gives False.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which marks the flag True, so the next
                ' statement must come after it to put the flag back to False and mark the choice
                ' as the constructor's.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is treated as explicit, so later Url changes
                ' never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows only takes effect when the object is used through this class type. A caller
        ''' holding it as the base protocol type sets the base Url directly and skips the
        ''' credentials check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, the caller never set
                ' credentials, and the new URL is not local. Example: after the constructor
                ' enables credentials for localhost:8080, assigning a remote URL turns them off,
                ' while assigning another localhost URL on a high port keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to the base property directly, so the flag stays False and does
                    ' not look like a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored last so that IsLocalFileSystemWebService above still sees the
                ' previous value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any outside assignment is recorded as explicit and is never overridden
        ''' by a later Url change.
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
        
        '''<remarks/>
        Public Event EnviarXmlCancelacionCFDIUsrCompleted As EnviarXmlCancelacionCFDIUsrCompletedEventHandler
        
        '''<remarks/>
        Public Event ConsultaCancelacionCFDIUsrCompleted As ConsultaCancelacionCFDIUsrCompletedEventHandler
        
        '''<remarks/>
        Public Event TimbradoCFDStrCompleted As TimbradoCFDStrCompletedEventHandler
        
        '''<remarks/>
        Public Event TimbradoCFDStrXMLCompleted As TimbradoCFDStrXMLCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEstatuUserCompleted As GetEstatuUserCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EnviarXmlCancelacionCFDIUsr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnviarXmlCancelacionCFDIUsr(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal xmlCancelacion() As Byte, ByVal strUser As String, ByVal strPwd As String) As String
            ' Invoke finds this proxy method by the name string, so the string must match the
            ' method's name. Arguments are serialized in array order as wrapped literal elements,
            ' with the byte array sent as base64. The call blocks until the reply arrives, and
            ' results(0) holds the single return value. SOAP faults and transport errors surface
            ' as exceptions thrown from Invoke.
            Dim results() As Object = Me.Invoke("EnviarXmlCancelacionCFDIUsr", New Object() {xmlCancelacion, strUser, strPwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EnviarXmlCancelacionCFDIUsrAsync(ByVal xmlCancelacion() As Byte, ByVal strUser As String, ByVal strPwd As String)
            ' Passes Nothing as userState, so the completion cannot be matched to a caller token
            ' or cancelled individually through CancelAsync.
            Me.EnviarXmlCancelacionCFDIUsrAsync(xmlCancelacion, strUser, strPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EnviarXmlCancelacionCFDIUsrAsync(ByVal xmlCancelacion() As Byte, ByVal strUser As String, ByVal strPwd As String, ByVal userState As Object)
            ' The delegate is created once and then reused for every later async call of this
            ' operation.
            If (Me.EnviarXmlCancelacionCFDIUsrOperationCompleted Is Nothing) Then
                Me.EnviarXmlCancelacionCFDIUsrOperationCompleted = AddressOf Me.OnEnviarXmlCancelacionCFDIUsrOperationCompleted
            End If
            ' Returns at once. The callback is posted through the async operation captured at call
            ' time, so when the call starts on a thread with a synchronization context (such as a
            ' UI thread) the Completed event is raised back on that thread.
            Me.InvokeAsync("EnviarXmlCancelacionCFDIUsr", New Object() {xmlCancelacion, strUser, strPwd}, Me.EnviarXmlCancelacionCFDIUsrOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call finishes. It copies Results, Error, Cancelled and UserState
        ''' into the typed EventArgs.
        ''' </summary>
        Private Sub OnEnviarXmlCancelacionCFDIUsrOperationCompleted(ByVal arg As Object)
            ' With no subscribers nothing is raised, so the result and any error of that call are
            ' silently discarded.
            If (Not (Me.EnviarXmlCancelacionCFDIUsrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnviarXmlCancelacionCFDIUsrCompleted(Me, New EnviarXmlCancelacionCFDIUsrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultaCancelacionCFDIUsr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaCancelacionCFDIUsr(ByVal UUIDs() As String, ByVal strUser As String, ByVal strPwd As String) As String
            ' The UUIDs array is serialized as a sequence of string elements. The reply comes back
            ' as one string, and this method does not parse it.
            Dim results() As Object = Me.Invoke("ConsultaCancelacionCFDIUsr", New Object() {UUIDs, strUser, strPwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ConsultaCancelacionCFDIUsrAsync(ByVal UUIDs() As String, ByVal strUser As String, ByVal strPwd As String)
            Me.ConsultaCancelacionCFDIUsrAsync(UUIDs, strUser, strPwd, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConsultaCancelacionCFDIUsrAsync(ByVal UUIDs() As String, ByVal strUser As String, ByVal strPwd As String, ByVal userState As Object)
            If (Me.ConsultaCancelacionCFDIUsrOperationCompleted Is Nothing) Then
                Me.ConsultaCancelacionCFDIUsrOperationCompleted = AddressOf Me.OnConsultaCancelacionCFDIUsrOperationCompleted
            End If
            ' Same lazy-callback and dispatch flow as the cancellation upload, differing only in
            ' operation name and arguments.
            Me.InvokeAsync("ConsultaCancelacionCFDIUsr", New Object() {UUIDs, strUser, strPwd}, Me.ConsultaCancelacionCFDIUsrOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaCancelacionCFDIUsrOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaCancelacionCFDIUsrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaCancelacionCFDIUsrCompleted(Me, New ConsultaCancelacionCFDIUsrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbradoCFDStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbradoCFDStr(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String) As String
            ' strXML travels as string content, so any XML it holds is escaped as text rather than
            ' embedded as nested elements.
            Dim results() As Object = Me.Invoke("TimbradoCFDStr", New Object() {strXML, strUser, strPass})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TimbradoCFDStrAsync(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String)
            Me.TimbradoCFDStrAsync(strXML, strUser, strPass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TimbradoCFDStrAsync(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String, ByVal userState As Object)
            If (Me.TimbradoCFDStrOperationCompleted Is Nothing) Then
                Me.TimbradoCFDStrOperationCompleted = AddressOf Me.OnTimbradoCFDStrOperationCompleted
            End If
            ' Arguments must keep the order strXML, strUser, strPass to match the wrapped request
            ' element order.
            Me.InvokeAsync("TimbradoCFDStr", New Object() {strXML, strUser, strPass}, Me.TimbradoCFDStrOperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbradoCFDStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbradoCFDStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TimbradoCFDStrCompleted(Me, New TimbradoCFDStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TimbradoCFDStrXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimbradoCFDStrXML(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String) As String
            ' Identical signature to TimbradoCFDStr; only the SOAP action and operation name sent
            ' to the server differ.
            Dim results() As Object = Me.Invoke("TimbradoCFDStrXML", New Object() {strXML, strUser, strPass})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TimbradoCFDStrXMLAsync(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String)
            Me.TimbradoCFDStrXMLAsync(strXML, strUser, strPass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TimbradoCFDStrXMLAsync(ByVal strXML As String, ByVal strUser As String, ByVal strPass As String, ByVal userState As Object)
            If (Me.TimbradoCFDStrXMLOperationCompleted Is Nothing) Then
                Me.TimbradoCFDStrXMLOperationCompleted = AddressOf Me.OnTimbradoCFDStrXMLOperationCompleted
            End If
            Me.InvokeAsync("TimbradoCFDStrXML", New Object() {strXML, strUser, strPass}, Me.TimbradoCFDStrXMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnTimbradoCFDStrXMLOperationCompleted(ByVal arg As Object)
            If (Not (Me.TimbradoCFDStrXMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TimbradoCFDStrXMLCompleted(Me, New TimbradoCFDStrXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetEstatuUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEstatuUser(ByVal strUser As String, ByVal strPass As String) As String
            ' Only two arguments: this operation sends credentials without any document.
            Dim results() As Object = Me.Invoke("GetEstatuUser", New Object() {strUser, strPass})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEstatuUserAsync(ByVal strUser As String, ByVal strPass As String)
            Me.GetEstatuUserAsync(strUser, strPass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEstatuUserAsync(ByVal strUser As String, ByVal strPass As String, ByVal userState As Object)
            If (Me.GetEstatuUserOperationCompleted Is Nothing) Then
                Me.GetEstatuUserOperationCompleted = AddressOf Me.OnGetEstatuUserOperationCompleted
            End If
            ' As with the other async overloads, completion is reported only through
            ' GetEstatuUserCompleted.
            Me.InvokeAsync("GetEstatuUser", New Object() {strUser, strPass}, Me.GetEstatuUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEstatuUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEstatuUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEstatuUserCompleted(Me, New GetEstatuUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels a pending async call started with the same userState. Its Completed event
            ' then reports Cancelled, and reading Result throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local for the default-credentials rule used by the
        ''' constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or empty input returns False before any Uri is built, so an unset URL is
            ' never treated as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string, so
            ' a bad configured URL fails here during construction.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests are needed. Host comparison ignores case, so LOCALHOST matches, but a
            ' numeric loopback address does not; a port below 1024, such as the default 80, also
            ' returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EnviarXmlCancelacionCFDIUsrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values from the SOAP reply; on success, element zero holds the string result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as passed in and read only when Result is accessed.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed (wrapping Error in a TargetInvocationException) or was
                ' cancelled (InvalidOperationException). Handlers should check Error and Cancelled
                ' before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaCancelacionCFDIUsrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same result holder as the cancellation-upload args, for ConsultaCancelacionCFDIUsr.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result on a failed or cancelled query throws before results is indexed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TimbradoCFDStrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same pattern for TimbradoCFDStr completions.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TimbradoCFDStrXMLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same pattern for TimbradoCFDStrXML completions.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEstatuUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same pattern for GetEstatuUser completions.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Without this check, a failed call could leave results empty, and indexing it
                ' would throw an unrelated exception instead of the original error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub EnviarXmlCancelacionCFDIUsrCompletedEventHandler(ByVal sender As Object, ByVal e As EnviarXmlCancelacionCFDIUsrCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ConsultaCancelacionCFDIUsrCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaCancelacionCFDIUsrCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TimbradoCFDStrCompletedEventHandler(ByVal sender As Object, ByVal e As TimbradoCFDStrCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub TimbradoCFDStrXMLCompletedEventHandler(ByVal sender As Object, ByVal e As TimbradoCFDStrXMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetEstatuUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetEstatuUserCompletedEventArgs)
    
End Namespace
