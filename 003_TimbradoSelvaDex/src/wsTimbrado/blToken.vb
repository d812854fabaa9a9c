' Declares completion-handler signatures for six asynchronous operations in the wsTimbrado
' namespace. Each delegate takes the sender and an event-args object specific to one operation, so
' the compiler rejects attaching a handler to the wrong operation's event.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsTimbrado
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub GenerartimbreCompletedEventHandler(ByVal sender As Object, ByVal e As GenerartimbreCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub fnIniciaSesionCompletedEventHandler(ByVal sender As Object, ByVal e As fnIniciaSesionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub fnListaDePreciosWSCompletedEventHandler(ByVal sender As Object, ByVal e As fnListaDePreciosWSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub fnSolicitaSICAIPROCompletedEventHandler(ByVal sender As Object, ByVal e As fnSolicitaSICAIPROCompletedEventArgs)
    
    ''' <summary>
    ''' fnIniciaSesion and fnVerificaTimbres also have delegates in wsTimbradoProd. Those are
    ''' separate types because they sit in another namespace, so a handler typed for one namespace's
    ''' event args cannot be reused for the other's events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub fnVerificaTimbresCompletedEventHandler(ByVal sender As Object, ByVal e As fnVerificaTimbresCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub fnVersionSICAICompletedEventHandler(ByVal sender As Object, ByVal e As fnVersionSICAICompletedEventArgs)
    
End Namespace
