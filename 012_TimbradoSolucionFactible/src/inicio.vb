Imports System.IO
Imports System.Xml

''' <summary>
''' Start of the part: cancels one stamped CFDI (option C) with the production cancellation
''' service, whose endpoint is in the .exe.config, and writes the result to &lt;file&gt;.out.
''' </summary>
Public Class inicio
    Shared Sub Main()
        Dim opcion As String = "C", Archivo As String = Nothing
        ' LeeArgumentos always overwrites the "C" above and gives "T" when only the seven required
        ' arguments are passed, so C must be given explicitly or the check below ends the run.
        Dim args() As String = LeeArgumentos(opcion)
        If args Is Nothing Then Return
        Dim comprobante As XmlDocument = LeeComprobante(args, opcion, Archivo)
        If comprobante Is Nothing Then Return
        Dim uuid As String = Dato(comprobante, "tfd:TimbreFiscalDigital", "UUID")
        If opcion <> "C" OrElse uuid = "" Then
            WriteToErrorLog("1010", "Sólo se cancelan CFDi con TFD (opción C)")
            Return
        End If
        Try
            WriteToErrorLog("1020", "Cancelación " & uuid)
            Dim servicio As New CancelacionProd.CancelacionPortTypeClient()
            ' The arguments follow the request's Order: the Emisor Rfc from the CFDI ("" when
            ' absent), a one-UUID array, the certificate and key as raw bytes from the exe's
            ' folder, the key password, and Nothing for properties.
            Dim respuesta As CancelacionProd.StatusCancelacionResponse = servicio.cancelar(args(1), args(2), Dato(comprobante, "cfdi:Emisor", "Rfc"), New String() {uuid},
                File.ReadAllBytes(Application.StartupPath & "\" & args(5)), File.ReadAllBytes(Application.StartupPath & "\" & args(6)), args(7), Nothing)
            Dim resultado As New ClsCancela
            resultado.codEstatus = respuesta.status
            resultado.mensaje = respuesta.mensaje
            ' A Nothing resultados becomes an empty array, so the bound is -1 and folio(-1) {} is
            ' empty; two results give folio(1) {}, with two slots.
            resultado.folios = New folio(If(respuesta.resultados, {}).Length - 1) {}
            For i As Integer = 0 To resultado.folios.Length - 1
                resultado.folios(i).uuid = respuesta.resultados(i).uuid
                resultado.folios(i).estatusUUID = respuesta.resultados(i).statusUUID
                resultado.folios(i).mensaje = respuesta.resultados(i).mensaje
            Next
            GrabaXml(Archivo & ".out", resultado)
            WriteToErrorLog("1030", "Cancelación " & resultado.codEstatus & " " & resultado.mensaje)
        Catch ex As Exception
            File.WriteAllText(Archivo & ".out", ex.Message)
            ' A Nothing response also ends up here, because reading respuesta.status throws.
            WriteToErrorLog("1990", "Error en WS: " & ex.Message)
        End Try
    End Sub
End Class
