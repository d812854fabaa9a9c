' Stand-in provider, part 011: SOAP 1.1 document/literal, wrapper elements in namespace
' http://fenbevel.com with unqualified children, SOAPAction "". timbrado answers <return> with
' codigo, status and timbre; cancelacionAcuse answers the acuse as a string in <return>.
Imports System.Xml

Public Module Fenbevel
    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        Dim retorno As String
        Select Case operacion.LocalName
            Case "timbrado"
                Dim motivo As String = Nothing
                Dim registro As Registro = Timbrador.Timbrar(Soap.Valor(operacion, "cfdi"), motivo)
                If registro Is Nothing Then
                    retorno = "<codigo>301</codigo><status>" & Soap.Esc(motivo) & "</status><timbre></timbre>"
                Else
                    retorno = "<codigo>200</codigo><status>Comprobante timbrado</status><timbre>" & Soap.Esc(Timbrador.Timbre(registro)) & "</timbre>"
                End If
            Case "cancelacionAcuse"
                Dim cer() As Byte = Convert.FromBase64String(Soap.Valor(operacion, "certificado"))
                Dim folios As String = ""
                Dim rfc As String = ""
                For Each uuid As XmlNode In operacion.GetElementsByTagName("uuid")
                    folios &= Timbrador.Folio(uuid.InnerText, Timbrador.CancelarConCertificado(uuid.InnerText, cer))
                    Dim registro As Registro = Timbrador.Buscar(uuid.InnerText)
                    If registro IsNot Nothing Then rfc = registro.RfcEmisor
                Next
                retorno = Soap.Esc(Timbrador.AcuseDe(rfc, Timbrador.Ahora(), folios))
            Case Else
                Return Soap.NoDisponible(operacion.LocalName)
        End Select
        Return New Respuesta(Soap.Sobre11("<ns2:" & operacion.LocalName & "Response xmlns:ns2=""http://fenbevel.com""><return>" & retorno &
            "</return></ns2:" & operacion.LocalName & "Response>"))
    End Function
End Module
