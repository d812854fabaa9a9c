Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' Each delegate fixes the handler signature for one completion event: the sender plus the args
''' class with the matching name, whose Result carries that operation's reply already cast to its
''' type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub changePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As changePasswordCompletedEventArgs)

''' <summary>
''' getUUID and getUUIDTest have separate delegates and args classes even though both deliver a
''' String, so a handler for one is attached to the other's event only through that event's own
''' delegate type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getUUIDCompletedEventHandler(ByVal sender As Object, ByVal e As getUUIDCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getCfdiCompletedEventHandler(ByVal sender As Object, ByVal e As getCfdiCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getTimbreCfdiCompletedEventHandler(ByVal sender As Object, ByVal e As getTimbreCfdiCompletedEventArgs)

''' <summary>
''' The four cancela events deliver a CancelaResponse, the two cancelCFDi…Async events deliver
''' CancelData and getCFDiStatus delivers CancelQueryData; every other event except changePassword
''' and the two getUUID events delivers a byte array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub cancelaCFDiCompletedEventHandler(ByVal sender As Object, ByVal e As cancelaCFDiCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getCfdiTestCompletedEventHandler(ByVal sender As Object, ByVal e As getCfdiTestCompletedEventArgs)

''' <summary>
''' The Test, Ext and Retenciones variants each get their own delegate and args type, even where the
''' result type matches the plain operation's.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getTimbreCfdiTestCompletedEventHandler(ByVal sender As Object, ByVal e As getTimbreCfdiTestCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getUUIDTestCompletedEventHandler(ByVal sender As Object, ByVal e As getUUIDTestCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub cancelaCFDiSignedCompletedEventHandler(ByVal sender As Object, ByVal e As cancelaCFDiSignedCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getCfdiAckCompletedEventHandler(ByVal sender As Object, ByVal e As getCfdiAckCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getCfdiFromUUIDCompletedEventHandler(ByVal sender As Object, ByVal e As getCfdiFromUUIDCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub exportCfdiCompletedEventHandler(ByVal sender As Object, ByVal e As exportCfdiCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getCfdiRetencionesTestCompletedEventHandler(ByVal sender As Object, ByVal e As getCfdiRetencionesTestCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getTimbreCfdiRetencionesTestCompletedEventHandler(ByVal sender As Object, ByVal e As getTimbreCfdiRetencionesTestCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub cancelaCFDiRetencionesCompletedEventHandler(ByVal sender As Object, ByVal e As cancelaCFDiRetencionesCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub cancelaCFDiRetencionesSignedCompletedEventHandler(ByVal sender As Object, ByVal e As cancelaCFDiRetencionesSignedCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub cancelCFDiSignedAsyncCompletedEventHandler(ByVal sender As Object, ByVal e As cancelCFDiSignedAsyncCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getCFDiStatusCompletedEventHandler(ByVal sender As Object, ByVal e As getCFDiStatusCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub cancelCFDiAsyncCompletedEventHandler(ByVal sender As Object, ByVal e As cancelCFDiAsyncCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getCfdiExtCompletedEventHandler(ByVal sender As Object, ByVal e As getCfdiExtCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getCfdiExtTestCompletedEventHandler(ByVal sender As Object, ByVal e As getCfdiExtTestCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getTimbreCfdiRetencionesCompletedEventHandler(ByVal sender As Object, ByVal e As getTimbreCfdiRetencionesCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
Public Delegate Sub getCfdiRetencionesCompletedEventHandler(ByVal sender As Object, ByVal e As getCfdiRetencionesCompletedEventArgs)

''' <summary>
''' Outcome of changePassword: the reply parts are kept here, while the error, the cancelled flag
''' and the caller state sit in the AsyncCompletedEventArgs base.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class changePasswordCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Reply parts in the order the call returned them; Result reads only index 0.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend, so only code in this assembly builds these args; the array is kept by reference, so
    ''' changes made to it after construction show through Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            ' Throws before any cast: a TargetInvocationException wrapping Error if the call
            ' failed, or InvalidOperationException if it was cancelled, so Result yields a value
            ' only for a call that completed normally.
            Me.RaiseExceptionIfNecessary
            ' CType to Boolean follows VB conversion, so a boxed True or False unboxes and a
            ' Nothing slot gives False instead of failing.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getUUID; reading Result is where a failed call surfaces as an exception, so a handler
''' that checks Error and Cancelled first avoids the throw.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getUUIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' CType to String returns Nothing for a Nothing slot and converts other values with VB
            ' string conversion rather than throwing.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getCfdi; the reply stays as raw bytes, and turning them into text or XML is left to
''' whoever handles the event.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCfdiCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            ' Casting to Byte() does no conversion: a slot holding anything other than a byte
            ' array throws InvalidCastException, while Nothing passes through as Nothing.
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getTimbreCfdi; each read of Result returns the same array instance, so a handler that
''' edits it changes what later reads see.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getTimbreCfdiCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of cancelaCFDi; Result is already a CancelaResponse, so ack, text and uuids are read
''' without further parsing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cancelaCFDiCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CancelaResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' A plain reference cast: a Nothing slot comes back as Nothing, and reading ack or
            ' uuids on it then throws NullReferenceException.
            Return CType(Me.results(0),CancelaResponse)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getCfdiTest; it is kept apart from getCfdiCompletedEventArgs although both carry a
''' byte array, because each event has its own args type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCfdiTestCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' exception and cancelled go to the base, which exposes them as Error and Cancelled; only the
    ''' results array is stored in this class.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getTimbreCfdiTest, with a byte-array Result read the same way as getTimbreCfdi's.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getTimbreCfdiTestCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            ' results(0) is read only after the error check passes, so on a successful call an
            ' empty results array throws IndexOutOfRangeException here and a Nothing array throws
            ' NullReferenceException.
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getUUIDTest, shaped like getUUIDCompletedEventArgs with a String Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getUUIDTestCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' userState is whatever the caller passed when starting the call, returned through the base
    ''' UserState property, which lets one handler tell overlapping calls apart.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of cancelaCFDiSigned; its Result type is the same as cancelaCFDi's, so one routine can
''' process both replies even though each event keeps its own delegate.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cancelaCFDiSignedCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CancelaResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' As in the other CancelaResponse args, the object comes back as stored, with no check
            ' of its members.
            Return CType(Me.results(0),CancelaResponse)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getCfdiAck, delivered as a byte array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCfdiAckCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast hands back the array in results(0) as it is; its length and content are not
            ' checked.
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getCfdiFromUUID; when the call failed, Error is set and Result throws instead of
''' returning bytes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCfdiFromUUIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of exportCfdi; as with every byte-array Result in this file, a handler has to allow for
''' a Nothing array as well as an empty one.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class exportCfdiCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getCfdiRetencionesTest, separate from getCfdiRetencionesCompletedEventArgs although
''' both return bytes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCfdiRetencionesTestCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getTimbreCfdiRetencionesTest; Result is a byte array, and it throws first when the
''' call failed or was cancelled.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getTimbreCfdiRetencionesTestCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of cancelaCFDiRetenciones; it reuses CancelaResponse, so its replies are read the same
''' way as the other cancela replies.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cancelaCFDiRetencionesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CancelaResponse
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),CancelaResponse)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of cancelaCFDiRetencionesSigned, again carrying a CancelaResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cancelaCFDiRetencionesSignedCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CancelaResponse
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),CancelaResponse)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of cancelCFDiSignedAsync; Result is a CancelData, a type it shares with cancelCFDiAsync.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cancelCFDiSignedAsyncCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CancelData
        Get
            Me.RaiseExceptionIfNecessary
            ' A reference cast to CancelData; a slot of any other type throws
            ' InvalidCastException.
            Return CType(Me.results(0),CancelData)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getCFDiStatus, the only args class here whose Result is a CancelQueryData.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCFDiStatusCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CancelQueryData
        Get
            Me.RaiseExceptionIfNecessary
            ' The returned object's four fields are all strings, so a handler compares status
            ' values as text.
            Return CType(Me.results(0),CancelQueryData)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of cancelCFDiAsync, with the same CancelData Result as cancelCFDiSignedAsync.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cancelCFDiAsyncCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CancelData
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),CancelData)
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getCfdiExt, delivered as a byte array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCfdiExtCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getCfdiExtTest; its args type differs from getCfdiExt's, so handlers for the two
''' events can't be swapped.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCfdiExtTestCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getTimbreCfdiRetenciones, with a byte-array Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getTimbreCfdiRetencionesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' Outcome of getCfdiRetenciones, the last of the byte-array args types.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getCfdiRetencionesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Byte()
        Get
            Me.RaiseExceptionIfNecessary
            ' As with every Result here, the value is worked out again on each read: the error
            ' check runs again and the same stored element is cast again.
            Return CType(Me.results(0),Byte())
        End Get
    End Property
End Class

''' <summary>
''' The reply of a cancellation: the acuse, its text and the UUIDs it covers.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cfdi.service.ediwinws.edicom.com")>  _
Public Class CancelaResponse
    ''' <summary>
    ''' Each property maps to a child element of the same name in the namespace set on the type; a
    ''' reply without that element leaves the property Nothing.
    ''' </summary>
    Public Property ack As String
    Public Property text As String
    ''' <summary>
    ''' XmlElement on an array flattens it: each UUID becomes its own repeated uuids element with no
    ''' wrapping container, so {"A","B"} serializes as two sibling uuids elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("uuids")>  _
    Public Property uuids As String()
End Class

''' <summary>
''' The status of a CFDI as the SAT query reports it.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cfdi.service.ediwinws.edicom.com")>  _
Public Class CancelQueryData
    ''' <summary>
    ''' All four values stay as text exactly as received; nothing in this class parses or validates
    ''' them.
    ''' </summary>
    Public Property status As String
    Public Property statusCode As String
    ''' <summary>
    ''' cancelable is a String, not a Boolean, so whoever reads it has to compare its value as text.
    ''' </summary>
    Public Property cancelable As String
    ''' <summary>
    ''' An absent cancelStatus element leaves this property Nothing, so readers have to tell Nothing
    ''' apart from an empty string.
    ''' </summary>
    Public Property cancelStatus As String
End Class

''' <summary>
''' The reply of the asynchronous cancellations, which no job calls.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://cfdi.service.ediwinws.edicom.com")>  _
Public Class CancelData
End Class
