Option Strict On
Option Explicit On

Namespace CancelacionProd

    ''' <summary>
    ''' The message contracts of CancelacionPortType: each request wraps the operation's
    ''' parameters in an element named as the operation, each response its return value.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="getStatusCancelacionAsincrona", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class getStatusCancelacionAsincronaRequest

        ''' <summary>
        ''' Order 0 to 3 fixes the sequence of usuario, password, transactionId and properties
        ''' inside the getStatusCancelacionAsincrona wrapper, so changing an Order value reorders
        ''' the SOAP body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public usuario As String

        ''' <summary>
        ''' With IsNullable true, a Nothing value is still sent, as an element marked xsi:nil,
        ''' rather than left out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public password As String

        ''' <summary>
        ''' This is the only contract here that takes a transactionId; the others name the CFDI by
        ''' uuid or send a whole request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public transactionId As String

        ''' <summary>
        ''' XmlElement("properties") on an array flattens it: each KeyValue becomes its own
        ''' properties element directly inside the wrapper, with no enclosing list element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute("properties", IsNullable:=true)>  _
        Public properties As KeyValue()

    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="getStatusCancelacionAsincronaResponse", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class getStatusCancelacionAsincronaResponse

        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Return, so the field, and thus the element,
        ''' is named return.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public [return] As StatusCancelacionResponse
    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="cancelarSectorPrimario", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class cancelarSectorPrimarioRequest

        ''' <summary>
        ''' cancelarSectorPrimario takes only credentials and one uuid, with no RFC, certificate or
        ''' key, unlike cancelar.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public usuario As String

        ''' <summary>
        ''' Every request contract in this file starts with usuario at Order 0 and password at Order
        ''' 1, so one pair of credential values fits all operations.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public password As String

        ''' <summary>
        ''' A single string rather than an array, so each call cancels one CFDI.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public uuid As String

    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="cancelarSectorPrimarioResponse", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class cancelarSectorPrimarioResponse

        ''' <summary>
        ''' It answers with the same StatusCancelacionResponse as cancelar, so its result has the
        ''' status, mensaje and resultados that inicio copies from cancelar's.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public [return] As StatusCancelacionResponse
    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="enviarSolicitudCancelacionAsincrono", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class enviarSolicitudCancelacionAsincronoRequest

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public password As String

        ''' <summary>
        ''' solicitud is a whole request document as bytes. DataType base64Binary makes the
        ''' serializer encode it, so callers pass raw bytes, not a base64 string.
        ''' SolicitudCancelacion in Comun returns a String, which would need encoding to bytes to
        ''' fit here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public solicitud As Byte()

        ''' <summary>
        ''' emailNotifica sits at Order 3 here but at Order 4 in cancelarAsincrono, where rfcEmisor
        ''' comes before it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public emailNotifica As String

        ''' <summary>
        ''' In every request contract that has properties, it is the last member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute("properties", IsNullable:=true)>  _
        Public properties As KeyValue()

    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="enviarSolicitudCancelacionAsincronoResponse", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class enviarSolicitudCancelacionAsincronoResponse

        ''' <summary>
        ''' The asynchronous send answers with CancelacionAsincronoResponse rather than
        ''' StatusCancelacionResponse, so its result cannot be read the way inicio reads cancelar's.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public [return] As CancelacionAsincronoResponse
    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="enviarSolicitudCancelacion", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class enviarSolicitudCancelacionRequest

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public password As String

        ''' <summary>
        ''' This is the synchronous counterpart of enviarSolicitudCancelacionAsincrono, without
        ''' emailNotifica; the same raw-bytes rule applies to solicitud.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public solicitud As Byte()

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute("properties", IsNullable:=true)>  _
        Public properties As KeyValue()

    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="enviarSolicitudCancelacionResponse", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class enviarSolicitudCancelacionResponse

        ''' <summary>
        ''' Like cancelar, it answers with StatusCancelacionResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public [return] As StatusCancelacionResponse
    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="cancelar", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class cancelarRequest

        ''' <summary>
        ''' inicio passes, in this order, args(1), args(2), the Emisor Rfc, a one-item UUID array,
        ''' the certificate bytes, the key bytes, args(7) and Nothing, matching Order 0 to 7 here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public password As String

        ''' <summary>
        ''' Filled from the CFDI's first cfdi:Emisor element; Dato gives "" when there is none, and
        ''' that empty string is what gets sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public rfcEmisor As String

        ''' <summary>
        ''' Flattened like properties: the one-item array inicio sends yields a single uuids
        ''' element, and several UUIDs would go as repeated uuids elements in one call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute("uuids", IsNullable:=true)>  _
        Public uuids As String()

        ''' <summary>
        ''' inicio passes the certificate file's bytes exactly as File.ReadAllBytes returns them,
        ''' and the serializer base64-encodes them. In the other part, the code converts to base64
        ''' itself before sending.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public derCertCSD As Byte()

        ''' <summary>
        ''' The key file's bytes go unchanged, and its password travels separately in contrasenaCSD.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public derKeyCSD As Byte()

        ''' <summary>
        ''' Plain text, taken directly from args(7).
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public contrasenaCSD As String

        ''' <summary>
        ''' inicio passes Nothing here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute("properties", IsNullable:=true)>  _
        Public properties As KeyValue()

    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="cancelarResponse", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class cancelarResponse

        ''' <summary>
        ''' inicio copies status and mensaje from this return; a Nothing return makes that copy
        ''' throw, which the Catch writes to the .out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public [return] As StatusCancelacionResponse
    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="cancelarAsincrono", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class cancelarAsincronoRequest

        ''' <summary>
        ''' cancelarAsincrono takes one uuid plus rfcEmisor and emailNotifica, instead of the uuid
        ''' array that cancelar takes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public password As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public uuid As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public rfcEmisor As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public emailNotifica As String

        ''' <summary>
        ''' The certificate, key and password come at Order 5 to 7 under element names that differ
        ''' from cancelar's, so values cannot be moved between the two contracts by element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public csdCer As Byte()

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public csdKey As Byte()

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public csdPassword As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute("properties", IsNullable:=true)>  _
        Public properties As KeyValue()

    End Class

    <System.ServiceModel.MessageContractAttribute(WrapperName:="cancelarAsincronoResponse", WrapperNamespace:="http://ws.cfdi.solucionfactible.com", IsWrapped:=true)>  _
    Partial Public Class cancelarAsincronoResponse

        ''' <summary>
        ''' The same asynchronous response type as enviarSolicitudCancelacionAsincrono.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public [return] As CancelacionAsincronoResponse
    End Class

    ''' <summary>
    ''' The outcome of a cancellation: the overall status and message, and one result per UUID.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com/xsd")>  _
    Partial Public Class StatusCancelacionResponse
        ''' <summary>
        ''' The XmlType puts this type in a schema namespace separate from the operation wrappers',
        ''' and these children, which declare no Namespace of their own, take the type's namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public mensaje As String
        ''' <summary>
        ''' Copied unchanged into codEstatus of the .out, so the consumer reads whatever status code
        ''' the service returns.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public status As String
        ''' <summary>
        ''' Flattened into repeated resultados elements; when none arrive the field is Nothing,
        ''' which inicio turns into an empty folio array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("resultados", IsNullable:=true)>  _
        Public resultados() As ResultadoCancelacion
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com/xsd")>  _
    Partial Public Class ResultadoCancelacion
        ''' <summary>
        ''' inicio copies these by index, so folios(i) matches resultados(i) in the order the
        ''' service sent them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public uuid As String
        ''' <summary>
        ''' It goes into estatusUUID of the matching folio.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public statusUUID As String
        ''' <summary>
        ''' The per-UUID message, kept apart from the overall mensaje of StatusCancelacionResponse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public mensaje As String
    End Class

    ''' <summary>
    ''' Types of the operations no job calls; the start reads none of their members.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com/xsd")>  _
    Partial Public Class KeyValue
    End Class

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ws.cfdi.solucionfactible.com/xsd")>  _
    Partial Public Class CancelacionAsincronoResponse
    End Class
End Namespace
