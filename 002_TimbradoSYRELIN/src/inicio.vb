Imports System.IO
Imports System.Text
Imports System.Xml

''' <summary>
''' Start of the part: stamps (option T) one CFDI with the test (flag T) or production (flag P)
''' service, or cancels it (option C); the result goes to &lt;file&gt;.out.
''' </summary>
Public Class inicio
    ''' <summary>
    ''' Main stamps or cancels one CFDI and writes either the service result or a readable error
    ''' text to Archivo plus ".out"; only stamping chooses between production and test, while
    ''' cancellation always uses the one cancellation service.
    ''' </summary>
    Shared Sub Main()
        Dim opcion As String = "T", Archivo As String = Nothing
        Dim args() As String = LeeArgumentos(opcion)
        If args Is Nothing Then Return
        Dim usuarioPAC As String = args(1), passPAC As String = args(2)
        Dim comprobante As XmlDocument = LeeComprobante(args, opcion, Archivo)
        If comprobante Is Nothing Then Return
        Try
            If opcion = "T" Then
                WriteToErrorLog("0020", "Timbrado " & args(3))
                ' Typed As Object so the production and test proxies, each with its own header
                ' type, are driven through the same late-bound calls below.
                Dim servicio As Object
                If args(4) = "P" Then
                    servicio = New mx.com.timbrado.cfdi33.wsTimbrado
                    servicio.AuthenticationHeaderValue = New mx.com.timbrado.cfdi33.AuthenticationHeader
                Else
                    servicio = New WebReferencePruebas.wsTimbrado
                    servicio.AuthenticationHeaderValue = New WebReferencePruebas.AuthenticationHeader
                End If
                ' The header object has to exist before its fields are set; the production proxy
                ' sends this property as the SOAP header of GeneraTimbre.
                servicio.AuthenticationHeaderValue.UserName = usuarioPAC
                servicio.AuthenticationHeaderValue.Password = passPAC
                Dim respuesta = servicio.GeneraTimbre(Encoding.UTF8.GetBytes(comprobante.OuterXml))
                ' A reply with no Error counts as success and only its Timbre is saved; otherwise
                ' the code and description form the first line, with one more line per
                ' verification error, so one main error plus two verification errors gives three
                ' lines.
                If respuesta.Error Is Nothing Then
                    File.WriteAllText(Archivo & ".out", respuesta.Timbre)
                    WriteToErrorLog("0030", "CFDi timbrado")
                Else
                    Dim texto As String = respuesta.Error.Codigo & " " & respuesta.Error.Descripcion
                    ' If() puts in an empty array when ErroresVerificacion is Nothing, so the loop
                    ' runs zero times.
                    For Each verificacion In If(respuesta.Error.ErroresVerificacion, New Object() {})
                        texto &= vbCrLf & verificacion.Codigo & " " & verificacion.Descripcion
                    Next
                    File.WriteAllText(Archivo & ".out", texto)
                    WriteToErrorLog("0040", "Error al timbrar: " & texto)
                End If
            ElseIf opcion = "C" Then
                ' The UUID is needed only for cancellation; without a TFD the run returns and no
                ' .out is written.
                Dim uuid As String = Dato(comprobante, "tfd:TimbreFiscalDigital", "UUID")
                If uuid = "" Then
                    WriteToErrorLog("1010", "El CFDi no contiene TFD")
                    Return
                End If
                WriteToErrorLog("1020", "Cancelación " & uuid)
                Dim servicio As New mx.com.timbrado.cfdi.CancelaService
                servicio.AuthenticationHeaderValue = New mx.com.timbrado.cfdi.AuthenticationHeader With {.UserName = usuarioPAC, .Password = passPAC}
                Dim solicitud As String = SolicitudCancelacion(comprobante, uuid)
                ' The request goes unsigned as UTF-8 bytes, and the reply of CancelaCFDIs is
                ' written as text.
                File.WriteAllText(Archivo & ".out", servicio.CancelaCFDIs(Encoding.UTF8.GetBytes(solicitud)))
                WriteToErrorLog("1030", "Respuesta de cancelación guardada")
            End If
        Catch ex As Exception
            File.WriteAllText(Archivo & ".out", ex.Message)
            WriteToErrorLog("0990", "Error en WS: " & ex.Message)
        End Try
    End Sub
End Class
