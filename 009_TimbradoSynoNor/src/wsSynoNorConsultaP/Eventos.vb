' Declares delegate signatures for handling completion of asynchronous web service operations,
' each taking the sender and an event-args type specific to that operation.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSynoNorConsultaP
    
    ''' <summary>
    ''' A handler must take exactly these two parameters, with the second typed as
    ''' TestListaCFDIRelacionadosCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub TestListaCFDIRelacionadosCompletedEventHandler(ByVal sender As Object, ByVal e As TestListaCFDIRelacionadosCompletedEventArgs)
    
    ''' <summary>
    ''' Same pattern, paired with TestRechazaCancelacionesPendientesCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub TestRechazaCancelacionesPendientesCompletedEventHandler(ByVal sender As Object, ByVal e As TestRechazaCancelacionesPendientesCompletedEventArgs)
    
End Namespace
