' Holds two groups of types. The first is a set of serializable data classes whose properties
' become XML elements or attributes. Their shapes nest: NotariosPublicos holds an array of
' DescInmueble plus four single data blocks; Aerolineas holds OtrosCargos, which holds repeated
' Cargo entries; INE holds repeated Entidad entries, each holding repeated Contabilidad entries;
' OtrosImpuestos wraps an array of OtroImpuesto. The second group is one AsyncCompletedEventArgs
' subclass per asynchronous operation. Each is built with the raw results array, any error, the
' cancel flag and the caller's user state, and its Result property reads the first array slot as
' the typed response. The classes share no state with one another.
Imports System.ComponentModel

Namespace mx.com.talverio.cfd

  ''' <summary>
  ''' Plain property bag mapped onto XML by XmlSerializer under the namespace in its XmlType
  ''' attribute. Serializable also allows runtime serialization. DebuggerStepThrough makes the
  ''' debugger step over its accessors, and DesignerCategory("code") keeps the class out of the
  ''' visual designer.
  ''' </summary>
  <Serializable(), System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2612.0"), System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/notariospublicos"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class NotariosPublicos

    ''' <summary>
    ''' When this array is Nothing, XmlSerializer writes no DescInmuebles element at all. An empty
    ''' array still writes an empty wrapper element.
    ''' </summary>
    Private descInmueblesField() As DescInmueble

    Private datosOperacionField As DatosOperacion

    Private datosNotarioField As DatosNotario

    Private datosEnajenanteField As DatosEnajenante

    Private datosAdquirienteField As DatosAdquiriente

    Private versionField As String

    ''' <summary>
    ''' The array becomes a DescInmuebles wrapper with one child per entry, named after the item
    ''' type. IsNullable:=False means a Nothing slot is skipped rather than written as an xsi:nil
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
    Public Property DescInmuebles() As DescInmueble()
      Get
        Return Me.descInmueblesField
      End Get
      Set(value As DescInmueble())
        Me.descInmueblesField = value
      End Set
    End Property

    ''' <summary>
    ''' This property and the three after it have no XML attribute, so each becomes a child element
    ''' named after the property. An element is written only when the property is not Nothing.
    ''' </summary>
    Public Property DatosOperacion() As DatosOperacion
      Get
        Return Me.datosOperacionField
      End Get
      Set(value As DatosOperacion)
        Me.datosOperacionField = value
      End Set
    End Property

    Public Property DatosNotario() As DatosNotario
      Get
        Return Me.datosNotarioField
      End Get
      Set(value As DatosNotario)
        Me.datosNotarioField = value
      End Set
    End Property

    Public Property DatosEnajenante() As DatosEnajenante
      Get
        Return Me.datosEnajenanteField
      End Get
      Set(value As DatosEnajenante)
        Me.datosEnajenanteField = value
      End Set
    End Property

    Public Property DatosAdquiriente() As DatosAdquiriente
      Get
        Return Me.datosAdquirienteField
      End Get
      Set(value As DatosAdquiriente)
        Me.datosAdquirienteField = value
      End Set
    End Property

    ''' <summary>
    ''' Written as an XML attribute, not an element. A Nothing value leaves the attribute out of the
    ''' output.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Version() As String
      Get
        Return Me.versionField
      End Get
      Set(value As String)
        Me.versionField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Describes one tax line. It lives in a different XML namespace from the notary and airline
  ''' classes, so the same document can carry elements from several namespaces. Its four properties
  ''' have no XML attribute and are written as child elements in declaration order.
  ''' </summary>
  <Serializable(), System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2612.0"), System.Xml.Serialization.XmlType(Namespace:="http://tempuri.org/"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class OtroImpuesto

    Private nombreField As String

    Private tipoField As String

    ''' <summary>
    ''' Double is a value type, so Tasa and Importe are always written. An unset value appears as 0
    ''' rather than being left out.
    ''' </summary>
    Private tasaField As Double

    Private importeField As Double

    Public Property Nombre() As String
      Get
        Return Me.nombreField
      End Get
      Set(value As String)
        Me.nombreField = value
      End Set
    End Property

    Public Property Tipo() As String
      Get
        Return Me.tipoField
      End Get
      Set(value As String)
        Me.tipoField = value
      End Set
    End Property

    Public Property Tasa() As Double
      Get
        Return Me.tasaField
      End Get
      Set(value As Double)
        Me.tasaField = value
      End Set
    End Property

    ''' <summary>
    ''' Holds whatever the caller assigns; nothing in this class derives it from Tasa.
    ''' </summary>
    Public Property Importe() As Double
      Get
        Return Me.importeField
      End Get
      Set(value As Double)
        Me.importeField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Only container for an array of OtroImpuesto.
  ''' </summary>
  <Serializable(), System.Xml.Serialization.XmlType(Namespace:="http://tempuri.org/"), System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2612.0"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class OtrosImpuestos

    Private impuestosField() As OtroImpuesto

    ''' <summary>
    ''' The lowercase property name is used as-is for the wrapper element. Each entry is written
    ''' inside it as an OtroImpuesto element, since no item name is given.
    ''' </summary>
    Public Property impuestos() As OtroImpuesto()
      Get
        Return Me.impuestosField
      End Get
      Set(value As OtroImpuesto())
        Me.impuestosField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' One charge entry whose two values are both written as attributes of a single Cargo element,
  ''' with no child content.
  ''' </summary>
  <Serializable(), DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2612.0"), System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/aerolineas"), DebuggerStepThrough()> _
  Public Class Cargo

    Private codigoCargoField As String

    Private importeField As Double

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CodigoCargo() As String
      Get
        Return Me.codigoCargoField
      End Get
      Set(value As String)
        Me.codigoCargoField = value
      End Set
    End Property

    ''' <summary>
    ''' Because this is a Double attribute, it is always emitted, for example Importe="0" when never
    ''' set. CodigoCargo is dropped when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Importe() As Double
      Get
        Return Me.importeField
      End Get
      Set(value As Double)
        Me.importeField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Groups the charge entries with a total. The entries and the total are set independently.
  ''' </summary>
  <Serializable(), System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/aerolineas"), DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2612.0"), DebuggerStepThrough()> _
  Public Class OtrosCargos

    Private cargoField() As Cargo

    Private totalCargosField As Double

    ''' <summary>
    ''' XmlElementAttribute on an array flattens it: each entry is a sibling Cargo element directly
    ''' under OtrosCargos, with no wrapper. With two entries the output is two consecutive Cargo
    ''' elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Cargo")> _
    Public Property Cargo() As Cargo()
      Get
        Return Me.cargoField
      End Get
      Set(value As Cargo())
        Me.cargoField = value
      End Set
    End Property

    ''' <summary>
    ''' Nothing here sums the Importe values of the Cargo entries into this field. It carries
    ''' exactly what the caller sets, so keeping it equal to that sum is the caller's job.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TotalCargos() As Double
      Get
        Return Me.totalCargosField
      End Get
      Set(value As Double)
        Me.totalCargosField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Root of the airline data. Version and TUA become attributes, and the optional OtrosCargos
  ''' block becomes a child element, omitted when Nothing.
  ''' </summary>
  <Serializable(), DebuggerStepThrough(), DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2612.0"), System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/aerolineas")> _
  Public Class Aerolineas

    Private otrosCargosField As OtrosCargos

    Private versionField As String

    Private tUAField As Double

    Public Property OtrosCargos() As OtrosCargos
      Get
        Return Me.otrosCargosField
      End Get
      Set(value As OtrosCargos)
        Me.otrosCargosField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Version() As String
      Get
        Return Me.versionField
      End Get
      Set(value As String)
        Me.versionField = value
      End Set
    End Property

    ''' <summary>
    ''' Always serialized because Double has no null state. A zero amount is written rather than
    ''' omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TUA() As Double
      Get
        Return Me.tUAField
      End Get
      Set(value As Double)
        Me.tUAField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Leaf type with a single attribute and no child elements.
  ''' </summary>
  <Serializable(), DebuggerStepThrough(), System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/ine"), System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2612.0"), DesignerCategory("code")> _
  Public Class Contabilidad

    Private idContabilidadField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property IdContabilidad() As String
      Get
        Return Me.idContabilidadField
      End Get
      Set(value As String)
        Me.idContabilidadField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' One entity entry. ClaveEntidad and Ambito are attributes, and its Contabilidad entries follow
  ''' as repeated child elements.
  ''' </summary>
  <Serializable(), System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/ine"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2612.0"), DesignerCategory("code")> _
  Public Class Entidad

    Private contabilidadField() As Contabilidad

    Private claveEntidadField As String

    Private ambitoField As String

    ''' <summary>
    ''' Flattened like Cargo: each array slot becomes its own Contabilidad element directly under
    ''' Entidad. A Nothing array produces no Contabilidad elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Contabilidad")> _
    Public Property Contabilidad() As Contabilidad()
      Get
        Return Me.contabilidadField
      End Get
      Set(value As Contabilidad())
        Me.contabilidadField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ClaveEntidad() As String
      Get
        Return Me.claveEntidadField
      End Get
      Set(value As String)
        Me.claveEntidadField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Ambito() As String
      Get
        Return Me.ambitoField
      End Get
      Set(value As String)
        Me.ambitoField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Root of the INE data. Four string attributes sit on the root element, and the Entidad entries
  ''' are repeated children.
  ''' </summary>
  <Serializable(), System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.2612.0"), DesignerCategory("code"), DebuggerStepThrough(), System.Xml.Serialization.XmlType(Namespace:="http://www.sat.gob.mx/ine")> _
  Public Class INE

    Private entidadField() As Entidad

    Private versionField As String

    Private tipoProcesoField As String

    Private tipoComiteField As String

    ''' <summary>
    ''' Stored separately from the IdContabilidad of each Contabilidad entry. Nothing here copies or
    ''' checks one against the other.
    ''' </summary>
    Private idContabilidadField As String

    ''' <summary>
    ''' Repeated sibling Entidad elements with no wrapper. Order follows the array order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Entidad")> _
    Public Property Entidad() As Entidad()
      Get
        Return Me.entidadField
      End Get
      Set(value As Entidad())
        Me.entidadField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Version() As String
      Get
        Return Me.versionField
      End Get
      Set(value As String)
        Me.versionField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TipoProceso() As String
      Get
        Return Me.tipoProcesoField
      End Get
      Set(value As String)
        Me.tipoProcesoField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property TipoComite() As String
      Get
        Return Me.tipoComiteField
      End Get
      Set(value As String)
        Me.tipoComiteField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property IdContabilidad() As String
      Get
        Return Me.idContabilidadField
      End Get
      Set(value As String)
        Me.idContabilidadField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Carries the outcome of one asynchronous call to the consumer's completion handler. The base
  ''' class keeps the error, the cancel flag and the user state, while this class adds only the
  ''' typed result.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class GeneraCFDIV33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    ''' <summary>
    ''' Kept as the exact array reference passed in, not a copy. Only slot 0 is ever read.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend, so only code in this assembly can build these arguments. The base constructor
    ''' receives the error, cancel flag and user state that later decide whether Result may be read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDIResponse
      Get
        ' Must run before the cast. If the call failed, it throws TargetInvocationException with
        ' the error as inner exception; if the call was cancelled, it throws
        ' InvalidOperationException. This stops Result from returning a stale or missing value.
        Me.RaiseExceptionIfNecessary()
        ' Returns the first element typed as CFDIResponse. A Nothing array or an empty array
        ' throws, and an element of another type makes CType throw InvalidCastException.
        Return CType(Me.results(0), CFDIResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Same pattern as the class above, but Result yields the payments-complement response type.
  ''' </summary>
  <DebuggerStepThrough(), DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")> _
  Public Class GeneraCFDIV33CPagosCompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDIResponseComplementoDePagos
      Get
        ' Throws instead of returning when the operation ended with an error or was cancelled, so
        ' read Error or Cancelled first to branch without exceptions.
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CFDIResponseComplementoDePagos)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Completion arguments for the payroll generation call, typed to CFDINominaResponse.
  ''' </summary>
  <DesignerCategory("code"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")> _
  Public Class GeneraCFDINomina12CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDINominaResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CFDINominaResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Payroll variant whose first result slot is expected to hold CFDINominaResponse33.
  ''' </summary>
  <DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DebuggerStepThrough()> _
  Public Class GeneraCFDINomina12V33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDINominaResponse33
      Get
        Me.RaiseExceptionIfNecessary()
        ' CType performs a checked cast. A Nothing in slot 0 comes back as Nothing, while a
        ' mismatched object throws.
        Return CType(Me.results(0), CFDINominaResponse33)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Completion arguments for the payroll cancellation call.
  ''' </summary>
  <DesignerCategory("code"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")> _
  Public Class CancelaCFDINomina12CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDINominaCancelacionResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CFDINominaCancelacionResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Cancellation counterpart that reads CFDINominaCancelacionResponse33 from the first slot.
  ''' </summary>
  <DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DebuggerStepThrough()> _
  Public Class CancelaCFDINomina12V33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDINominaCancelacionResponse33
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CFDINominaCancelacionResponse33)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Wraps the result of the cancellation operation, typed CFDIv33CancelacionResponse.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class CancelaCFDIV33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDIv33CancelacionResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CFDIv33CancelacionResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Arguments for the foreign-trade generation call. The type name is spelled as it is used
  ''' elsewhere, so renaming it would break references to it.
  ''' </summary>
  <DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DebuggerStepThrough()> _
  Public Class GeneraCFDIComerioExterior11CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDIComercioExteriorResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CFDIComercioExteriorResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Foreign-trade variant returning CFDIComercioExteriorResponse33 from slot 0.
  ''' </summary>
  <DesignerCategory("code"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")> _
  Public Class GeneraCFDIComerioExterior11V33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDIComercioExteriorResponse33
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CFDIComercioExteriorResponse33)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Arguments for the status-change call, typed CambiaEstatus33Response.
  ''' </summary>
  <DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code")> _
  Public Class CambiaEstatusFactura33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CambiaEstatus33Response
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CambiaEstatus33Response)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Arguments for the stamping call. Result yields CFDITimbradoPlusReponse, spelled exactly as
  ''' that type is named.
  ''' </summary>
  <DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DebuggerStepThrough()> _
  Public Class TimbraCFDIPlusV33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDITimbradoPlusReponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CFDITimbradoPlusReponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Cancellation arguments whose Result is a Timbradov33CancelacionResponse.
  ''' </summary>
  <DesignerCategory("code"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")> _
  Public Class CancelaTFDV33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As Timbradov33CancelacionResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), Timbradov33CancelacionResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Payments-complement stamping arguments, typed CFDITimbradoPlusReponseComplementoDePagos.
  ''' </summary>
  <DesignerCategory("code"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")> _
  Public Class GeneraCFDPlusV33ComplementoDePagosCompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As CFDITimbradoPlusReponseComplementoDePagos
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), CFDITimbradoPlusReponseComplementoDePagos)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Payroll stamping arguments, typed TimbradoPlusNominaResponse.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class TimbraCFDINominaPlus12CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As TimbradoPlusNominaResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), TimbradoPlusNominaResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Payroll stamping variant reading TimbradoPlusNominaResponse33.
  ''' </summary>
  <DebuggerStepThrough(), DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")> _
  Public Class TimbraCFDINominaPlus12V33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As TimbradoPlusNominaResponse33
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), TimbradoPlusNominaResponse33)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Payroll stamping cancellation arguments, typed TimbradoPlusNominaCancelacionResponse.
  ''' </summary>
  <DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code")> _
  Public Class CancelaCFDINominaPlus12CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As TimbradoPlusNominaCancelacionResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), TimbradoPlusNominaCancelacionResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Variant of the cancellation arguments above, returning
  ''' TimbradoPlusNominaCancelacionResponse33.
  ''' </summary>
  <DesignerCategory("code"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")> _
  Public Class CancelaCFDINominaPlus12V33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As TimbradoPlusNominaCancelacionResponse33
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), TimbradoPlusNominaCancelacionResponse33)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Foreign-trade stamping arguments, typed TimbradoPlusComercioExteriorResponse.
  ''' </summary>
  <DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code")> _
  Public Class TimbraCFDIComercioExteriorplus11CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As TimbradoPlusComercioExteriorResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), TimbradoPlusComercioExteriorResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Arguments for the payroll PDF call. Result is a PDFNominaResponse.
  ''' </summary>
  <DesignerCategory("code"), DebuggerStepThrough(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0")> _
  Public Class GeneraPDFNomina12CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As PDFNominaResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), PDFNominaResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Arguments for the PDF generation call, typed PDFCFDIResponse.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class GeneraPDFCFDIV33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As PDFCFDIResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), PDFCFDIResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Stamping arguments whose Result reads TimbraCFDI33Response.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class TimbraCFDIV33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As TimbraCFDI33Response
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), TimbraCFDI33Response)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Arguments for the ticket data call, typed TicketResponse.
  ''' </summary>
  <DesignerCategory("code"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DebuggerStepThrough()> _
  Public Class IntroduceDatosTicketV33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As TicketResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), TicketResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Arguments for the ticket PDF call, typed PDFTicketResponse.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class GeneraPDFTicketsCompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As PDFTicketResponse
      Get
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), PDFTicketResponse)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Validation call arguments. Result yields ValidaCFDI33Response.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2556.0"), DesignerCategory("code"), DebuggerStepThrough()> _
  Public Class ValidaCFDIV33CompletedEventArgs
    Inherits AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    Public ReadOnly Property Result() As ValidaCFDI33Response
      Get
        ' As in every class above, Result can be read repeatedly. Each read re-checks the error
        ' and cancel state and then re-reads slot 0, with no caching.
        Me.RaiseExceptionIfNecessary()
        Return CType(Me.results(0), ValidaCFDI33Response)
      End Get
    End Property
  End Class

End Namespace
