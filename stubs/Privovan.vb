' Stand-in provider, part 001: SOAP 1.1 document/literal, namespace http://tempuri.org/,
' SOAPAction "http://tempuri.org/<operation>"; each reply is one string in
' <operationResponse><operationResult>.
Imports System.Text
Imports System.Xml

Public Module Privovan
    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        Dim resultado As String
        Select Case operacion.LocalName
            Case "TimbradoCFDStrXML", "TimbradoCFDStr"
                Dim motivo As String = Nothing
                Dim registro As Registro = Timbrador.Timbrar(Soap.Valor(operacion, "strXML"), motivo)
                resultado = If(registro Is Nothing, "Error 301: " & motivo, registro.Xml)
            Case "EnviarXmlCancelacionCFDIUsr"
                Dim solicitud As New XmlDocument()
                solicitud.LoadXml(Encoding.UTF8.GetString(Convert.FromBase64String(Soap.Valor(operacion, "xmlCancelacion"))))
                Dim uuid As String = Nothing
                Dim codigo As Integer = Timbrador.CancelarSolicitud(solicitud, uuid)
                resultado = If(codigo = Timbrador.CodigoSinFirma, "Error 302: la solicitud de cancelación no está firmada",
                    Timbrador.AcuseDe(solicitud.DocumentElement.GetAttribute("RfcEmisor"), Timbrador.Ahora(), Timbrador.Folio(uuid, codigo)))
            Case "ConsultaCancelacionCFDIUsr"
                resultado = "<ConsultaCancelacion CodEstatus=""0"" Mensaje=""Consulta realizada"">"
                For Each nodo As XmlNode In operacion.GetElementsByTagName("string", "http://tempuri.org/")
                    Dim estado As String = Timbrador.Estado(nodo.InnerText)
                    Dim estatus As String = If(estado = "Cancelado", Timbrador.CodigoCancelado.ToString(), If(estado = "Vigente", "", Timbrador.CodigoNoEncontrado.ToString()))
                    resultado &= "<Folio UUID=""" & Soap.Esc(nodo.InnerText) & """ EstatusUUID=""" & estatus & """ Mensaje=""" & estado & """/>"
                Next
                resultado &= "</ConsultaCancelacion>"
            Case Else
                Return Soap.NoDisponible(operacion.LocalName)
        End Select
        Return Soap.Resultado(operacion.LocalName, Soap.Esc(resultado))
    End Function
End Module
