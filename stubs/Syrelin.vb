' Stand-in provider, part 002: SOAP 1.1 document/literal. GeneraTimbre (namespace
' https://cfdi.timbrado.com.mx/timbradov2) answers the Timbre or an Error with its verification
' errors; CancelaCFDIs (https://cfdi.timbrado.com.mx/cancelacfdi/) answers the acuse. Both check
' the AuthenticationHeader.
Imports System.Text
Imports System.Xml

Public Module Syrelin
    Private Const NsTimbrado As String = "https://cfdi.timbrado.com.mx/timbradov2"
    Private Const NsCancela As String = "https://cfdi.timbrado.com.mx/cancelacfdi/"

    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        ' Any non-empty UserName and Password found anywhere in the envelope count as
        ' authenticated, unlike a real service, which checks them against an account.
        Dim autenticado As Boolean = Not String.IsNullOrEmpty(Soap.Valor(peticion.Documento.DocumentElement, "UserName")) AndAlso
            Not String.IsNullOrEmpty(Soap.Valor(peticion.Documento.DocumentElement, "Password"))
        Dim datos As String = Encoding.UTF8.GetString(Convert.FromBase64String(If(Soap.Valor(operacion, If(operacion.LocalName = "GeneraTimbre", "cfdiBytes", "xmlBytes")), "")))
        Select Case operacion.LocalName
            Case "GeneraTimbre"
                If Not autenticado Then Return Soap.Resultado("GeneraTimbre", Rechazo("401", "Usuario o contraseña no válidos", ""), NsTimbrado)
                Dim motivo As String = Nothing
                Dim registro As Registro = Timbrador.Timbrar(datos, motivo)
                If registro Is Nothing Then Return Soap.Resultado("GeneraTimbre", Rechazo("301", "El comprobante no pasó la verificación", motivo), NsTimbrado)
                Return Soap.Resultado("GeneraTimbre", "<Timbre>" & Soap.Esc(Timbrador.Timbre(registro)) & "</Timbre>", NsTimbrado)
            Case "CancelaCFDIs"
                If Not autenticado Then Return New Respuesta(Soap.Falla("Usuario o contraseña no válidos")) With {.Estado = 500}
                Dim solicitud As New XmlDocument()
                solicitud.LoadXml(datos)
                Dim folios As String = ""
                For Each uuid As XmlNode In solicitud.GetElementsByTagName("UUID", "*")
                    folios &= Timbrador.Folio(uuid.InnerText, Timbrador.Cancelar(uuid.InnerText))
                Next
                Return Soap.Resultado("CancelaCFDIs", Soap.Esc(Timbrador.AcuseDe(solicitud.DocumentElement.GetAttribute("RfcEmisor"), Timbrador.Ahora(), folios)), NsCancela)
            Case Else
                Return Soap.NoDisponible(operacion.LocalName)
        End Select
    End Function

    Private Function Rechazo(ByVal codigo As String, ByVal descripcion As String, ByVal verificacion As String) As String
        Return "<Error Codigo=""" & codigo & """ Descripcion=""" & Soap.Esc(descripcion) & """><ErroresVerificacion>" &
            If(verificacion = "", "", "<VerificationError Codigo=""" & codigo & """ Descripcion=""" & Soap.Esc(verificacion) & """/>") &
            "</ErroresVerificacion></Error>"
    End Function
End Module
