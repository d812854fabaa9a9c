' Declares, for the timbradoP namespace, one completion-handler delegate for each of five
' asynchronous operations: cancelacion, timbrado, cancelacionAcuse, pideConfirmacion and
' cancelacionAcuseXml. Every delegate takes the sender and an args object named after its own
' operation. Option Strict Off leaves implicit narrowing conversions and late binding allowed in
' this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace timbradoP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelacionCompletedEventHandler(ByVal sender As Object, ByVal e As cancelacionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub timbradoCompletedEventHandler(ByVal sender As Object, ByVal e As timbradoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelacionAcuseCompletedEventHandler(ByVal sender As Object, ByVal e As cancelacionAcuseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub pideConfirmacionCompletedEventHandler(ByVal sender As Object, ByVal e As pideConfirmacionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")>  _
    Public Delegate Sub cancelacionAcuseXmlCompletedEventHandler(ByVal sender As Object, ByVal e As cancelacionAcuseXmlCompletedEventArgs)
End Namespace
