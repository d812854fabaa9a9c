' Wraps five operations of a SOAP service behind ordinary method calls. Each operation has a
' blocking form, which calls Invoke and returns slot 0 of the reply. It also has an event-based
' form, which calls InvokeAsync with a cached completion callback; that callback then raises the
' matching Completed event with a typed args object. The constructor reads the endpoint address
' from application settings. Url and UseDefaultCredentials are shadowed so that the process's
' default credentials are switched on only for a local endpoint, and switched off again when the
' address moves to a remote host, unless the caller set them.
Option Strict On
Option Explicit On


Namespace timbradoP
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TimbradoServicePortBinding", [Namespace]:="http://fenbevel.com")>  _
    Public Class TimbradoServiceService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback per operation. Each is created on the first asynchronous call of that
        ''' operation and reused afterwards.
        ''' </summary>
        Private cancelacionAcuseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelacionAcuseXmlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cancelacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pideConfirmacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private timbradoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller chose UseDefaultCredentials. While it is False, moving Url
        ''' from a local to a remote address turns default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The address comes from application settings, so the endpoint can be changed in
            ' configuration. Assigning through Me.Url runs the shadowed setter's check below.
            Me.Url = My.MySettings.Default.TimbradoFenbevel_timbradoP_TimbradoServiceService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' The setter called on the previous line marked the choice as explicit. Resetting
                ' the mark here records it as automatic, so a later Url change to a remote host
                ' can undo it; swapping these two lines would lose that.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is True from the start, so the Url setter
                ' never changes credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. The credential check runs only when the setter is reached
        ''' through a reference typed as this class; a base-typed reference sets the address
        ''' directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, the credential
                ' choice is automatic, and the new address is not local. Example: moving from
                ' localhost port 8080 to a remote host turns default credentials off, while moving
                ' to localhost port 9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Goes through MyBase so the explicit-choice flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored only after the check, because the check must read the old
                ' value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, marks the choice explicit and stops
                ' the Url setter from changing it later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event cancelacionAcuseCompleted As cancelacionAcuseCompletedEventHandler
        
        '''<remarks/>
        Public Event cancelacionAcuseXmlCompleted As cancelacionAcuseXmlCompletedEventHandler
        
        '''<remarks/>
        Public Event cancelacionCompleted As cancelacionCompletedEventHandler
        
        '''<remarks/>
        Public Event pideConfirmacionCompleted As pideConfirmacionCompletedEventHandler
        
        '''<remarks/>
        Public Event timbradoCompleted As timbradoCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelacionAcuse(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As solCancelacion, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' Invoke finds this method by the name string, so the string must match the method
            ' name. The array order must match the parameter list, because the values are
            ' serialized as a wrapped document-literal request. A SOAP fault comes back as an
            ' exception thrown from Invoke.
            Dim results() As Object = Me.Invoke("cancelacionAcuse", New Object() {solicitud, usuario, clave})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub cancelacionAcuseAsync(ByVal solicitud As solCancelacion, ByVal usuario As String, ByVal clave As String)
            ' Passes Nothing as userState, so Completed events from these calls carry no caller
            ' state to tell them apart.
            Me.cancelacionAcuseAsync(solicitud, usuario, clave, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub cancelacionAcuseAsync(ByVal solicitud As solCancelacion, ByVal usuario As String, ByVal clave As String, ByVal userState As Object)
            If (Me.cancelacionAcuseOperationCompleted Is Nothing) Then
                Me.cancelacionAcuseOperationCompleted = AddressOf Me.OncancelacionAcuseOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply, fault or cancellation arrives, the
            ' cached callback receives an InvokeCompletedEventArgs holding the results, error and
            ' userState.
            Me.InvokeAsync("cancelacionAcuse", New Object() {solicitud, usuario, clave}, Me.cancelacionAcuseOperationCompleted, userState)
        End Sub
        
        Private Sub OncancelacionAcuseOperationCompleted(ByVal arg As Object)
            ' The implicit backing field of the event is Nothing when no handler is attached; in
            ' that case the completion is discarded without being read.
            If (Not (Me.cancelacionAcuseCompletedEvent) Is Nothing) Then
                ' The base class passes the args typed as Object; Option Strict requires this
                ' explicit cast.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array and Error. Any error surfaces only
                ' when a handler reads Result.
                RaiseEvent cancelacionAcuseCompleted(Me, New cancelacionAcuseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelacionAcuseXml(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' Unlike cancelacionAcuse, the request is a String, so the caller supplies it as text
            ' that is sent as one element value.
            Dim results() As Object = Me.Invoke("cancelacionAcuseXml", New Object() {solicitud, usuario, clave})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub cancelacionAcuseXmlAsync(ByVal solicitud As String, ByVal usuario As String, ByVal clave As String)
            Me.cancelacionAcuseXmlAsync(solicitud, usuario, clave, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub cancelacionAcuseXmlAsync(ByVal solicitud As String, ByVal usuario As String, ByVal clave As String, ByVal userState As Object)
            If (Me.cancelacionAcuseXmlOperationCompleted Is Nothing) Then
                Me.cancelacionAcuseXmlOperationCompleted = AddressOf Me.OncancelacionAcuseXmlOperationCompleted
            End If
            ' The operation name here must match the blocking method's name for the SOAP layer to
            ' find its parameter metadata.
            Me.InvokeAsync("cancelacionAcuseXml", New Object() {solicitud, usuario, clave}, Me.cancelacionAcuseXmlOperationCompleted, userState)
        End Sub
        
        Private Sub OncancelacionAcuseXmlOperationCompleted(ByVal arg As Object)
            If (Not (Me.cancelacionAcuseXmlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Same pattern as the other completion handlers: nothing is raised without a
                ' subscriber.
                RaiseEvent cancelacionAcuseXmlCompleted(Me, New cancelacionAcuseXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal solicitud As solCancelacion, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' Takes the same arguments as cancelacionAcuse; only the operation name sent to the
            ' service differs.
            Dim results() As Object = Me.Invoke("cancelacion", New Object() {solicitud, usuario, clave})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub cancelacionAsync(ByVal solicitud As solCancelacion, ByVal usuario As String, ByVal clave As String)
            Me.cancelacionAsync(solicitud, usuario, clave, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub cancelacionAsync(ByVal solicitud As solCancelacion, ByVal usuario As String, ByVal clave As String, ByVal userState As Object)
            If (Me.cancelacionOperationCompleted Is Nothing) Then
                Me.cancelacionOperationCompleted = AddressOf Me.OncancelacionOperationCompleted
            End If
            ' Each operation has its own callback field, so completions of cancelacion never raise
            ' another operation's event.
            Me.InvokeAsync("cancelacion", New Object() {solicitud, usuario, clave}, Me.cancelacionOperationCompleted, userState)
        End Sub
        
        Private Sub OncancelacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.cancelacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cancelacionCompleted(Me, New cancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pideConfirmacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rfcEmisor As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rfcReceptor As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal monto As Double, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoCambio As Double) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            ' Six arguments in this order. monto and tipoCambio are Doubles, so amounts travel as
            ' binary floating-point values, not exact decimals.
            Dim results() As Object = Me.Invoke("pideConfirmacion", New Object() {usuario, clave, rfcEmisor, rfcReceptor, monto, tipoCambio})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub pideConfirmacionAsync(ByVal usuario As String, ByVal clave As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal monto As Double, ByVal tipoCambio As Double)
            Me.pideConfirmacionAsync(usuario, clave, rfcEmisor, rfcReceptor, monto, tipoCambio, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub pideConfirmacionAsync(ByVal usuario As String, ByVal clave As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal monto As Double, ByVal tipoCambio As Double, ByVal userState As Object)
            If (Me.pideConfirmacionOperationCompleted Is Nothing) Then
                Me.pideConfirmacionOperationCompleted = AddressOf Me.OnpideConfirmacionOperationCompleted
            End If
            ' This array must list the values in the same order as the pideConfirmacion
            ' parameters; otherwise values would be sent under the wrong element names.
            Me.InvokeAsync("pideConfirmacion", New Object() {usuario, clave, rfcEmisor, rfcReceptor, monto, tipoCambio}, Me.pideConfirmacionOperationCompleted, userState)
        End Sub
        
        Private Sub OnpideConfirmacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.pideConfirmacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result on these args returns the reply's single string, after the same failure
                ' check.
                RaiseEvent pideConfirmacionCompleted(Me, New pideConfirmacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://fenbevel.com", ResponseNamespace:="http://fenbevel.com", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function timbrado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cfdi As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal usuario As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal clave As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> resultado
            ' The reply is read into a resultado object. Any of its strings whose element the
            ' reply leaves out stays Nothing.
            Dim results() As Object = Me.Invoke("timbrado", New Object() {cfdi, usuario, clave})
            Return CType(results(0),resultado)
        End Function
        
        '''<remarks/>
        Public Overloads Sub timbradoAsync(ByVal cfdi As String, ByVal usuario As String, ByVal clave As String)
            Me.timbradoAsync(cfdi, usuario, clave, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub timbradoAsync(ByVal cfdi As String, ByVal usuario As String, ByVal clave As String, ByVal userState As Object)
            If (Me.timbradoOperationCompleted Is Nothing) Then
                Me.timbradoOperationCompleted = AddressOf Me.OntimbradoOperationCompleted
            End If
            ' The same userState can be passed to CancelAsync to abandon this call.
            Me.InvokeAsync("timbrado", New Object() {cfdi, usuario, clave}, Me.timbradoOperationCompleted, userState)
        End Sub
        
        Private Sub OntimbradoOperationCompleted(ByVal arg As Object)
            If (Not (Me.timbradoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args return resultado from Result, not a String.
                RaiseEvent timbradoCompleted(Me, New timbradoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call started with this userState. Its Completed
            ' event then reports Cancelled, and reading Result throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' A Nothing address counts as not local and skips the Uri parse.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address, so such a
            ' value makes the constructor or the Url setter throw.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fenbevel.com")>  _
    Partial Public Class solCancelacion
        
        ''' <summary>
        ''' Cancellation request for this client's cancelacion and cancelacionAcuse: certificate,
        ''' private key and password strings plus uuid entries. Unlike solCancelacion33 in
        ''' cancelacionesT, it has no RFC or totals fields.
        ''' </summary>
        Private certificadoField As String
        
        Private llavePrivadaField As String
        
        Private passwordField As String
        
        ''' <summary>
        ''' Each uuid is its own element, and Nothing entries are sent as nil so their positions are
        ''' kept.
        ''' </summary>
        Private uuidField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certificado() As String
            Get
                Return Me.certificadoField
            End Get
            Set
                Me.certificadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property llavePrivada() As String
            Get
                Return Me.llavePrivadaField
            End Get
            Set
                Me.llavePrivadaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("uuid", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property uuid() As String()
            Get
                Return Me.uuidField
            End Get
            Set
                Me.uuidField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fenbevel.com")>  _
    Partial Public Class resultado
        
        ''' <summary>
        ''' Reply of timbrado. The three strings are filled only from the elements present in the
        ''' reply; this client does not inspect or check them.
        ''' </summary>
        Private codigoField As String
        
        Private statusField As String
        
        Private timbreField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property timbre() As String
            Get
                Return Me.timbreField
            End Get
            Set
                Me.timbreField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelacionAcuseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of one cancelacionAcuse asynchronous call, as handed over by the completion
        ''' handler.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so handlers should check Error or
                ' Cancelled first if they want to avoid the exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelacionAcuseXmlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same structure as cancelacionAcuseCompletedEventArgs, built only by the
        ''' cancelacionAcuseXml completion handler.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cancelacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Built only by the cancelacion completion handler from the raw InvokeCompletedEventArgs
        ''' data.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pideConfirmacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Carries the single string returned by pideConfirmacion.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class timbradoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The only args type in this namespace whose Result is not a String.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As resultado
            Get
                ' Reading Result after a failure or cancellation throws rather than returning
                ' Nothing.
                Me.RaiseExceptionIfNecessary
                ' Returns the deserialized resultado from slot 0 by reference conversion.
                Return CType(Me.results(0),resultado)
            End Get
        End Property
    End Class
    
End Namespace
