Option Strict On
Option Explicit On


Namespace RetencionesCaldaLio

    ''' <summary>
    ''' Client for the test retention stamping service: the twin of the production one, with the two
    ''' operations Inicio calls. Its delegates' CompletedEventArgs are the production namespace's,
    ''' found through the project's Import of RetencionesCaldaLioPro.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MassiveReceptionControllerImplPortBinding", [Namespace]:="http://impl.controllers.massive.fe.minovio.com/")>  _
    Public Class RetentionMassStamper
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The URL comes from the project's settings, so the endpoint can be changed in the
        ''' application's config file without rebuilding.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.TimbradoCaldaLio_RetencionesCaldaLio_RetentionMassStamper
        End Sub

        ''' <summary>
        ''' Wrapped literal with an empty SOAPAction: the body is a StampRetention element in the
        ''' binding's namespace that holds unqualified documentSource, user and password elements.
        ''' documentSource is sent base64-encoded, so callers pass raw bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StampRetention(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal documentSource() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("stampedDocument", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            ' Invoke looks up this method's metadata by the name given and maps the array by
            ' position, so the name and the order documentSource, user, password must match the
            ' signature; SOAP faults arrive as SoapException.
            Dim results() As Object = Me.Invoke("StampRetention", New Object() {documentSource, user, password})
            ' results(0) is the stampedDocument element, already decoded from base64; an element
            ' marked nil gives Nothing.
            Return CType(results(0),Byte())
        End Function

        ''' <summary>
        ''' The answer arrives as the bytes of the cancelResponse content, already base64-decoded,
        ''' which the caller must turn into text itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://impl.controllers.massive.fe.minovio.com/", ResponseNamespace:="http://impl.controllers.massive.fe.minovio.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelRetention(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal uuid As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fiscalCode As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> ByVal certificate() As Byte, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal certPass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal user As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("cancelResponse", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary", IsNullable:=true)> Byte()
            ' The six values go in signature order: uuid, fiscalCode, certificate, certPass, user,
            ' password. Swapping any two sends them under the wrong element names.
            Dim results() As Object = Me.Invoke("CancelRetention", New Object() {uuid, fiscalCode, certificate, certPass, user, password})
            Return CType(results(0),Byte())
        End Function
    End Class
End Namespace
