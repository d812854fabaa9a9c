' Defines the XML shapes sent to and received from a SOAP cancellation service, plus the
' event-argument types that return results of asynchronous calls. The caller fills a
' solCancelacion33 object, and XmlSerializer writes it into the service's XML namespace, with each
' property becoming an unqualified child element. A reply is read back into resultadoCancelacion.
' For an asynchronous call, the raw result array, error, cancel flag and caller state are packed
' into one of the CompletedEventArgs types. Their Result property reads slot 0 only after
' confirming that the call neither failed nor was cancelled.
Option Strict On
Option Explicit On


Namespace cancelacionesT
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fenbevel.com")>  _
    Partial Public Class solCancelacion33
        
        ''' <summary>
        ''' Request payload: plain credential strings plus three arrays, each sent as repeated
        ''' elements. The setters store exactly what they are given, array references included, so
        ''' later changes to a caller's array appear in the request.
        ''' </summary>
        Private certificadoField As String
        
        Private llavePrivadaField As String
        
        Private passwordField As String
        
        Private rfcEmisorField As String
        
        ''' <summary>
        ''' Each string is written as its own rfcsReceptores element. Because IsNullable is true, a
        ''' Nothing entry is sent as an empty element marked xsi:nil instead of being dropped, so
        ''' array positions survive. A Nothing array writes no elements at all.
        ''' </summary>
        Private rfcsReceptoresField() As String
        
        ''' <summary>
        ''' Nullable Double lets a single total be absent. For totales = {100.5, Nothing}, two
        ''' totales elements are written and the second is marked nil. On reading, that nil element
        ''' comes back as Nothing, not 0.
        ''' </summary>
        Private totalesField() As Nullable(Of Double)
        
        ''' <summary>
        ''' Uses the same repeated, nil-capable element rule as the other two arrays; this type does
        ''' not tie their lengths together.
        ''' </summary>
        Private uuidField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certificado() As String
            Get
                Return Me.certificadoField
            End Get
            Set
                Me.certificadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property llavePrivada() As String
            Get
                Return Me.llavePrivadaField
            End Get
            Set
                Me.llavePrivadaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property rfcEmisor() As String
            Get
                Return Me.rfcEmisorField
            End Get
            Set
                Me.rfcEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("rfcsReceptores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property rfcsReceptores() As String()
            Get
                Return Me.rfcsReceptoresField
            End Get
            Set
                Me.rfcsReceptoresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("totales", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property totales() As Nullable(Of Double)()
            Get
                Return Me.totalesField
            End Get
            Set
                Me.totalesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("uuid", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property uuid() As String()
            Get
                Return Me.uuidField
            End Get
            Set
                Me.uuidField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://fenbevel.com")>  _
    Partial Public Class resultadoCancelacion
        
        ''' <summary>
        ''' Reply to a cancellation query. Each status appears twice, once as a String and once as
        ''' an Integer. The two are separate fields, and nothing here keeps them in agreement.
        ''' </summary>
        Private codigoEstatusField As String
        
        Private esCancelableField As String
        
        Private estadoField As String
        
        Private estatusCancelacionField As String
        
        ''' <summary>
        ''' The Integer fields are value types. An element missing from the reply therefore
        ''' deserializes as 0, which cannot be told apart from a 0 the service actually sent.
        ''' </summary>
        Private nCodigoEstatusField As Integer
        
        Private nEsCancelableField As Integer
        
        Private nEstadoField As Integer
        
        Private nEstatusCancelacionField As Integer
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoEstatus() As String
            Get
                Return Me.codigoEstatusField
            End Get
            Set
                Me.codigoEstatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esCancelable() As String
            Get
                Return Me.esCancelableField
            End Get
            Set
                Me.esCancelableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estatusCancelacion() As String
            Get
                Return Me.estatusCancelacionField
            End Get
            Set
                Me.estatusCancelacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nCodigoEstatus() As Integer
            Get
                Return Me.nCodigoEstatusField
            End Get
            Set
                Me.nCodigoEstatusField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nEsCancelable() As Integer
            Get
                Return Me.nEsCancelableField
            End Get
            Set
                Me.nEsCancelableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nEstado() As Integer
            Get
                Return Me.nEstadoField
            End Get
            Set
                Me.nEstadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nEstatusCancelacion() As Integer
            Get
                Return Me.nEstatusCancelacionField
            End Get
            Set
                Me.nEstatusCancelacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cancelacion_33CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array from the SOAP layer for one asynchronous call; the constructor keeps the
        ''' reference it receives.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly builds these args. The base class keeps the
        ''' exception, the cancelled flag and the user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws TargetInvocationException wrapping the error
                ' when the call failed, or InvalidOperationException when it was cancelled. The
                ' read below therefore runs only for a call that completed.
                Me.RaiseExceptionIfNecessary
                ' The operation's single return value sits in slot 0; Option Strict requires the
                ' explicit CType from Object.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultaCancelacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As resultadoCancelacion
            Get
                ' Same guard as the string-returning args: reading Result after a failed or
                ' cancelled call throws instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' The deserialized reply object is handed back as is; CType to a class type is a
                ' reference conversion.
                Return CType(Me.results(0),resultadoCancelacion)
            End Get
        End Property
    End Class
    
End Namespace
