' Acts as a SOAP client for a remote web service, exposing two operations, FCB and FCBTimb, each
' callable synchronously or as a Begin/End asynchronous pair. Every call packs its arguments in
' declaration order into an object array and passes it, with the operation name, to the inherited
' Invoke or BeginInvoke. The first element of the returned array is then cast to the expected
' type. All calls share the endpoint Url set in the constructor from application settings, so
' changing that setting redirects every operation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.demo
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CFDSoap", [Namespace]:="http://talverio.com.mx")>  _
    Partial Public Class CFD
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Every later Invoke targets this Url, which can be reassigned on the instance before
            ' a call to point at another endpoint.
            Me.Url = Global.TimbradoNorlalin.My.MySettings.Default.TimbradoNorlalin_mx_com_talverio_demo_CFD
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://talverio.com.mx/FCB", RequestNamespace:="http://talverio.com.mx/", ResponseNamespace:="http://talverio.com.mx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FCB(ByVal dato As String, ByVal FileName As String) As Byte()
            ' The array order must match the order the service expects, with dato first and
            ' FileName second; results(0) holds the single return value, and CType throws if it
            ' holds a type other than a byte array.
            Dim results() As Object = Me.Invoke("FCB", New Object() {dato, FileName})
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Function BeginFCB(ByVal dato As String, ByVal FileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FCB", New Object() {dato, FileName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFCB(ByVal asyncResult As System.IAsyncResult) As Byte()
            ' EndInvoke blocks until the call started by BeginFCB finishes and rethrows any fault
            ' it raised, so it must receive the IAsyncResult that BeginFCB returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://talverio.com.mx/FCBTimb", RequestNamespace:="http://talverio.com.mx/", ResponseNamespace:="http://talverio.com.mx/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FCBTimb(ByVal dato As String, ByVal ucidoPropio As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal timestamp As String) As String
            ' The five strings are sent in this fixed order, and the reply is read back as a
            ' single string.
            Dim results() As Object = Me.Invoke("FCBTimb", New Object() {dato, ucidoPropio, rfcEmisor, rfcReceptor, timestamp})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFCBTimb(ByVal dato As String, ByVal ucidoPropio As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal timestamp As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FCBTimb", New Object() {dato, ucidoPropio, rfcEmisor, rfcReceptor, timestamp}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFCBTimb(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
