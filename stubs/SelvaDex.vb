' Stand-in provider, part 003: SOAP 1.1 RPC/encoded, namespace "../librerias/soap/"; each reply
' is one string in <return>. A session id follows two leading characters, errors start with
' "(code)", a stamp is the bare stamped XML, an acuse follows two leading characters.
Public Module SelvaDex
    Private ReadOnly sesiones As New HashSet(Of String)

    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As Xml.XmlElement = Soap.Operacion(peticion.Documento)
        Dim resultado As String
        Select Case operacion.LocalName
            Case "fnIniciaSesion"
                If String.IsNullOrEmpty(Soap.Valor(operacion, "usuario")) OrElse String.IsNullOrEmpty(Soap.Valor(operacion, "pass")) Then
                    resultado = "(101) Usuario o contraseña incorrectos"
                Else
                    Dim sesion As String = Guid.NewGuid().ToString("N")
                    SyncLock sesiones
                        sesiones.Add(sesion)
                    End SyncLock
                    resultado = "OK" & sesion
                End If
            Case Else
                Dim sesionValida As Boolean
                SyncLock sesiones
                    sesionValida = sesiones.Contains(If(Soap.Valor(operacion, "id_sesion"), ""))
                End SyncLock
                If Not sesionValida Then
                    resultado = "(102) Sesión inválida"
                Else
                    resultado = Operar(operacion)
                End If
        End Select
        Return New Respuesta(Soap.Sobre11("<tns:" & operacion.LocalName & "Response xmlns:tns=""../librerias/soap/""><return xsi:type=""xsd:string"">" &
            Soap.Esc(resultado) & "</return></tns:" & operacion.LocalName & "Response>",
            " soap:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"""))
    End Function

    Private Function Operar(ByVal operacion As Xml.XmlElement) As String
        Select Case operacion.LocalName
            Case "Generartimbre"
                Dim motivo As String = Nothing
                Dim registro As Registro = Timbrador.Timbrar(Soap.Valor(operacion, "xml"), motivo)
                Return If(registro Is Nothing, "(301) " & motivo, registro.Xml)
            Case "CancelarCFDI"
                Dim uuid As String = If(Soap.Valor(operacion, "xml_cancelar"), Soap.Valor(operacion, "uuid_cancelar"))
                Select Case Timbrador.Cancelar(uuid)
                    Case Timbrador.CodigoCancelado
                        Return "(2905-4C) Solicitud de cancelación aceptada, obtenga el acuse"
                    Case Timbrador.CodigoYaCancelado
                        Return "(202) UUID previamente cancelado"
                    Case Else
                        Return "(205) UUID no encontrado"
                End Select
            Case "ObtenAcuseCancelacion"
                Dim registro As Registro = Timbrador.Buscar(Soap.Valor(operacion, "uuid_acuse"))
                If registro Is Nothing OrElse Not registro.Cancelado Then Return "(2906) No hay acuse de cancelación para el UUID"
                Return "OK" & Timbrador.Acuse(registro)
            Case Else
                Return "(999) Operación no disponible: " & operacion.LocalName
        End Select
    End Function
End Module
