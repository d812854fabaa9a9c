' Declares the completion callbacks for five asynchronous calls, and repeats the same five under
' RetencionesCaldaLio and RetencionesCaldaLioPro. Each handler receives the sender and an
' arguments object specific to its call. The arguments types are named without a namespace
' qualifier, so each delegate refers to the type that resolves from its own namespace.
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RetencionesCaldaLio
    
    ''' <summary>
    ''' Handlers here and in RetencionesCaldaLioPro share names but are distinct delegate types. A
    ''' method attached to one set must be attached separately to the other, and its second
    ''' parameter must match that namespace's arguments type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub CancelRetentionCompletedEventHandler(ByVal sender As Object, ByVal e As CancelRetentionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampRetentionCompletedEventHandler(ByVal sender As Object, ByVal e As StampRetentionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetRetentionXMLStampedCompletedEventHandler(ByVal sender As Object, ByVal e As GetRetentionXMLStampedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetRetentionXMLStampedByParamsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRetentionXMLStampedByParamsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetRetentionDetailCountBillingCompletedEventHandler(ByVal sender As Object, ByVal e As GetRetentionDetailCountBillingCompletedEventArgs)
    
End Namespace

Namespace RetencionesCaldaLioPro
    
    ''' <summary>
    ''' Holds the same five handlers, in the same order, as the first namespace. A signature change
    ''' made in one namespace leaves the other unchanged unless it is made there too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub CancelRetentionCompletedEventHandler(ByVal sender As Object, ByVal e As CancelRetentionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampRetentionCompletedEventHandler(ByVal sender As Object, ByVal e As StampRetentionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetRetentionXMLStampedCompletedEventHandler(ByVal sender As Object, ByVal e As GetRetentionXMLStampedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetRetentionXMLStampedByParamsCompletedEventHandler(ByVal sender As Object, ByVal e As GetRetentionXMLStampedByParamsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetRetentionDetailCountBillingCompletedEventHandler(ByVal sender As Object, ByVal e As GetRetentionDetailCountBillingCompletedEventArgs)
    
End Namespace
