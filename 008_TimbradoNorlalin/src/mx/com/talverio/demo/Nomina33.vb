' Defines the plain data classes for one request and its reply, shaped so that XmlSerializer can
' write them to XML and read them back. TimbradoPlusNominaRequest33 is the root a caller fills: it
' carries Usuario and Contrasena plus one object per section, and several sections nest further
' objects and arrays down to leaf items such as Percepcion33 or Incapacidad33.
' TimbradoPlusNominaResponse is the shape read back: returned XML text, an error code and message,
' and a success flag. Every class only stores values through properties, and nothing computes,
' checks or links one value to another, so totals and dates must be kept consistent by the caller.
' Property names and their exact letter case become element names, and class names name array
' items and XML types, so renaming any of them changes the XML produced.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.demo

    ''' <summary>
    ''' Holds the employee section of a request, reached through
    ''' TimbradoPlusNominaRequest33.empleado. The same attributes repeat on every class below:
    ''' Serializable permits runtime serialization, DebuggerStepThrough makes the debugger skip
    ''' these one-line accessors, DesignerCategory opens the file in code view, and XmlType places
    ''' the type in the XML namespace named in the attribute. The class relies on the implicit
    ''' parameterless constructor, which XmlSerializer needs to create instances when reading XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class EmpleadoTimbrado33

        ''' <summary>
        ''' Like every String and object field in these classes, this stays Nothing until assigned,
        ''' and XmlSerializer then leaves the element out entirely instead of writing an empty one.
        ''' </summary>
        Private rFCField As String

        Private nombreField As String

        Private curpField As String

        Private noClienteField As String

        Private numSeguridadSocialField As String

        ''' <summary>
        ''' Date is a value type, so an unset start date is never omitted: it is written as the
        ''' default DateTime value, the first instant of year 1.
        ''' </summary>
        Private fechaInicioRelLaboralField As Date

        ''' <summary>
        ''' Held as free text and set independently of FechaInicioRelLaboral; nothing in this class
        ''' derives one value from the other.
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
        ''' Doubles are always written when the object is serialized; an amount never assigned goes
        ''' out as 0 rather than being absent from the XML.
        ''' </summary>
        Private salarioBaseCotAporField As Double

        ''' <summary>
        ''' Stored as assigned, with no rounding; a value such as 412.3456 is serialized with all
        ''' its digits.
        ''' </summary>
        Private salarioDiarioIntegradoField As Double

        Private claveEntFedField As String

        Private usoCFDIField As String

        ''' <summary>
        ''' Array of SubContratacion33 entries: Nothing drops the element, an empty array writes an
        ''' empty wrapper element, and each entry becomes a child element named after the
        ''' SubContratacion33 class.
        ''' </summary>
        Private subContratacionField() As SubContratacion33

        ''' <summary>
        ''' Serialized as an element named exactly RFC; the property name, not the private field
        ''' name, decides the XML name, so the field can be renamed freely but the property cannot.
        ''' </summary>
        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set
                ' Stores the value as given: no trimming, length or format check happens here, so
                ' whatever text is assigned reaches the XML unchanged.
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

        ''' <summary>
        ''' Spelled Curp here but CURP in EmisorNominaTimbrado33; XML element names are
        ''' case-sensitive, so the two produce different elements and aligning either spelling would
        ''' change the XML.
        ''' </summary>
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

        ''' <summary>
        ''' Reading XML that lacks this element leaves the year-1 default in place rather than
        ''' raising an error.
        ''' </summary>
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

        ''' <summary>
        ''' Like the other type and key fields here, TipoRegimen is an unconstrained String; any
        ''' value, including an empty one, is written as given.
        ''' </summary>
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

        ''' <summary>
        ''' The two salary figures are independent Doubles; setting one does not update the other.
        ''' </summary>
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
        ''' The array is exposed directly, so callers can replace or edit individual entries without
        ''' going through this property.
        ''' </summary>
        Public Property SubContratacion() As SubContratacion33()
            Get
                Return Me.subContratacionField
            End Get
            Set
                ' The array reference is stored, not copied, so later changes to the caller's
                ' array show up in this object and in the XML it produces.
                Me.subContratacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of EmpleadoTimbrado33.SubContratacion, pairing RfcLabora with PorcentajeTiempo;
    ''' items appear in the XML in the order they sit in that array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class SubContratacion33

        Private rfcLaboraField As String

        ''' <summary>
        ''' No range is enforced on PorcentajeTiempo, so any Double, negative or above 100 included,
        ''' is written as given.
        ''' </summary>
        Private porcentajeTiempoField As Double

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
    ''' Optional block reached through EmisorNominaTimbrado33.Entidad; leaving that property Nothing
    ''' drops this whole block, both of its values included, from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class EntidadSNCF33

        Private origenRecursoField As String

        ''' <summary>
        ''' Once the block is present this amount is always written, as 0 if never assigned, while
        ''' OrigenRecurso is omitted while it is Nothing.
        ''' </summary>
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
    ''' Holds the issuer section, reached through TimbradoPlusNominaRequest33.Emisornomina; its only
    ''' nested object is the optional Entidad block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class EmisorNominaTimbrado33

        Private rFCField As String

        ''' <summary>
        ''' The uppercase property name CURP is what appears in the XML, unlike the Curp spelling
        ''' used for the employee.
        ''' </summary>
        Private cURPField As String

        Private razonSocialField As String

        Private regimenFiscalField As String

        Private registroPatronalField As String

        ''' <summary>
        ''' RfcPatronOrigen is an independent String; nothing ties it to RFC or requires either to
        ''' be set.
        ''' </summary>
        Private rfcPatronOrigenField As String

        ''' <summary>
        ''' Stays Nothing unless the caller creates an EntidadSNCF33, in which case its block is
        ''' nested under an Entidad element.
        ''' </summary>
        Private entidadField As EntidadSNCF33

        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set
                Me.rFCField = value
            End Set
        End Property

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
        ''' Assigning Nothing here removes the nested block from the next serialization.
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
    ''' Holds the general document data: payment terms, series and folio, the issue date, the paid
    ''' period and the totals, reached through TimbradoPlusNominaRequest33.Datosnomina. No total is
    ''' computed from the others or from the Percepciones33 and Deducciones33 sections; each is
    ''' written exactly as assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class DatosNominaTimbrado33

        ''' <summary>
        ''' The property is spelled FormadePago with a lowercase de, while CondicionesDePago uses an
        ''' uppercase De; each spelling is sent exactly as written.
        ''' </summary>
        Private formadePagoField As String

        Private condicionesDePagoField As String

        Private metododePagoField As String

        Private serieField As String

        ''' <summary>
        ''' Folio is text, so leading zeros or letters are kept; a folio of 0042 is sent as 0042.
        ''' </summary>
        Private folioField As String

        ''' <summary>
        ''' Unset, this writes the year-1 default rather than the current date; the class never
        ''' fills in a timestamp on its own.
        ''' </summary>
        Private fechaField As Date

        ''' <summary>
        ''' Subtotal and Descuento are separate inputs; Subtotal is not reduced by Descuento
        ''' anywhere in this class.
        ''' </summary>
        Private subtotalField As Double

        Private descuentoField As Double

        Private monedaField As String

        ''' <summary>
        ''' TipoCambio defaults to 0 and is always written, including when no currency conversion
        ''' applies.
        ''' </summary>
        Private tipoCambioField As Double

        Private lugarDeExpedicionField As String

        Private tipoNominaField As String

        ''' <summary>
        ''' FechaPago, FechaInicialPago and FechaFinalPago are independent Dates; no order between
        ''' period start and end is enforced, and any left unset is written as the year-1 default.
        ''' </summary>
        Private fechaPagoField As Date

        Private fechaInicialPagoField As Date

        Private fechaFinalPagoField As Date

        ''' <summary>
        ''' A Double, so fractional days such as 7.5 are accepted; nothing checks it against the
        ''' span between FechaInicialPago and FechaFinalPago.
        ''' </summary>
        Private numDiasPagadosField As Double

        Private totalPercepcionesField As Double

        Private totalDeduccionesField As Double

        Private totalOtrosPagosField As Double

        ''' <summary>
        ''' Total is stored, not derived: with TotalPercepciones 1000, TotalOtrosPagos 0 and
        ''' TotalDeducciones 150, Total stays 0 until the caller assigns it, for example 850.
        ''' </summary>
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
    ''' Root object a caller builds and passes for serialization; every section is a separate
    ''' reference that stays Nothing until assigned, and any section left Nothing is omitted from
    ''' the XML rather than sent empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class TimbradoPlusNominaRequest33

        ''' <summary>
        ''' Usuario and Contrasena are ordinary String properties, serialized as plain elements
        ''' alongside the data sections.
        ''' </summary>
        Private usuarioField As String

        ''' <summary>
        ''' Stored and written exactly as assigned, with no encoding or transformation applied by
        ''' this class.
        ''' </summary>
        Private contrasenaField As String

        ''' <summary>
        ''' Each section field below holds one object, not an array; repeated items live in arrays
        ''' inside those section objects.
        ''' </summary>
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
        ''' Lowercase empleado, like concepto below, is the exact element name written; changing the
        ''' case to match the other properties would rename the element.
        ''' </summary>
        Public Property empleado() As EmpleadoTimbrado33
            Get
                Return Me.empleadoField
            End Get
            Set
                Me.empleadoField = value
            End Set
        End Property

        Public Property concepto() As ConceptoNomina33
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property

        ''' <summary>
        ''' Percepciones nests arrays and optional blocks: the XML goes Percepciones, then a
        ''' Percepcion wrapper, then one Percepcion33 element per entry.
        ''' </summary>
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
        ''' The singular OtroPago property holds an OtrosPagos33 wrapper, so the XML nests three
        ''' levels: an OtroPago element, inside it otrospagos, and inside that one OtroPago33
        ''' element per item.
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
        ''' Nests the same way as OtroPago: an Incapacidades element, then incapacidades, then one
        ''' Incapacidad33 element per item.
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
    ''' Holds the single concept line, reached through TimbradoPlusNominaRequest33.concepto; its
    ''' amounts are plain inputs and none is computed from the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class ConceptoNomina33

        ''' <summary>
        ''' Held as Integer, so any leading zeros in a key are not kept: a key written as 0042 is
        ''' stored and sent as 42.
        ''' </summary>
        Private claveProdServField As Integer

        ''' <summary>
        ''' An Integer, so only whole quantities can be expressed; a fractional value assigned with
        ''' Option Strict Off is rounded on conversion.
        ''' </summary>
        Private cantidadField As Integer

        Private claveUnidadField As String

        ''' <summary>
        ''' Both Descripcion and DatosAdicionales are free text with no length limit applied here.
        ''' </summary>
        Private descripcionField As String

        Private valorUnitarioField As Double

        Private datosAdicionalesField As String

        ''' <summary>
        ''' Importe is not Cantidad times ValorUnitario: with Cantidad 1 and ValorUnitario 850,
        ''' Importe stays 0 until assigned.
        ''' </summary>
        Private importeField As Double

        ''' <summary>
        ''' This Descuento is separate from DatosNominaTimbrado33.Descuento; setting one does not
        ''' change the other.
        ''' </summary>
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
    ''' Groups the perception totals with the list of individual Percepcion33 entries and two
    ''' optional blocks. The totals are not summed from the entries: two entries with ImporteGravado
    ''' 600 and 400 leave TotalGravado at 0 until the caller sets it to 1000.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class Percepciones33

        ''' <summary>
        ''' Each total is always written, so a category with no entries still appears with the value
        ''' 0.
        ''' </summary>
        Private totalSueldosField As Double

        Private totalSeparacionIndemnizacionField As Double

        Private totalJubilacionPensionRetiroField As Double

        Private totalGravadoField As Double

        Private totalExentoField As Double

        ''' <summary>
        ''' Nothing here omits the Percepcion wrapper element; an empty array writes it with no
        ''' children.
        ''' </summary>
        Private percepcionField() As Percepcion33

        ''' <summary>
        ''' Optional block; stays Nothing, and is absent from the XML, unless the caller assigns a
        ''' JubilacionPensionRetiro33.
        ''' </summary>
        Private jubilacionField As JubilacionPensionRetiro33

        ''' <summary>
        ''' Optional in the same way as Jubilacion; both may be set at once since nothing here makes
        ''' them exclusive.
        ''' </summary>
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
        ''' The stored array reference is shared with the caller, so appending means building a new
        ''' array and assigning it here.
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
    ''' One perception entry held in Percepciones33.Percepcion, with taxed and exempt parts kept as
    ''' separate amounts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class Percepcion33

        Private tipoPercepcionField As String

        Private claveField As String

        Private conceptoField As String

        ''' <summary>
        ''' ImporteGravado and ImporteExento are independent; their sum is never computed or stored
        ''' on the entry.
        ''' </summary>
        Private importeGravadoField As Double

        Private importeExentoField As Double

        Private datosAdicionalesField As String

        ''' <summary>
        ''' Optional block for this entry only; Nothing omits it.
        ''' </summary>
        Private accionesField As AccionesOTitulos33

        ''' <summary>
        ''' Array of HorasExtras33 items for this entry, written under a HorasExtra wrapper with one
        ''' HorasExtras33 element each.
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

        ''' <summary>
        ''' Like the other array properties, assigning an empty array still writes the HorasExtra
        ''' wrapper, while Nothing removes it.
        ''' </summary>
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
    ''' Pair of amounts nested inside one Percepcion33 through its Acciones property; both are
    ''' always written once the block exists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class AccionesOTitulos33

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
    ''' One item of Percepcion33.HorasExtra, combining day and hour counts with the amount paid.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class HorasExtras33

        Private diasField As Integer

        ''' <summary>
        ''' The field and property spell TIpoHoras with a capital I, and that exact spelling is the
        ''' element name written.
        ''' </summary>
        Private tIpoHorasField As String

        ''' <summary>
        ''' Dias and HoraExtra are Integers, so only whole days and whole hours can be recorded.
        ''' </summary>
        Private horaExtraField As Integer

        ''' <summary>
        ''' Not derived from the day or hour counts; the amount is written exactly as assigned.
        ''' </summary>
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
    ''' Optional block under Percepciones33.Jubilacion; all five amounts are Doubles written as 0
    ''' when unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class JubilacionPensionRetiro33

        ''' <summary>
        ''' TotalUnaExhibicion, TotalParcialidad and MontoDiario are independent; setting one does
        ''' not clear or affect the others.
        ''' </summary>
        Private totalUnaExhibicionField As Double

        Private totalParcialidadField As Double

        Private montoDiarioField As Double

        ''' <summary>
        ''' IngresoAcumulable and IngresoNoAcumulable are stored separately and never checked
        ''' against each other or against the totals above.
        ''' </summary>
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
    ''' Optional block under Percepciones33.Separacion, holding amounts plus a whole-year service
    ''' count.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class SeparacionIndemnizacion33

        Private totalPagadoField As Double

        ''' <summary>
        ''' An Integer, so partial years cannot be expressed; a value such as 4.6 assigned under
        ''' Option Strict Off is rounded to 5.
        ''' </summary>
        Private numAniosServicioField As Integer

        ''' <summary>
        ''' Stored as assigned; nothing relates it to TotalPagado or to the employee salary fields.
        ''' </summary>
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
    ''' Groups the two deduction totals with the list of Deduccion33 entries, reached through
    ''' TimbradoPlusNominaRequest33.Deducciones.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class Deducciones33

        ''' <summary>
        ''' Neither total is summed from the Deduccion entries; the caller assigns both, and both
        ''' are written as 0 when unset.
        ''' </summary>
        Private totalOtrasDeduccionesField As Double

        Private totalImpuestosRetenidosField As Double

        ''' <summary>
        ''' Entries are written in array order, each as a Deduccion33 element inside a Deduccion
        ''' wrapper.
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
    ''' One deduction entry; unlike Percepcion33 it carries a single Importe rather than taxed and
    ''' exempt parts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class Deduccion33

        Private tipoDeduccionField As String

        Private claveField As String

        Private conceptoField As String

        Private datosAdicionalesField As String

        ''' <summary>
        ''' The only numeric value on the entry, always written, as 0 when never assigned.
        ''' </summary>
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
    ''' Wrapper whose only content is the otrospagos array; it exists so
    ''' TimbradoPlusNominaRequest33.OtroPago can hold a list through a single object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class OtrosPagos33

        Private otrospagosField() As OtroPago33

        ''' <summary>
        ''' Lowercase otrospagos is the element name written, holding one OtroPago33 child per array
        ''' item.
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
    ''' One other-payment item; it can carry either, both or neither of the two nested blocks below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class OtroPago33

        Private tipoOtroPagoField As String

        Private claveField As String

        Private conceptoField As String

        ''' <summary>
        ''' Written as assigned; nothing derives it from the nested SubsidioAlEmpleo or
        ''' CompensacionSaldosAFavor amounts.
        ''' </summary>
        Private importeField As Double

        ''' <summary>
        ''' Optional block; Nothing leaves it out of this item's XML.
        ''' </summary>
        Private subsidioAlEmpleoField As SubsidioAlEmpleo33

        ''' <summary>
        ''' Optional block, independent of SubsidioAlEmpleo; nothing here prevents both being set on
        ''' the same item.
        ''' </summary>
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
    ''' Single-value block nested in an OtroPago33; once present, SubsidioCausado is always written,
    ''' as 0 when unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class SubsidioAlEmpleo33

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
    ''' Block nested in an OtroPago33, holding an amount, a year and a remaining amount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class CompensacionSaldosAFavor33

        Private saldoAFavorField As Double

        ''' <summary>
        ''' A plain Integer with no range check; an unset year is written as 0.
        ''' </summary>
        Private anioField As Integer

        ''' <summary>
        ''' Not computed from SaldoAFavor; both are stored exactly as assigned.
        ''' </summary>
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
        ''' The property is spelled anio in lowercase, so the element name is anio while its
        ''' siblings start with a capital.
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
    ''' Wrapper whose only content is the incapacidades array, used by
    ''' TimbradoPlusNominaRequest33.Incapacidades.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class Incapacidades33

        Private incapacidadesField() As Incapacidad33

        ''' <summary>
        ''' Lowercase incapacidades is the element name written; each array item becomes an
        ''' Incapacidad33 element inside it.
        ''' </summary>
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
    ''' One incapacity item, combining a whole-day count, a type code and an amount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class Incapacidad33

        ''' <summary>
        ''' An Integer day count; the amount below is not derived from it.
        ''' </summary>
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
    ''' Shape read back after a call: the returned XML as a string, an error code and message, and a
    ''' success flag. Elements missing from the reply leave the defaults in place: Nothing for the
    ''' strings and False for the flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class TimbradoPlusNominaResponse

        ''' <summary>
        ''' The returned XML is kept as raw text and is not parsed or checked by this class.
        ''' </summary>
        Private xMLNominaField As String

        ''' <summary>
        ''' CodigoError is a String, so codes are compared as text and keep any leading zeros.
        ''' </summary>
        Private codigoErrorField As String

        Private errorNominaField As String

        ''' <summary>
        ''' Boolean defaulting to False, so a reply without this element reads as not correct.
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

        ''' <summary>
        ''' The flag and the error fields are separate values; nothing here keeps them consistent
        ''' with each other.
        ''' </summary>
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
