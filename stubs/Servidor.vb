' Stand-in provider: the HTTP listener. Each request goes to the part named by the first segment
' of its path; that part's module answers in its provider's protocol.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Xml

Public Class Peticion
    Public Ruta As String
    Public Accion As String
    Public Cuerpo As String
    Public Encabezados As Specialized.NameValueCollection

    Private _documento As XmlDocument

    ''' <summary>The body as XML, or Nothing when it is not XML.</summary>
    Public ReadOnly Property Documento As XmlDocument
        Get
            If _documento Is Nothing Then
                Try
                    _documento = New XmlDocument()
                    _documento.LoadXml(Cuerpo)
                Catch ex As XmlException
                    Return Nothing
                End Try
            End If
            Return _documento
        End Get
    End Property
End Class

Public Class Respuesta
    Public Estado As Integer = 200
    Public TipoContenido As String = "text/xml; charset=utf-8"
    Public Texto As String

    Public Sub New(ByVal texto As String)
        Me.Texto = texto
    End Sub
End Class

Public Module Servidor
    Public ReadOnly Partes As New Dictionary(Of String, Func(Of Peticion, Respuesta)) From {
        {"001", AddressOf Privovan.Atender},
        {"002", AddressOf Syrelin.Atender},
        {"003", AddressOf SelvaDex.Atender},
        {"004", AddressOf Sifen.Atender},
        {"006", AddressOf Obbelor.Atender},
        {"007", AddressOf Edicom.Atender},
        {"008", AddressOf Norlalin.Atender},
        {"009", AddressOf SynoNor.Atender},
        {"010", AddressOf MySuite.Atender},
        {"011", AddressOf Fenbevel.Atender},
        {"012", AddressOf SolucionFactible.Atender},
        {"013", AddressOf CaldaLio.Atender},
        {"014", AddressOf Galbetix.Atender}
    }

    Private oyente As HttpListener

    Public Sub Iniciar(ByVal puerto As Integer)
        oyente = New HttpListener()
        oyente.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
        oyente.Start()
        Dim hilo As New Thread(AddressOf Escuchar) With {.IsBackground = True}
        hilo.Start()
    End Sub

    Public Sub Detener()
        oyente.Close()
    End Sub

    Private Sub Escuchar()
        While oyente.IsListening
            Dim contexto As HttpListenerContext
            Try
                contexto = oyente.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            ThreadPool.QueueUserWorkItem(Sub() Atender(contexto))
        End While
    End Sub

    Private Sub Atender(ByVal contexto As HttpListenerContext)
        Dim respuesta As Respuesta
        Try
            Dim peticion As New Peticion()
            Using lector As New StreamReader(contexto.Request.InputStream, Encoding.UTF8)
                peticion.Cuerpo = lector.ReadToEnd()
            End Using
            peticion.Encabezados = contexto.Request.Headers
            peticion.Accion = If(contexto.Request.Headers("SOAPAction"), "").Trim(""""c)
            Dim segmentos() As String = contexto.Request.Url.AbsolutePath.Trim("/"c).Split("/"c)
            peticion.Ruta = String.Join("/", segmentos.Skip(1))
            Dim parte As Func(Of Peticion, Respuesta) = Nothing
            If Partes.TryGetValue(segmentos(0), parte) Then
                respuesta = parte(peticion)
            Else
                respuesta = New Respuesta("No existe la ruta " & contexto.Request.Url.AbsolutePath) With {.Estado = 404, .TipoContenido = "text/plain"}
            End If
        Catch ex As Exception
            respuesta = New Respuesta(Soap.Falla(ex.Message)) With {.Estado = 500}
        End Try
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(respuesta.Texto)
        contexto.Response.StatusCode = respuesta.Estado
        contexto.Response.ContentType = respuesta.TipoContenido
        contexto.Response.ContentLength64 = bytes.Length
        contexto.Response.OutputStream.Write(bytes, 0, bytes.Length)
        contexto.Response.Close()
    End Sub
End Module
