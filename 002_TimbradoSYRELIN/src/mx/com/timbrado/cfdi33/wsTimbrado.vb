Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.timbrado.cfdi33

    ''' <summary>
    ''' Client for the production stamping service: GeneraTimbre with the credentials in the
    ''' AuthenticationHeader, on the types this namespace holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="wsTimbradoSoap", [Namespace]:="https://cfdi.timbrado.com.mx/timbradov2")>  _
    Public Class wsTimbrado
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The endpoint URL is read from the application settings; callers still have to set
        ''' AuthenticationHeaderValue before calling GeneraTimbre.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.TimbradoSYRELIN_mx_com_timbrado_cfdi33_wsTimbrado
        End Sub

        ''' <summary>
        ''' Sent with each GeneraTimbre request as the SOAP header that the attribute on that method
        ''' names.
        ''' </summary>
        Public Property AuthenticationHeaderValue() As AuthenticationHeader

        ''' <summary>
        ''' Filled from the reply's header after GeneraTimbre returns, since its direction is Out;
        ''' the request doesn't read it.
        ''' </summary>
        Public Property ResponseHeaderValue() As ResponseHeader

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://cfdi.timbrado.com.mx/timbradov2/GeneraTimbre", RequestNamespace:="https://cfdi.timbrado.com.mx/timbradov2", ResponseNamespace:="https://cfdi.timbrado.com.mx/timbradov2", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("ResponseHeaderValue", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out)>  _
        Public Function GeneraTimbre(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal cfdiBytes() As Byte) As Response
            ' Invoke sends the bytes as base64 in a wrapped document/literal request and returns
            ' the reply parts; the first is cast to Response, so a reply of any other type throws
            ' InvalidCastException.
            Dim results() As Object = Me.Invoke("GeneraTimbre", New Object() {cfdiBytes})
            Return CType(results(0),Response)
        End Function
    End Class
End Namespace
