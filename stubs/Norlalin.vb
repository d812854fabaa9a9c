' Stand-in provider, part 008: SOAP 1.1 document/literal, namespace http://tempuri.org/.
' TimbraCFDIV33 answers TimbreCorrecto, XML and Error; CancelaCFDIV33 answers
' CancelacionCorrecta, AcuseCancelacion and ErrorCancelacion.
Imports System.Xml

Public Module Norlalin
    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim operacion As XmlElement = Soap.Operacion(peticion.Documento)
        Select Case operacion.LocalName
            Case "TimbraCFDIV33"
                Dim motivo As String = Nothing
                Dim registro As Registro = Nothing
                If String.IsNullOrEmpty(Soap.Valor(operacion, "Usuario")) OrElse String.IsNullOrEmpty(Soap.Valor(operacion, "Password")) Then
                    motivo = "Usuario o contraseña no válidos"
                Else
                    registro = Timbrador.Timbrar(Soap.Valor(operacion, "XML"), motivo)
                End If
                Return Soap.Resultado(operacion.LocalName, "<TimbreCorrecto>" & (registro IsNot Nothing).ToString().ToLower() & "</TimbreCorrecto>" &
                    "<XML>" & If(registro Is Nothing, "", Soap.Esc(registro.Xml)) & "</XML><Error>" & Soap.Esc(motivo) & "</Error>")
            Case "CancelaCFDIV33"
                Dim uuid As String = Soap.Valor(operacion, "UUID")
                Dim codigo As Integer = Timbrador.Cancelar(uuid)
                Dim mensajes As New Dictionary(Of Integer, String) From {
                    {Timbrador.CodigoCancelado, ""}, {Timbrador.CodigoYaCancelado, "UUID previamente cancelado"}, {Timbrador.CodigoNoEncontrado, "UUID no encontrado"}}
                Return Soap.Resultado(operacion.LocalName, "<AcuseCancelacion>" & If(codigo = Timbrador.CodigoCancelado, Soap.Esc(Timbrador.Acuse(Timbrador.Buscar(uuid))), "") & "</AcuseCancelacion>" &
                    "<CodigoError>" & If(codigo = Timbrador.CodigoCancelado, "", codigo.ToString()) & "</CodigoError><ErrorCancelacion>" & mensajes(codigo) & "</ErrorCancelacion>" &
                    "<CancelacionCorrecta>" & (codigo = Timbrador.CodigoCancelado).ToString().ToLower() & "</CancelacionCorrecta>")
            Case Else
                Return Soap.NoDisponible(operacion.LocalName)
        End Select
    End Function
End Module
