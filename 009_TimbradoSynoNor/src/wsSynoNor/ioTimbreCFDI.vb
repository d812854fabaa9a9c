Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSynoNor

    ''' <summary>
    ''' Client for the stamping and cancelling service, with the four operations inicio calls: the
    ''' test and production stamp and cancel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ioTimbreCFDISoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class ioTimbreCFDI
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each new client reads its endpoint from the application settings, so the address can
        ''' change in configuration without touching this class.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.TimbradoSynoNor_wsSynoNor_ioTimbreCFDI
        End Sub

        ''' <summary>
        ''' Test stamp: same parameters and reply type as ObtenerCFDI; only the SOAP action and the
        ''' operation name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ObtenerCFDIPrueba", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ObtenerCFDIPrueba(ByVal Usuario As String, ByVal Password As String, ByVal XMLComprobante As String) As IOAcuseTimbradoCfdi
            ' Invoke maps the array to this method's parameters by position, posts a wrapped
            ' literal request and blocks until the reply arrives; a SOAP fault comes back as a
            ' thrown SoapException.
            Dim results() As Object = Me.Invoke("ObtenerCFDIPrueba", New Object() {Usuario, Password, XMLComprobante})
            ' The single return value sits at index 0, and the cast gives the acuse object.
            Return CType(results(0),IOAcuseTimbradoCfdi)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ObtenerCFDI", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ObtenerCFDI(ByVal Usuario As String, ByVal Password As String, ByVal XMLComprobante As String) As IOAcuseTimbradoCfdi
            ' Production stamp, otherwise built like the test call above.
            Dim results() As Object = Me.Invoke("ObtenerCFDI", New Object() {Usuario, Password, XMLComprobante})
            Return CType(results(0),IOAcuseTimbradoCfdi)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/cancelaCFDIPruebas", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelaCFDIPruebas(ByVal Usuario As String, ByVal Password As String, ByVal RFCEmisor As String, ByVal UUIDs() As System.Guid, ByVal PFXBase64 As String, ByVal PFXPassword As String) As IOAcuseCancelacion
            ' Each UUID must already be a Guid; XmlSerializer writes it in the hyphenated
            ' 8-4-4-4-12 form.
            Dim results() As Object = Me.Invoke("cancelaCFDIPruebas", New Object() {Usuario, Password, RFCEmisor, UUIDs, PFXBase64, PFXPassword})
            Return CType(results(0),IOAcuseCancelacion)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/cancelaCFDI", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cancelaCFDI(ByVal Usuario As String, ByVal Password As String, ByVal RFCEmisor As String, ByVal UUIDs() As System.Guid, ByVal PFXBase64 As String, ByVal PFXPassword As String) As IOAcuseCancelacion
            ' Production cancel; the certificate travels as a Base64 string with its password,
            ' both inside the request body.
            Dim results() As Object = Me.Invoke("cancelaCFDI", New Object() {Usuario, Password, RFCEmisor, UUIDs, PFXBase64, PFXPassword})
            ' Same index-0 unwrapping as every operation in this class.
            Return CType(results(0),IOAcuseCancelacion)
        End Function
    End Class
End Namespace
