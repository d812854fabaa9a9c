Imports System.IO
Imports System.Xml

''' <summary>
''' Start of the part: stamps (option T) or cancels (option C) one CFDI with the test (flag T) or
''' production (flag P) service, and writes the result to &lt;file&gt;.out.
''' </summary>
Public Class inicio
    ''' <summary>
    ''' Arguments come from Environment.GetCommandLineArgs, where index 0 is the program. So args(1)
    ''' and args(2) are the service user and password, args(3) the CFDI file and args(4) the P/T
    ''' flag. args(5) to args(7) are the certificate, the key and the key password, which only
    ''' cancelling uses.
    ''' </summary>
    Shared Sub Main()
        Dim opcion As String = "T", Archivo As String = Nothing
        Dim args() As String = LeeArgumentos(opcion)
        If args Is Nothing Then Return
        Dim usuarioPAC As String = args(1), passPAC As String = args(2)
        ' Declared As Object so that the late-bound calls below work with either proxy type; that
        ' compiles only with Option Strict Off.
        Dim servicio As Object
        ' Only an exact uppercase "P" picks production; "p" or any other value uses the test
        ' service.
        If args(4) = "P" Then
            servicio = New timbradoP.TimbradoServiceService
        Else
            servicio = New timbradoT.TimbradoServiceService
        End If
        Dim comprobante As XmlDocument = LeeComprobante(args, opcion, Archivo)
        If comprobante Is Nothing Then Return
        Try
            ' An option other than T or C does nothing and writes no .out.
            If opcion = "T" Then
                WriteToErrorLog("0020", "Timbrado " & args(3))
                Dim resultado = servicio.timbrado(comprobante.OuterXml, usuarioPAC, passPAC)
                ' A Nothing or empty timbre counts as failure, and the .out then holds the code
                ' and status instead of the stamped XML.
                If Not String.IsNullOrEmpty(resultado.timbre) Then
                    File.WriteAllText(Archivo & ".out", resultado.timbre)
                    WriteToErrorLog("0030", "CFDi timbrado")
                Else
                    File.WriteAllText(Archivo & ".out", resultado.codigo & " " & resultado.status)
                    WriteToErrorLog("0040", "Error al timbrar: " & resultado.codigo & " " & resultado.status)
                End If
            ElseIf opcion = "C" Then
                Dim uuid As String = Dato(comprobante, "tfd:TimbreFiscalDigital", "UUID")
                If uuid = "" Then
                    WriteToErrorLog("1010", "El CFDi no contiene TFD")
                    ' Leaves without writing a .out, so a CFDI lacking tfd:TimbreFiscalDigital
                    ' leaves only this log entry.
                    Return
                End If
                WriteToErrorLog("1020", "Cancelación " & uuid)
                Dim solicitud As Object
                If args(4) = "P" Then
                    solicitud = New timbradoP.solCancelacion
                Else
                    solicitud = New timbradoT.solCancelacion
                End If
                ' Paths are relative to the exe's folder; a missing file throws here, and the
                ' Catch writes the message to the .out.
                solicitud.certificado = Convert.ToBase64String(File.ReadAllBytes(Application.StartupPath & "\" & args(5)))
                solicitud.llavePrivada = Convert.ToBase64String(File.ReadAllBytes(Application.StartupPath & "\" & args(6)))
                solicitud.password = args(7)
                solicitud.uuid = New String() {uuid}
                Dim respuesta As String = servicio.cancelacionAcuse(solicitud, usuarioPAC, passPAC)
                Dim cancelacion As New ClsCancela
                cancelacion.acuse = respuesta
                cancelacion.folios = New folio(0) {}
                cancelacion.folios(0).uuid = uuid
                ' Takes the digits of the first EstatusUUID element; with no match Groups(1).Value
                ' is "", so codEstatus becomes "Error".
                cancelacion.folios(0).estatusUUID = Text.RegularExpressions.Regex.Match(respuesta, "<EstatusUUID>(\d+)</EstatusUUID>").Groups(1).Value
                cancelacion.codEstatus = If(cancelacion.folios(0).estatusUUID = "", "Error", "0")
                ' Only 201 or 202 count as accepted, so "205" or "" give the rejected message.
                cancelacion.mensaje = If(cancelacion.folios(0).estatusUUID = "201" Or cancelacion.folios(0).estatusUUID = "202", "Petición aceptada.", "Petición rechazada.")
                cancelacion.folios(0).mensaje = cancelacion.mensaje
                GrabaXml(Archivo & ".out", cancelacion)
                WriteToErrorLog("1030", "Cancelación " & cancelacion.folios(0).estatusUUID & " " & cancelacion.mensaje)
            End If
        Catch ex As Exception
            File.WriteAllText(Archivo & ".out", ex.Message)
            WriteToErrorLog("0990", "Error en WS: " & ex.Message)
        End Try
    End Sub
End Class
