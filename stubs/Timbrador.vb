' Stand-in provider: the shared core. It stamps a CFDI (or a retention) with a new
' TimbreFiscalDigital, keeps what it stamped, cancels it and reports its status.
Imports System.Xml

Public Class Registro
    Public UUID As String
    Public Xml As String
    Public RfcEmisor As String
    Public RfcReceptor As String
    Public Total As String
    Public Cancelado As Boolean
    Public FechaCancelacion As String
End Class

Public Module Timbrador
    Public Const NsTfd As String = "http://www.sat.gob.mx/TimbreFiscalDigital"
    Public Const CodigoCancelado As Integer = 201
    Public Const CodigoYaCancelado As Integer = 202
    Public Const CodigoNoCorresponde As Integer = 203
    Public Const CodigoNoEncontrado As Integer = 205
    Public Const CodigoSinFirma As Integer = 302

    Private ReadOnly registros As New Dictionary(Of String, Registro)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Stamps the document: it must be an XML Comprobante (or Retenciones) with an Emisor and no
    ''' stamp yet. Returns the kept record, or Nothing with the reason in motivo.
    ''' </summary>
    Public Function Timbrar(ByVal xml As String, ByRef motivo As String) As Registro
        Dim documento As New XmlDocument()
        Try
            documento.LoadXml(xml)
        Catch ex As XmlException
            motivo = "El documento no es XML válido: " & ex.Message
            Return Nothing
        End Try
        Dim raiz As XmlElement = documento.DocumentElement
        If raiz.LocalName <> "Comprobante" AndAlso raiz.LocalName <> "Retenciones" Then
            motivo = "El documento no es un cfdi:Comprobante"
            Return Nothing
        End If
        Dim emisor As XmlElement = Hijo(raiz, "Emisor")
        If emisor Is Nothing Then
            motivo = "El comprobante no tiene Emisor"
            Return Nothing
        End If
        If raiz.GetElementsByTagName("TimbreFiscalDigital", NsTfd).Count > 0 Then
            motivo = "El comprobante ya está timbrado"
            Return Nothing
        End If
        Dim complemento As XmlElement = Hijo(raiz, "Complemento")
        If complemento Is Nothing Then
            complemento = documento.CreateElement(raiz.Prefix, "Complemento", raiz.NamespaceURI)
            raiz.AppendChild(complemento)
        End If
        Dim registro As New Registro With {
            .UUID = Guid.NewGuid().ToString().ToUpper(),
            .RfcEmisor = Atributo(emisor, "Rfc", "rfc", "RfcE", "RFCEmisor"),
            .RfcReceptor = Atributo(Hijo(raiz, "Receptor"), "Rfc", "rfc", "RfcR", "RFCRecep"),
            .Total = Atributo(raiz, "Total", "total")}
        Dim tfd As XmlElement = documento.CreateElement("tfd", "TimbreFiscalDigital", NsTfd)
        tfd.SetAttribute("Version", "1.1")
        tfd.SetAttribute("UUID", registro.UUID)
        tfd.SetAttribute("FechaTimbrado", Ahora())
        tfd.SetAttribute("SelloCFD", Atributo(raiz, "Sello", "sello"))
        tfd.SetAttribute("NoCertificadoSAT", "00001000000000000000")
        complemento.AppendChild(tfd)
        registro.Xml = documento.OuterXml
        SyncLock registros
            registros(registro.UUID) = registro
        End SyncLock
        Return registro
    End Function

    ''' <summary>Cancels a stamped UUID: 201 done, 202 already cancelled, 205 not stamped here.</summary>
    Public Function Cancelar(ByVal uuid As String) As Integer
        Dim registro As Registro = Buscar(uuid)
        If registro Is Nothing Then Return CodigoNoEncontrado
        SyncLock registro
            If registro.Cancelado Then Return CodigoYaCancelado
            registro.Cancelado = True
            registro.FechaCancelacion = Ahora()
        End SyncLock
        Return CodigoCancelado
    End Function

    ''' <summary>
    ''' Cancels the UUID of a signed Cancelacion request (a UUID element or a Folio's UUID
    ''' attribute); one without an XML-DSig Signature gets 302.
    ''' </summary>
    Public Function CancelarSolicitud(ByVal solicitud As XmlDocument, ByRef uuid As String) As Integer
        Dim folio As XmlElement = CType(solicitud.GetElementsByTagName("Folio", "*").Item(0), XmlElement)
        uuid = If(folio IsNot Nothing AndAlso folio.HasAttribute("UUID"), folio.GetAttribute("UUID"), Soap.Valor(solicitud.DocumentElement, "UUID"))
        If solicitud.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#").Count = 0 Then Return CodigoSinFirma
        Return Cancelar(uuid)
    End Function

    ''' <summary>True when the bytes are a PKCS#12 file that opens with the password.</summary>
    Public Function PfxValido(ByVal pfx() As Byte, ByVal clave As String) As Boolean
        Try
            Dim certificado As New Security.Cryptography.X509Certificates.X509Certificate2(pfx, clave)
            Return certificado.HasPrivateKey
        Catch ex As Security.Cryptography.CryptographicException
            Return False
        End Try
    End Function

    ''' <summary>Cancels a UUID on behalf of an emitter: one stamped for another RFC gets 203.</summary>
    Public Function CancelarDelEmisor(ByVal uuid As String, ByVal rfcEmisor As String) As Integer
        Dim registro As Registro = Buscar(uuid)
        If registro IsNot Nothing AndAlso registro.RfcEmisor <> rfcEmisor Then Return CodigoNoCorresponde
        Return Cancelar(uuid)
    End Function

    ''' <summary>The tfd:TimbreFiscalDigital element of a stamped record, as text.</summary>
    Public Function Timbre(ByVal registro As Registro) As String
        Dim documento As New XmlDocument()
        documento.LoadXml(registro.Xml)
        Return documento.GetElementsByTagName("TimbreFiscalDigital", NsTfd)(0).OuterXml
    End Function

    ''' <summary>The SAT status query's texts for an Estado: its code, whether it is cancellable, and its cancellation status.</summary>
    Public Function CodigoEstatus(ByVal estado As String) As String
        Return If(estado = "No Encontrado", "N - 602: Comprobante no encontrado.", "S - Comprobante obtenido satisfactoriamente.")
    End Function

    Public Function EsCancelable(ByVal estado As String) As String
        Return If(estado = "Vigente", "Cancelable sin aceptación", "No cancelable")
    End Function

    Public Function EstatusCancelacion(ByVal estado As String) As String
        Return If(estado = "Cancelado", "Cancelado sin aceptación", "")
    End Function

    Public Function Buscar(ByVal uuid As String) As Registro
        Dim registro As Registro = Nothing
        SyncLock registros
            registros.TryGetValue(If(uuid, "").Trim(), registro)
        End SyncLock
        Return registro
    End Function

    ''' <summary>The current time as the SAT writes it in stamps and acuses.</summary>
    Public Function Ahora() As String
        Return Date.Now.ToString("yyyy-MM-ddTHH:mm:ss")
    End Function

    ''' <summary>Vigente, Cancelado or No Encontrado.</summary>
    Public Function Estado(ByVal uuid As String) As String
        Dim registro As Registro = Buscar(uuid)
        If registro Is Nothing Then Return "No Encontrado"
        Return If(registro.Cancelado, "Cancelado", "Vigente")
    End Function

    ''' <summary>The acknowledgement of a cancelled UUID.</summary>
    Public Function Acuse(ByVal registro As Registro) As String
        Return AcuseDe(registro.RfcEmisor, registro.FechaCancelacion, Folio(registro.UUID, CodigoCancelado))
    End Function

    Public Function AcuseDe(ByVal rfcEmisor As String, ByVal fecha As String, ByVal folios As String) As String
        Return "<Acuse Fecha=""" & fecha & """ RfcEmisor=""" & Soap.Esc(rfcEmisor) & """>" & folios & "</Acuse>"
    End Function

    Public Function Folio(ByVal uuid As String, ByVal codigo As Integer) As String
        Return "<Folios><UUID>" & Soap.Esc(uuid) & "</UUID><EstatusUUID>" & codigo & "</EstatusUUID></Folios>"
    End Function

    ''' <summary>
    ''' Cancels with a CSD given as its .cer bytes: the certificate must be the emitter's (its
    ''' subject names the RFC), else 203.
    ''' </summary>
    Public Function CancelarConCertificado(ByVal uuid As String, ByVal cer() As Byte) As Integer
        Dim registro As Registro = Buscar(uuid)
        If registro IsNot Nothing Then
            Dim certificado As New Security.Cryptography.X509Certificates.X509Certificate2(cer)
            If Not certificado.Subject.Contains(registro.RfcEmisor) Then Return CodigoNoCorresponde
        End If
        Return Cancelar(uuid)
    End Function

    Private Function Hijo(ByVal padre As XmlElement, ByVal nombre As String) As XmlElement
        If padre Is Nothing Then Return Nothing
        For Each nodo As XmlNode In padre.ChildNodes
            If nodo.NodeType = XmlNodeType.Element AndAlso nodo.LocalName = nombre Then Return CType(nodo, XmlElement)
        Next
        Return Nothing
    End Function

    Private Function Atributo(ByVal elemento As XmlElement, ByVal ParamArray nombres() As String) As String
        If elemento Is Nothing Then Return ""
        For Each nombre As String In nombres
            If elemento.HasAttribute(nombre) Then Return elemento.GetAttribute(nombre)
        Next
        Return ""
    End Function
End Module
