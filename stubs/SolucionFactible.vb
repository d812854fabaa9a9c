' Stand-in provider, part 012: the production cancellation service (SOAP 1.1, SOAPAction
' "urn:cancelar", namespace http://ws.cfdi.solucionfactible.com); the reply is
' cancelarResponse/return, a StatusCancelacionResponse with one result per UUID.
Imports System.Xml

Public Module SolucionFactible
    Private Const Ns As String = "http://ws.cfdi.solucionfactible.com"
    Private Const NsXsd As String = Ns & "/xsd"

    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        If peticion.Accion <> "urn:cancelar" Then Return Soap.NoDisponible(peticion.Accion)
        Dim retorno As String
        ' Any non-empty usuario and password are accepted, unlike the real service, which checks
        ' them against an account.
        If String.IsNullOrEmpty(Soap.Valor(operacion, "usuario")) OrElse String.IsNullOrEmpty(Soap.Valor(operacion, "password")) Then
            retorno = "<mensaje xmlns=""" & NsXsd & """>Usuario o contraseña no válidos</mensaje><status xmlns=""" & NsXsd & """>601</status>"
        Else
            Dim cer() As Byte = Convert.FromBase64String(Soap.Valor(operacion, "derCertCSD"))
            retorno = "<mensaje xmlns=""" & NsXsd & """>Proceso de cancelación realizado</mensaje><status xmlns=""" & NsXsd & """>200</status>"
            For Each uuid As XmlNode In operacion.GetElementsByTagName("uuids", Ns)
                Dim codigo As Integer = Timbrador.CancelarConCertificado(uuid.InnerText, cer)
                retorno &= "<resultados xmlns=""" & NsXsd & """><uuid>" & Soap.Esc(uuid.InnerText) & "</uuid><statusUUID>" & codigo & "</statusUUID><mensaje>" &
                    If(codigo = Timbrador.CodigoCancelado, "Cancelado", If(codigo = Timbrador.CodigoYaCancelado, "Previamente cancelado", If(codigo = Timbrador.CodigoNoCorresponde, "No corresponde al emisor", "UUID no encontrado"))) &
                    "</mensaje></resultados>"
            Next
        End If
        Return New Respuesta(Soap.Sobre11("<cancelarResponse xmlns=""" & Ns & """><return>" & retorno & "</return></cancelarResponse>"))
    End Function
End Module
