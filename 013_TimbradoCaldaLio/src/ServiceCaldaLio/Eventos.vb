' Declares the completion callbacks for thirteen asynchronous web-service calls under two parallel
' namespaces, and for ServiceCaldaLioPro the argument classes that carry each call's outcome to
' its handler. Each argument object keeps the raw results array passed to its Friend constructor.
' It also keeps the error, cancellation flag and user state, which AsyncCompletedEventArgs
' manages. Reading Result first rethrows any recorded failure or cancellation, and only then casts
' the first array element to a byte array. A handler should therefore inspect Error and Cancelled
' before it touches Result.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ServiceCaldaLio
    
    ''' <summary>
    ''' Each of these thirteen handlers takes Object sender plus an arguments type named after its
    ''' call. They are distinct delegate types from the identically named ones in
    ''' ServiceCaldaLioPro, so the two sets are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub MassCancelCFDiCompletedEventHandler(ByVal sender As Object, ByVal e As MassCancelCFDiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetAcuseCompletedEventHandler(ByVal sender As Object, ByVal e As GetAcuseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetCancelAcuseCompletedEventHandler(ByVal sender As Object, ByVal e As GetCancelAcuseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampCFDQRCodeBytesCompletedEventHandler(ByVal sender As Object, ByVal e As StampCFDQRCodeBytesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampCFDBytesCompletedEventHandler(ByVal sender As Object, ByVal e As StampCFDBytesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampCFDDigitalTaxCompletedEventHandler(ByVal sender As Object, ByVal e As StampCFDDigitalTaxCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetXMLStampedCompletedEventHandler(ByVal sender As Object, ByVal e As GetXMLStampedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetXMLStampedByParamsCompletedEventHandler(ByVal sender As Object, ByVal e As GetXMLStampedByParamsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetDetailCountBillingCompletedEventHandler(ByVal sender As Object, ByVal e As GetDetailCountBillingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetCFDIStatusSATCompletedEventHandler(ByVal sender As Object, ByVal e As GetCFDIStatusSATCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub ChangePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As ChangePasswordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub CancelCFDiCompletedEventHandler(ByVal sender As Object, ByVal e As CancelCFDiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampCFDCompletedEventHandler(ByVal sender As Object, ByVal e As StampCFDCompletedEventArgs)
    
End Namespace

Namespace ServiceCaldaLioPro
    
    ''' <summary>
    ''' The same thirteen callback shapes are repeated here. Their unqualified argument types
    ''' resolve to the classes declared later in this namespace, which is where each result is
    ''' unpacked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub MassCancelCFDiCompletedEventHandler(ByVal sender As Object, ByVal e As MassCancelCFDiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetAcuseCompletedEventHandler(ByVal sender As Object, ByVal e As GetAcuseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetCancelAcuseCompletedEventHandler(ByVal sender As Object, ByVal e As GetCancelAcuseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampCFDQRCodeBytesCompletedEventHandler(ByVal sender As Object, ByVal e As StampCFDQRCodeBytesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampCFDBytesCompletedEventHandler(ByVal sender As Object, ByVal e As StampCFDBytesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampCFDDigitalTaxCompletedEventHandler(ByVal sender As Object, ByVal e As StampCFDDigitalTaxCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetXMLStampedCompletedEventHandler(ByVal sender As Object, ByVal e As GetXMLStampedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetXMLStampedByParamsCompletedEventHandler(ByVal sender As Object, ByVal e As GetXMLStampedByParamsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetDetailCountBillingCompletedEventHandler(ByVal sender As Object, ByVal e As GetDetailCountBillingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetCFDIStatusSATCompletedEventHandler(ByVal sender As Object, ByVal e As GetCFDIStatusSATCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub ChangePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As ChangePasswordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub CancelCFDiCompletedEventHandler(ByVal sender As Object, ByVal e As CancelCFDiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub StampCFDCompletedEventHandler(ByVal sender As Object, ByVal e As StampCFDCompletedEventArgs)
    
End Namespace

Namespace ServiceCaldaLioPro
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MassCancelCFDiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values the call returned. Only index 0 is ever read, by Result, and nothing
        ''' checks the array's length or element types when it is stored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these arguments. exception, cancelled and
        ''' userState go to the base class, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the caller's array reference, not a copy, so later writes to that array are
            ' seen through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Throws before any read if the call failed or was cancelled. A recorded exception
                ' comes back wrapped in a TargetInvocationException, and a cancellation raises an
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' CType returns a byte-array element as is and turns Nothing into Nothing. Any
                ' other element type raises InvalidCastException, and an empty or Nothing results
                ' array fails with an index or null-reference error.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAcuseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor runs before the results array is stored, so Error, Cancelled and
        ''' UserState are set first. Neither step validates its input.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: a successful call with results = {b}, where b holds 3 bytes, returns
                ' that same 3-byte array. With results = {Nothing}, it returns Nothing without
                ' throwing.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCancelAcuseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Object() accepts whatever element types the caller supplies. The byte-array type is
        ''' enforced only when Result casts element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Because this check comes first, reading Result in a handler for a failed call
                ' throws instead of returning missing data. Test e.Error and e.Cancelled
                ' beforehand.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StampCFDQRCodeBytesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Elements beyond index 0 are kept but never exposed by this class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' The check repeats on every read of Result, so a failed call throws on each
                ' access, not only the first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StampCFDBytesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState is whatever object the caller supplied when starting the call, and it comes
        ''' back through UserState. This lets one handler tell apart several pending calls.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned array is the stored instance itself. A caller that modifies its
                ' bytes also changes what later reads of Result return.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StampCFDDigitalTaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' cancelled = True with exception = Nothing still makes Result throw, because the base
        ''' check tests both values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' No length check is made on the bytes, so an empty byte array counts as a
                ' successful result and is returned as such.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetXMLStampedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the constructor writes this field, so its contents reflect the array supplied at
        ''' completion and nothing else.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' The order matters. If the cast ran before this check, a failed call could
                ' surface as an InvalidCastException or index error instead of its real exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetXMLStampedByParamsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' This class has the same layout as the one above. Only the class name ties an instance to
        ''' its handler delegate declared earlier in this namespace.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: with exception set and results = Nothing, this line is never reached;
                ' the caller gets the wrapped exception from the previous line, not a
                ' null-reference error.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDetailCountBillingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' A Nothing exception with cancelled = False marks success, and only in that state can
        ''' Result be read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: results = {Nothing, 5} returns Nothing here, and the 5 at index 1 is
                ' ignored.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCFDIStatusSATCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' No copy of the results is made here, so this object sees whatever later writes the
        ''' supplying code makes to the same array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' The outcome of this call is handed back as a byte array, not a string or number.
                ' Interpreting those bytes is left to the caller.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ChangePasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The constructor accepts a Nothing results array without complaint; the failure appears
        ''' only later, when Result is read on a successful call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Like every other result class in this namespace, this one returns a byte array,
                ' so callers decode the bytes themselves.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CancelCFDiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Once the constructor finishes, nothing else assigns this field, so repeated reads of
            ' Result return the same element.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Result is read-only and has no non-throwing variant, so code that must not throw
                ' should branch on Error and Cancelled instead.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<summary>
    '''      Represents the result of an asynchronous operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StampCFDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The three outcome values are fixed once the base constructor runs. This class exposes no
        ''' way to change them afterwards.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: a successful call with results = {b}, where b is an empty byte array,
                ' returns that empty array. A results array whose first element holds a string
                ' throws InvalidCastException here instead.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
End Namespace
