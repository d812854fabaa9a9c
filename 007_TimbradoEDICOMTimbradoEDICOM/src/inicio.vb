Imports System.IO
Imports System.Text
Imports System.Xml

''' <summary>
''' Start of the part: stamps (option T, with the test operation under flag T), cancels (C) or
''' queries the status (E) of one CFDI; the result goes to &lt;file&gt;.out.
''' </summary>
Public Class inicio
    ''' <summary>Reason sent with a cancellation: issued in error, with no replacing CFDI.</summary>
    Private Const MotivoSinRelacion As String = "02"

    Shared Sub Main()
        ' Archivo, handed to LeeComprobante, is the base of every .out path below.
        Dim opcion As String = "T", Archivo As String = Nothing
        Dim args() As String = LeeArgumentos(opcion)
        ' A Nothing result ends the run without a log entry or a .out.
        If args Is Nothing Then Return
        Dim usuarioPAC As String = args(1), passPAC As String = args(2)
        Dim servicio As New CFDiService
        Dim comprobante As XmlDocument = LeeComprobante(args, opcion, Archivo)
        If comprobante Is Nothing Then Return
        ' Read before branching: T ignores it, while C and E need it; a Nothing from Dato also
        ' equals "" under VB string comparison.
        Dim uuid As String = Dato(comprobante, "tfd:TimbreFiscalDigital", "UUID")
        Try
            If opcion = "T" Then
                WriteToErrorLog("0020", "Timbrado " & args(3))
                Dim cfdi() As Byte = Encoding.UTF8.GetBytes(comprobante.OuterXml)
                ' args(4) = "T" picks the test stamp; the returned bytes are written unchanged and
                ' replace any earlier .out.
                File.WriteAllBytes(Archivo & ".out", If(args(4) = "T", servicio.getCfdiTest(usuarioPAC, passPAC, cfdi), servicio.getCfdi(usuarioPAC, passPAC, cfdi)))
                WriteToErrorLog("0030", "CFDi timbrado")
            ElseIf uuid = "" Then
                ' Any option but T with no UUID ends here and writes no .out.
                WriteToErrorLog("1010", "El CFDi no contiene TFD")
            ElseIf opcion = "C" Then
                WriteToErrorLog("1020", "Cancelación " & uuid)
                ' Sends the certificate file args(6) from the startup folder, its password
                ' args(7), and an empty replacement folio.
                GrabaXml(Archivo & ".out", servicio.cancelaCFDi(usuarioPAC, passPAC, Dato(comprobante, "cfdi:Emisor", "Rfc"), New String() {uuid},
                    File.ReadAllBytes(Application.StartupPath & "\" & args(6)), args(7), MotivoSinRelacion, ""))
                WriteToErrorLog("1030", "Respuesta de cancelación guardada")
            ElseIf opcion = "E" Then
                WriteToErrorLog("2020", "Consulta de estado " & uuid)
                ' Val takes the leading number of Total, e.g. "1160.00" gives 1160, or 0 if there
                ' is none.
                GrabaXml(Archivo & ".out", servicio.getCFDiStatus(usuarioPAC, passPAC, Dato(comprobante, "cfdi:Emisor", "Rfc"), Dato(comprobante, "cfdi:Receptor", "Rfc"),
                    uuid, Val(Dato(comprobante, "cfdi:Comprobante", "Total")), args(4) = "T"))
                WriteToErrorLog("2030", "Consulta de estado realizada")
            End If
        Catch ex As Exception
            ' Any failure in the Try, the certificate read included, leaves the exception text as
            ' the .out.
            File.WriteAllText(Archivo & ".out", ex.Message)
            WriteToErrorLog("0990", "Error en WS: " & ex.Message)
        End Try
    End Sub
End Class
