' Defines plain serializable data classes for a payroll stamping request, and a request and a
' response for a payments complement, exchanged as XML. TimbradoPlusNominaRequest is the root. It
' holds two credential strings and one reference each to the header, issuer, employee, concept,
' earnings, deductions, other payments and disabilities sections, and several of those hold arrays
' of line items. No class validates or computes anything: each property only returns or stores its
' backing field, so every total and code is whatever the caller assigns. All classes share one
' XmlTypeAttribute namespace, so XmlSerializer writes and reads them under that single namespace.
Option Strict On
Option Explicit On


Namespace mx.com.talverio.cfd
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EmpleadoTimbrado
        Inherits Object
        
        ''' <summary>
        ''' Holds one employee's data for the payroll request, reached through
        ''' TimbradoPlusNominaRequest.empleado. Each private field backs the property of the same
        ''' name and has no initializer. Until the caller assigns them, Strings are Nothing, Doubles
        ''' are 0, the Date is Date.MinValue and the array is Nothing.
        ''' </summary>
        Private rFCField As String
        
        Private nombreField As String
        
        Private curpField As String
        
        Private noClienteField As String
        
        Private numSeguridadSocialField As String
        
        ''' <summary>
        ''' A Date, which is a value type and can never be Nothing. If the caller never sets it,
        ''' XmlSerializer still writes the element holding Date.MinValue rather than leaving it out,
        ''' because value-type members are always emitted.
        ''' </summary>
        Private fechaInicioRelLaboralField As Date
        
        ''' <summary>
        ''' Kept as a String and never derived from FechaInicioRelLaboral. The two can disagree
        ''' unless the caller builds this text from that date.
        ''' </summary>
        Private antiguedadField As String
        
        ''' <summary>
        ''' TipoContrato, TipoJornada, TipoRegimen, RiesgoPuesto and PeriodicidadPago are free
        ''' Strings. No enum or lookup restricts which codes can be stored, so a mistyped code is
        ''' serialized unchanged.
        ''' </summary>
        Private tipoContratoField As String
        
        ''' <summary>
        ''' A String, not a Boolean, so the exact text the caller assigns is what reaches the XML.
        ''' No mapping from True or False happens here.
        ''' </summary>
        Private sindicalizadoField As String
        
        Private tipoJornadaField As String
        
        Private tipoRegimenField As String
        
        Private numEmpleadoField As String
        
        Private departamentoField As String
        
        Private puestoField As String
        
        Private riesgoPuestoField As String
        
        Private periodicidadPagoField As String
        
        ''' <summary>
        ''' Banco and CuentaBancaria are independent. Nothing checks that one is set when the other
        ''' is, and each is simply omitted from the XML while it is Nothing.
        ''' </summary>
        Private bancoField As String
        
        Private cuentaBancariaField As String
        
        ''' <summary>
        ''' XmlSerializer writes Double amounts at round-trip precision. A value computed as 0.1 +
        ''' 0.2 therefore appears as 0.30000000000000004 unless the caller rounds it before
        ''' assigning it here.
        ''' </summary>
        Private salarioBaseCotAporField As Double
        
        ''' <summary>
        ''' Stored apart from SalarioBaseCotApor, with no relation between the two enforced.
        ''' </summary>
        Private salarioDiarioIntegradoField As Double
        
        Private claveEntFedField As String
        
        ''' <summary>
        ''' Nothing by default. With no XmlArray attribute, XmlSerializer writes it as a wrapper
        ''' element named after the property, SubContratacion, holding one SubContratacion child per
        ''' item. Two items give one wrapper with two children, an empty array gives an empty
        ''' wrapper, and a Nothing array gives no wrapper at all.
        ''' </summary>
        Private subContratacionField() As SubContratacion
        
        '''<remarks/>
        Public Property RFC() As String
            Get
                ' Every property in these classes has this shape. The getter returns the backing
                ' field and the setter stores value with no check, so trimming, casing, length and
                ' format rules must be applied by the caller.
                Return Me.rFCField
            End Get
            Set
                Me.rFCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Curp() As String
            Get
                Return Me.curpField
            End Get
            Set
                Me.curpField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoCliente() As String
            Get
                Return Me.noClienteField
            End Get
            Set
                Me.noClienteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSeguridadSocial() As String
            Get
                Return Me.numSeguridadSocialField
            End Get
            Set
                Me.numSeguridadSocialField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaInicioRelLaboral() As Date
            Get
                Return Me.fechaInicioRelLaboralField
            End Get
            Set
                Me.fechaInicioRelLaboralField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Antiguedad() As String
            Get
                Return Me.antiguedadField
            End Get
            Set
                Me.antiguedadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoContrato() As String
            Get
                Return Me.tipoContratoField
            End Get
            Set
                Me.tipoContratoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Sindicalizado() As String
            Get
                Return Me.sindicalizadoField
            End Get
            Set
                Me.sindicalizadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoJornada() As String
            Get
                Return Me.tipoJornadaField
            End Get
            Set
                Me.tipoJornadaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoRegimen() As String
            Get
                Return Me.tipoRegimenField
            End Get
            Set
                Me.tipoRegimenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumEmpleado() As String
            Get
                Return Me.numEmpleadoField
            End Get
            Set
                Me.numEmpleadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Departamento() As String
            Get
                Return Me.departamentoField
            End Get
            Set
                Me.departamentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Puesto() As String
            Get
                Return Me.puestoField
            End Get
            Set
                Me.puestoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RiesgoPuesto() As String
            Get
                Return Me.riesgoPuestoField
            End Get
            Set
                Me.riesgoPuestoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PeriodicidadPago() As String
            Get
                Return Me.periodicidadPagoField
            End Get
            Set
                Me.periodicidadPagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Banco() As String
            Get
                Return Me.bancoField
            End Get
            Set
                Me.bancoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuentaBancaria() As String
            Get
                Return Me.cuentaBancariaField
            End Get
            Set
                Me.cuentaBancariaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SalarioBaseCotApor() As Double
            Get
                Return Me.salarioBaseCotAporField
            End Get
            Set
                Me.salarioBaseCotAporField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SalarioDiarioIntegrado() As Double
            Get
                Return Me.salarioDiarioIntegradoField
            End Get
            Set
                Me.salarioDiarioIntegradoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveEntFed() As String
            Get
                Return Me.claveEntFedField
            End Get
            Set
                Me.claveEntFedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubContratacion() As SubContratacion()
            Get
                ' Returns the stored array itself, not a copy. Changing an element through the
                ' returned reference changes what this object will serialize.
                Return Me.subContratacionField
            End Get
            Set
                ' Keeps the caller's array reference, so later edits the caller makes to that same
                ' array are seen here too.
                Me.subContratacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class SubContratacion
        Inherits Object
        
        ''' <summary>
        ''' One subcontracting entry inside EmpleadoTimbrado.SubContratacion: a text field and a
        ''' Double. Nothing enforces a range for the percentage or requires the entries of one array
        ''' to add up to any total.
        ''' </summary>
        Private rfcLaboraField As String
        
        ''' <summary>
        ''' The scale of this value is not fixed by the code. Whatever Double the caller stores is
        ''' written unchanged, and 0 is written if it is never set.
        ''' </summary>
        Private porcentajeTiempoField As Double
        
        '''<remarks/>
        Public Property RfcLabora() As String
            Get
                Return Me.rfcLaboraField
            End Get
            Set
                Me.rfcLaboraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PorcentajeTiempo() As Double
            Get
                Return Me.porcentajeTiempoField
            End Get
            Set
                Me.porcentajeTiempoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EntidadSNCF
        Inherits Object
        
        ''' <summary>
        ''' Two-field block held by EmisorNominaTimbrado.Entidad. While that reference is Nothing,
        ''' XmlSerializer leaves the whole Entidad element out. Once it is set, both fields are
        ''' written, and MontoRecursoPropio appears as 0 if it was never assigned.
        ''' </summary>
        Private origenRecursoField As String
        
        Private montoRecursoPropioField As Double
        
        '''<remarks/>
        Public Property OrigenRecurso() As String
            Get
                Return Me.origenRecursoField
            End Get
            Set
                Me.origenRecursoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MontoRecursoPropio() As Double
            Get
                Return Me.montoRecursoPropioField
            End Get
            Set
                Me.montoRecursoPropioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EmisorNominaTimbrado
        Inherits Object
        
        ''' <summary>
        ''' Issuer data for the payroll request, reached through
        ''' TimbradoPlusNominaRequest.Emisornomina. The property here is spelled CURP while
        ''' EmpleadoTimbrado uses Curp. XmlSerializer takes element names from property names
        ''' verbatim, so the two produce differently cased elements.
        ''' </summary>
        Private rFCField As String
        
        Private cURPField As String
        
        Private razonSocialField As String
        
        Private regimenFiscalField As String
        
        Private registroPatronalField As String
        
        ''' <summary>
        ''' Like every String field here, it is omitted from the XML while it is Nothing. Leaving it
        ''' unset therefore gives no element, while setting it to an empty String gives an empty
        ''' element.
        ''' </summary>
        Private rfcPatronOrigenField As String
        
        ''' <summary>
        ''' Nothing by default, and the getter never creates an instance. A caller must assign a new
        ''' EntidadSNCF before setting OrigenRecurso or MontoRecursoPropio through this property, or
        ''' it gets a NullReferenceException.
        ''' </summary>
        Private entidadField As EntidadSNCF
        
        '''<remarks/>
        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set
                Me.rFCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CURP() As String
            Get
                Return Me.cURPField
            End Get
            Set
                Me.cURPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RazonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegimenFiscal() As String
            Get
                Return Me.regimenFiscalField
            End Get
            Set
                Me.regimenFiscalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistroPatronal() As String
            Get
                Return Me.registroPatronalField
            End Get
            Set
                Me.registroPatronalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RfcPatronOrigen() As String
            Get
                Return Me.rfcPatronOrigenField
            End Get
            Set
                Me.rfcPatronOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Entidad() As EntidadSNCF
            Get
                ' Returns the same EntidadSNCF instance that was stored, so edits through it
                ' affect this issuer directly.
                Return Me.entidadField
            End Get
            Set
                Me.entidadField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DatosNominaTimbrado
        Inherits Object
        
        ''' <summary>
        ''' Header data for the payroll request, reached through
        ''' TimbradoPlusNominaRequest.Datosnomina. None of its fields is derived from another, so
        ''' Total, Subtotal, Descuento and the three Total* sums must be kept consistent by the
        ''' caller.
        ''' </summary>
        Private formadePagoField As String
        
        Private metododePagoField As String
        
        Private serieField As String
        
        Private folioField As String
        
        ''' <summary>
        ''' XmlSerializer writes Date members as xs:dateTime, so the time of day is part of the
        ''' output. Depending on the value's Kind, an offset may be written as well.
        ''' </summary>
        Private fechaField As Date
        
        ''' <summary>
        ''' Nothing ties Subtotal and Descuento to Total. For example, setting Subtotal to 1000 and
        ''' Descuento to 150 leaves Total at 0, and 0 is what gets serialized until Total is
        ''' assigned 850.
        ''' </summary>
        Private subtotalField As Double
        
        Private descuentoField As Double
        
        Private monedaField As String
        
        ''' <summary>
        ''' Defaults to 0. Because Double is a value type, the element is written even when Moneda
        ''' is left unset, carrying 0 unless the caller assigns a rate.
        ''' </summary>
        Private tipoCambioField As Double
        
        Private lugarDeExpedicionField As String
        
        Private tipoNominaField As String
        
        ''' <summary>
        ''' FechaPago, FechaInicialPago and FechaFinalPago are independent. Nothing checks that the
        ''' initial date is not after the final one, or that NumDiasPagados matches the span between
        ''' them.
        ''' </summary>
        Private fechaPagoField As Date
        
        Private fechaInicialPagoField As Date
        
        Private fechaFinalPagoField As Date
        
        ''' <summary>
        ''' A Double rather than an Integer, so fractional counts such as 7.5 can be stored. It is
        ''' not computed from the dates: for a period from the 1st to the 15th, (FechaFinalPago -
        ''' FechaInicialPago).Days gives 14, and the caller must add 1 itself if it counts both
        ''' ends.
        ''' </summary>
        Private numDiasPagadosField As Double
        
        ''' <summary>
        ''' Not summed from Percepciones.Percepcion. It holds exactly what the caller assigns, 0
        ''' otherwise.
        ''' </summary>
        Private totalPercepcionesField As Double
        
        ''' <summary>
        ''' Not summed from Deducciones.Deduccion, so it must be set to match those items by the
        ''' caller.
        ''' </summary>
        Private totalDeduccionesField As Double
        
        ''' <summary>
        ''' Not summed from the OtroPago items in OtrosPagos.otrospagos.
        ''' </summary>
        Private totalOtrosPagosField As Double
        
        Private totalField As Double
        
        '''<remarks/>
        Public Property FormadePago() As String
            Get
                Return Me.formadePagoField
            End Get
            Set
                Me.formadePagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MetododePago() As String
            Get
                Return Me.metododePagoField
            End Get
            Set
                Me.metododePagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Serie() As String
            Get
                Return Me.serieField
            End Get
            Set
                Me.serieField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Folio() As String
            Get
                Return Me.folioField
            End Get
            Set
                Me.folioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Subtotal() As Double
            Get
                Return Me.subtotalField
            End Get
            Set
                Me.subtotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Descuento() As Double
            Get
                Return Me.descuentoField
            End Get
            Set
                Me.descuentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Moneda() As String
            Get
                Return Me.monedaField
            End Get
            Set
                Me.monedaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoCambio() As Double
            Get
                Return Me.tipoCambioField
            End Get
            Set
                Me.tipoCambioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LugarDeExpedicion() As String
            Get
                Return Me.lugarDeExpedicionField
            End Get
            Set
                Me.lugarDeExpedicionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoNomina() As String
            Get
                Return Me.tipoNominaField
            End Get
            Set
                Me.tipoNominaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaPago() As Date
            Get
                Return Me.fechaPagoField
            End Get
            Set
                Me.fechaPagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaInicialPago() As Date
            Get
                Return Me.fechaInicialPagoField
            End Get
            Set
                Me.fechaInicialPagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaFinalPago() As Date
            Get
                Return Me.fechaFinalPagoField
            End Get
            Set
                Me.fechaFinalPagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumDiasPagados() As Double
            Get
                Return Me.numDiasPagadosField
            End Get
            Set
                Me.numDiasPagadosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalPercepciones() As Double
            Get
                Return Me.totalPercepcionesField
            End Get
            Set
                Me.totalPercepcionesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalDeducciones() As Double
            Get
                Return Me.totalDeduccionesField
            End Get
            Set
                Me.totalDeduccionesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalOtrosPagos() As Double
            Get
                Return Me.totalOtrosPagosField
            End Get
            Set
                Me.totalOtrosPagosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoPlusNominaRequest
        Inherits Object
        
        ''' <summary>
        ''' Root object of the payroll request. Every reference member starts as Nothing, and
        ''' XmlSerializer omits Nothing references. A request with only Datosnomina, Emisornomina
        ''' and empleado set therefore serializes just those three sections plus any credential
        ''' strings that are set.
        ''' </summary>
        Private usuarioField As String
        
        ''' <summary>
        ''' Held as a plain String and serialized along with the rest of the request. Any XML dump
        ''' or log of this object includes it.
        ''' </summary>
        Private contrasenaField As String
        
        Private datosnominaField As DatosNominaTimbrado
        
        Private emisornominaField As EmisorNominaTimbrado
        
        ''' <summary>
        ''' The properties empleado and concepto are lowercase while their neighbors are
        ''' capitalized. XmlSerializer uses these names verbatim as element names, so renaming
        ''' either one changes the XML the receiving side reads.
        ''' </summary>
        Private empleadoField As EmpleadoTimbrado
        
        ''' <summary>
        ''' A single ConceptoNomina, not an array, so one request carries exactly one concept line
        ''' or none.
        ''' </summary>
        Private conceptoField As ConceptoNomina
        
        ''' <summary>
        ''' Percepciones, Deducciones, OtroPago and Incapacidades are container objects, none of
        ''' them created here. Each must be instantiated and assigned before its totals or arrays
        ''' can be set through this request.
        ''' </summary>
        Private percepcionesField As Percepciones
        
        Private deduccionesField As Deducciones
        
        ''' <summary>
        ''' The property is named OtroPago but is typed OtrosPagos, the container, not the single
        ''' OtroPago line item. Its XML element takes the property name OtroPago and wraps the
        ''' container's otrospagos array.
        ''' </summary>
        Private otroPagoField As OtrosPagos
        
        Private incapacidadesField As Incapacidades
        
        '''<remarks/>
        Public Property Usuario() As String
            Get
                Return Me.usuarioField
            End Get
            Set
                Me.usuarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contrasena() As String
            Get
                Return Me.contrasenaField
            End Get
            Set
                Me.contrasenaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Datosnomina() As DatosNominaTimbrado
            Get
                Return Me.datosnominaField
            End Get
            Set
                Me.datosnominaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Emisornomina() As EmisorNominaTimbrado
            Get
                Return Me.emisornominaField
            End Get
            Set
                Me.emisornominaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property empleado() As EmpleadoTimbrado
            Get
                Return Me.empleadoField
            End Get
            Set
                Me.empleadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property concepto() As ConceptoNomina
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Percepciones() As Percepciones
            Get
                Return Me.percepcionesField
            End Get
            Set
                Me.percepcionesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Deducciones() As Deducciones
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OtroPago() As OtrosPagos
            Get
                Return Me.otroPagoField
            End Get
            Set
                Me.otroPagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Incapacidades() As Incapacidades
            Get
                Return Me.incapacidadesField
            End Get
            Set
                Me.incapacidadesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConceptoNomina
        Inherits Object
        
        ''' <summary>
        ''' One concept line for the request. Cantidad is an Integer, so with Option Strict On a
        ''' Double must be converted explicitly. CInt rounds half to even: CInt(2.5) gives 2 and
        ''' CInt(3.5) gives 4.
        ''' </summary>
        Private cantidadField As Integer
        
        Private unidadField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Importe is stored separately and never computed as Cantidad times Precio. With Cantidad
        ''' 1 and Precio 500, Importe stays 0 until the caller sets it.
        ''' </summary>
        Private precioField As Double
        
        ''' <summary>
        ''' Free text with no format imposed. Markup placed here is escaped as character data when
        ''' serialized, not nested as elements.
        ''' </summary>
        Private datosAdicionalesField As String
        
        Private importeField As Double
        
        '''<remarks/>
        Public Property Cantidad() As Integer
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Unidad() As String
            Get
                Return Me.unidadField
            End Get
            Set
                Me.unidadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Precio() As Double
            Get
                Return Me.precioField
            End Get
            Set
                Me.precioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Percepciones
        Inherits Object
        
        ''' <summary>
        ''' Container for the earnings section. Its five totals are plain Doubles, not computed from
        ''' the Percepcion array. For example, two items with ImporteGravado 300 and 200 leave
        ''' TotalGravado at 0 unless the caller stores 500.
        ''' </summary>
        Private totalSueldosField As Double
        
        Private totalSeparacionIndemnizacionField As Double
        
        Private totalJubilacionPensionRetiroField As Double
        
        Private totalGravadoField As Double
        
        Private totalExentoField As Double
        
        ''' <summary>
        ''' Serialized as a wrapper element named Percepcion holding one Percepcion child per item,
        ''' because no XmlArray or XmlElement attribute changes the default array shape.
        ''' </summary>
        Private percepcionField() As Percepcion
        
        ''' <summary>
        ''' Jubilacion and Separacion are optional nested blocks. While Nothing, they are left out
        ''' of the XML entirely. Once assigned, all their numeric fields are written even when they
        ''' are 0.
        ''' </summary>
        Private jubilacionField As JubilacionPensionRetiro
        
        Private separacionField As SeparacionIndemnizacion
        
        '''<remarks/>
        Public Property TotalSueldos() As Double
            Get
                Return Me.totalSueldosField
            End Get
            Set
                Me.totalSueldosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalSeparacionIndemnizacion() As Double
            Get
                Return Me.totalSeparacionIndemnizacionField
            End Get
            Set
                Me.totalSeparacionIndemnizacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalJubilacionPensionRetiro() As Double
            Get
                Return Me.totalJubilacionPensionRetiroField
            End Get
            Set
                Me.totalJubilacionPensionRetiroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalGravado() As Double
            Get
                Return Me.totalGravadoField
            End Get
            Set
                Me.totalGravadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalExento() As Double
            Get
                Return Me.totalExentoField
            End Get
            Set
                Me.totalExentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Percepcion() As Percepcion()
            Get
                ' Hands back the live array. Resizing needs a new array assigned through the
                ' setter, since VB arrays have a fixed length once created.
                Return Me.percepcionField
            End Get
            Set
                Me.percepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Jubilacion() As JubilacionPensionRetiro
            Get
                Return Me.jubilacionField
            End Get
            Set
                Me.jubilacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Separacion() As SeparacionIndemnizacion
            Get
                Return Me.separacionField
            End Get
            Set
                Me.separacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Percepcion
        Inherits Object
        
        ''' <summary>
        ''' One earnings line. ImporteGravado and ImporteExento are separate Doubles: nothing adds
        ''' them, and nothing checks either one against the parent Percepciones totals.
        ''' </summary>
        Private tipoPercepcionField As String
        
        Private claveField As String
        
        Private conceptoField As String
        
        Private importeGravadoField As Double
        
        Private importeExentoField As Double
        
        Private datosAdicionalesField As String
        
        ''' <summary>
        ''' Nothing by default. The caller assigns an AccionesOTitulos only on lines that need it,
        ''' and leaving it Nothing removes that element from the XML.
        ''' </summary>
        Private accionesField As AccionesOTitulos
        
        ''' <summary>
        ''' The wrapper element is named after the property, HorasExtra, and each item after its
        ''' type, HorasExtras. Two entries give one HorasExtra element with two HorasExtras
        ''' children.
        ''' </summary>
        Private horasExtraField() As HorasExtras
        
        '''<remarks/>
        Public Property TipoPercepcion() As String
            Get
                Return Me.tipoPercepcionField
            End Get
            Set
                Me.tipoPercepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Concepto() As String
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteGravado() As Double
            Get
                Return Me.importeGravadoField
            End Get
            Set
                Me.importeGravadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteExento() As Double
            Get
                Return Me.importeExentoField
            End Get
            Set
                Me.importeExentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Acciones() As AccionesOTitulos
            Get
                Return Me.accionesField
            End Get
            Set
                Me.accionesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HorasExtra() As HorasExtras()
            Get
                Return Me.horasExtraField
            End Get
            Set
                Me.horasExtraField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AccionesOTitulos
        Inherits Object
        
        ''' <summary>
        ''' Two Double amounts. No relation between ValorMercado and PrecioAlOtorgarse is enforced,
        ''' and both are written as 0 if never set.
        ''' </summary>
        Private valorMercadoField As Double
        
        Private precioAlOtorgarseField As Double
        
        '''<remarks/>
        Public Property ValorMercado() As Double
            Get
                Return Me.valorMercadoField
            End Get
            Set
                Me.valorMercadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrecioAlOtorgarse() As Double
            Get
                Return Me.precioAlOtorgarseField
            End Get
            Set
                Me.precioAlOtorgarseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class HorasExtras
        Inherits Object
        
        ''' <summary>
        ''' One overtime entry. Dias and HoraExtra are Integers, so with Option Strict On a
        ''' fractional count must be converted explicitly and loses its fraction. ImportePagado is
        ''' stored separately and is not computed from them.
        ''' </summary>
        Private diasField As Integer
        
        ''' <summary>
        ''' The property is spelled TIpoHoras, and the XML element name follows it exactly. Renaming
        ''' it changes the element the receiver must match.
        ''' </summary>
        Private tIpoHorasField As String
        
        Private horaExtraField As Integer
        
        Private importePagadoField As Double
        
        '''<remarks/>
        Public Property Dias() As Integer
            Get
                Return Me.diasField
            End Get
            Set
                Me.diasField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TIpoHoras() As String
            Get
                Return Me.tIpoHorasField
            End Get
            Set
                Me.tIpoHorasField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HoraExtra() As Integer
            Get
                Return Me.horaExtraField
            End Get
            Set
                Me.horaExtraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImportePagado() As Double
            Get
                Return Me.importePagadoField
            End Get
            Set
                Me.importePagadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class JubilacionPensionRetiro
        Inherits Object
        
        ''' <summary>
        ''' Block held by Percepciones.Jubilacion. All five members are Doubles with no link between
        ''' them. TotalUnaExhibicion and TotalParcialidad can both be non-zero, since nothing makes
        ''' them mutually exclusive.
        ''' </summary>
        Private totalUnaExhibicionField As Double
        
        Private totalParcialidadField As Double
        
        Private montoDiarioField As Double
        
        ''' <summary>
        ''' IngresoAcumulable and IngresoNoAcumulable are stored separately. Nothing checks that
        ''' they add up to any of the totals above.
        ''' </summary>
        Private ingresoAcumulableField As Double
        
        Private ingresoNoAcumulableField As Double
        
        '''<remarks/>
        Public Property TotalUnaExhibicion() As Double
            Get
                Return Me.totalUnaExhibicionField
            End Get
            Set
                Me.totalUnaExhibicionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalParcialidad() As Double
            Get
                Return Me.totalParcialidadField
            End Get
            Set
                Me.totalParcialidadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MontoDiario() As Double
            Get
                Return Me.montoDiarioField
            End Get
            Set
                Me.montoDiarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IngresoAcumulable() As Double
            Get
                Return Me.ingresoAcumulableField
            End Get
            Set
                Me.ingresoAcumulableField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IngresoNoAcumulable() As Double
            Get
                Return Me.ingresoNoAcumulableField
            End Get
            Set
                Me.ingresoNoAcumulableField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class SeparacionIndemnizacion
        Inherits Object
        
        ''' <summary>
        ''' Block held by Percepciones.Separacion. It shares the IngresoAcumulable and
        ''' IngresoNoAcumulable member names with JubilacionPensionRetiro, but the two classes are
        ''' unrelated types, so code filling both must set each one separately.
        ''' </summary>
        Private totalPagadoField As Double
        
        ''' <summary>
        ''' An Integer, so a length of service computed as a Double such as 7.6 must be converted
        ''' explicitly under Option Strict On. CInt gives 8, whereas CInt(Math.Floor(7.6)) gives 7.
        ''' </summary>
        Private numAniosServicioField As Integer
        
        Private ultimoSueldoMensOrdField As Double
        
        Private ingresoAcumulableField As Double
        
        Private ingresoNoAcumulableField As Double
        
        '''<remarks/>
        Public Property TotalPagado() As Double
            Get
                Return Me.totalPagadoField
            End Get
            Set
                Me.totalPagadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumAniosServicio() As Integer
            Get
                Return Me.numAniosServicioField
            End Get
            Set
                Me.numAniosServicioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UltimoSueldoMensOrd() As Double
            Get
                Return Me.ultimoSueldoMensOrdField
            End Get
            Set
                Me.ultimoSueldoMensOrdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IngresoAcumulable() As Double
            Get
                Return Me.ingresoAcumulableField
            End Get
            Set
                Me.ingresoAcumulableField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IngresoNoAcumulable() As Double
            Get
                Return Me.ingresoNoAcumulableField
            End Get
            Set
                Me.ingresoNoAcumulableField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Deducciones
        Inherits Object
        
        ''' <summary>
        ''' Container for deductions. TotalOtrasDeducciones and TotalImpuestosRetenidos are assigned
        ''' by the caller, not summed from the Deduccion items. Three items of 100, 50 and 25 leave
        ''' both totals at 0 until they are set.
        ''' </summary>
        Private totalOtrasDeduccionesField As Double
        
        Private totalImpuestosRetenidosField As Double
        
        ''' <summary>
        ''' Serializes as a Deduccion wrapper with Deduccion children. A Nothing array drops the
        ''' wrapper, and an empty array writes it with no children.
        ''' </summary>
        Private deduccionField() As Deduccion
        
        '''<remarks/>
        Public Property TotalOtrasDeducciones() As Double
            Get
                Return Me.totalOtrasDeduccionesField
            End Get
            Set
                Me.totalOtrasDeduccionesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalImpuestosRetenidos() As Double
            Get
                Return Me.totalImpuestosRetenidosField
            End Get
            Set
                Me.totalImpuestosRetenidosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Deduccion() As Deduccion()
            Get
                ' Returns the stored array reference unchanged. Callers iterating it must handle
                ' Nothing, because that is its default.
                Return Me.deduccionField
            End Get
            Set
                Me.deduccionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Deduccion
        Inherits Object
        
        ''' <summary>
        ''' One deduction line. It carries a single Importe, unlike Percepcion, which keeps separate
        ''' ImporteGravado and ImporteExento amounts.
        ''' </summary>
        Private tipoDeduccionField As String
        
        Private claveField As String
        
        Private conceptoField As String
        
        Private datosAdicionalesField As String
        
        Private importeField As Double
        
        '''<remarks/>
        Public Property TipoDeduccion() As String
            Get
                Return Me.tipoDeduccionField
            End Get
            Set
                Me.tipoDeduccionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Concepto() As String
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class OtrosPagos
        Inherits Object
        
        ''' <summary>
        ''' Container with a single array. The lowercase property name otrospagos becomes the
        ''' wrapper element name, so items serialize as OtroPago children inside otrospagos, inside
        ''' the request's OtroPago element.
        ''' </summary>
        Private otrospagosField() As OtroPago
        
        '''<remarks/>
        Public Property otrospagos() As OtroPago()
            Get
                ' Returns the live array, so appending requires building a larger array and
                ' assigning it back through the setter.
                Return Me.otrospagosField
            End Get
            Set
                Me.otrospagosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class OtroPago
        Inherits Object
        
        ''' <summary>
        ''' One other-payment line. Its two nested blocks are independent references: both, one or
        ''' neither may be set, and only those that are not Nothing appear in the XML.
        ''' </summary>
        Private tipoOtroPagoField As String
        
        Private claveField As String
        
        Private conceptoField As String
        
        Private importeField As Double
        
        Private subsidioAlEmpleoField As SubsidioAlEmpleo
        
        Private compensacionSaldosAFavorField As CompensacionSaldosAFavor
        
        '''<remarks/>
        Public Property TipoOtroPago() As String
            Get
                Return Me.tipoOtroPagoField
            End Get
            Set
                Me.tipoOtroPagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Concepto() As String
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubsidioAlEmpleo() As SubsidioAlEmpleo
            Get
                Return Me.subsidioAlEmpleoField
            End Get
            Set
                Me.subsidioAlEmpleoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CompensacionSaldosAFavor() As CompensacionSaldosAFavor
            Get
                Return Me.compensacionSaldosAFavorField
            End Get
            Set
                Me.compensacionSaldosAFavorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class SubsidioAlEmpleo
        Inherits Object
        
        ''' <summary>
        ''' A class holding one Double. Because of this, OtroPago can leave the element out by
        ''' keeping the reference Nothing, which a bare Double member could not do, since it would
        ''' always be written.
        ''' </summary>
        Private subsidioCausadoField As Double
        
        '''<remarks/>
        Public Property SubsidioCausado() As Double
            Get
                Return Me.subsidioCausadoField
            End Get
            Set
                Me.subsidioCausadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CompensacionSaldosAFavor
        Inherits Object
        
        ''' <summary>
        ''' Three fields. The property anio is lowercase and an Integer, so its XML element is named
        ''' anio and holds 0 until assigned.
        ''' </summary>
        Private saldoAFavorField As Double
        
        Private anioField As Integer
        
        ''' <summary>
        ''' Not computed from SaldoAFavor. Any relation between the two amounts must be kept by the
        ''' caller.
        ''' </summary>
        Private remanenteSalFavField As Double
        
        '''<remarks/>
        Public Property SaldoAFavor() As Double
            Get
                Return Me.saldoAFavorField
            End Get
            Set
                Me.saldoAFavorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property anio() As Integer
            Get
                Return Me.anioField
            End Get
            Set
                Me.anioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RemanenteSalFav() As Double
            Get
                Return Me.remanenteSalFavField
            End Get
            Set
                Me.remanenteSalFavField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Incapacidades
        Inherits Object
        
        ''' <summary>
        ''' Container for one array. From the request down, the elements nest as Incapacidades
        ''' (request property), then incapacidades (this wrapper property), then one Incapacidad per
        ''' item (the element type).
        ''' </summary>
        Private incapacidadesField() As Incapacidad
        
        '''<remarks/>
        Public Property incapacidades() As Incapacidad()
            Get
                Return Me.incapacidadesField
            End Get
            Set
                Me.incapacidadesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Incapacidad
        Inherits Object
        
        ''' <summary>
        ''' One disability entry. DiasIncapacidad is an Integer and ImporteMonetario a Double, and
        ''' nothing derives the amount from the day count.
        ''' </summary>
        Private diasIncapacidadField As Integer
        
        ''' <summary>
        ''' A free String. No list of allowed codes is enforced, and it is omitted from the XML
        ''' while Nothing.
        ''' </summary>
        Private tipoIncapacidadField As String
        
        Private importeMonetarioField As Double
        
        '''<remarks/>
        Public Property DiasIncapacidad() As Integer
            Get
                Return Me.diasIncapacidadField
            End Get
            Set
                Me.diasIncapacidadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoIncapacidad() As String
            Get
                Return Me.tipoIncapacidadField
            End Get
            Set
                Me.tipoIncapacidadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteMonetario() As Double
            Get
                Return Me.importeMonetarioField
            End Get
            Set
                Me.importeMonetarioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDITimbradoPlusReponseComplementoDePagos
        Inherits Object
        
        ''' <summary>
        ''' Holds four independent values. A String placed in XMLCFDIPlus is kept as text: if this
        ''' object is itself serialized, its angle brackets are escaped rather than nested as
        ''' elements.
        ''' </summary>
        Private xMLCFDIPlusField As String
        
        ''' <summary>
        ''' CodigoError and ErrorCFDI are separate Strings with no link between them, so either can
        ''' be set without the other.
        ''' </summary>
        Private codigoErrorField As String
        
        Private errorCFDIField As String
        
        ''' <summary>
        ''' Defaults to False and is not set from CodigoError or ErrorCFDI. Code reading this object
        ''' must treat the flag and the error strings as separate values.
        ''' </summary>
        Private cFDICorrectoField As Boolean
        
        '''<remarks/>
        Public Property XMLCFDIPlus() As String
            Get
                Return Me.xMLCFDIPlusField
            End Get
            Set
                Me.xMLCFDIPlusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ErrorCFDI() As String
            Get
                Return Me.errorCFDIField
            End Get
            Set
                Me.errorCFDIField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CFDICorrecto() As Boolean
            Get
                Return Me.cFDICorrectoField
            End Get
            Set
                Me.cFDICorrectoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDITimbradoPlusRequestComplementoDePagos
        Inherits Object
        
        ''' <summary>
        ''' Request for the payments complement, built like TimbradoPlusNominaRequest: two
        ''' credential strings plus typed sections. Every reference starts as Nothing and is left
        ''' out of the XML until assigned.
        ''' </summary>
        Private usuarioField As String
        
        ''' <summary>
        ''' Kept as a plain String and serialized with the request, so it appears in any dump of the
        ''' object.
        ''' </summary>
        Private contrasenaField As String
        
        ''' <summary>
        ''' Each section typed here (CFDISRelacionados, DatosCFDITimbradoPlus,
        ''' EmisorCFDITimbradoPlus, ReceptorCFDITimbradoPlus, ConceptosTimbradoPlus) must be created
        ''' by the caller, since no property instantiates one on demand.
        ''' </summary>
        Private cFDIRelacionTPField As CFDISRelacionados
        
        Private datosCFDITPField As DatosCFDITimbradoPlus
        
        Private emisorCFDITPField As EmisorCFDITimbradoPlus
        
        Private receptorCFDITPField As ReceptorCFDITimbradoPlus
        
        Private conceptosCFDITPField As ConceptosTimbradoPlus
        
        ''' <summary>
        ''' A String, so any markup assigned to it is serialized as escaped text inside a single
        ''' Addenda element rather than as child elements.
        ''' </summary>
        Private addendaField As String
        
        ''' <summary>
        ''' Typed ComplementoPagos and Nothing by default. Like the other sections, it must be
        ''' created and assigned by the caller before its contents can be filled.
        ''' </summary>
        Private pagoField As ComplementoPagos
        
        '''<remarks/>
        Public Property Usuario() As String
            Get
                Return Me.usuarioField
            End Get
            Set
                Me.usuarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contrasena() As String
            Get
                Return Me.contrasenaField
            End Get
            Set
                Me.contrasenaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CFDIRelacionTP() As CFDISRelacionados
            Get
                Return Me.cFDIRelacionTPField
            End Get
            Set
                Me.cFDIRelacionTPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosCFDITP() As DatosCFDITimbradoPlus
            Get
                Return Me.datosCFDITPField
            End Get
            Set
                Me.datosCFDITPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmisorCFDITP() As EmisorCFDITimbradoPlus
            Get
                Return Me.emisorCFDITPField
            End Get
            Set
                Me.emisorCFDITPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReceptorCFDITP() As ReceptorCFDITimbradoPlus
            Get
                Return Me.receptorCFDITPField
            End Get
            Set
                Me.receptorCFDITPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ConceptosCFDITP() As ConceptosTimbradoPlus
            Get
                Return Me.conceptosCFDITPField
            End Get
            Set
                Me.conceptosCFDITPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Addenda() As String
            Get
                Return Me.addendaField
            End Get
            Set
                Me.addendaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pago() As ComplementoPagos
            Get
                ' Returns the stored instance itself, so fields set through it change this request
                ' directly.
                Return Me.pagoField
            End Get
            Set
                Me.pagoField = value
            End Set
        End Property
    End Class
    
End Namespace
