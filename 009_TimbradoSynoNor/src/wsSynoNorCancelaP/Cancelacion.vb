Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSynoNorCancelaP

    ''' <summary>
    ''' Client for the cancellation-request service, with the test and production operations that
    ''' ask for a cancellation with its reason, as inicio calls them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="CancelacionSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class Cancelacion
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The endpoint comes from its own application setting, separate from the stamping
        ''' client's, so the two services can live at different addresses.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.TimbradoSynoNor_wsSynoNorCancelaP_Cancelacion
        End Sub

        ''' <summary>
        ''' Test form of the cancellation request, with parameters identical to the production call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TestCancelaCFDIConsultaSAT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TestCancelaCFDIConsultaSAT(ByVal Usuario As String, ByVal Password As String, ByVal RFCEmisor As String, ByVal RFCReceptor As String, ByVal Total As String, ByVal UUID As String, ByVal Motivo As String, ByVal FolioSustitucion As String, ByVal PFXBase64 As String, ByVal PFXPassword As String) As RespuestaCancelaCFDI
            ' The array order must mirror the parameter list, since Invoke pairs values with
            ' parameters by position; Total travels as the string given, not as a number.
            Dim results() As Object = Me.Invoke("TestCancelaCFDIConsultaSAT", New Object() {Usuario, Password, RFCEmisor, RFCReceptor, Total, UUID, Motivo, FolioSustitucion, PFXBase64, PFXPassword})
            ' Index 0 holds the reply, cast to RespuestaCancelaCFDI.
            Return CType(results(0), RespuestaCancelaCFDI)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CancelaCFDIConsultaSAT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CancelaCFDIConsultaSAT(ByVal Usuario As String, ByVal Password As String, ByVal RFCEmisor As String, ByVal RFCReceptor As String, ByVal Total As String, ByVal UUID As String, ByVal Motivo As String, ByVal FolioSustitucion As String, ByVal PFXBase64 As String, ByVal PFXPassword As String) As RespuestaCancelaCFDI
            ' Production call, with the same ten values in the same order.
            Dim results() As Object = Me.Invoke("CancelaCFDIConsultaSAT", New Object() {Usuario, Password, RFCEmisor, RFCReceptor, Total, UUID, Motivo, FolioSustitucion, PFXBase64, PFXPassword})
            Return CType(results(0), RespuestaCancelaCFDI)
        End Function
    End Class

    ''' <summary>
    ''' The answer to a cancellation request: the acuse and one item per UUID.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class RespuestaCancelaCFDI
        ''' <summary>
        ''' The acuse arrives as escaped XML text inside one string element and has to be parsed on
        ''' its own if its content is needed.
        ''' </summary>
        Public Property AcuseXML As String
        ''' <summary>
        ''' An array property becomes a wrapper element with one child per item; when the element is
        ''' absent it stays Nothing, so check before iterating.
        ''' </summary>
        Public Property Folios As FolioCancelacion()
    End Class

    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class FolioCancelacion
        ''' <summary>
        ''' A string here, unlike the Guid in ComprobanteCancelado, so no format check happens on
        ''' reading.
        ''' </summary>
        Public Property UUID As String
        Public Property Estado As String
        ''' <summary>
        ''' The status fields keep the service's text as is; nothing here maps them to codes.
        ''' </summary>
        Public Property EstatusCancelacion As String
        Public Property CodigoEstatus As String
        Public Property EstatusUUID As String
    End Class

    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class ComprobanteCancelado
        ''' <summary>
        ''' Read with Guid parsing: a value not in Guid form makes deserialization of the whole
        ''' reply throw.
        ''' </summary>
        Public Property UUID As System.Guid
        ''' <summary>
        ''' A text value that matches none of EnumCancelado's names also makes reading fail.
        ''' </summary>
        Public Property Cancelado As EnumCancelado
    End Class
End Namespace
