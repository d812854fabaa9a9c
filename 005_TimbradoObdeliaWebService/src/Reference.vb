' Declares an XML-serializable enum that chooses test or production mode, and the handler
' signature used when a Validacion call completes.
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.obdelia.com.mx/TimbradoCFD")>  _
Public Enum TypeCFD

    ''' <summary>
    ''' XmlSerializer writes enum member names rather than numbers, so renaming Test or Production
    ''' changes the XML sent.
    ''' </summary>
    Test = 0

    Production = 1
End Enum

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
Public Delegate Sub ValidacionCompletedEventHandler(ByVal sender As Object, ByVal e As ValidacionCompletedEventArgs)
