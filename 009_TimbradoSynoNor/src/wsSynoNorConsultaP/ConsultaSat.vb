' Wraps a remote SOAP service as a client class with ten operations: five named ones plus a
' Test-prefixed twin of each. Each operation is offered as a blocking function and as a pair of
' ...Async subs. The blocking function passes its arguments to the inherited Invoke, which sends a
' document/literal wrapped request to the address in Url and returns the reply, cast to the
' operation's reply type. The async subs pass the same argument array to InvokeAsync along with a
' cached callback, which later raises the matching Completed event. The constructor, the Url
' setter and the UseDefaultCredentials setter share one flag, which decides whether default
' credentials are switched off when the address moves away from a local port.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSynoNorConsultaP
    
    ''' <summary>
    ''' The binding attribute ties every SoapDocumentMethod below to the ConsultaSatSoap binding.
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' Inheriting SoapHttpClientProtocol supplies Invoke, InvokeAsync, CancelAsync, timeouts and
    ''' credentials, so this class only maps operation names and argument order onto those calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ConsultaSatSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class ConsultaSat
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the callback for the async ConsultaCFDI path. It stays Nothing until the first
        ''' ConsultaCFDIAsync call and is then reused for every later call. Each of the nine
        ''' callback fields below follows the same pattern for its own operation.
        ''' </summary>
        Private ConsultaCFDIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestConsultaCFDIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListaCFDIRelacionadosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestListaCFDIRelacionadosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaCancelacionesPendientesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestConsultaCancelacionesPendientesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AceptaCancelacionesPendientesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestAceptaCancelacionesPendientesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RechazaCancelacionesPendientesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TestRechazaCancelacionesPendientesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when the caller has set UseDefaultCredentials, or when the starting address was not
        ''' local. While it is False, moving Url to a non-local address switches default credentials
        ''' off again. Only the constructor ever sets it to False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The order matters here: Url is assigned first, then the local-address test decides the
        ''' credential mode and the flag.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The settings value must parse as an absolute URI. IsLocalFileSystemWebService builds
            ' a System.Uri from it, and that throws for a malformed string, so a bad setting makes
            ' construction fail.
            Me.Url = My.MySettings.Default.TimbradoSynoNor_wsSynoNorConsultaP_ConsultaSat
            ' Example: a setting on localhost port 8080 takes this branch and turns default
            ' credentials on. The same host on port 80, or any other host name, goes to the Else
            ' branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property also sets
                ' useDefaultCredentialsSetExplicitly to True. That is why the next line must run
                ' after this one, to mark the choice as automatic.
                Me.UseDefaultCredentials = true
                ' False here lets a later change of Url to a non-local address undo the automatic
                ' default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local start counts as a caller decision, so later Url changes never touch
                ' UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url rather than overriding it. The credential rule applies only
        ''' when the client is used through a ConsultaSat reference; code that holds it as
        ''' SoapHttpClientProtocol sets the base property directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, default
                ' credentials were turned on automatically rather than by the caller, and the new
                ' address is not local. Example: built on localhost:8080, then Url set to another
                ' host, so credentials go back to False. Because AndAlso short-circuits, value is
                ' parsed only when the first two conditions hold, so a malformed value can throw
                ' here and leave Url unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the check, because the check reads the old address from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even one that repeats the current value, records the choice as explicit.
        ''' After that, the automatic reset in the Url setter is disabled for the rest of this
        ''' instance's life.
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
        ''' Raised when an InvokeAsync call started by ConsultaCFDIAsync finishes. It carries that
        ''' call's results, error, cancelled flag and userState. The callback is posted through the
        ''' synchronization context captured when the call started, so in a UI application the
        ''' handler runs on the UI thread. The nine events below follow the same contract for their
        ''' own operations.
        ''' </summary>
        Public Event ConsultaCFDICompleted As ConsultaCFDICompletedEventHandler
        
        Public Event TestConsultaCFDICompleted As TestConsultaCFDICompletedEventHandler
        
        Public Event ListaCFDIRelacionadosCompleted As ListaCFDIRelacionadosCompletedEventHandler
        
        Public Event TestListaCFDIRelacionadosCompleted As TestListaCFDIRelacionadosCompletedEventHandler
        
        Public Event ConsultaCancelacionesPendientesCompleted As ConsultaCancelacionesPendientesCompletedEventHandler
        
        Public Event TestConsultaCancelacionesPendientesCompleted As TestConsultaCancelacionesPendientesCompletedEventHandler
        
        Public Event AceptaCancelacionesPendientesCompleted As AceptaCancelacionesPendientesCompletedEventHandler
        
        Public Event TestAceptaCancelacionesPendientesCompleted As TestAceptaCancelacionesPendientesCompletedEventHandler
        
        Public Event RechazaCancelacionesPendientesCompleted As RechazaCancelacionesPendientesCompletedEventHandler
        
        Public Event TestRechazaCancelacionesPendientesCompleted As TestRechazaCancelacionesPendientesCompletedEventHandler
        
        ''' <summary>
        ''' The operation is document/literal wrapped. The six arguments become child elements of a
        ''' ConsultaCFDI wrapper element, named after the parameters, so renaming a parameter
        ''' changes the XML the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultaCFDI", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaCFDI(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCEmisor As String, ByVal RFCReceptor As String, ByVal Total As String) As RespuestaConsultaCFDI
            ' Invoke finds this method's SoapDocumentMethod attribute by the name passed here, so
            ' the string must stay equal to the function name. Entries in the array are matched to
            ' parameters by position. Transport errors and SOAP faults are thrown as exceptions
            ' rather than returned.
            Dim results() As Object = Me.Invoke("ConsultaCFDI", New Object() {Usuario, Password, UUID, RFCEmisor, RFCReceptor, Total})
            ' results(0) holds the deserialized return value. This method has no ByRef parameters,
            ' so it is the only entry used.
            Return CType(results(0),RespuestaConsultaCFDI)
        End Function
        
        ''' <summary>
        ''' Overload that passes Nothing as userState. Without a state object, several concurrent
        ''' calls cannot be told apart in the ConsultaCFDICompleted handler.
        ''' </summary>
        Public Overloads Sub ConsultaCFDIAsync(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCEmisor As String, ByVal RFCReceptor As String, ByVal Total As String)
            Me.ConsultaCFDIAsync(Usuario, Password, UUID, RFCEmisor, RFCReceptor, Total, Nothing)
        End Sub
        
        Public Overloads Sub ConsultaCFDIAsync(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCEmisor As String, ByVal RFCReceptor As String, ByVal Total As String, ByVal userState As Object)
            ' The callback is created on first use and kept in the field for every later call on
            ' this instance.
            If (Me.ConsultaCFDIOperationCompleted Is Nothing) Then
                Me.ConsultaCFDIOperationCompleted = AddressOf Me.OnConsultaCFDIOperationCompleted
            End If
            ' A non-null userState must be unique among this instance's pending calls; the base
            ' class rejects a duplicate while the first call is still outstanding. The sub returns
            ' as soon as the request has been started.
            Me.InvokeAsync("ConsultaCFDI", New Object() {Usuario, Password, UUID, RFCEmisor, RFCReceptor, Total}, Me.ConsultaCFDIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call finishes. The base class passes an InvokeCompletedEventArgs as
        ''' arg, which the cast below relies on.
        ''' </summary>
        Private Sub OnConsultaCFDIOperationCompleted(ByVal arg As Object)
            ' ConsultaCFDICompletedEvent is the hidden delegate field that VB creates for the
            ' event. When no handler is attached, the outcome is dropped, including any error.
            If (Not (Me.ConsultaCFDICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are handed on exactly as the base class reported
                ' them, so when Error is set, Results should not be relied on.
                RaiseEvent ConsultaCFDICompleted(Me, New ConsultaCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same inputs and returns the same reply type as ConsultaCFDI. Only the
        ''' operation name and SOAP action differ, so the service alone decides what the Test
        ''' variant does.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TestConsultaCFDI", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestConsultaCFDI(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCEmisor As String, ByVal RFCReceptor As String, ByVal Total As String) As RespuestaConsultaCFDI
            ' The name string must match TestConsultaCFDI exactly, or Invoke cannot find the
            ' method's SOAP settings.
            Dim results() As Object = Me.Invoke("TestConsultaCFDI", New Object() {Usuario, Password, UUID, RFCEmisor, RFCReceptor, Total})
            Return CType(results(0),RespuestaConsultaCFDI)
        End Function
        
        Public Overloads Sub TestConsultaCFDIAsync(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCEmisor As String, ByVal RFCReceptor As String, ByVal Total As String)
            Me.TestConsultaCFDIAsync(Usuario, Password, UUID, RFCEmisor, RFCReceptor, Total, Nothing)
        End Sub
        
        Public Overloads Sub TestConsultaCFDIAsync(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCEmisor As String, ByVal RFCReceptor As String, ByVal Total As String, ByVal userState As Object)
            If (Me.TestConsultaCFDIOperationCompleted Is Nothing) Then
                Me.TestConsultaCFDIOperationCompleted = AddressOf Me.OnTestConsultaCFDIOperationCompleted
            End If
            Me.InvokeAsync("TestConsultaCFDI", New Object() {Usuario, Password, UUID, RFCEmisor, RFCReceptor, Total}, Me.TestConsultaCFDIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same completion pattern as OnConsultaCFDIOperationCompleted, but it raises
        ''' TestConsultaCFDICompleted.
        ''' </summary>
        Private Sub OnTestConsultaCFDIOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestConsultaCFDICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestConsultaCFDICompleted(Me, New TestConsultaCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pfxBase64 and pfxPassword travel as plain string elements inside the request body, like
        ''' every other argument. Nothing on this side encodes or checks them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ListaCFDIRelacionados", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListaCFDIRelacionados(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCReceptor As String, ByVal pfxBase64 As String, ByVal pfxPassword As String) As RespuestaListaCFDIRelacionados
            Dim results() As Object = Me.Invoke("ListaCFDIRelacionados", New Object() {Usuario, Password, UUID, RFCReceptor, pfxBase64, pfxPassword})
            Return CType(results(0),RespuestaListaCFDIRelacionados)
        End Function
        
        Public Overloads Sub ListaCFDIRelacionadosAsync(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCReceptor As String, ByVal pfxBase64 As String, ByVal pfxPassword As String)
            Me.ListaCFDIRelacionadosAsync(Usuario, Password, UUID, RFCReceptor, pfxBase64, pfxPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument order here must stay the same as in ListaCFDIRelacionados, because both
        ''' feed the same positional parameter mapping.
        ''' </summary>
        Public Overloads Sub ListaCFDIRelacionadosAsync(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCReceptor As String, ByVal pfxBase64 As String, ByVal pfxPassword As String, ByVal userState As Object)
            If (Me.ListaCFDIRelacionadosOperationCompleted Is Nothing) Then
                Me.ListaCFDIRelacionadosOperationCompleted = AddressOf Me.OnListaCFDIRelacionadosOperationCompleted
            End If
            Me.InvokeAsync("ListaCFDIRelacionados", New Object() {Usuario, Password, UUID, RFCReceptor, pfxBase64, pfxPassword}, Me.ListaCFDIRelacionadosOperationCompleted, userState)
        End Sub
        
        Private Sub OnListaCFDIRelacionadosOperationCompleted(ByVal arg As Object)
            If (Not (Me.ListaCFDIRelacionadosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListaCFDIRelacionadosCompleted(Me, New ListaCFDIRelacionadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Test twin of ListaCFDIRelacionados, with the same six inputs and the same
        ''' RespuestaListaCFDIRelacionados reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TestListaCFDIRelacionados", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestListaCFDIRelacionados(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCReceptor As String, ByVal pfxBase64 As String, ByVal pfxPassword As String) As RespuestaListaCFDIRelacionados
            Dim results() As Object = Me.Invoke("TestListaCFDIRelacionados", New Object() {Usuario, Password, UUID, RFCReceptor, pfxBase64, pfxPassword})
            Return CType(results(0),RespuestaListaCFDIRelacionados)
        End Function
        
        Public Overloads Sub TestListaCFDIRelacionadosAsync(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCReceptor As String, ByVal pfxBase64 As String, ByVal pfxPassword As String)
            Me.TestListaCFDIRelacionadosAsync(Usuario, Password, UUID, RFCReceptor, pfxBase64, pfxPassword, Nothing)
        End Sub
        
        Public Overloads Sub TestListaCFDIRelacionadosAsync(ByVal Usuario As String, ByVal Password As String, ByVal UUID As String, ByVal RFCReceptor As String, ByVal pfxBase64 As String, ByVal pfxPassword As String, ByVal userState As Object)
            If (Me.TestListaCFDIRelacionadosOperationCompleted Is Nothing) Then
                Me.TestListaCFDIRelacionadosOperationCompleted = AddressOf Me.OnTestListaCFDIRelacionadosOperationCompleted
            End If
            Me.InvokeAsync("TestListaCFDIRelacionados", New Object() {Usuario, Password, UUID, RFCReceptor, pfxBase64, pfxPassword}, Me.TestListaCFDIRelacionadosOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestListaCFDIRelacionadosOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestListaCFDIRelacionadosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestListaCFDIRelacionadosCompleted(Me, New TestListaCFDIRelacionadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes three arguments only. The wrapper element holds Usuario, Password and RFCReceptor,
        ''' in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsultaCancelacionesPendientes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaCancelacionesPendientes(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String) As RespuestaConsultaCancelacionesPendientes
            Dim results() As Object = Me.Invoke("ConsultaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor})
            Return CType(results(0),RespuestaConsultaCancelacionesPendientes)
        End Function
        
        Public Overloads Sub ConsultaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String)
            Me.ConsultaCancelacionesPendientesAsync(Usuario, Password, RFCReceptor, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array has three entries, matching the three parameters of
        ''' ConsultaCancelacionesPendientes.
        ''' </summary>
        Public Overloads Sub ConsultaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal userState As Object)
            If (Me.ConsultaCancelacionesPendientesOperationCompleted Is Nothing) Then
                Me.ConsultaCancelacionesPendientesOperationCompleted = AddressOf Me.OnConsultaCancelacionesPendientesOperationCompleted
            End If
            Me.InvokeAsync("ConsultaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor}, Me.ConsultaCancelacionesPendientesOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsultaCancelacionesPendientesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaCancelacionesPendientesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaCancelacionesPendientesCompleted(Me, New ConsultaCancelacionesPendientesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Test twin of ConsultaCancelacionesPendientes, with the same inputs and reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TestConsultaCancelacionesPendientes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestConsultaCancelacionesPendientes(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String) As RespuestaConsultaCancelacionesPendientes
            Dim results() As Object = Me.Invoke("TestConsultaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor})
            Return CType(results(0),RespuestaConsultaCancelacionesPendientes)
        End Function
        
        Public Overloads Sub TestConsultaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String)
            Me.TestConsultaCancelacionesPendientesAsync(Usuario, Password, RFCReceptor, Nothing)
        End Sub
        
        Public Overloads Sub TestConsultaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal userState As Object)
            If (Me.TestConsultaCancelacionesPendientesOperationCompleted Is Nothing) Then
                Me.TestConsultaCancelacionesPendientesOperationCompleted = AddressOf Me.OnTestConsultaCancelacionesPendientesOperationCompleted
            End If
            Me.InvokeAsync("TestConsultaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor}, Me.TestConsultaCancelacionesPendientesOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestConsultaCancelacionesPendientesOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestConsultaCancelacionesPendientesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestConsultaCancelacionesPendientesCompleted(Me, New TestConsultaCancelacionesPendientesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ListaUUIDsAceptados is an array, so the serializer writes one child element per entry
        ''' inside its own wrapper element. This operation and RechazaCancelacionesPendientes share
        ''' the RespuestaCancelacionesPendientes reply type, unlike the consulta operation above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AceptaCancelacionesPendientes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AceptaCancelacionesPendientes(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsAceptados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String) As RespuestaCancelacionesPendientes
            Dim results() As Object = Me.Invoke("AceptaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor, ListaUUIDsAceptados, pfxBase64, pfxPassword})
            Return CType(results(0),RespuestaCancelacionesPendientes)
        End Function
        
        Public Overloads Sub AceptaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsAceptados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String)
            Me.AceptaCancelacionesPendientesAsync(Usuario, Password, RFCReceptor, ListaUUIDsAceptados, pfxBase64, pfxPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array is placed into the argument list as one object, in fourth position, and is not
        ''' expanded into separate arguments.
        ''' </summary>
        Public Overloads Sub AceptaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsAceptados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String, ByVal userState As Object)
            If (Me.AceptaCancelacionesPendientesOperationCompleted Is Nothing) Then
                Me.AceptaCancelacionesPendientesOperationCompleted = AddressOf Me.OnAceptaCancelacionesPendientesOperationCompleted
            End If
            Me.InvokeAsync("AceptaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor, ListaUUIDsAceptados, pfxBase64, pfxPassword}, Me.AceptaCancelacionesPendientesOperationCompleted, userState)
        End Sub
        
        Private Sub OnAceptaCancelacionesPendientesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AceptaCancelacionesPendientesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AceptaCancelacionesPendientesCompleted(Me, New AceptaCancelacionesPendientesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Test twin of AceptaCancelacionesPendientes, with the same six inputs and reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TestAceptaCancelacionesPendientes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestAceptaCancelacionesPendientes(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsAceptados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String) As RespuestaCancelacionesPendientes
            Dim results() As Object = Me.Invoke("TestAceptaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor, ListaUUIDsAceptados, pfxBase64, pfxPassword})
            Return CType(results(0),RespuestaCancelacionesPendientes)
        End Function
        
        Public Overloads Sub TestAceptaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsAceptados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String)
            Me.TestAceptaCancelacionesPendientesAsync(Usuario, Password, RFCReceptor, ListaUUIDsAceptados, pfxBase64, pfxPassword, Nothing)
        End Sub
        
        Public Overloads Sub TestAceptaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsAceptados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String, ByVal userState As Object)
            If (Me.TestAceptaCancelacionesPendientesOperationCompleted Is Nothing) Then
                Me.TestAceptaCancelacionesPendientesOperationCompleted = AddressOf Me.OnTestAceptaCancelacionesPendientesOperationCompleted
            End If
            Me.InvokeAsync("TestAceptaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor, ListaUUIDsAceptados, pfxBase64, pfxPassword}, Me.TestAceptaCancelacionesPendientesOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestAceptaCancelacionesPendientesOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestAceptaCancelacionesPendientesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestAceptaCancelacionesPendientesCompleted(Me, New TestAceptaCancelacionesPendientesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirror of AceptaCancelacionesPendientes, with ListaUUIDsRechazados in fourth position.
        ''' The request element name comes from this parameter name, so the two operations differ in
        ''' both SOAP action and element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RechazaCancelacionesPendientes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RechazaCancelacionesPendientes(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsRechazados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String) As RespuestaCancelacionesPendientes
            Dim results() As Object = Me.Invoke("RechazaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor, ListaUUIDsRechazados, pfxBase64, pfxPassword})
            Return CType(results(0),RespuestaCancelacionesPendientes)
        End Function
        
        Public Overloads Sub RechazaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsRechazados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String)
            Me.RechazaCancelacionesPendientesAsync(Usuario, Password, RFCReceptor, ListaUUIDsRechazados, pfxBase64, pfxPassword, Nothing)
        End Sub
        
        Public Overloads Sub RechazaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsRechazados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String, ByVal userState As Object)
            If (Me.RechazaCancelacionesPendientesOperationCompleted Is Nothing) Then
                Me.RechazaCancelacionesPendientesOperationCompleted = AddressOf Me.OnRechazaCancelacionesPendientesOperationCompleted
            End If
            Me.InvokeAsync("RechazaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor, ListaUUIDsRechazados, pfxBase64, pfxPassword}, Me.RechazaCancelacionesPendientesOperationCompleted, userState)
        End Sub
        
        Private Sub OnRechazaCancelacionesPendientesOperationCompleted(ByVal arg As Object)
            If (Not (Me.RechazaCancelacionesPendientesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RechazaCancelacionesPendientesCompleted(Me, New RechazaCancelacionesPendientesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Test twin of RechazaCancelacionesPendientes, with the same six inputs and reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TestRechazaCancelacionesPendientes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestRechazaCancelacionesPendientes(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsRechazados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String) As RespuestaCancelacionesPendientes
            Dim results() As Object = Me.Invoke("TestRechazaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor, ListaUUIDsRechazados, pfxBase64, pfxPassword})
            Return CType(results(0),RespuestaCancelacionesPendientes)
        End Function
        
        Public Overloads Sub TestRechazaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsRechazados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String)
            Me.TestRechazaCancelacionesPendientesAsync(Usuario, Password, RFCReceptor, ListaUUIDsRechazados, pfxBase64, pfxPassword, Nothing)
        End Sub
        
        Public Overloads Sub TestRechazaCancelacionesPendientesAsync(ByVal Usuario As String, ByVal Password As String, ByVal RFCReceptor As String, ByVal ListaUUIDsRechazados() As String, ByVal pfxBase64 As String, ByVal pfxPassword As String, ByVal userState As Object)
            If (Me.TestRechazaCancelacionesPendientesOperationCompleted Is Nothing) Then
                Me.TestRechazaCancelacionesPendientesOperationCompleted = AddressOf Me.OnTestRechazaCancelacionesPendientesOperationCompleted
            End If
            Me.InvokeAsync("TestRechazaCancelacionesPendientes", New Object() {Usuario, Password, RFCReceptor, ListaUUIDsRechazados, pfxBase64, pfxPassword}, Me.TestRechazaCancelacionesPendientesOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestRechazaCancelacionesPendientesOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestRechazaCancelacionesPendientesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestRechazaCancelacionesPendientesCompleted(Me, New TestRechazaCancelacionesPendientesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight to the base class, which cancels the outstanding async call that was
        ''' started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns False without parsing when url is Nothing, so the Uri constructor never
            ' receives Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for a relative or malformed address. That exception then
            ' surfaces from the constructor or from the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For a URI with no explicit port, Port reports the scheme's default, so http without
            ' a port gives 80 and fails the 1024 test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
