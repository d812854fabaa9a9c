Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSynoNorConsultaP

    ''' <summary>
    ''' The status of a CFDI as the SAT query reports it.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class RespuestaConsultaCFDI
        ''' <summary>
        ''' Four string properties read by name from the reply; their names match ClsEstado's fields
        ''' only up to case, and XML names are case-sensitive, so the two serialized forms differ.
        ''' </summary>
        Public Property CodigoEstatus As String
        ''' <summary>
        ''' Held as the text the service sends, not converted to a Boolean.
        ''' </summary>
        Public Property EsCancelable As String
        Public Property Estado As String
        Public Property EstatusCancelacion As String
    End Class

    ''' <summary>
    ''' Results of the operations no job calls; they are here for ConsultaSat's signatures.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class RespuestaListaCFDIRelacionados
    End Class

    ''' <summary>
    ''' Result type of both ConsultaCancelacionesPendientes and its Test form.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class RespuestaConsultaCancelacionesPendientes
    End Class

    ''' <summary>
    ''' Shared by accept and reject and by their Test forms, so all four args types below return
    ''' this same type.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class RespuestaCancelacionesPendientes
    End Class

    ''' <summary>
    ''' Carries the outcome of an AceptaCancelacionesPendientes call: the base class holds the
    ''' error, the cancel flag and the user state, and this class holds the raw result array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class AceptaCancelacionesPendientesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw values from the call; only index 0 is ever read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly builds it; the array is kept by reference, not
        ''' copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reading Result before checking Error or Cancelled can throw instead of returning a
        ''' value.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaCancelacionesPendientes
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled, so results is never read in
                ' those cases.
                Me.RaiseExceptionIfNecessary()
                ' Casts index 0 to the shared pending-cancellations reply.
                Return CType(Me.results(0), RespuestaCancelacionesPendientes)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern for ConsultaCFDI, where Result yields the four status strings above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ConsultaCFDICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Goes through RaiseExceptionIfNecessary exactly as the accept args do.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaConsultaCFDI
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Nothing at index 0 passes through the cast as Nothing.
                Return CType(Me.results(0), RespuestaConsultaCFDI)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for ConsultaCancelacionesPendientes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ConsultaCancelacionesPendientesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Returns the pending-query reply, a different type from the accept and reject one.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaConsultaCancelacionesPendientes
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaCancelacionesPendientes)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion args for ListaCFDIRelacionados.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ListaCFDIRelacionadosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Same guard-then-cast order; the result is the related-CFDI list type.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaListaCFDIRelacionados
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaListaCFDIRelacionados)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Args for RechazaCancelacionesPendientes, whose Result has the same type as the accept args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RechazaCancelacionesPendientesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Takes the results, error, cancel flag and state in that order and passes the last three
        ''' to the base.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaCancelacionesPendientes
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaCancelacionesPendientes)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Test accept, with the same Result type as the production accept args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TestAceptaCancelacionesPendientesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaCancelacionesPendientes
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaCancelacionesPendientes)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Test status query; Result is the same RespuestaConsultaCFDI as in the production query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TestConsultaCFDICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaConsultaCFDI
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaCFDI)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Test pending query, mirroring ConsultaCancelacionesPendientesCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TestConsultaCancelacionesPendientesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Same reply type as the production pending query.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaConsultaCancelacionesPendientes
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaConsultaCancelacionesPendientes)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Test related list, mirroring ListaCFDIRelacionadosCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TestListaCFDIRelacionadosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaListaCFDIRelacionados
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaListaCFDIRelacionados)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Test reject, the last of the four args types that return RespuestaCancelacionesPendientes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class TestRechazaCancelacionesPendientesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RespuestaCancelacionesPendientes
            Get
                ' The guard runs before the cast here too, so a failed test reject throws on
                ' Result rather than returning Nothing.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaCancelacionesPendientes)
            End Get
        End Property
    End Class
End Namespace
