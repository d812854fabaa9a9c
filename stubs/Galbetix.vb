' Stand-in provider, part 014: hand-built SOAP. Stamping (SOAPAction "urn:TimbradoCFD") takes the
' cfdi:Comprobante in the Body and answers its tfd:TimbreFiscalDigital or a cfdi:Error;
' cancelling (.../CancelaCFD) takes the signed Cancelacion and answers Folios/EstatusUUID; the
' status query (http://tempuri.org/IConsultaCFDIService/Consulta) answers ConsultaResult.
Imports System.Text.RegularExpressions
Imports System.Xml

Public Module Galbetix
    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        If String.IsNullOrEmpty(peticion.Encabezados("Customerkey")) Then
            Return New Respuesta(Soap.Falla("Falta el encabezado Customerkey")) With {.Estado = 401}
        End If
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        Select Case peticion.Accion
            Case "urn:TimbradoCFD"
                Dim motivo As String = Nothing
                Dim registro As Registro = Timbrador.Timbrar(operacion.OuterXml, motivo)
                If registro Is Nothing Then
                    Return New Respuesta(Soap.Sobre11("<cfdi:Error xmlns:cfdi=""http://www.sat.gob.mx/cfd/3"" codigo=""301"" mensaje=""" & Soap.Esc(motivo) & """/>"))
                End If
                Return New Respuesta(Soap.Sobre11(Timbrador.Timbre(registro)))
            Case "http://cancelacfd.sat.gob.mx/ICancelaCFDBinding/CancelaCFD"
                Dim solicitud As New XmlDocument()
                solicitud.LoadXml(operacion.InnerXml)
                Dim uuid As String = Nothing
                Dim codigo As Integer = Timbrador.CancelarSolicitud(solicitud, uuid)
                Return New Respuesta(Soap.Sobre11("<CancelaCFDResponse xmlns=""http://cancelacfd.sat.gob.mx""><CancelaCFDResult Fecha=""" &
                    Timbrador.Ahora() & """ RfcEmisor=""" & Soap.Esc(solicitud.DocumentElement.GetAttribute("RfcEmisor")) & """>" &
                    Timbrador.Folio(uuid, codigo) & "</CancelaCFDResult></CancelaCFDResponse>"))
            Case "http://tempuri.org/IConsultaCFDIService/Consulta"
                Dim uuid As String = Regex.Match(operacion.InnerText, "id=([0-9A-Fa-f-]+)").Groups(1).Value
                Dim estado As String = Timbrador.Estado(uuid)
                Return New Respuesta(Soap.Sobre11("<ConsultaResponse xmlns=""http://tempuri.org/""><ConsultaResult xmlns:a=""http://schemas.datacontract.org/2004/07/Sat.Cfdi.Negocio.ConsultaCfdi.Servicio"">" &
                    "<a:CodigoEstatus>" & Timbrador.CodigoEstatus(estado) & "</a:CodigoEstatus><a:EsCancelable>" & Timbrador.EsCancelable(estado) & "</a:EsCancelable>" &
                    "<a:Estado>" & estado & "</a:Estado><a:EstatusCancelacion>" & Timbrador.EstatusCancelacion(estado) & "</a:EstatusCancelacion>" &
                    "</ConsultaResult></ConsultaResponse>"))
            Case Else
                Return Soap.NoDisponible(peticion.Accion)
        End Select
    End Function
End Module
