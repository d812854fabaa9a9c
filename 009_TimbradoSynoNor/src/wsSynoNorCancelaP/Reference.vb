' Defines the data shapes exchanged with a SOAP cancellation web service, and the event-argument
' types handed back when asynchronous calls to it finish. IOAcuseCancelacion and UUIDaCancelar are
' plain property bags that XmlSerializer maps to elements in the XML namespace named in their
' XmlType attributes. The six CompletedEventArgs classes follow one pattern. Each is built from
' the call's raw results array, any exception, the cancel flag and the caller's state. Reading
' Result first rethrows any failure, then casts the first array element to the typed response.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSynoNorCancelaP

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class IOAcuseCancelacion

        ''' <summary>
        ''' Holds the acknowledgment as XML text. It is carried as a plain string, so nothing here
        ''' parses or validates it.
        ''' </summary>
        Private xmlAcuseField As String

        ''' <summary>
        ''' Serialized as a sequence of ComprobanteCancelado entries. Nothing here enforces a count
        ''' or an order.
        ''' </summary>
        Private comprobantesCanceladoField() As ComprobanteCancelado

        Public Property XmlAcuse() As String
            Get
                Return Me.xmlAcuseField
            End Get
            Set(value As String)
                Me.xmlAcuseField = value
            End Set
        End Property

        Public Property ComprobantesCancelado() As ComprobanteCancelado()
            Get
                Return Me.comprobantesCanceladoField
            End Get
            Set(value As ComprobanteCancelado())
                Me.comprobantesCanceladoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class UUIDaCancelar

        ''' <summary>
        ''' Guid is a value type, so XmlSerializer always writes this element and never omits it the
        ''' way it would omit a reference left as Nothing.
        ''' </summary>
        Private uUIDField As System.Guid

        Private motivoCancelacionField As String

        ''' <summary>
        ''' Nullable so that a request can carry a UUID with no replacement folio at all.
        ''' </summary>
        Private folioSustitucionField As System.Nullable(Of System.Guid)

        Public Property UUID() As System.Guid
            Get
                Return Me.uUIDField
            End Get
            Set(value As System.Guid)
                Me.uUIDField = value
            End Set
        End Property

        Public Property MotivoCancelacion() As String
            Get
                Return Me.motivoCancelacionField
            End Get
            Set(value As String)
                Me.motivoCancelacionField = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable:=True makes XmlSerializer write the element with xsi:nil="true" when the
        ''' value is Nothing, instead of dropping it. The receiving side therefore sees an explicit
        ''' empty replacement folio.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property FolioSustitucion() As System.Nullable(Of System.Guid)
            Get
                Return Me.folioSustitucionField
            End Get
            Set(value As System.Nullable(Of System.Guid))
                Me.folioSustitucionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class CancelaCFDICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw output of the finished call. Only element 0 is ever read, by Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in the same assembly can create it. The base class keeps the
        ''' exception, the cancelled flag and the caller's userState for the event handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaCancelaCFDI
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping the error if it failed. Because of this, a
                ' failed call never yields a value here.
                Me.RaiseExceptionIfNecessary()
                ' CType throws InvalidCastException if element 0 holds another type. A Nothing
                ' element comes back as Nothing.
                Return CType(Me.results(0), RespuestaCancelaCFDI)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TestCancelaCFDICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Same construction as the non-test variant: the base keeps the failure and state, and the
        ''' results array is stored for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaCancelaCFDI
            Get
                ' The order matters: the failure check must run before the array is touched,
                ' because a failed call may not carry a usable result.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaCancelaCFDI)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class CancelaCFDIv4CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' This variant returns the acknowledgment type, IOAcuseCancelacion, rather than
        ''' RespuestaCancelaCFDI.
        ''' </summary>
        Public ReadOnly Property Result() As IOAcuseCancelacion
            Get
                Me.RaiseExceptionIfNecessary()
                ' A successful call whose element 0 is Nothing still returns Nothing. Callers
                ' should check for it before reading XmlAcuse or ComprobantesCancelado.
                Return CType(Me.results(0), IOAcuseCancelacion)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TestCancelaCFDIv4CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Same shape as CancelaCFDIv4CompletedEventArgs: the guard runs first, then element 0 is
        ''' cast to IOAcuseCancelacion.
        ''' </summary>
        Public ReadOnly Property Result() As IOAcuseCancelacion
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), IOAcuseCancelacion)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class CancelaCFDIConsultaSATCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Returns RespuestaCancelaCFDI like the first pair. Only the event this class is attached
        ''' to differs.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaCancelaCFDI
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaCancelaCFDI)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TestCancelaCFDIConsultaSATCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaCancelaCFDI
            Get
                ' Reading Result on a cancelled call throws here, so handlers should check
                ' Cancelled or Error first.
                Me.RaiseExceptionIfNecessary()
                ' The cast is unchecked beyond the CType itself. A mismatched element type
                ' surfaces only when Result is read, not when the event is raised.
                Return CType(Me.results(0), RespuestaCancelaCFDI)
            End Get
        End Property
    End Class

End Namespace
