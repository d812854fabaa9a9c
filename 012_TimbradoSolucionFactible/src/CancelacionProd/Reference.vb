' Calls a remote SOAP cancellation service through WCF. The CancelacionPortType interface is the
' contract, and it gives each of its six operations a SOAP action and a reply action.
' CancelacionPortTypeClient implements that contract on top of ClientBase. Each operation has two
' overloads on the client. One takes and returns the wrapped request and response messages and
' forwards them to the base channel. The other takes plain arguments, fills a request object,
' calls the first overload through the interface and returns the response's return member. Every
' operation blocks until the service replies or a fault or communication exception is thrown.
Option Strict On
Option Explicit On

Namespace CancelacionProd
    
    ''' <summary>
    ''' The constructor chosen decides where the binding and address come from. ClientBase creates
    ''' the channel to the service the first time an operation touches MyBase.Channel, so a wrong
    ''' binding or address only shows up on that first call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CancelacionPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of TimbradoSolucionFactible.CancelacionProd.CancelacionPortType)
        Implements TimbradoSolucionFactible.CancelacionProd.CancelacionPortType
        
        ''' <summary>
        ''' Reads the binding and address from the application configuration, where the endpoint
        ''' must use the contract name CancelacionProd.CancelacionPortType. ClientBase throws if
        ''' configuration does not give exactly one such endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes both the binding and the address from the endpoint element with this name, so
        ''' several differently configured endpoints can exist side by side.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding of the named endpoint but replaces its configured address with the one
        ''' given. This lets one configuration entry reach another host.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but it accepts a prebuilt EndpointAddress instead of
        ''' parsing a URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all, because the caller supplies both the binding and the
        ''' address in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-level overload, kept out of IntelliSense by the Advanced browsable state. It is
        ''' the contract implementation and hands the wrapped request to the channel, which
        ''' serializes it, sends it and waits for the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getStatusCancelacionAsincrona(ByVal request As TimbradoSolucionFactible.CancelacionProd.getStatusCancelacionAsincronaRequest) As TimbradoSolucionFactible.CancelacionProd.getStatusCancelacionAsincronaResponse Implements TimbradoSolucionFactible.CancelacionProd.CancelacionPortType.getStatusCancelacionAsincrona
            Return MyBase.Channel.getStatusCancelacionAsincrona(request)
        End Function
        
        ''' <summary>
        ''' Copies the credentials, the transactionId and the optional key/value properties into a
        ''' request, so callers never build the wrapper themselves.
        ''' </summary>
        Public Function getStatusCancelacionAsincrona(ByVal usuario As String, ByVal password As String, ByVal transactionId As String, ByVal properties() As TimbradoSolucionFactible.CancelacionProd.KeyValue) As TimbradoSolucionFactible.CancelacionProd.StatusCancelacionResponse
            Dim inValue As TimbradoSolucionFactible.CancelacionProd.getStatusCancelacionAsincronaRequest = New TimbradoSolucionFactible.CancelacionProd.getStatusCancelacionAsincronaRequest()
            inValue.usuario = usuario
            inValue.password = password
            inValue.transactionId = transactionId
            inValue.properties = properties
            ' Goes through the contract method, which forwards to the channel, so both overloads
            ' send the same message with action urn:getStatusCancelacionAsincrona.
            Dim retVal As TimbradoSolucionFactible.CancelacionProd.getStatusCancelacionAsincronaResponse = CType(Me, TimbradoSolucionFactible.CancelacionProd.CancelacionPortType).getStatusCancelacionAsincrona(inValue)
            ' Only the return member of the reply reaches the caller. If the reply carried no
            ' return element, this is Nothing and is passed on as is.
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Message-level form of the sector primario cancellation; it forwards the wrapper
        ''' unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function cancelarSectorPrimario(ByVal request As TimbradoSolucionFactible.CancelacionProd.cancelarSectorPrimarioRequest) As TimbradoSolucionFactible.CancelacionProd.cancelarSectorPrimarioResponse Implements TimbradoSolucionFactible.CancelacionProd.CancelacionPortType.cancelarSectorPrimario
            Return MyBase.Channel.cancelarSectorPrimario(request)
        End Function
        
        ''' <summary>
        ''' Unlike the other cancellation calls, this one sends only credentials and a single uuid,
        ''' with no certificate, key or properties array.
        ''' </summary>
        Public Function cancelarSectorPrimario(ByVal usuario As String, ByVal password As String, ByVal uuid As String) As TimbradoSolucionFactible.CancelacionProd.StatusCancelacionResponse
            Dim inValue As TimbradoSolucionFactible.CancelacionProd.cancelarSectorPrimarioRequest = New TimbradoSolucionFactible.CancelacionProd.cancelarSectorPrimarioRequest()
            inValue.usuario = usuario
            inValue.password = password
            inValue.uuid = uuid
            Dim retVal As TimbradoSolucionFactible.CancelacionProd.cancelarSectorPrimarioResponse = CType(Me, TimbradoSolucionFactible.CancelacionProd.CancelacionPortType).cancelarSectorPrimario(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Message-level form of the asynchronous request submission; it forwards straight to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function enviarSolicitudCancelacionAsincrono(ByVal request As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionAsincronoRequest) As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionAsincronoResponse Implements TimbradoSolucionFactible.CancelacionProd.CancelacionPortType.enviarSolicitudCancelacionAsincrono
            Return MyBase.Channel.enviarSolicitudCancelacionAsincrono(request)
        End Function
        
        ''' <summary>
        ''' Sends an already built solicitud as raw bytes plus an emailNotifica address. It returns
        ''' a CancelacionAsincronoResponse rather than the StatusCancelacionResponse the synchronous
        ''' calls give.
        ''' </summary>
        Public Function enviarSolicitudCancelacionAsincrono(ByVal usuario As String, ByVal password As String, ByVal solicitud() As Byte, ByVal emailNotifica As String, ByVal properties() As TimbradoSolucionFactible.CancelacionProd.KeyValue) As TimbradoSolucionFactible.CancelacionProd.CancelacionAsincronoResponse
            Dim inValue As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionAsincronoRequest = New TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionAsincronoRequest()
            inValue.usuario = usuario
            inValue.password = password
            inValue.solicitud = solicitud
            inValue.emailNotifica = emailNotifica
            inValue.properties = properties
            Dim retVal As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionAsincronoResponse = CType(Me, TimbradoSolucionFactible.CancelacionProd.CancelacionPortType).enviarSolicitudCancelacionAsincrono(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Message-level form of the synchronous request submission; it forwards straight to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function enviarSolicitudCancelacion(ByVal request As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionRequest) As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionResponse Implements TimbradoSolucionFactible.CancelacionProd.CancelacionPortType.enviarSolicitudCancelacion
            Return MyBase.Channel.enviarSolicitudCancelacion(request)
        End Function
        
        ''' <summary>
        ''' Same as the asynchronous variant but without emailNotifica. It waits for and returns a
        ''' StatusCancelacionResponse.
        ''' </summary>
        Public Function enviarSolicitudCancelacion(ByVal usuario As String, ByVal password As String, ByVal solicitud() As Byte, ByVal properties() As TimbradoSolucionFactible.CancelacionProd.KeyValue) As TimbradoSolucionFactible.CancelacionProd.StatusCancelacionResponse
            Dim inValue As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionRequest = New TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionRequest()
            inValue.usuario = usuario
            inValue.password = password
            inValue.solicitud = solicitud
            inValue.properties = properties
            Dim retVal As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionResponse = CType(Me, TimbradoSolucionFactible.CancelacionProd.CancelacionPortType).enviarSolicitudCancelacion(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Message-level form of cancelar; it forwards the wrapper to the channel unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function cancelar(ByVal request As TimbradoSolucionFactible.CancelacionProd.cancelarRequest) As TimbradoSolucionFactible.CancelacionProd.cancelarResponse Implements TimbradoSolucionFactible.CancelacionProd.CancelacionPortType.cancelar
            Return MyBase.Channel.cancelar(request)
        End Function
        
        ''' <summary>
        ''' Takes an array of uuids, so one call can carry several at once for the same rfcEmisor.
        ''' The certificate and key travel as byte arrays with contrasenaCSD alongside them in the
        ''' request.
        ''' </summary>
        Public Function cancelar(ByVal usuario As String, ByVal password As String, ByVal rfcEmisor As String, ByVal uuids() As String, ByVal derCertCSD() As Byte, ByVal derKeyCSD() As Byte, ByVal contrasenaCSD As String, ByVal properties() As TimbradoSolucionFactible.CancelacionProd.KeyValue) As TimbradoSolucionFactible.CancelacionProd.StatusCancelacionResponse
            Dim inValue As TimbradoSolucionFactible.CancelacionProd.cancelarRequest = New TimbradoSolucionFactible.CancelacionProd.cancelarRequest()
            inValue.usuario = usuario
            inValue.password = password
            inValue.rfcEmisor = rfcEmisor
            inValue.uuids = uuids
            inValue.derCertCSD = derCertCSD
            inValue.derKeyCSD = derKeyCSD
            inValue.contrasenaCSD = contrasenaCSD
            inValue.properties = properties
            Dim retVal As TimbradoSolucionFactible.CancelacionProd.cancelarResponse = CType(Me, TimbradoSolucionFactible.CancelacionProd.CancelacionPortType).cancelar(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Message-level form of cancelarAsincrono; it forwards the wrapper to the channel
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function cancelarAsincrono(ByVal request As TimbradoSolucionFactible.CancelacionProd.cancelarAsincronoRequest) As TimbradoSolucionFactible.CancelacionProd.cancelarAsincronoResponse Implements TimbradoSolucionFactible.CancelacionProd.CancelacionPortType.cancelarAsincrono
            Return MyBase.Channel.cancelarAsincrono(request)
        End Function
        
        ''' <summary>
        ''' Takes a single uuid, placed before rfcEmisor, whereas cancelar takes rfcEmisor first and
        ''' then an array of uuids. Positional callers must follow each signature exactly, because
        ''' swapping two String arguments still compiles.
        ''' </summary>
        Public Function cancelarAsincrono(ByVal usuario As String, ByVal password As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal emailNotifica As String, ByVal csdCer() As Byte, ByVal csdKey() As Byte, ByVal csdPassword As String, ByVal properties() As TimbradoSolucionFactible.CancelacionProd.KeyValue) As TimbradoSolucionFactible.CancelacionProd.CancelacionAsincronoResponse
            Dim inValue As TimbradoSolucionFactible.CancelacionProd.cancelarAsincronoRequest = New TimbradoSolucionFactible.CancelacionProd.cancelarAsincronoRequest()
            inValue.usuario = usuario
            inValue.password = password
            inValue.uuid = uuid
            inValue.rfcEmisor = rfcEmisor
            inValue.emailNotifica = emailNotifica
            inValue.csdCer = csdCer
            inValue.csdKey = csdKey
            inValue.csdPassword = csdPassword
            inValue.properties = properties
            ' Dispatches through the contract method, so the message goes out with action
            ' urn:cancelarAsincrono and this thread blocks until the reply arrives.
            Dim retVal As TimbradoSolucionFactible.CancelacionProd.cancelarAsincronoResponse = CType(Me, TimbradoSolucionFactible.CancelacionProd.CancelacionPortType).cancelarAsincrono(inValue)
            Return retVal.[return]
        End Function
    End Class
    
    ''' <summary>
    ''' Service contract that WCF builds the channel from. The Action and ReplyAction on each method
    ''' must match the SOAP actions the service expects. XmlSerializerFormat with SupportFaults
    ''' makes WCF use XmlSerializer for the message bodies and also for fault details.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", ConfigurationName:="CancelacionProd.CancelacionPortType")>  _
    Public Interface CancelacionPortType
        
        ''' <summary>
        ''' Takes a transactionId and returns a StatusCancelacionResponse; like every operation here
        ''' it is a plain request-reply exchange.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:getStatusCancelacionAsincrona", ReplyAction:="urn:getStatusCancelacionAsincronaResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)>  _
        Function getStatusCancelacionAsincrona(ByVal request As TimbradoSolucionFactible.CancelacionProd.getStatusCancelacionAsincronaRequest) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> TimbradoSolucionFactible.CancelacionProd.getStatusCancelacionAsincronaResponse
        
        ''' <summary>
        ''' Request-reply operation whose request type carries only credentials and a uuid.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:cancelarSectorPrimario", ReplyAction:="urn:cancelarSectorPrimarioResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)>  _
        Function cancelarSectorPrimario(ByVal request As TimbradoSolucionFactible.CancelacionProd.cancelarSectorPrimarioRequest) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> TimbradoSolucionFactible.CancelacionProd.cancelarSectorPrimarioResponse
        
        ''' <summary>
        ''' Returns a CancelacionAsincronoResponse, the same response type as cancelarAsincrono.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:enviarSolicitudCancelacionAsincrono", ReplyAction:="urn:enviarSolicitudCancelacionAsincronoResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)>  _
        Function enviarSolicitudCancelacionAsincrono(ByVal request As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionAsincronoRequest) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionAsincronoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="urn:enviarSolicitudCancelacion", ReplyAction:="urn:enviarSolicitudCancelacionResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)>  _
        Function enviarSolicitudCancelacion(ByVal request As TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionRequest) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> TimbradoSolucionFactible.CancelacionProd.enviarSolicitudCancelacionResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="urn:cancelar", ReplyAction:="urn:cancelarResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)>  _
        Function cancelar(ByVal request As TimbradoSolucionFactible.CancelacionProd.cancelarRequest) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> TimbradoSolucionFactible.CancelacionProd.cancelarResponse
        
        ''' <summary>
        ''' Despite the name, this is a synchronous request-reply operation. The contract declares
        ''' no Begin/End or Task variants, so callers always block.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="urn:cancelarAsincrono", ReplyAction:="urn:cancelarAsincronoResponse"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)>  _
        Function cancelarAsincrono(ByVal request As TimbradoSolucionFactible.CancelacionProd.cancelarAsincronoRequest) As <System.ServiceModel.MessageParameterAttribute(Name:="return")> TimbradoSolucionFactible.CancelacionProd.cancelarAsincronoResponse
    End Interface
End Namespace
