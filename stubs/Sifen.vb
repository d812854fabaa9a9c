' Stand-in provider, part 004: SIFEN's four services (sync receive, lot query, events, batch
' receive), SOAP 1.2 bodies in namespace http://ekuatia.set.gov.py/sifen/xsd, answered with
' Content-Type application/soap+xml; charset=utf-8. It keeps each DE by its Id (CDC), each lot by
' the number it hands out, and marks a cancelled CDC; replies carry dCodRes/dMsgRes.
Imports System.IO
Imports System.IO.Compression
Imports System.Xml

Public Module Sifen
    Public Const Ns As String = "http://ekuatia.set.gov.py/sifen/xsd"

    ''' <summary>Documents received, by CDC; the value is True once cancelled.</summary>
    Public ReadOnly Documentos As New Dictionary(Of String, Boolean)
    Public ReadOnly Lotes As New Dictionary(Of String, List(Of String))
    Public ReadOnly Inutilizaciones As New List(Of String)
    Private ultimoLote As Long = 1000

    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        Dim cuerpo As String
        SyncLock Documentos
            Select Case operacion.LocalName
                Case "rEnviDe"
                    Dim de As XmlElement = CType(operacion.GetElementsByTagName("DE", Ns).Item(0), XmlElement)
                    Dim codigo As String = Recibir(de, operacion)
                    cuerpo = "<rRetEnviDe><rProtDe><Id>" & If(de Is Nothing, "", de.GetAttribute("Id")) & "</Id><dFecProc>" & Timbrador.Ahora() & "</dFecProc>" &
                        "<dEstRes>" & If(codigo = "0260", "Aprobado", "Rechazado") & "</dEstRes>" & Resultado(codigo) & "</rProtDe></rRetEnviDe>"
                Case "rEnvioLote"
                    Dim cdcs As New List(Of String)
                    Using zip As New ZipArchive(New MemoryStream(Convert.FromBase64String(Soap.Valor(operacion, "xDE").Trim())))
                        For Each entrada As ZipArchiveEntry In zip.Entries
                            If entrada.Length = 0 Then Continue For
                            Dim documento As New XmlDocument()
                            documento.Load(entrada.Open())
                            Dim de As XmlElement = CType(documento.GetElementsByTagName("DE", Ns).Item(0), XmlElement)
                            If Recibir(de, documento.DocumentElement) = "0260" Then cdcs.Add(de.GetAttribute("Id"))
                        Next
                    End Using
                    ultimoLote += 1
                    Lotes(ultimoLote.ToString()) = cdcs
                    cuerpo = "<rResEnviLoteDe><dFecProc>" & Timbrador.Ahora() & "</dFecProc><dCodRes>0300</dCodRes><dMsgRes>Lote recibido con éxito</dMsgRes>" &
                        "<dProtConsLote>" & ultimoLote & "</dProtConsLote><dTpoProces>1</dTpoProces></rResEnviLoteDe>"
                Case "rEnviConsLoteDe"
                    Dim cdcs As List(Of String) = Nothing
                    If Not Lotes.TryGetValue(Soap.Valor(operacion, "dProtConsLote").Trim(), cdcs) Then
                        cuerpo = "<rResEnviConsLoteDe><dFecProc>" & Timbrador.Ahora() & "</dFecProc><dCodResLot>0360</dCodResLot><dMsgResLot>Número de lote inexistente</dMsgResLot>" &
                            "<dCodRes>0360</dCodRes><dMsgRes>Número de lote inexistente</dMsgRes></rResEnviConsLoteDe>"
                    Else
                        ' The lot is reported as concluded as soon as it is queried, with each
                        ' kept CDC approved and rejected DEs left out, unlike SIFEN, which can
                        ' answer 0361 while a lot is still processing and also lists rejected DEs.
                        cuerpo = "<rResEnviConsLoteDe><dFecProc>" & Timbrador.Ahora() & "</dFecProc><dCodResLot>0362</dCodResLot><dMsgResLot>Procesamiento de lote concluido</dMsgResLot>"
                        For Each cdc As String In cdcs
                            cuerpo &= "<gResProcLote><id>" & cdc & "</id><dEstRes>Aprobado</dEstRes>" & Resultado("0260") & "</gResProcLote>"
                        Next
                        cuerpo &= "</rResEnviConsLoteDe>"
                    End If
                Case "rEnviEventoDe"
                    cuerpo = "<rRetEnviEventoDe><dFecProc>" & Timbrador.Ahora() & "</dFecProc>" & Evento(operacion) & "</rRetEnviEventoDe>"
                Case Else
                    Return Soap.NoDisponible(operacion.LocalName)
            End Select
        End SyncLock
        Return New Respuesta("<?xml version=""1.0"" encoding=""UTF-8""?><env:Envelope xmlns:env=""http://www.w3.org/2003/05/soap-envelope""><env:Header/><env:Body>" &
            cuerpo.Insert(cuerpo.IndexOf(">"), " xmlns=""" & Ns & """") & "</env:Body></env:Envelope>") With {.TipoContenido = "application/soap+xml; charset=utf-8"}
    End Function

    ''' <summary>Keeps a signed DE by its CDC: 0260 approved, 0160 without signature, 1001 repeated.</summary>
    Private Function Recibir(ByVal de As XmlElement, ByVal contenedor As XmlElement) As String
        If de Is Nothing OrElse de.GetAttribute("Id") = "" Then Return "0160"
        ' Only the presence of an XML-DSig Signature element is checked, and the signature itself
        ' is never verified, unlike SIFEN, which validates the DE's signature before approving it.
        If contenedor.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#").Count = 0 Then Return "0160"
        If Documentos.ContainsKey(de.GetAttribute("Id")) Then Return "1001"
        Documentos(de.GetAttribute("Id")) = False
        Return "0260"
    End Function

    ''' <summary>A signed cancellation (rGeVeCan) of a kept CDC, or a voiding of a range (rGeVeInu).</summary>
    Private Function Evento(ByVal operacion As XmlElement) As String
        Dim codigo As String
        Dim cancelacion As XmlElement = CType(operacion.GetElementsByTagName("rGeVeCan", Ns).Item(0), XmlElement)
        Dim inutilizacion As XmlElement = CType(operacion.GetElementsByTagName("rGeVeInu", Ns).Item(0), XmlElement)
        ' As with a DE, an event only needs a Signature element to be present, and its signature
        ' is not verified.
        If operacion.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#").Count = 0 Then
            codigo = "0141"
        ElseIf cancelacion IsNot Nothing Then
            Dim cdc As String = Soap.Valor(cancelacion, "Id")
            If Not Documentos.ContainsKey(cdc) Then
                codigo = "4003"
            ElseIf Documentos(cdc) Then
                codigo = "4004"
            Else
                Documentos(cdc) = True
                codigo = "0600"
            End If
        ElseIf inutilizacion IsNot Nothing Then
            Inutilizaciones.Add(Soap.Valor(inutilizacion, "dNumTim") & "|" & Soap.Valor(inutilizacion, "dEst") & "|" & Soap.Valor(inutilizacion, "dPunExp") & "|" &
                Soap.Valor(inutilizacion, "dNumIn") & "|" & Soap.Valor(inutilizacion, "dNumFin") & "|" & Soap.Valor(inutilizacion, "iTiDE"))
            codigo = "0600"
        Else
            codigo = "0160"
        End If
        Return "<gResProcEVe><dEstRes>" & If(codigo = "0600", "Aprobado", "Rechazado") & "</dEstRes><id>" & Soap.Valor(operacion, "dId") & "</id>" & Resultado(codigo) & "</gResProcEVe>"
    End Function

    Private Function Resultado(ByVal codigo As String) As String
        Dim mensajes As New Dictionary(Of String, String) From {
            {"0260", "Autorización del DE satisfactoria"}, {"0160", "XML mal formado o sin firma"}, {"1001", "CDC duplicado"},
            {"0141", "Evento sin firma"}, {"4003", "CDC inexistente"}, {"4004", "CDC ya cancelado"}, {"0600", "Evento registrado correctamente"}}
        Return "<gResProc><dCodRes>" & codigo & "</dCodRes><dMsgRes>" & mensajes(codigo) & "</dMsgRes></gResProc>"
    End Function
End Module
