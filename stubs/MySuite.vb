' Stand-in provider, part 010: hand-built SOAP 1.1, element RequestTransaction in namespace
' http://www.fact.com.mx/schema/ws. Transaction TIMBRAR stamps the CFDI in Data1 (base64) and
' CANCEL_CFDI cancels the UUID of the signed Cancelacion in Data1; the reply carries
' Response/Result, Description, Hint, Data and ResponseData/ResponseData1 (base64).
Imports System.Text
Imports System.Xml

Public Module MySuite
    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        Dim datos As String = Encoding.UTF8.GetString(Convert.FromBase64String(If(Soap.Valor(operacion, "Data1"), "")))
        Select Case Soap.Valor(operacion, "Transaction")
            Case "TIMBRAR"
                Dim motivo As String = Nothing
                Dim registro As Registro = Timbrador.Timbrar(datos, motivo)
                If registro Is Nothing Then Return Responder(False, "Documento rechazado", "Revise el comprobante", motivo, "")
                Return Responder(True, "Comprobante timbrado", "", registro.UUID, registro.Xml)
            Case "CANCEL_CFDI"
                Dim cancelacion As New XmlDocument()
                cancelacion.LoadXml(datos)
                Dim uuid As String = Nothing
                Select Case Timbrador.CancelarSolicitud(cancelacion, uuid)
                    Case Timbrador.CodigoCancelado
                        Return Responder(True, "Comprobante cancelado", "", uuid, Timbrador.Acuse(Timbrador.Buscar(uuid)))
                    Case Timbrador.CodigoSinFirma
                        Return Responder(False, "Solicitud rechazada", "Firme la solicitud de cancelación", "302 La solicitud no tiene firma", "")
                    Case Timbrador.CodigoYaCancelado
                        Return Responder(False, "Comprobante previamente cancelado", "Consulte el acuse", "202 " & uuid, "")
                    Case Else
                        Return Responder(False, "UUID no encontrado", "Verifique el UUID", "205 " & uuid, "")
                End Select
            Case Else
                Return Responder(False, "Transacción no disponible", "", Soap.Valor(operacion, "Transaction"), "")
        End Select
    End Function

    Private Function Responder(ByVal resultado As Boolean, ByVal descripcion As String, ByVal sugerencia As String, ByVal datos As String, ByVal documento As String) As Respuesta
        Return New Respuesta(Soap.Sobre11("<RequestTransactionResponse xmlns=""http://www.fact.com.mx/schema/ws""><RequestTransactionResult>" &
            "<Response><Result>" & resultado.ToString().ToLower() & "</Result><Description>" & Soap.Esc(descripcion) & "</Description>" &
            "<Hint>" & Soap.Esc(sugerencia) & "</Hint><Data>" & Soap.Esc(datos) & "</Data></Response>" &
            "<ResponseData><ResponseData1>" & Convert.ToBase64String(Encoding.UTF8.GetBytes(documento)) & "</ResponseData1>" &
            "<ResponseData2></ResponseData2><ResponseData3></ResponseData3></ResponseData>" &
            "</RequestTransactionResult></RequestTransactionResponse>"))
    End Function
End Module
