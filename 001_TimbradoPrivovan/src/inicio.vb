Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Xml

''' <summary>
''' Start of the part: stamps (option T), cancels (C) or queries the cancellation status (E) of
''' one CFDI with the test (flag T) or production (flag P) service; the result goes to
''' &lt;file&gt;.out.
''' </summary>
Public Class inicio
    Shared Sub Main()
        ' opcion starts as "T" and Archivo as Nothing; both are handed to the helpers below, and
        ' Archivo & ".out" names the output file in every branch.
        Dim opcion As String = "T", Archivo As String = Nothing
        Dim args() As String = LeeArgumentos(opcion)
        If args Is Nothing Then Return
        ' Arguments by position: 1 is the user, 2 the password, 3 is only logged, 4 picks
        ' production when it equals "P" and test otherwise, 6 is the certificate file beside the
        ' executable and 7 its password.
        Dim usuarioPAC As String = args(1), passPAC As String = args(2)
        ' Declared As Object so the two proxy classes, which share method names but no common
        ' type, can be called by late binding; a call that doesn't match fails at run time.
        Dim servicio As Object
        If args(4) = "P" Then
            servicio = New WSTimbradoProd.TimbradoCFDServiceExternal
        Else
            servicio = New WSTimbrado.TimbradoCFDServiceExternal
        End If
        Dim comprobante As XmlDocument = LeeComprobante(args, opcion, Archivo)
        If comprobante Is Nothing Then Return
        Dim uuid As String = Dato(comprobante, "tfd:TimbreFiscalDigital", "UUID")
        Try
            ' Stamping is checked first, so it runs without a UUID; C and E need a non-empty one,
            ' and any other option with a UUID present does nothing and writes no .out.
            If opcion = "T" Then
                WriteToErrorLog("0020", "Timbrado " & args(3))
                File.WriteAllText(Archivo & ".out", servicio.TimbradoCFDStrXML(comprobante.OuterXml, usuarioPAC, passPAC))
                WriteToErrorLog("0030", "Respuesta de timbrado guardada")
            ElseIf uuid = "" Then
                WriteToErrorLog("1010", "El CFDi no contiene TFD")
            ElseIf opcion = "C" Then
                WriteToErrorLog("1020", "Cancelación " & uuid)
                Dim solicitud As String = SolicitudCancelacion(comprobante, uuid)
                ' The certificate file name and password come from the arguments; a wrong path or
                ' password throws here and is caught below.
                Dim certificado As New X509Certificate2(Application.StartupPath & "\" & args(6), args(7))
                Dim firmada As String = Sign.signatureXmlP(solicitud, certificado)
                File.WriteAllText(Archivo & ".out", servicio.EnviarXmlCancelacionCFDIUsr(Encoding.UTF8.GetBytes(firmada), usuarioPAC, passPAC))
                WriteToErrorLog("1030", "Respuesta de cancelación guardada")
            ElseIf opcion = "E" Then
                WriteToErrorLog("2020", "Consulta de cancelación " & uuid)
                Dim respuesta As New XmlDocument
                ' The UUID is sent as a one-element array; a reply that is not well-formed XML
                ' throws here and ends in the Catch.
                respuesta.LoadXml(servicio.ConsultaCancelacionCFDIUsr(New String() {uuid}, usuarioPAC, passPAC))
                Dim resultado As New ClsCancela
                resultado.acuse = respuesta.OuterXml
                ' GetAttribute gives an empty string for a missing attribute, so absent fields
                ' become "" rather than Nothing.
                resultado.codEstatus = respuesta.DocumentElement.GetAttribute("CodEstatus")
                resultado.mensaje = respuesta.DocumentElement.GetAttribute("Mensaje")
                resultado.folios = New folio(0) {}
                resultado.folios(0).uuid = uuid
                resultado.folios(0).estatusUUID = Dato(respuesta, "Folio", "EstatusUUID")
                resultado.folios(0).mensaje = Dato(respuesta, "Folio", "Mensaje")
                GrabaXml(Archivo & ".out", resultado)
                WriteToErrorLog("2030", "Consulta realizada: " & resultado.folios(0).mensaje)
            End If
        Catch ex As Exception
            ' Any failure leaves .out holding only the exception text, in place of whatever it
            ' held before.
            File.WriteAllText(Archivo & ".out", ex.Message)
            WriteToErrorLog("0990", "Error en WS: " & ex.Message)
        End Try
    End Sub
End Class
