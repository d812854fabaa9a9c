' Stand-in provider: SOAP helpers shared by the parts' modules.
Imports System.Security
Imports System.Xml

Public Module Soap
    Public Const NsSoap11 As String = "http://schemas.xmlsoap.org/soap/envelope/"

    ''' <summary>The operation element: the first element in the SOAP Body.</summary>
    Public Function Operacion(ByVal documento As XmlDocument) As XmlElement
        For Each nodo As XmlNode In documento.DocumentElement.ChildNodes
            If nodo.LocalName = "Body" Then
                For Each hijo As XmlNode In nodo.ChildNodes
                    If hijo.NodeType = XmlNodeType.Element Then Return CType(hijo, XmlElement)
                Next
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>The text of the first descendant with that local name, or Nothing.</summary>
    Public Function Valor(ByVal elemento As XmlElement, ByVal nombre As String) As String
        For Each nodo As XmlNode In elemento.GetElementsByTagName("*")
            If nodo.LocalName = nombre Then Return nodo.InnerText
        Next
        Return Nothing
    End Function

    Public Function Esc(ByVal texto As String) As String
        Return SecurityElement.Escape(If(texto, ""))
    End Function

    Public Function Sobre11(ByVal cuerpo As String, Optional ByVal atributosBody As String = "") As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & NsSoap11 & """ " &
            "xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">" &
            "<soap:Body" & atributosBody & ">" & cuerpo & "</soap:Body></soap:Envelope>"
    End Function

    ''' <summary>A document/literal reply: operacionResponse/operacionResult holding the content.</summary>
    Public Function Resultado(ByVal operacion As String, ByVal contenido As String, Optional ByVal ns As String = "http://tempuri.org/") As Respuesta
        Return New Respuesta(Sobre11("<" & operacion & "Response xmlns=""" & ns & """><" & operacion & "Result>" & contenido &
            "</" & operacion & "Result></" & operacion & "Response>"))
    End Function

    ''' <summary>The 500 fault for an operation the part does not serve.</summary>
    Public Function NoDisponible(ByVal operacion As String) As Respuesta
        Return New Respuesta(Falla("Operación no disponible: " & operacion)) With {.Estado = 500}
    End Function

    Public Function Falla(ByVal mensaje As String) As String
        Return Sobre11("<soap:Fault><faultcode>soap:Server</faultcode><faultstring>" & Esc(mensaje) & "</faultstring></soap:Fault>")
    End Function
End Module
