' Stand-in provider, part 009: three SOAP 1.1 document/literal services in namespace
' http://tempuri.org/: stamping and cancelling (ioTimbreCFDI), the status query (ConsultaSat) and
' the cancellation request with a reason (Cancelacion), each with its test and production
' operation.
Imports System.Xml

Public Module SynoNor
    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        Dim nombre As String = operacion.LocalName
        Select Case nombre
            Case "ObtenerCFDIPrueba", "ObtenerCFDI"
                Dim motivo As String = Nothing
                ' Any parseable Comprobante or Retenciones with an Emisor and no stamp is stamped,
                ' and its Sello is not verified, unlike a real PAC, which validates the seal
                ' before stamping.
                Dim registro As Registro = Timbrador.Timbrar(Soap.Valor(operacion, "XMLComprobante"), motivo)
                If registro Is Nothing Then
                    Return Soap.Resultado(nombre, "<XmlAcuse>" & Soap.Esc("<Acuse><Incidencia CodigoError=""301"" MensajeIncidencia=""" & Soap.Esc(motivo) & """/></Acuse>") & "</XmlAcuse>")
                End If
                Return Soap.Resultado(nombre, "<Xml>" & Soap.Esc(registro.Xml) & "</Xml><XmlAcuse>" & Soap.Esc(Timbrador.Acuse(registro)) & "</XmlAcuse>")
            Case "cancelaCFDIPruebas", "cancelaCFDI"
                Return Cancelar(operacion)
            Case "TestConsultaCFDI", "ConsultaCFDI"
                Dim registro As Registro = Timbrador.Buscar(Soap.Valor(operacion, "UUID"))
                If registro Is Nothing OrElse registro.RfcEmisor <> Soap.Valor(operacion, "RFCEmisor") OrElse registro.RfcReceptor <> Soap.Valor(operacion, "RFCReceptor") OrElse Val(registro.Total) <> Val(Soap.Valor(operacion, "Total")) Then
                    Return Soap.Resultado(nombre, "<CodigoEstatus>N - 602: Comprobante no encontrado.</CodigoEstatus><EsCancelable /><Estado>No Encontrado</Estado><EstatusCancelacion />")
                End If
                Dim estado As String = Timbrador.Estado(registro.UUID)
                Return Soap.Resultado(nombre, "<CodigoEstatus>" & Timbrador.CodigoEstatus(estado) & "</CodigoEstatus><EsCancelable>" & Timbrador.EsCancelable(estado) & "</EsCancelable>" &
                    "<Estado>" & estado & "</Estado><EstatusCancelacion>" & Timbrador.EstatusCancelacion(estado) & "</EstatusCancelacion>")
            Case "TestCancelaCFDIConsultaSAT", "CancelaCFDIConsultaSAT"
                Return SolicitarCancelacion(operacion)
            Case Else
                Return Soap.NoDisponible(nombre)
        End Select
    End Function

    ''' <summary>Cancels each UUID of the list; the acuse comes only when all of them were cancelled.</summary>
    Private Function Cancelar(ByVal operacion As XmlElement) As Respuesta
        Dim pfxValido As Boolean = Timbrador.PfxValido(Convert.FromBase64String(If(Soap.Valor(operacion, "PFXBase64"), "")), Soap.Valor(operacion, "PFXPassword"))
        Dim comprobantes As String = ""
        Dim acuse As String = Nothing
        For Each nodo As XmlNode In operacion.GetElementsByTagName("guid", "http://tempuri.org/")
            Dim registro As Registro = Timbrador.Buscar(nodo.InnerText)
            Dim estado As String
            If Not pfxValido Then
                estado = "CSDNoValidoPorSAT"
            Else
                estado = {"Cancelado", "PreviamenteCancelado", "NoCorrespondeAlEmisor", "UUIDNoExiste"}(Array.IndexOf({Timbrador.CodigoCancelado, Timbrador.CodigoYaCancelado, Timbrador.CodigoNoCorresponde, Timbrador.CodigoNoEncontrado},
                    Timbrador.CancelarDelEmisor(nodo.InnerText, Soap.Valor(operacion, "RFCEmisor"))))
            End If
            If estado = "Cancelado" AndAlso acuse Is Nothing Then acuse = Timbrador.Acuse(registro)
            If estado <> "Cancelado" Then acuse = ""
            comprobantes &= "<ComprobanteCancelado><UUID>" & Soap.Esc(nodo.InnerText) & "</UUID><Cancelado>" & estado & "</Cancelado></ComprobanteCancelado>"
        Next
        Return Soap.Resultado(operacion.LocalName, If(String.IsNullOrEmpty(acuse), "", "<XmlAcuse>" & Soap.Esc(acuse) & "</XmlAcuse>") &
            "<ComprobantesCancelado>" & comprobantes & "</ComprobantesCancelado>")
    End Function

    ''' <summary>A cancellation with a reason 01 to 04; 01 names the CFDI that replaces it.</summary>
    Private Function SolicitarCancelacion(ByVal operacion As XmlElement) As Respuesta
        Dim uuid As String = Soap.Valor(operacion, "UUID")
        Dim motivo As String = Soap.Valor(operacion, "Motivo")
        Dim codigo As String
        Dim estatusUUID As String = ""
        If Array.IndexOf({"01", "02", "03", "04"}, motivo) < 0 OrElse (motivo = "01" AndAlso Timbrador.Buscar(Soap.Valor(operacion, "FolioSustitucion")) Is Nothing) Then
            codigo = "N - Motivo de cancelación o folio de sustitución no válido"
        ElseIf Not Timbrador.PfxValido(Convert.FromBase64String(If(Soap.Valor(operacion, "PFXBase64"), "")), Soap.Valor(operacion, "PFXPassword")) Then
            codigo = "N - Certificado o contraseña no válidos"
        Else
            estatusUUID = Timbrador.Cancelar(uuid).ToString()
            codigo = If(estatusUUID = Timbrador.CodigoNoEncontrado.ToString(), "N - 602: Comprobante no encontrado.", "S - Solicitud de cancelación recibida")
        End If
        Dim registro As Registro = Timbrador.Buscar(uuid)
        Return Soap.Resultado(operacion.LocalName, "<AcuseXML>" & If(registro IsNot Nothing AndAlso registro.Cancelado, Soap.Esc(Timbrador.Acuse(registro)), "") & "</AcuseXML>" &
            "<Folios><FolioCancelacion><UUID>" & Soap.Esc(uuid) & "</UUID><Estado>" & Timbrador.Estado(uuid) & "</Estado>" &
            "<EstatusCancelacion>" & Timbrador.EstatusCancelacion(Timbrador.Estado(uuid)) & "</EstatusCancelacion>" &
            "<CodigoEstatus>" & Soap.Esc(codigo) & "</CodigoEstatus><EstatusUUID>" & estatusUUID & "</EstatusUUID></FolioCancelacion></Folios>")
    End Function
End Module
