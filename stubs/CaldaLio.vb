' Stand-in provider, part 013: SOAP 1.1 document/literal, namespace
' http://impl.controllers.massive.fe.minovio.com/, SOAPAction "", unqualified children. Stamping
' (StampCFDBytes, StampRetention) answers the stamped document in stampedDocument; cancelling
' (CancelCFDi, CancelRetention) answers a CancelacionResponse in cancelResponse, both base64.
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml

Public Module CaldaLio
    Private Const Ns As String = "http://impl.controllers.massive.fe.minovio.com/"

    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        Dim respuesta As String
        Dim elemento As String = "cancelResponse"
        If Not Regex.IsMatch(If(Soap.Valor(operacion, "password"), ""), "^[0-9a-f]{32}$") Then
            respuesta = "<Error code=""401""><Description>La contraseña debe enviarse como su MD5</Description></Error>"
            If operacion.LocalName.StartsWith("Stamp") Then elemento = "stampedDocument"
        Else
            Select Case operacion.LocalName
                Case "StampCFDBytes", "StampRetention"
                    elemento = "stampedDocument"
                    Dim motivo As String = Nothing
                    Dim registro As Registro = Timbrador.Timbrar(Encoding.UTF8.GetString(Convert.FromBase64String(Soap.Valor(operacion, "documentSource"))), motivo)
                    respuesta = If(registro Is Nothing, "<Error code=""301""><Description>" & Soap.Esc(motivo) & "</Description></Error>", registro.Xml)
                Case "CancelCFDi", "CancelRetention"
                    respuesta = Cancelar(operacion)
                Case Else
                    Return Soap.NoDisponible(operacion.LocalName)
            End Select
        End If
        Return New Respuesta(Soap.Sobre11("<ns2:" & operacion.LocalName & "Response xmlns:ns2=""" & Ns & """><" & elemento & ">" &
            Convert.ToBase64String(Encoding.UTF8.GetBytes(respuesta)) & "</" & elemento & "></ns2:" & operacion.LocalName & "Response>"))
    End Function

    ''' <summary>Checks the PFX and its password and that the UUID is the emitter's, then cancels.</summary>
    Private Function Cancelar(ByVal operacion As XmlElement) As String
        Dim uuid As String = Soap.Valor(operacion, "uuid")
        Dim codigo As Integer
        If Not Timbrador.PfxValido(Convert.FromBase64String(If(Soap.Valor(operacion, "certificate"), "")), Soap.Valor(operacion, "certPass")) Then
            codigo = 305
        Else
            codigo = Timbrador.CancelarDelEmisor(uuid, Soap.Valor(operacion, "fiscalCode"))
        End If
        Dim acuse As String = If(codigo = Timbrador.CodigoCancelado, Timbrador.Acuse(Timbrador.Buscar(uuid)), "")
        Return "<CancelacionResponse code=""" & codigo & """ uuid=""" & Soap.Esc(uuid) & """>" & acuse & "</CancelacionResponse>"
    End Function
End Module
