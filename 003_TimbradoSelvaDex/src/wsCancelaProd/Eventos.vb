' Declares the same three completion-handler signatures as the wsCancela namespace: CancelarCFDI,
' ObtenAcuseCancelacion and fnIniciaSesion. Because these delegates and their event-args types
' live in wsCancelaProd, they are distinct types from the wsCancela ones. A handler written
' against one namespace therefore will not compile against the other.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsCancelaProd
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub CancelarCFDICompletedEventHandler(ByVal sender As Object, ByVal e As CancelarCFDICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub ObtenAcuseCancelacionCompletedEventHandler(ByVal sender As Object, ByVal e As ObtenAcuseCancelacionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub fnIniciaSesionCompletedEventHandler(ByVal sender As Object, ByVal e As fnIniciaSesionCompletedEventArgs)
    
End Namespace
