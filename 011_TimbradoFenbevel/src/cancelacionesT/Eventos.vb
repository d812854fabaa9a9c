' Defines, within cancelacionesT, the two delegate types that a subscriber must match to learn
' when an asynchronous consultaCancelacion or cancelacion_33 call finishes; both pass the sender
' plus an operation-specific args object.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace cancelacionesT
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub consultaCancelacionCompletedEventHandler(ByVal sender As Object, ByVal e As consultaCancelacionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelacion_33CompletedEventHandler(ByVal sender As Object, ByVal e As cancelacion_33CompletedEventArgs)
End Namespace
