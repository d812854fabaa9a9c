Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSynoNorConsultaP
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub AceptaCancelacionesPendientesCompletedEventHandler(ByVal sender As Object, ByVal e As AceptaCancelacionesPendientesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub ConsultaCFDICompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaCFDICompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub ConsultaCancelacionesPendientesCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaCancelacionesPendientesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub ListaCFDIRelacionadosCompletedEventHandler(ByVal sender As Object, ByVal e As ListaCFDIRelacionadosCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub RechazaCancelacionesPendientesCompletedEventHandler(ByVal sender As Object, ByVal e As RechazaCancelacionesPendientesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub TestAceptaCancelacionesPendientesCompletedEventHandler(ByVal sender As Object, ByVal e As TestAceptaCancelacionesPendientesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub TestConsultaCFDICompletedEventHandler(ByVal sender As Object, ByVal e As TestConsultaCFDICompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub TestConsultaCancelacionesPendientesCompletedEventHandler(ByVal sender As Object, ByVal e As TestConsultaCancelacionesPendientesCompletedEventArgs)
    
End Namespace
