' Plain data classes that XmlSerializer turns into XML and reads back for one request and response
' exchange. TimbradoPlusNominaRequest33 is the root: it holds two strings and one reference to
' each of the group classes, and those groups hold arrays and sub-objects of the smaller classes.
' TimbradoPlusNominaResponse carries the reply. The caller fills the object graph through the
' setters, and the serializer walks the public properties to write one element per property;
' reading back fills a new response object through the same setters. No member computes, checks or
' cross-checks anything, so the caller must set every total, code and date consistently before
' serializing. Every type shares one XML namespace set through XmlType, and element names are
' taken directly from property names, so those names and their casing are the wire contract.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.cfd

    ''' <summary>
    ''' Holds one record for the request's empleado property. Each property passes straight through
    ''' to its backing field, so an empty or malformed string is sent exactly as given. String
    ''' members left Nothing are left out of the XML. The Date and Double members are always
    ''' written, so an untouched instance still sends FechaInicioRelLaboral as 0001-01-01T00:00:00
    ''' and both salary values as 0. Like every class in this file, it relies on the implicit public
    ''' parameterless constructor that XmlSerializer needs. Declaring only a constructor that takes
    ''' parameters would stop the type from being deserialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EmpleadoTimbrado33
        Inherits Object

        ''' <summary>
        ''' The backing field names are what the Serializable attribute exposes to field-based
        ''' serializers, so renaming a field breaks reading binary data stored under the old name.
        ''' XML output depends only on the property names.
        ''' </summary>
        Private rFCField As String

        Private nombreField As String

        Private curpField As String

        ''' <summary>
        ''' Like most identifiers in this class, this is kept as free text rather than a number, so
        ''' leading zeros and letters survive the trip unchanged.
        ''' </summary>
        Private noClienteField As String

        Private numSeguridadSocialField As String

        ''' <summary>
        ''' Date is a value type, so this field can never be Nothing. If it is never assigned, it
        ''' keeps Date.MinValue and is still serialized. The value's Kind decides whether the XML
        ''' text carries no offset (Unspecified), the machine's local offset (Local) or Z (Utc).
        ''' </summary>
        Private fechaInicioRelLaboralField As Date

        ''' <summary>
        ''' Stored as text and never computed from FechaInicioRelLaboral; no code here relates the
        ''' two, so they can disagree.
        ''' </summary>
        Private antiguedadField As String

        Private tipoContratoField As String

        Private sindicalizadoField As String

        Private tipoJornadaField As String

        Private tipoRegimenField As String

        Private numEmpleadoField As String

        Private departamentoField As String

        Private puestoField As String

        Private riesgoPuestoField As String

        Private periodicidadPagoField As String

        Private bancoField As String

        Private cuentaBancariaField As String

        ''' <summary>
        ''' XmlSerializer writes Doubles with round-trip precision and invariant culture. A value
        ''' computed as 0.1 + 0.2 is therefore written as 0.30000000000000004, not 0.3, so any
        ''' rounding must already be applied to the value assigned here. The decimal separator is
        ''' always a dot, whatever the machine's regional settings.
        ''' </summary>
        Private salarioBaseCotAporField As Double

        ''' <summary>
        ''' Independent of SalarioBaseCotApor. Neither salary is derived from the other, and both
        ''' are written as 0 when never set.
        ''' </summary>
        Private salarioDiarioIntegradoField As Double

        Private claveEntFedField As String

        Private usoCFDIField As String

        ''' <summary>
        ''' Nothing leaves out the SubContratacion element. An empty array writes an empty
        ''' SubContratacion wrapper. Each entry becomes a child element named after its type,
        ''' SubContratacion33, because no item name is given.
        ''' </summary>
        Private subContratacionField() As SubContratacion33

        ''' <summary>
        ''' Property names, casing included, become the XML element names. Renaming RFC changes what
        ''' the other side receives, even though the code still compiles.
        ''' </summary>
        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set
                Me.rFCField = value
            End Set
        End Property

        Public Property Nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property

        Public Property Curp() As String
            Get
                Return Me.curpField
            End Get
            Set
                Me.curpField = value
            End Set
        End Property

        Public Property NoCliente() As String
            Get
                Return Me.noClienteField
            End Get
            Set
                Me.noClienteField = value
            End Set
        End Property

        Public Property NumSeguridadSocial() As String
            Get
                Return Me.numSeguridadSocialField
            End Get
            Set
                Me.numSeguridadSocialField = value
            End Set
        End Property

        Public Property FechaInicioRelLaboral() As Date
            Get
                Return Me.fechaInicioRelLaboralField
            End Get
            Set
                Me.fechaInicioRelLaboralField = value
            End Set
        End Property

        Public Property Antiguedad() As String
            Get
                Return Me.antiguedadField
            End Get
            Set
                Me.antiguedadField = value
            End Set
        End Property

        Public Property TipoContrato() As String
            Get
                Return Me.tipoContratoField
            End Get
            Set
                Me.tipoContratoField = value
            End Set
        End Property

        Public Property Sindicalizado() As String
            Get
                Return Me.sindicalizadoField
            End Get
            Set
                Me.sindicalizadoField = value
            End Set
        End Property

        Public Property TipoJornada() As String
            Get
                Return Me.tipoJornadaField
            End Get
            Set
                Me.tipoJornadaField = value
            End Set
        End Property

        Public Property TipoRegimen() As String
            Get
                Return Me.tipoRegimenField
            End Get
            Set
                Me.tipoRegimenField = value
            End Set
        End Property

        Public Property NumEmpleado() As String
            Get
                Return Me.numEmpleadoField
            End Get
            Set
                Me.numEmpleadoField = value
            End Set
        End Property

        Public Property Departamento() As String
            Get
                Return Me.departamentoField
            End Get
            Set
                Me.departamentoField = value
            End Set
        End Property

        Public Property Puesto() As String
            Get
                Return Me.puestoField
            End Get
            Set
                Me.puestoField = value
            End Set
        End Property

        Public Property RiesgoPuesto() As String
            Get
                Return Me.riesgoPuestoField
            End Get
            Set
                Me.riesgoPuestoField = value
            End Set
        End Property

        Public Property PeriodicidadPago() As String
            Get
                Return Me.periodicidadPagoField
            End Get
            Set
                Me.periodicidadPagoField = value
            End Set
        End Property

        Public Property Banco() As String
            Get
                Return Me.bancoField
            End Get
            Set
                Me.bancoField = value
            End Set
        End Property

        Public Property CuentaBancaria() As String
            Get
                Return Me.cuentaBancariaField
            End Get
            Set
                Me.cuentaBancariaField = value
            End Set
        End Property

        Public Property SalarioBaseCotApor() As Double
            Get
                Return Me.salarioBaseCotAporField
            End Get
            Set
                Me.salarioBaseCotAporField = value
            End Set
        End Property

        Public Property SalarioDiarioIntegrado() As Double
            Get
                Return Me.salarioDiarioIntegradoField
            End Get
            Set
                Me.salarioDiarioIntegradoField = value
            End Set
        End Property

        Public Property ClaveEntFed() As String
            Get
                Return Me.claveEntFedField
            End Get
            Set
                Me.claveEntFedField = value
            End Set
        End Property

        Public Property UsoCFDI() As String
            Get
                Return Me.usoCFDIField
            End Get
            Set
                Me.usoCFDIField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the stored array itself, not a copy. Changing an element of the
        ''' returned array changes this object's contents, while replacing the whole list needs the
        ''' setter.
        ''' </summary>
        Public Property SubContratacion() As SubContratacion33()
            Get
                Return Me.subContratacionField
            End Get
            Set
                Me.subContratacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of EmpleadoTimbrado33.SubContratacion. Nothing checks that PorcentajeTiempo stays
    ''' within a range or that the entries add up to any total, so values such as 150 or -5 are
    ''' serialized as given.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class SubContratacion33
        Inherits Object

        Private rfcLaboraField As String

        Private porcentajeTiempoField As Double

        ''' <summary>
        ''' Left Nothing, this element is simply absent from the entry, while PorcentajeTiempo still
        ''' appears as 0.
        ''' </summary>
        Public Property RfcLabora() As String
            Get
                Return Me.rfcLaboraField
            End Get
            Set
                Me.rfcLaboraField = value
            End Set
        End Property

        Public Property PorcentajeTiempo() As Double
            Get
                Return Me.porcentajeTiempoField
            End Get
            Set
                Me.porcentajeTiempoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Optional group referenced from EmisorNominaTimbrado33.Entidad. When that property is
    ''' Nothing, no Entidad element is written. Once an instance is attached, MontoRecursoPropio is
    ''' always emitted, as 0 if never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EntidadSNCF33
        Inherits Object

        ''' <summary>
        ''' Free text. An empty string writes an empty element, while Nothing drops the element
        ''' altogether.
        ''' </summary>
        Private origenRecursoField As String

        Private montoRecursoPropioField As Double

        Public Property OrigenRecurso() As String
            Get
                Return Me.origenRecursoField
            End Get
            Set
                Me.origenRecursoField = value
            End Set
        End Property

        Public Property MontoRecursoPropio() As Double
            Get
                Return Me.montoRecursoPropioField
            End Get
            Set
                Me.montoRecursoPropioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the data bound to the request's Emisornomina property: six free-form strings plus the
    ''' optional Entidad sub-object. All six are reference types, so any left Nothing disappear from
    ''' the XML rather than appearing empty. Assigning an empty string instead writes an empty
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class EmisorNominaTimbrado33
        Inherits Object

        Private rFCField As String

        Private cURPField As String

        Private razonSocialField As String

        Private regimenFiscalField As String

        Private registroPatronalField As String

        Private rfcPatronOrigenField As String

        Private entidadField As EntidadSNCF33

        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set
                Me.rFCField = value
            End Set
        End Property

        ''' <summary>
        ''' Spelled in capitals here, while EmpleadoTimbrado33 uses Curp. XML element names are
        ''' case-sensitive, so the two classes emit differently named elements, and aligning them
        ''' would change one of the two contracts.
        ''' </summary>
        Public Property CURP() As String
            Get
                Return Me.cURPField
            End Get
            Set
                Me.cURPField = value
            End Set
        End Property

        Public Property RazonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property

        Public Property RegimenFiscal() As String
            Get
                Return Me.regimenFiscalField
            End Get
            Set
                Me.regimenFiscalField = value
            End Set
        End Property

        Public Property RegistroPatronal() As String
            Get
                Return Me.registroPatronalField
            End Get
            Set
                Me.registroPatronalField = value
            End Set
        End Property

        Public Property RfcPatronOrigen() As String
            Get
                Return Me.rfcPatronOrigenField
            End Get
            Set
                Me.rfcPatronOrigenField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the reference it is given. If the same EntidadSNCF33 instance is
        ''' attached to several objects, a later edit to it shows up in each of them.
        ''' </summary>
        Public Property Entidad() As EntidadSNCF33
            Get
                Return Me.entidadField
            End Get
            Set
                Me.entidadField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Collects the per-document values for Datosnomina: codes and identifiers as strings, four
    ''' Dates and nine Doubles. No amount is derived from another; Total is whatever was last
    ''' assigned. Setting Subtotal to 1000 and Descuento to 100 leaves Total at 0 until the caller
    ''' assigns it too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DatosNominaTimbrado33
        Inherits Object

        ''' <summary>
        ''' The payment-related codes here are plain strings with no list of allowed values in this
        ''' code, so any text, including lowercase variants, goes out unchanged.
        ''' </summary>
        Private formadePagoField As String

        Private condicionesDePagoField As String

        Private metododePagoField As String

        Private serieField As String

        Private folioField As String

        ''' <summary>
        ''' One of four Date fields. Each defaults to Date.MinValue and is always serialized, so
        ''' forgetting to set Fecha, FechaPago, FechaInicialPago or FechaFinalPago sends
        ''' 0001-01-01T00:00:00 rather than leaving the element out.
        ''' </summary>
        Private fechaField As Date

        Private subtotalField As Double

        Private descuentoField As Double

        Private monedaField As String

        ''' <summary>
        ''' Defaults to 0 when not assigned and is always written, so the XML carries a TipoCambio
        ''' of 0 even when the caller never touched it.
        ''' </summary>
        Private tipoCambioField As Double

        Private lugarDeExpedicionField As String

        Private tipoNominaField As String

        Private fechaPagoField As Date

        ''' <summary>
        ''' Nothing checks that FechaInicialPago comes before FechaFinalPago, or that either relates
        ''' to FechaPago. A reversed range is serialized as given.
        ''' </summary>
        Private fechaInicialPagoField As Date

        Private fechaFinalPagoField As Date

        ''' <summary>
        ''' Held as a Double, so fractional counts such as 7.5 are accepted. Nothing links the value
        ''' to the span between FechaInicialPago and FechaFinalPago.
        ''' </summary>
        Private numDiasPagadosField As Double

        ''' <summary>
        ''' Stored separately from the request's Percepciones33 group. Nothing sums the Percepcion
        ''' entries into this total, so the caller must keep the two consistent.
        ''' </summary>
        Private totalPercepcionesField As Double

        Private totalDeduccionesField As Double

        ''' <summary>
        ''' Like the other totals in this class, it is written as 0 when unset, so a document with
        ''' no other payments still carries a TotalOtrosPagos element.
        ''' </summary>
        Private totalOtrosPagosField As Double

        Private totalField As Double

        Public Property FormadePago() As String
            Get
                Return Me.formadePagoField
            End Get
            Set
                Me.formadePagoField = value
            End Set
        End Property

        Public Property CondicionesDePago() As String
            Get
                Return Me.condicionesDePagoField
            End Get
            Set
                Me.condicionesDePagoField = value
            End Set
        End Property

        Public Property MetododePago() As String
            Get
                Return Me.metododePagoField
            End Get
            Set
                Me.metododePagoField = value
            End Set
        End Property

        Public Property Serie() As String
            Get
                Return Me.serieField
            End Get
            Set
                Me.serieField = value
            End Set
        End Property

        Public Property Folio() As String
            Get
                Return Me.folioField
            End Get
            Set
                Me.folioField = value
            End Set
        End Property

        Public Property Fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property

        Public Property Subtotal() As Double
            Get
                Return Me.subtotalField
            End Get
            Set
                Me.subtotalField = value
            End Set
        End Property

        Public Property Descuento() As Double
            Get
                Return Me.descuentoField
            End Get
            Set
                Me.descuentoField = value
            End Set
        End Property

        Public Property Moneda() As String
            Get
                Return Me.monedaField
            End Get
            Set
                Me.monedaField = value
            End Set
        End Property

        Public Property TipoCambio() As Double
            Get
                Return Me.tipoCambioField
            End Get
            Set
                Me.tipoCambioField = value
            End Set
        End Property

        Public Property LugarDeExpedicion() As String
            Get
                Return Me.lugarDeExpedicionField
            End Get
            Set
                Me.lugarDeExpedicionField = value
            End Set
        End Property

        Public Property TipoNomina() As String
            Get
                Return Me.tipoNominaField
            End Get
            Set
                Me.tipoNominaField = value
            End Set
        End Property

        Public Property FechaPago() As Date
            Get
                Return Me.fechaPagoField
            End Get
            Set
                Me.fechaPagoField = value
            End Set
        End Property

        Public Property FechaInicialPago() As Date
            Get
                Return Me.fechaInicialPagoField
            End Get
            Set
                Me.fechaInicialPagoField = value
            End Set
        End Property

        Public Property FechaFinalPago() As Date
            Get
                Return Me.fechaFinalPagoField
            End Get
            Set
                Me.fechaFinalPagoField = value
            End Set
        End Property

        Public Property NumDiasPagados() As Double
            Get
                Return Me.numDiasPagadosField
            End Get
            Set
                Me.numDiasPagadosField = value
            End Set
        End Property

        Public Property TotalPercepciones() As Double
            Get
                Return Me.totalPercepcionesField
            End Get
            Set
                Me.totalPercepcionesField = value
            End Set
        End Property

        Public Property TotalDeducciones() As Double
            Get
                Return Me.totalDeduccionesField
            End Get
            Set
                Me.totalDeduccionesField = value
            End Set
        End Property

        Public Property TotalOtrosPagos() As Double
            Get
                Return Me.totalOtrosPagosField
            End Get
            Set
                Me.totalOtrosPagosField = value
            End Set
        End Property

        Public Property Total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root of the outgoing graph: two strings followed by one reference per group. Every member is
    ''' a reference type, so any group left Nothing is omitted from the XML entirely; the serializer
    ''' never creates empty instances for them. On deserialization, a missing element likewise
    ''' leaves its property Nothing, so code reading these groups must check for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoPlusNominaRequest33
        Inherits Object

        ''' <summary>
        ''' Held as an ordinary string and serialized as an ordinary element beside the rest of the
        ''' request. Anything that logs or stores the serialized request therefore also contains
        ''' this value, and the same holds for Contrasena.
        ''' </summary>
        Private usuarioField As String

        Private contrasenaField As String

        Private datosnominaField As DatosNominaTimbrado33

        Private emisornominaField As EmisorNominaTimbrado33

        Private empleadoField As EmpleadoTimbrado33

        Private conceptoField As ConceptoNomina33

        Private percepcionesField As Percepciones33

        Private deduccionesField As Deducciones33

        Private otroPagoField As OtrosPagos33

        Private incapacidadesField As Incapacidades33

        Public Property Usuario() As String
            Get
                Return Me.usuarioField
            End Get
            Set
                Me.usuarioField = value
            End Set
        End Property

        Public Property Contrasena() As String
            Get
                Return Me.contrasenaField
            End Get
            Set
                Me.contrasenaField = value
            End Set
        End Property

        ''' <summary>
        ''' The property name Datosnomina, with its lowercase n, is the element name, so it must
        ''' keep this exact spelling to match the receiver.
        ''' </summary>
        Public Property Datosnomina() As DatosNominaTimbrado33
            Get
                Return Me.datosnominaField
            End Get
            Set
                Me.datosnominaField = value
            End Set
        End Property

        Public Property Emisornomina() As EmisorNominaTimbrado33
            Get
                Return Me.emisornominaField
            End Get
            Set
                Me.emisornominaField = value
            End Set
        End Property

        ''' <summary>
        ''' The lowercase name is the wire name: the element is written as empleado, not Empleado.
        ''' Changing it to match the casing of the other properties would change the XML.
        ''' </summary>
        Public Property empleado() As EmpleadoTimbrado33
            Get
                Return Me.empleadoField
            End Get
            Set
                Me.empleadoField = value
            End Set
        End Property

        ''' <summary>
        ''' Also lowercase on purpose, for the same reason as empleado. The element is written as
        ''' concepto.
        ''' </summary>
        Public Property concepto() As ConceptoNomina33
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property

        Public Property Percepciones() As Percepciones33
            Get
                Return Me.percepcionesField
            End Get
            Set
                Me.percepcionesField = value
            End Set
        End Property

        Public Property Deducciones() As Deducciones33
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property

        ''' <summary>
        ''' The property is named OtroPago but holds an OtrosPagos33, whose own array property is
        ''' otrospagos. A filled value therefore nests as OtroPago, then otrospagos, then one
        ''' OtroPago33 element per item.
        ''' </summary>
        Public Property OtroPago() As OtrosPagos33
            Get
                Return Me.otroPagoField
            End Get
            Set
                Me.otroPagoField = value
            End Set
        End Property

        ''' <summary>
        ''' Nests three levels deep, like OtroPago: Incapacidades, then the wrapper's lowercase
        ''' incapacidades array, then one Incapacidad33 element per entry.
        ''' </summary>
        Public Property Incapacidades() As Incapacidades33
            Get
                Return Me.incapacidadesField
            End Get
            Set
                Me.incapacidadesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A single line item attached through the request's concepto property. Importe is not computed
    ''' from Cantidad and ValorUnitario here: Cantidad 1 with ValorUnitario 5000 leaves Importe at 0
    ''' until it is set, and Descuento is equally independent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConceptoNomina33
        Inherits Object

        ''' <summary>
        ''' Stored as an Integer, so a code written with leading zeros loses them: 00123 is held and
        ''' written as 123. Codes above 2,147,483,647 cannot be held at all.
        ''' </summary>
        Private claveProdServField As Integer

        ''' <summary>
        ''' An Integer, so only whole quantities fit. Where Option Strict is off, assigning a Double
        ''' such as 2.5 converts it with banker's rounding to 2 without any error.
        ''' </summary>
        Private cantidadField As Integer

        Private claveUnidadField As String

        Private descripcionField As String

        Private valorUnitarioField As Double

        ''' <summary>
        ''' Optional text. When left Nothing it is omitted, unlike the Double members around it,
        ''' which always appear.
        ''' </summary>
        Private datosAdicionalesField As String

        Private importeField As Double

        Private descuentoField As Double

        Public Property ClaveProdServ() As Integer
            Get
                Return Me.claveProdServField
            End Get
            Set
                Me.claveProdServField = value
            End Set
        End Property

        Public Property Cantidad() As Integer
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property

        Public Property ClaveUnidad() As String
            Get
                Return Me.claveUnidadField
            End Get
            Set
                Me.claveUnidadField = value
            End Set
        End Property

        Public Property Descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property

        Public Property ValorUnitario() As Double
            Get
                Return Me.valorUnitarioField
            End Get
            Set
                Me.valorUnitarioField = value
            End Set
        End Property

        Public Property DatosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property

        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

        Public Property Descuento() As Double
            Get
                Return Me.descuentoField
            End Get
            Set
                Me.descuentoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Five totals plus the Percepcion array and two optional sub-objects. The totals are plain
    ''' Doubles with no link to the array: two Percepcion33 entries with ImporteGravado 300 and 200
    ''' leave TotalGravado at 0 until the caller assigns it, because nothing adds them up.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class Percepciones33
        Inherits Object

        Private totalSueldosField As Double

        Private totalSeparacionIndemnizacionField As Double

        Private totalJubilacionPensionRetiroField As Double

        Private totalGravadoField As Double

        Private totalExentoField As Double

        ''' <summary>
        ''' Written as a Percepcion wrapper with one Percepcion33 child per entry. An empty array
        ''' gives an empty wrapper, and Nothing leaves the wrapper out.
        ''' </summary>
        Private percepcionField() As Percepcion33

        ''' <summary>
        ''' Optional. Nothing omits the Jubilacion element, while an attached but untouched instance
        ''' writes all five of its amounts as 0. Separacion behaves the same way.
        ''' </summary>
        Private jubilacionField As JubilacionPensionRetiro33

        Private separacionField As SeparacionIndemnizacion33

        Public Property TotalSueldos() As Double
            Get
                Return Me.totalSueldosField
            End Get
            Set
                Me.totalSueldosField = value
            End Set
        End Property

        Public Property TotalSeparacionIndemnizacion() As Double
            Get
                Return Me.totalSeparacionIndemnizacionField
            End Get
            Set
                Me.totalSeparacionIndemnizacionField = value
            End Set
        End Property

        Public Property TotalJubilacionPensionRetiro() As Double
            Get
                Return Me.totalJubilacionPensionRetiroField
            End Get
            Set
                Me.totalJubilacionPensionRetiroField = value
            End Set
        End Property

        Public Property TotalGravado() As Double
            Get
                Return Me.totalGravadoField
            End Get
            Set
                Me.totalGravadoField = value
            End Set
        End Property

        Public Property TotalExento() As Double
            Get
                Return Me.totalExentoField
            End Get
            Set
                Me.totalExentoField = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the live array. Resizing needs a new array passed to the setter, since VB ReDim
        ''' on the returned copy of the reference does not update this field.
        ''' </summary>
        Public Property Percepcion() As Percepcion33()
            Get
                Return Me.percepcionField
            End Get
            Set
                Me.percepcionField = value
            End Set
        End Property

        Public Property Jubilacion() As JubilacionPensionRetiro33
            Get
                Return Me.jubilacionField
            End Get
            Set
                Me.jubilacionField = value
            End Set
        End Property

        Public Property Separacion() As SeparacionIndemnizacion33
            Get
                Return Me.separacionField
            End Get
            Set
                Me.separacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry in Percepciones33.Percepcion: codes as text, two amounts, and the optional
    ''' Acciones and HorasExtra, which are serialized only when assigned. ImporteGravado and
    ''' ImporteExento are independent and both written as 0 when unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Percepcion33
        Inherits Object

        Private tipoPercepcionField As String

        Private claveField As String

        Private conceptoField As String

        Private importeGravadoField As Double

        Private importeExentoField As Double

        Private datosAdicionalesField As String

        Private accionesField As AccionesOTitulos33

        ''' <summary>
        ''' Written as a HorasExtra wrapper with HorasExtras33 children. Nothing links the number of
        ''' entries to any total in Percepciones33.
        ''' </summary>
        Private horasExtraField() As HorasExtras33

        Public Property TipoPercepcion() As String
            Get
                Return Me.tipoPercepcionField
            End Get
            Set
                Me.tipoPercepcionField = value
            End Set
        End Property

        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property

        Public Property Concepto() As String
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property

        Public Property ImporteGravado() As Double
            Get
                Return Me.importeGravadoField
            End Get
            Set
                Me.importeGravadoField = value
            End Set
        End Property

        Public Property ImporteExento() As Double
            Get
                Return Me.importeExentoField
            End Get
            Set
                Me.importeExentoField = value
            End Set
        End Property

        Public Property DatosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property

        Public Property Acciones() As AccionesOTitulos33
            Get
                Return Me.accionesField
            End Get
            Set
                Me.accionesField = value
            End Set
        End Property

        Public Property HorasExtra() As HorasExtras33()
            Get
                Return Me.horasExtraField
            End Get
            Set
                Me.horasExtraField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Two independent Doubles, both always written once the object is attached to
    ''' Percepcion33.Acciones. No relation between them is enforced, so either may be larger, zero
    ''' or negative.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class AccionesOTitulos33
        Inherits Object

        Private valorMercadoField As Double

        Private precioAlOtorgarseField As Double

        Public Property ValorMercado() As Double
            Get
                Return Me.valorMercadoField
            End Get
            Set
                Me.valorMercadoField = value
            End Set
        End Property

        Public Property PrecioAlOtorgarse() As Double
            Get
                Return Me.precioAlOtorgarseField
            End Get
            Set
                Me.precioAlOtorgarseField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Dias and HoraExtra are Integers, so partial days or hours cannot be represented.
    ''' ImportePagado is not computed from them and must be supplied separately.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class HorasExtras33
        Inherits Object

        Private diasField As Integer

        Private tIpoHorasField As String

        Private horaExtraField As Integer

        Private importePagadoField As Double

        Public Property Dias() As Integer
            Get
                Return Me.diasField
            End Get
            Set
                Me.diasField = value
            End Set
        End Property

        Public Property TIpoHoras() As String
            Get
                Return Me.tIpoHorasField
            End Get
            Set
                Me.tIpoHorasField = value
            End Set
        End Property

        Public Property HoraExtra() As Integer
            Get
                Return Me.horaExtraField
            End Get
            Set
                Me.horaExtraField = value
            End Set
        End Property

        Public Property ImportePagado() As Double
            Get
                Return Me.importePagadoField
            End Get
            Set
                Me.importePagadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Five Double amounts with no checks between them. All are written whenever an instance is
    ''' attached, so an amount that does not apply still appears as 0 instead of being absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class JubilacionPensionRetiro33
        Inherits Object

        Private totalUnaExhibicionField As Double

        Private totalParcialidadField As Double

        Private montoDiarioField As Double

        Private ingresoAcumulableField As Double

        Private ingresoNoAcumulableField As Double

        Public Property TotalUnaExhibicion() As Double
            Get
                Return Me.totalUnaExhibicionField
            End Get
            Set
                Me.totalUnaExhibicionField = value
            End Set
        End Property

        Public Property TotalParcialidad() As Double
            Get
                Return Me.totalParcialidadField
            End Get
            Set
                Me.totalParcialidadField = value
            End Set
        End Property

        Public Property MontoDiario() As Double
            Get
                Return Me.montoDiarioField
            End Get
            Set
                Me.montoDiarioField = value
            End Set
        End Property

        Public Property IngresoAcumulable() As Double
            Get
                Return Me.ingresoAcumulableField
            End Get
            Set
                Me.ingresoAcumulableField = value
            End Set
        End Property

        Public Property IngresoNoAcumulable() As Double
            Get
                Return Me.ingresoNoAcumulableField
            End Get
            Set
                Me.ingresoNoAcumulableField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' NumAniosServicio is an Integer count, while the other four members are Doubles; none is
    ''' derived from another. An attached instance always emits all five, using 0 for any left
    ''' unset.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class SeparacionIndemnizacion33
        Inherits Object

        Private totalPagadoField As Double

        Private numAniosServicioField As Integer

        Private ultimoSueldoMensOrdField As Double

        Private ingresoAcumulableField As Double

        Private ingresoNoAcumulableField As Double

        Public Property TotalPagado() As Double
            Get
                Return Me.totalPagadoField
            End Get
            Set
                Me.totalPagadoField = value
            End Set
        End Property

        Public Property NumAniosServicio() As Integer
            Get
                Return Me.numAniosServicioField
            End Get
            Set
                Me.numAniosServicioField = value
            End Set
        End Property

        Public Property UltimoSueldoMensOrd() As Double
            Get
                Return Me.ultimoSueldoMensOrdField
            End Get
            Set
                Me.ultimoSueldoMensOrdField = value
            End Set
        End Property

        Public Property IngresoAcumulable() As Double
            Get
                Return Me.ingresoAcumulableField
            End Get
            Set
                Me.ingresoAcumulableField = value
            End Set
        End Property

        Public Property IngresoNoAcumulable() As Double
            Get
                Return Me.ingresoNoAcumulableField
            End Get
            Set
                Me.ingresoNoAcumulableField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Two totals and the Deduccion array. The totals are not sums computed from the entries, so an
    ''' entry added after the totals were set leaves them unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Deducciones33
        Inherits Object

        Private totalOtrasDeduccionesField As Double

        Private totalImpuestosRetenidosField As Double

        ''' <summary>
        ''' Serialized as a Deduccion wrapper holding one Deduccion33 element per entry. Nothing
        ''' omits it, and an empty array writes an empty wrapper.
        ''' </summary>
        Private deduccionField() As Deduccion33

        Public Property TotalOtrasDeducciones() As Double
            Get
                Return Me.totalOtrasDeduccionesField
            End Get
            Set
                Me.totalOtrasDeduccionesField = value
            End Set
        End Property

        Public Property TotalImpuestosRetenidos() As Double
            Get
                Return Me.totalImpuestosRetenidosField
            End Get
            Set
                Me.totalImpuestosRetenidosField = value
            End Set
        End Property

        Public Property Deduccion() As Deduccion33()
            Get
                Return Me.deduccionField
            End Get
            Set
                Me.deduccionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of Deducciones33.Deduccion, with a single Importe. Its text fields are omitted
    ''' when Nothing, while Importe is always written.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class Deduccion33
        Inherits Object

        Private tipoDeduccionField As String

        Private claveField As String

        Private conceptoField As String

        Private datosAdicionalesField As String

        Private importeField As Double

        Public Property TipoDeduccion() As String
            Get
                Return Me.tipoDeduccionField
            End Get
            Set
                Me.tipoDeduccionField = value
            End Set
        End Property

        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property

        Public Property Concepto() As String
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property

        Public Property DatosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property

        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A wrapper whose only content is the array, placing the array one level below the request's
    ''' OtroPago element. An instance whose array is Nothing serializes as an empty OtroPago element
    ''' rather than disappearing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class OtrosPagos33
        Inherits Object

        Private otrospagosField() As OtroPago33

        ''' <summary>
        ''' Lowercase name kept as the element name otrospagos. Each item is written as an
        ''' OtroPago33 element.
        ''' </summary>
        Public Property otrospagos() As OtroPago33()
            Get
                Return Me.otrospagosField
            End Get
            Set
                Me.otrospagosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry plus two optional sub-objects. Each sub-object appears in the XML only when
    ''' assigned, and nothing here makes them exclusive, so both can be present at once.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class OtroPago33
        Inherits Object

        Private tipoOtroPagoField As String

        Private claveField As String

        Private conceptoField As String

        Private importeField As Double

        ''' <summary>
        ''' A reference to a one-field class. Attaching an untouched instance still writes
        ''' SubsidioCausado as 0.
        ''' </summary>
        Private subsidioAlEmpleoField As SubsidioAlEmpleo33

        Private compensacionSaldosAFavorField As CompensacionSaldosAFavor33

        Public Property TipoOtroPago() As String
            Get
                Return Me.tipoOtroPagoField
            End Get
            Set
                Me.tipoOtroPagoField = value
            End Set
        End Property

        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property

        Public Property Concepto() As String
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property

        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

        Public Property SubsidioAlEmpleo() As SubsidioAlEmpleo33
            Get
                Return Me.subsidioAlEmpleoField
            End Get
            Set
                Me.subsidioAlEmpleoField = value
            End Set
        End Property

        Public Property CompensacionSaldosAFavor() As CompensacionSaldosAFavor33
            Get
                Return Me.compensacionSaldosAFavorField
            End Get
            Set
                Me.compensacionSaldosAFavorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A single always-written Double, separate from OtroPago33.Importe. The two values are not
    ''' compared or copied between each other.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class SubsidioAlEmpleo33
        Inherits Object

        Private subsidioCausadoField As Double

        Public Property SubsidioCausado() As Double
            Get
                Return Me.subsidioCausadoField
            End Get
            Set
                Me.subsidioCausadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Three members, all value types, so all three appear in the XML once an instance is attached.
    ''' RemanenteSalFav is not computed from SaldoAFavor.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class CompensacionSaldosAFavor33
        Inherits Object

        Private saldoAFavorField As Double

        Private anioField As Integer

        Private remanenteSalFavField As Double

        Public Property SaldoAFavor() As Double
            Get
                Return Me.saldoAFavorField
            End Get
            Set
                Me.saldoAFavorField = value
            End Set
        End Property

        ''' <summary>
        ''' The lowercase name is the element name, anio. As an Integer it accepts any whole number,
        ''' including 0 or negative values, and writes 0 when unset.
        ''' </summary>
        Public Property anio() As Integer
            Get
                Return Me.anioField
            End Get
            Set
                Me.anioField = value
            End Set
        End Property

        Public Property RemanenteSalFav() As Double
            Get
                Return Me.remanenteSalFavField
            End Get
            Set
                Me.remanenteSalFavField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The same wrapper pattern as OtrosPagos33. An attached instance with a Nothing array writes
    ''' an empty Incapacidades element, while a filled one nests each entry under the lowercase
    ''' incapacidades element.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class Incapacidades33
        Inherits Object

        Private incapacidadesField() As Incapacidad33

        Public Property incapacidades() As Incapacidad33()
            Get
                Return Me.incapacidadesField
            End Get
            Set
                Me.incapacidadesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of Incapacidades33.incapacidades. DiasIncapacidad is a whole-number count, and
    ''' ImporteMonetario is not derived from it.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Public Class Incapacidad33
        Inherits Object

        Private diasIncapacidadField As Integer

        Private tipoIncapacidadField As String

        Private importeMonetarioField As Double

        Public Property DiasIncapacidad() As Integer
            Get
                Return Me.diasIncapacidadField
            End Get
            Set
                Me.diasIncapacidadField = value
            End Set
        End Property

        Public Property TipoIncapacidad() As String
            Get
                Return Me.tipoIncapacidadField
            End Get
            Set
                Me.tipoIncapacidadField = value
            End Set
        End Property

        Public Property ImporteMonetario() As Double
            Get
                Return Me.importeMonetarioField
            End Get
            Set
                Me.importeMonetarioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filled when the reply is deserialized: the serializer creates an instance through the
    ''' implicit parameterless constructor and sets only the properties whose elements are present.
    ''' Missing strings stay Nothing and a missing NominaCorrecta stays False, so an absent flag
    ''' reads the same as an explicit false.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoPlusNominaResponse
        Inherits Object

        ''' <summary>
        ''' Holds XML as a plain string. When this object is itself written as XML, markup
        ''' characters are escaped (for example &lt; becomes &amp;lt;) and restored on reading, so
        ''' callers get the original text back and must parse it as a separate step.
        ''' </summary>
        Private xMLNominaField As String

        ''' <summary>
        ''' Both error members are strings that stay Nothing when the reply omits them. Nothing here
        ''' ties them to NominaCorrecta, so a caller cannot assume one implies the other.
        ''' </summary>
        Private codigoErrorField As String

        Private errorNominaField As String

        ''' <summary>
        ''' Boolean defaults to False. A reply missing this element is therefore indistinguishable
        ''' from one that reports false, and code reading it must check XMLNomina and the error
        ''' fields separately.
        ''' </summary>
        Private nominaCorrectaField As Boolean

        Public Property XMLNomina() As String
            Get
                Return Me.xMLNominaField
            End Get
            Set
                Me.xMLNominaField = value
            End Set
        End Property

        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property

        Public Property ErrorNomina() As String
            Get
                Return Me.errorNominaField
            End Get
            Set
                Me.errorNominaField = value
            End Set
        End Property

        Public Property NominaCorrecta() As Boolean
            Get
                Return Me.nominaCorrectaField
            End Get
            Set
                Me.nominaCorrectaField = value
            End Set
        End Property
    End Class

End Namespace
