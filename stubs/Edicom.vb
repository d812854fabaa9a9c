' Stand-in provider, part 007: SOAP 1.1 document/literal, namespace
' http://cfdi.service.ediwinws.edicom.com, SOAPAction "". Each reply is
' <operationResponse><operationReturn>, qualified in the service's namespace.
Imports System.Text
Imports System.Xml

Public Module Edicom
    Private Const Ns As String = "http://cfdi.service.ediwinws.edicom.com"

    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        Dim retorno As String
        Select Case operacion.LocalName
            Case "getCfdiTest", "getCfdi"
                Dim motivo As String = Nothing
                Dim registro As Registro = Timbrador.Timbrar(Encoding.UTF8.GetString(Convert.FromBase64String(Soap.Valor(operacion, "file"))), motivo)
                If registro Is Nothing Then Return New Respuesta(Soap.Falla("301 " & motivo)) With {.Estado = 500}
                retorno = Convert.ToBase64String(Encoding.UTF8.GetBytes(registro.Xml))
            Case "cancelaCFDi"
                If Not Timbrador.PfxValido(Convert.FromBase64String(Soap.Valor(operacion, "pfx")), Soap.Valor(operacion, "pfxPassword")) Then
                    Return New Respuesta(Soap.Falla("305 El PFX o su contraseña no son válidos")) With {.Estado = 500}
                End If
                Dim folios As String = "", uuids As String = ""
                For Each uuid As XmlNode In operacion.GetElementsByTagName("uuid", Ns)
                    folios &= Timbrador.Folio(uuid.InnerText, Timbrador.CancelarDelEmisor(uuid.InnerText, Soap.Valor(operacion, "rfc")))
                    uuids &= "<uuids>" & Soap.Esc(uuid.InnerText) & "</uuids>"
                Next
                retorno = "<ack>" & Soap.Esc(Timbrador.AcuseDe(Soap.Valor(operacion, "rfc"), Timbrador.Ahora(), folios)) & "</ack>" &
                    "<text>Solicitud de cancelación procesada</text>" & uuids
            Case "getCFDiStatus"
                Dim estado As String = Timbrador.Estado(Soap.Valor(operacion, "uuid"))
                retorno = "<status>" & estado & "</status><statusCode>" & Timbrador.CodigoEstatus(estado) & "</statusCode>" &
                    "<cancelable>" & Timbrador.EsCancelable(estado) & "</cancelable><cancelStatus>" & Timbrador.EstatusCancelacion(estado) & "</cancelStatus>"
            Case Else
                Return Soap.NoDisponible(operacion.LocalName)
        End Select
        Return New Respuesta(Soap.Sobre11("<" & operacion.LocalName & "Response xmlns=""" & Ns & """><" & operacion.LocalName & "Return>" & retorno &
            "</" & operacion.LocalName & "Return></" & operacion.LocalName & "Response>"))
    End Function
End Module
