' Stand-in provider, part 006: a JSON service. It reads a ContJSon (credentials, issuer, document
' with its content in Base64), stamps the document and answers Contents (uuid, ref_id, content in
' Base64); a request without credentials or a document gets an error status.
Imports System.Text
Imports System.Web.Script.Serialization

Public Module Obbelor
    Public Function Atender(ByVal peticion As Peticion) As Respuesta
        Dim json As New JavaScriptSerializer()
        Dim solicitud As Dictionary(Of String, Object) = json.Deserialize(Of Dictionary(Of String, Object))(peticion.Cuerpo)
        Dim credenciales = TryCast(Campo(solicitud, "credentials"), Dictionary(Of String, Object))
        Dim documento = TryCast(Campo(solicitud, "document"), Dictionary(Of String, Object))
        If credenciales Is Nothing OrElse String.IsNullOrEmpty(CStr(Campo(credenciales, "id"))) OrElse String.IsNullOrEmpty(CStr(Campo(credenciales, "token"))) Then
            Return Fallo(401, "Credenciales no válidas")
        End If
        If documento Is Nothing OrElse String.IsNullOrEmpty(CStr(Campo(documento, "content"))) Then Return Fallo(400, "La solicitud no contiene documento")
        Dim motivo As String = Nothing
        Dim registro As Registro = Timbrador.Timbrar(Encoding.UTF8.GetString(Convert.FromBase64String(CStr(Campo(documento, "content")))), motivo)
        If registro Is Nothing Then Return Fallo(422, motivo)
        Return New Respuesta(json.Serialize(New Dictionary(Of String, String) From {
            {"uuid", registro.UUID}, {"ref_id", CStr(Campo(documento, "ref-id"))}, {"content", Convert.ToBase64String(Encoding.UTF8.GetBytes(registro.Xml))}})) With {.TipoContenido = "application/json"}
    End Function

    Private Function Campo(ByVal objeto As Dictionary(Of String, Object), ByVal nombre As String) As Object
        Dim valor As Object = Nothing
        If objeto IsNot Nothing Then objeto.TryGetValue(nombre, valor)
        Return valor
    End Function

    Private Function Fallo(ByVal estado As Integer, ByVal mensaje As String) As Respuesta
        Return New Respuesta(New JavaScriptSerializer().Serialize(New Dictionary(Of String, String) From {{"error", mensaje}})) With {.Estado = estado, .TipoContenido = "application/json"}
    End Function
End Module
