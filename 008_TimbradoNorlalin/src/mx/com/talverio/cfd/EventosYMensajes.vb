Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.cfd

    ''' <summary>
    ''' Handler shape for CambiaEstatusFactura33: a sender and an e of the matching
    ''' CompletedEventArgs type. Delegate types are strict, so a method bound to it must take
    ''' exactly that e type, and it can't stand in for any of the handler types below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub CambiaEstatusFactura33CompletedEventHandler(ByVal sender As Object, ByVal e As CambiaEstatusFactura33CompletedEventArgs)

    ''' <summary>
    ''' Same shape, with e typed for CancelaCFDINomina12.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub CancelaCFDINomina12CompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDINomina12CompletedEventArgs)

    ''' <summary>
    ''' Separate from the CancelaCFDINomina12 handler: the V33 suffix gives it its own e type, so
    ''' one method can't serve both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub CancelaCFDINomina12V33CompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDINomina12V33CompletedEventArgs)

    ''' <summary>
    ''' e is typed for CancelaCFDINominaPlus12, so the Plus and non-Plus nómina cancels don't share
    ''' a handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub CancelaCFDINominaPlus12CompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDINominaPlus12CompletedEventArgs)

    ''' <summary>
    ''' Handler for the V33 form of CancelaCFDINominaPlus12, with its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub CancelaCFDINominaPlus12V33CompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDINominaPlus12V33CompletedEventArgs)

    ''' <summary>
    ''' Handler shape for CancelaCFDIV33 results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub CancelaCFDIV33CompletedEventHandler(ByVal sender As Object, ByVal e As CancelaCFDIV33CompletedEventArgs)

    ''' <summary>
    ''' Typed for CancelaTFDV33 and distinct from the CancelaCFDIV33 handler despite the similar
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub CancelaTFDV33CompletedEventHandler(ByVal sender As Object, ByVal e As CancelaTFDV33CompletedEventArgs)

    ''' <summary>
    ''' The e type carries the same ComerioExterior spelling as the delegate, and a handler has to
    ''' name it that way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraCFDIComerioExterior11CompletedEventHandler(ByVal sender As Object, ByVal e As GeneraCFDIComerioExterior11CompletedEventArgs)

    ''' <summary>
    ''' V33 form of the ComerioExterior11 handler, with its own e type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraCFDIComerioExterior11V33CompletedEventHandler(ByVal sender As Object, ByVal e As GeneraCFDIComerioExterior11V33CompletedEventArgs)

    ''' <summary>
    ''' Handler shape for GeneraCFDINomina12.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraCFDINomina12CompletedEventHandler(ByVal sender As Object, ByVal e As GeneraCFDINomina12CompletedEventArgs)

    ''' <summary>
    ''' And for its V33 form, with a separate e type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraCFDINomina12V33CompletedEventHandler(ByVal sender As Object, ByVal e As GeneraCFDINomina12V33CompletedEventArgs)

    ''' <summary>
    ''' Typed for GeneraCFDIV33 args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraCFDIV33CompletedEventHandler(ByVal sender As Object, ByVal e As GeneraCFDIV33CompletedEventArgs)

    ''' <summary>
    ''' Handler for GeneraCFDIV33CPagos.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraCFDIV33CPagosCompletedEventHandler(ByVal sender As Object, ByVal e As GeneraCFDIV33CPagosCompletedEventArgs)

    ''' <summary>
    ''' Handler for GeneraCFDPlusV33ComplementoDePagos; both names say CFD, not CFDI.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraCFDPlusV33ComplementoDePagosCompletedEventHandler(ByVal sender As Object, ByVal e As GeneraCFDPlusV33ComplementoDePagosCompletedEventArgs)

    ''' <summary>
    ''' Handler for GeneraPDFCFDIV33.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraPDFCFDIV33CompletedEventHandler(ByVal sender As Object, ByVal e As GeneraPDFCFDIV33CompletedEventArgs)

    ''' <summary>
    ''' Handler for GeneraPDFNomina12.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraPDFNomina12CompletedEventHandler(ByVal sender As Object, ByVal e As GeneraPDFNomina12CompletedEventArgs)

    ''' <summary>
    ''' Handler for GeneraPDFTickets.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub GeneraPDFTicketsCompletedEventHandler(ByVal sender As Object, ByVal e As GeneraPDFTicketsCompletedEventArgs)

    ''' <summary>
    ''' Handler for IntroduceDatosTicketV33.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub IntroduceDatosTicketV33CompletedEventHandler(ByVal sender As Object, ByVal e As IntroduceDatosTicketV33CompletedEventArgs)

    ''' <summary>
    ''' Handler for TimbraCFDIComercioExteriorplus11, spelled Comercio here, unlike the Genera
    ''' handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub TimbraCFDIComercioExteriorplus11CompletedEventHandler(ByVal sender As Object, ByVal e As TimbraCFDIComercioExteriorplus11CompletedEventArgs)

    ''' <summary>
    ''' Handler for TimbraCFDINominaPlus12.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub TimbraCFDINominaPlus12CompletedEventHandler(ByVal sender As Object, ByVal e As TimbraCFDINominaPlus12CompletedEventArgs)

    ''' <summary>
    ''' And for its V33 form.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub TimbraCFDINominaPlus12V33CompletedEventHandler(ByVal sender As Object, ByVal e As TimbraCFDINominaPlus12V33CompletedEventArgs)

    ''' <summary>
    ''' Handler for TimbraCFDIPlusV33.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub TimbraCFDIPlusV33CompletedEventHandler(ByVal sender As Object, ByVal e As TimbraCFDIPlusV33CompletedEventArgs)

    ''' <summary>
    ''' e typed for TimbraCFDIV33.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub TimbraCFDIV33CompletedEventHandler(ByVal sender As Object, ByVal e As TimbraCFDIV33CompletedEventArgs)

    ''' <summary>
    ''' Handler for ValidaCFDIV33.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2612.0")>  _
    Public Delegate Sub ValidaCFDIV33CompletedEventHandler(ByVal sender As Object, ByVal e As ValidaCFDIV33CompletedEventArgs)

    ''' <summary>
    ''' The stamping request of TimbraCFDIV33: the user, the password and the CFDI 3.3 as text.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbraCFDI33Request
        ''' <summary>
        ''' With no XmlElement attributes, XmlSerializer writes each public property as an element
        ''' of the same name in the tempuri namespace: Usuario, Password and XML, in declaration
        ''' order.
        ''' </summary>
        Public Property Usuario As String
        ''' <summary>
        ''' An ordinary string element; XmlSerializer applies nothing to it beyond XML escaping.
        ''' </summary>
        Public Property Password As String
        ''' <summary>
        ''' The whole CFDI travels as escaped text inside this one element, so its markup becomes
        ''' &amp;lt; and &amp;gt; entities rather than child nodes.
        ''' </summary>
        Public Property XML As String
    End Class

    ''' <summary>
    ''' The reply of TimbraCFDIV33: the stamped CFDI when TimbreCorrecto, else the Error.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbraCFDI33Response
        ''' <summary>
        ''' If the reply lacks this element, it keeps its default False, so an absent flag reads as
        ''' a failed stamp.
        ''' </summary>
        Public Property TimbreCorrecto As Boolean
        ''' <summary>
        ''' The stamped CFDI, unescaped back into a plain string on reading.
        ''' </summary>
        Public Property XML As String
        ''' <summary>
        ''' The brackets escape the VB keyword; the element name stays Error.
        ''' </summary>
        Public Property [Error] As String
    End Class

    ''' <summary>
    ''' Request and reply types of the operations no job calls, and the parts of NotariosPublicos:
    ''' here so that DigiFact's signatures compile; no member of theirs is used.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDINominaRequest
    End Class

    ''' <summary>
    ''' Like the other empty types here, XmlSerializer writes it as an element with no children and,
    ''' on reading, skips any child elements it has no property for.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIRequest
    End Class

    ''' <summary>
    ''' Empty, so serializing it yields a bare element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIRequestComplementoDePago
    End Class

    ''' <summary>
    ''' Any content a reply puts in it is dropped when read.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIResponse
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIResponseComplementoDePagos
    End Class

    ''' <summary>
    ''' Empty as well: data returned under this type is not kept.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DatosCFDITimbradoPlus
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PDFCFDIResponse
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PDFCFDIRquest
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PDFNominaResponse
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PDFNominaRquest
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PDFTicketResponse
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PDFTicketRquest
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TicketRequest
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TicketResponse
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoPlusComercioExteriorResponse
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ValidaCFDI33Request
    End Class

    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ValidaCFDI33Response
    End Class

    ''' <summary>
    ''' Unlike the tempuri types, this one is bound to the SAT notariospublicos namespace, so its
    ''' element is qualified by that URI.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sat.gob.mx/notariospublicos")>  _
    Public Class DescInmueble
    End Class

    ''' <summary>
    ''' Also in the notariospublicos namespace.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sat.gob.mx/notariospublicos")>  _
    Public Class DatosOperacion
    End Class

    ''' <summary>
    ''' Also in the notariospublicos namespace.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sat.gob.mx/notariospublicos")>  _
    Public Class DatosNotario
    End Class

    ''' <summary>
    ''' Same namespace, empty.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sat.gob.mx/notariospublicos")>  _
    Public Class DatosEnajenante
    End Class

    ''' <summary>
    ''' Same namespace, empty.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.sat.gob.mx/notariospublicos")>  _
    Public Class DatosAdquiriente
    End Class
End Namespace
