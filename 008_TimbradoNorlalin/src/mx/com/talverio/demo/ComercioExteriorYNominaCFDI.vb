' Holds data classes that XmlSerializer maps to and from XML. The request classes pair a Usuario
' and Contrasena with either a UUID string or a tree of nested objects such as DatosNominaCFDI33,
' EmpleadoCFDI33 and ReceptorComercioExteriorCFDI. The response classes return text (XMLNomina or
' AcuseCancelacion) together with an error code, an error message and a Boolean flag. Every member
' is a private field behind a public read/write property with no logic, so the XML holds exactly
' what the caller assigned. No class shares state with another or depends on the order of calls.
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
    ''' XmlTypeAttribute places this class's XML type, named after the class, in the namespace it
    ''' gives, so a schema using another namespace will not match these elements.
    ''' SerializableAttribute also allows runtime serialization of instances.
    ''' DebuggerStepThroughAttribute makes the debugger step over these property bodies, and
    ''' DesignerCategoryAttribute("code") makes the designer open the class as code. Every class
    ''' below carries the same four attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ReceptorComercioExteriorCFDI
        
        ''' <summary>
        ''' Each property in this class is a String kept in one private field, and neither getter
        ''' nor setter validates it. XmlSerializer reads and writes through the public properties,
        ''' so these private field names never appear in the XML. A null string is left out of the
        ''' output, while an empty string is written as an empty element such as &lt;NoCliente
        ''' /&gt;.
        ''' </summary>
        Private noClienteField As String
        
        ''' <summary>
        ''' The element name comes from the public property RFC exactly as cased, not from this
        ''' field. Renaming or recasing the property changes both the XML that is written and the
        ''' XML that can be read back.
        ''' </summary>
        Private rFCField As String
        
        Private razonSocialField As String
        
        ''' <summary>
        ''' Email, Email2 and Email3 are three separate slots. Nothing here checks their format,
        ''' requires any of them, or stops the same address from being set in more than one.
        ''' </summary>
        Private emailField As String
        
        Private email2Field As String
        
        Private email3Field As String
        
        ''' <summary>
        ''' Contacto and Telefono values are free text. Keeping a telephone as a String preserves
        ''' spaces, dashes and any leading plus sign or zero exactly as assigned.
        ''' </summary>
        Private contacto1Field As String
        
        Private contacto2Field As String
        
        Private telefono1Field As String
        
        Private telefono2Field As String
        
        ''' <summary>
        ''' The address is split across Calle through Pais as independent strings. None is derived
        ''' from another, so changing one, for example Pais, leaves the rest as they were.
        ''' </summary>
        Private calleField As String
        
        ''' <summary>
        ''' NumExt and NumInt are strings, so values that mix digits and letters pass through
        ''' unchanged. Setting NumInt to Nothing drops its element entirely, while setting it to an
        ''' empty string still writes an empty element.
        ''' </summary>
        Private numExtField As String
        
        Private numIntField As String
        
        Private coloniaField As String
        
        Private municipioField As String
        
        Private localidadField As String
        
        Private referenciaField As String
        
        Private ciudadField As String
        
        ''' <summary>
        ''' CP is a String, so leading zeros survive: "01000" is written as 01000. In a caller
        ''' compiled with Option Strict Off, assigning the Integer 1000 still compiles and stores
        ''' the text "1000", which cannot carry a leading zero.
        ''' </summary>
        Private cpField As String
        
        Private estadoField As String
        
        Private paisField As String
        
        ''' <summary>
        ''' NumRegIdTrib is stored and serialized exactly as given. No code here relates it to Pais
        ''' or RFC.
        ''' </summary>
        Private numRegIdTribField As String
        
        '''<remarks/>
        Public Property NoCliente() As String
            Get
                ' Getters return the stored string reference directly. Strings are immutable, so a
                ' caller cannot change the stored value through the returned reference.
                Return Me.noClienteField
            End Get
            Set
                ' Setters accept any value, including Nothing and empty strings. Nothing makes
                ' XmlSerializer omit the element, and on reading, a missing element leaves the
                ' property Nothing.
                Me.noClienteField = value
            End Set
        End Property
        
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
        Public Property RazonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email2() As String
            Get
                Return Me.email2Field
            End Get
            Set
                Me.email2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email3() As String
            Get
                Return Me.email3Field
            End Get
            Set
                Me.email3Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contacto1() As String
            Get
                Return Me.contacto1Field
            End Get
            Set
                Me.contacto1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contacto2() As String
            Get
                Return Me.contacto2Field
            End Get
            Set
                Me.contacto2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Telefono1() As String
            Get
                Return Me.telefono1Field
            End Get
            Set
                Me.telefono1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Telefono2() As String
            Get
                Return Me.telefono2Field
            End Get
            Set
                Me.telefono2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Calle() As String
            Get
                Return Me.calleField
            End Get
            Set
                Me.calleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumExt() As String
            Get
                Return Me.numExtField
            End Get
            Set
                Me.numExtField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumInt() As String
            Get
                Return Me.numIntField
            End Get
            Set
                Me.numIntField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Colonia() As String
            Get
                Return Me.coloniaField
            End Get
            Set
                Me.coloniaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Municipio() As String
            Get
                Return Me.municipioField
            End Get
            Set
                Me.municipioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Referencia() As String
            Get
                Return Me.referenciaField
            End Get
            Set
                Me.referenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Ciudad() As String
            Get
                Return Me.ciudadField
            End Get
            Set
                Me.ciudadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pais() As String
            Get
                Return Me.paisField
            End Get
            Set
                Me.paisField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumRegIdTrib() As String
            Get
                Return Me.numRegIdTribField
            End Get
            Set
                ' As in the other setters, nothing trims whitespace or limits length, so leading
                ' and trailing spaces are written out exactly as typed.
                Me.numRegIdTribField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIComercioExteriorRequest
        
        ''' <summary>
        ''' Usuario and Contrasena are written as ordinary child elements of the serialized request.
        ''' Each request class has its own pair, so they must be set on every request object before
        ''' it is serialized.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        ''' <summary>
        ''' The remaining fields hold nested objects whose public properties are serialized
        ''' recursively as child elements. Any field left as Nothing is omitted, and on reading, an
        ''' absent element leaves it Nothing, so callers need to test for Nothing before
        ''' dereferencing.
        ''' </summary>
        Private datosComercioExteriorField As DatosComercioExteriorCFDI
        
        ''' <summary>
        ''' ReceptorComercioExterior holds the ReceptorComercioExteriorCFDI class defined above, so
        ''' its string properties appear nested under a ReceptorComercioExterior element.
        ''' </summary>
        Private receptorComercioExteriorField As ReceptorComercioExteriorCFDI
        
        Private conceptosField As ConceptosComercioCFDI
        
        Private impuestosField As ImpuestosComercio
        
        ''' <summary>
        ''' The public property for this field is spelled propietario with a lowercase first letter,
        ''' and XmlSerializer uses that spelling as the element name. Recasing the property changes
        ''' the XML, and anything that expects the element propietario will no longer match it.
        ''' </summary>
        Private propietarioField As PropietarioComercioExterior
        
        ''' <summary>
        ''' Destinatario holds a single DestinatariosComercioExterior reference, not an array, so
        ''' one instance at most can be attached at this level.
        ''' </summary>
        Private destinatarioField As DestinatariosComercioExterior
        
        ''' <summary>
        ''' Mercancias is likewise a single object reference.
        ''' </summary>
        Private mercanciasField As MercanciasComercioExterior
        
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
        Public Property DatosComercioExterior() As DatosComercioExteriorCFDI
            Get
                Return Me.datosComercioExteriorField
            End Get
            Set
                Me.datosComercioExteriorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReceptorComercioExterior() As ReceptorComercioExteriorCFDI
            Get
                Return Me.receptorComercioExteriorField
            End Get
            Set
                Me.receptorComercioExteriorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Conceptos() As ConceptosComercioCFDI
            Get
                Return Me.conceptosField
            End Get
            Set
                Me.conceptosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Impuestos() As ImpuestosComercio
            Get
                Return Me.impuestosField
            End Get
            Set
                Me.impuestosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property propietario() As PropietarioComercioExterior
            Get
                Return Me.propietarioField
            End Get
            Set
                Me.propietarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Destinatario() As DestinatariosComercioExterior
            Get
                Return Me.destinatarioField
            End Get
            Set
                Me.destinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Mercancias() As MercanciasComercioExterior
            Get
                Return Me.mercanciasField
            End Get
            Set
                ' Nothing links Mercancias to Conceptos or Impuestos. The request accepts any
                ' combination of sections, including none of them set.
                Me.mercanciasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIv33CancelacionResponse
        
        ''' <summary>
        ''' AcuseCancelacion is one string. If it contains XML markup, XmlSerializer escapes that
        ''' markup when writing and restores it when reading, so the caller gets back the original
        ''' text.
        ''' </summary>
        Private acuseCancelacionField As String
        
        ''' <summary>
        ''' CodigoError is a String, so codes are compared as text: "05" and "5" count as different
        ''' values here.
        ''' </summary>
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        ''' <summary>
        ''' Boolean is a value type, so XmlSerializer always writes this flag, as false when it was
        ''' never set. When a response being read lacks the element, the field stays False, so a
        ''' False value alone does not show whether the element was present.
        ''' </summary>
        Private cancelacionCorrectaField As Boolean
        
        '''<remarks/>
        Public Property AcuseCancelacion() As String
            Get
                Return Me.acuseCancelacionField
            End Get
            Set
                Me.acuseCancelacionField = value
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
        Public Property ErrorCancelacion() As String
            Get
                Return Me.errorCancelacionField
            End Get
            Set
                Me.errorCancelacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CancelacionCorrecta() As Boolean
            Get
                ' This class spells the flag CancelacionCorrecta, while the Nomina cancellation
                ' responses below spell it CanelacionCorrecta. The element names follow each
                ' spelling, so code reading one class cannot reuse the other's property name.
                Return Me.cancelacionCorrectaField
            End Get
            Set
                Me.cancelacionCorrectaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIv33CancelacionRequest
        
        ''' <summary>
        ''' These cancellation requests carry only the credentials and a UUID string, with no nested
        ''' objects.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        ''' <summary>
        ''' UUID is a String, not System.Guid, so no format check happens. Braces, hyphens and
        ''' letter case are written exactly as assigned, and a value that is not a valid GUID is
        ''' accepted.
        ''' </summary>
        Private uUIDField As String
        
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
        Public Property UUID() As String
            Get
                Return Me.uUIDField
            End Get
            Set
                ' An empty UUID is written as an empty element, while Nothing removes the element,
                ' so the two produce different XML.
                Me.uUIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDINominaCancelacionResponse33
        
        ''' <summary>
        ''' This class has the same four kinds of members as CFDIv33CancelacionResponse but is a
        ''' separate type with its own XML type name, so instances of the two cannot be used in
        ''' place of each other.
        ''' </summary>
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        ''' <summary>
        ''' The flag property is spelled CanelacionCorrecta, so it maps to a
        ''' &lt;CanelacionCorrecta&gt; element. If a response carries &lt;CancelacionCorrecta&gt;
        ''' instead, this field is not set and reads False.
        ''' </summary>
        Private canelacionCorrectaField As Boolean
        
        '''<remarks/>
        Public Property AcuseCancelacion() As String
            Get
                Return Me.acuseCancelacionField
            End Get
            Set
                Me.acuseCancelacionField = value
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
        Public Property ErrorCancelacion() As String
            Get
                Return Me.errorCancelacionField
            End Get
            Set
                Me.errorCancelacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CanelacionCorrecta() As Boolean
            Get
                Return Me.canelacionCorrectaField
            End Get
            Set
                Me.canelacionCorrectaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDICancelacionNominaRequest33
        
        ''' <summary>
        ''' The Usuario, Contrasena and UUID members match CFDIv33CancelacionRequest. Only the class
        ''' name, and with it the XML type name, sets this class apart.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private uUIDField As String
        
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
        Public Property UUID() As String
            Get
                Return Me.uUIDField
            End Get
            Set
                Me.uUIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDINominaCancelacionResponse
        
        ''' <summary>
        ''' Member for member, this class matches CFDINominaCancelacionResponse33, including the
        ''' CanelacionCorrecta spelling. Code reading a response must use whichever of the two
        ''' classes it was actually deserialized into.
        ''' </summary>
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        Private canelacionCorrectaField As Boolean
        
        '''<remarks/>
        Public Property AcuseCancelacion() As String
            Get
                Return Me.acuseCancelacionField
            End Get
            Set
                Me.acuseCancelacionField = value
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
        Public Property ErrorCancelacion() As String
            Get
                Return Me.errorCancelacionField
            End Get
            Set
                Me.errorCancelacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CanelacionCorrecta() As Boolean
            Get
                Return Me.canelacionCorrectaField
            End Get
            Set
                Me.canelacionCorrectaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDICancelacionNominaRequest
        
        ''' <summary>
        ''' As in the other cancellation requests in this file, the UUID is free text, and nothing
        ''' here ties it to any response object held in memory.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private uUIDField As String
        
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
        Public Property UUID() As String
            Get
                Return Me.uUIDField
            End Get
            Set
                Me.uUIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDINominaResponse33
        
        ''' <summary>
        ''' XMLNomina carries a whole XML document as one string. XmlSerializer escapes its markup
        ''' when writing (a &lt; becomes &amp;lt;) and unescapes it when reading, so callers receive
        ''' plain text that they must parse themselves if they need the document's structure.
        ''' </summary>
        Private xMLNominaField As String
        
        ''' <summary>
        ''' CodigoError and ErrorNomina are independent strings. Nothing here sets either of them
        ''' from the other or from NominaCorrecta.
        ''' </summary>
        Private codigoErrorField As String
        
        Private errorNominaField As String
        
        ''' <summary>
        ''' NominaCorrecta defaults to False and is always written. A response being read that has
        ''' no such element gives False, the same as an explicit false.
        ''' </summary>
        Private nominaCorrectaField As Boolean
        
        '''<remarks/>
        Public Property XMLNomina() As String
            Get
                Return Me.xMLNominaField
            End Get
            Set
                Me.xMLNominaField = value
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
        Public Property ErrorNomina() As String
            Get
                Return Me.errorNominaField
            End Get
            Set
                Me.errorNominaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NominaCorrecta() As Boolean
            Get
                Return Me.nominaCorrectaField
            End Get
            Set
                Me.nominaCorrectaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EmpleadoCFDI33
        
        ''' <summary>
        ''' EmpleadoCFDI33 differs from EmpleadoCFDI later in this file only by the extra UsoCFDI
        ''' string and by holding SubContratacion33 items instead of SubContratacion items.
        ''' </summary>
        Private rFCField As String
        
        Private nombreField As String
        
        Private curpField As String
        
        ''' <summary>
        ''' NoCliente and NoCliente2 are separate strings. Nothing requires either one, and nothing
        ''' stops them from holding the same value.
        ''' </summary>
        Private noClienteField As String
        
        Private emailField As String
        
        Private contacto1Field As String
        
        Private contacto2Field As String
        
        Private telefono1Field As String
        
        Private telefono2Field As String
        
        Private noCliente2Field As String
        
        ''' <summary>
        ''' NumSeguridadSocial is a String, so leading zeros and the exact digit count are
        ''' preserved.
        ''' </summary>
        Private numSeguridadSocialField As String
        
        ''' <summary>
        ''' Date is a value type, so this field is always serialized, and a field never set goes out
        ''' as Date.MinValue. XmlSerializer writes it as an xs:dateTime: a Utc value gets a Z
        ''' suffix, a Local value gets the machine's UTC offset appended, and an Unspecified value
        ''' gets no offset.
        ''' </summary>
        Private fechaInicioRelLaboralField As Date
        
        ''' <summary>
        ''' Antiguedad is stored text, not computed from FechaInicioRelLaboral. The two can
        ''' disagree, because no code here derives one from the other.
        ''' </summary>
        Private antiguedadField As String
        
        Private tipoContratoField As String
        
        ''' <summary>
        ''' Sindicalizado is a String, not a Boolean, so any text is accepted and written exactly as
        ''' given.
        ''' </summary>
        Private sindicalizadoField As String
        
        ''' <summary>
        ''' TipoJornada, TipoRegimen, TipoContrato, RiesgoPuesto and PeriodicidadPago are plain
        ''' strings, with no enumeration restricting them. Any text, including an empty string, is
        ''' accepted and sent.
        ''' </summary>
        Private tipoJornadaField As String
        
        Private tipoRegimenField As String
        
        Private numEmpleadoField As String
        
        Private departamentoField As String
        
        Private puestoField As String
        
        Private riesgoPuestoField As String
        
        Private periodicidadPagoField As String
        
        Private bancoField As String
        
        ''' <summary>
        ''' CuentaBancaria is a String, so long runs of digits keep every digit and any leading
        ''' zero. A Double would round a long number, and an Integer would drop a leading zero.
        ''' </summary>
        Private cuentaBancariaField As String
        
        ''' <summary>
        ''' A Double is written in round-trip form with no fixed decimal places: 123.45 goes out as
        ''' 123.45, 100 as 100, and a sum such as 0.1 + 0.2 as 0.30000000000000004. Rounding to
        ''' currency precision is left to the caller.
        ''' </summary>
        Private salarioBaseCotAporField As Double
        
        ''' <summary>
        ''' SalarioDiarioIntegrado is independent of SalarioBaseCotApor: neither is computed from
        ''' the other, and both are written even when they are zero.
        ''' </summary>
        Private salarioDiarioIntegradoField As Double
        
        ''' <summary>
        ''' ClaveEntFed is free text, with no lookup or validation against any list.
        ''' </summary>
        Private claveEntFedField As String
        
        ''' <summary>
        ''' Only this employee class has UsoCFDI. EmpleadoCFDI has no matching member, so copying
        ''' between the two classes leaves this value behind.
        ''' </summary>
        Private usoCFDIField As String
        
        ''' <summary>
        ''' Serialized as a SubContratacion wrapper element that contains one element per item, each
        ''' named after its type, SubContratacion33. When the array is Nothing, the wrapper is
        ''' omitted.
        ''' </summary>
        Private subContratacionField() As SubContratacion33
        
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
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contacto1() As String
            Get
                Return Me.contacto1Field
            End Get
            Set
                Me.contacto1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contacto2() As String
            Get
                Return Me.contacto2Field
            End Get
            Set
                Me.contacto2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Telefono1() As String
            Get
                Return Me.telefono1Field
            End Get
            Set
                Me.telefono1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Telefono2() As String
            Get
                Return Me.telefono2Field
            End Get
            Set
                Me.telefono2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoCliente2() As String
            Get
                Return Me.noCliente2Field
            End Get
            Set
                Me.noCliente2Field = value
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
                ' No range check is made, so a start date after the pay dates in DatosNominaCFDI33
                ' is accepted unchanged.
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
                ' Negative values and NaN are accepted too. XmlSerializer writes NaN as the text
                ' NaN and infinity as INF.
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
        Public Property UsoCFDI() As String
            Get
                Return Me.usoCFDIField
            End Get
            Set
                Me.usoCFDIField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubContratacion() As SubContratacion33()
            Get
                ' The getter returns the stored array itself, so assigning to one of its slots,
                ' such as SubContratacion(0), changes what this object later serializes.
                Return Me.subContratacionField
            End Get
            Set
                ' Assigning Nothing removes the SubContratacion element. An empty array produces
                ' an empty wrapper element, and reading an empty wrapper back gives a zero-length
                ' array rather than Nothing.
                Me.subContratacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DatosNominaCFDI33
        
        ''' <summary>
        ''' DatosNominaCFDI33 mixes strings, Dates and Doubles. The Date and Double members are
        ''' always serialized, so an unset one sends its default (0 or Date.MinValue) instead of
        ''' being left out, which unset strings are.
        ''' </summary>
        Private formadePagoField As String
        
        Private metododePagoField As String
        
        ''' <summary>
        ''' Serie and Folio are strings, so a folio such as "0007" keeps its zeros. Nothing here
        ''' generates the folio or checks it for duplicates.
        ''' </summary>
        Private serieField As String
        
        Private folioField As String
        
        Private condicionesDePagoField As String
        
        ''' <summary>
        ''' Fecha follows the same DateTimeKind rules as every other Date here. Its Kind decides
        ''' whether a Z, a local offset or no offset is written.
        ''' </summary>
        Private fechaField As Date
        
        ''' <summary>
        ''' Subtotal, Descuento and Total are stored independently, and nothing computes one from
        ''' the others. With Subtotal 1000 and Descuento 100, Total stays 0 unless it is set to 900
        ''' separately.
        ''' </summary>
        Private subtotalField As Double
        
        Private descuentoField As Double
        
        ''' <summary>
        ''' Moneda and TipoCambio are not linked. A Moneda set with TipoCambio left alone still
        ''' sends TipoCambio as 0.
        ''' </summary>
        Private monedaField As String
        
        Private tipoCambioField As Double
        
        ''' <summary>
        ''' DatosAdicionales and MensajePDF are free text. Any markup characters in them are escaped
        ''' on writing, so they arrive as text rather than as nested XML.
        ''' </summary>
        Private datosAdicionalesField As String
        
        Private mensajePDFField As String
        
        Private lugarDeExpedicionField As String
        
        ''' <summary>
        ''' TipoNomina is an unrestricted string.
        ''' </summary>
        Private tipoNominaField As String
        
        ''' <summary>
        ''' FechaPago, FechaInicialPago and FechaFinalPago are not checked against each other, so a
        ''' final date earlier than the initial date is accepted and sent.
        ''' </summary>
        Private fechaPagoField As Date
        
        Private fechaInicialPagoField As Date
        
        Private fechaFinalPagoField As Date
        
        ''' <summary>
        ''' NumDiasPagados is a Double, so fractional days such as 15.5 are allowed. It is not
        ''' derived from the pay-period dates: a period whose dates span 15 days does not set this
        ''' value to 15.
        ''' </summary>
        Private numDiasPagadosField As Double
        
        ''' <summary>
        ''' TotalPercepciones, TotalDeducciones and TotalOtrosPagos are not summed from the
        ''' Percepciones33, Deducciones33 or OtrosPagos33 objects in CFDINominaRequest33. Each holds
        ''' whatever value was assigned to it, 0 by default.
        ''' </summary>
        Private totalPercepcionesField As Double
        
        Private totalDeduccionesField As Double
        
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
        Public Property CondicionesDePago() As String
            Get
                Return Me.condicionesDePagoField
            End Get
            Set
                Me.condicionesDePagoField = value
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
        Public Property DatosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MensajePDF() As String
            Get
                Return Me.mensajePDFField
            End Get
            Set
                Me.mensajePDFField = value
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
                ' The setter stores Total as given. No total here is recalculated when its parts
                ' change.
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
    Public Class CFDINominaRequest33
        
        ''' <summary>
        ''' CFDINominaRequest33 groups the credentials with one object per section. Each section
        ''' left as Nothing is omitted from the serialized XML.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        ''' <summary>
        ''' The public property is spelled Datosnomina with a lowercase n, and that exact spelling
        ''' is the element name.
        ''' </summary>
        Private datosnominaField As DatosNominaCFDI33
        
        ''' <summary>
        ''' The properties empleado and concepto start with a lowercase letter, so their elements
        ''' are &lt;empleado&gt; and &lt;concepto&gt;. Recasing them changes the XML.
        ''' </summary>
        Private empleadoField As EmpleadoCFDI33
        
        ''' <summary>
        ''' concepto holds a single ConceptoNomina33 reference, not a collection.
        ''' </summary>
        Private conceptoField As ConceptoNomina33
        
        ''' <summary>
        ''' Percepciones and Deducciones each hold one object, which the serializer writes out
        ''' recursively.
        ''' </summary>
        Private percepcionesField As Percepciones33
        
        Private deduccionesField As Deducciones33
        
        ''' <summary>
        ''' The property is named OtroPago, in the singular, while its type is OtrosPagos33. The
        ''' element name follows the property, so the element is written as OtroPago.
        ''' </summary>
        Private otroPagoField As OtrosPagos33
        
        ''' <summary>
        ''' Incapacidades holds a single Incapacidades33 reference and, like every section, is
        ''' omitted when it is Nothing.
        ''' </summary>
        Private incapacidadesField As Incapacidades33
        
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
        Public Property Datosnomina() As DatosNominaCFDI33
            Get
                Return Me.datosnominaField
            End Get
            Set
                Me.datosnominaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property empleado() As EmpleadoCFDI33
            Get
                Return Me.empleadoField
            End Get
            Set
                Me.empleadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property concepto() As ConceptoNomina33
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Percepciones() As Percepciones33
            Get
                Return Me.percepcionesField
            End Get
            Set
                Me.percepcionesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Deducciones() As Deducciones33
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OtroPago() As OtrosPagos33
            Get
                Return Me.otroPagoField
            End Get
            Set
                Me.otroPagoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Incapacidades() As Incapacidades33
            Get
                Return Me.incapacidadesField
            End Get
            Set
                ' Nothing checks Incapacidades against the employee data or against any totals in
                ' Datosnomina.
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
    Public Class CFDINominaResponse
        
        ''' <summary>
        ''' This class has the same members as CFDINominaResponse33 but is a separate class with its
        ''' own XML type name, so the two are not interchangeable in code.
        ''' </summary>
        Private xMLNominaField As String
        
        Private codigoErrorField As String
        
        Private errorNominaField As String
        
        ''' <summary>
        ''' As in the other responses, this flag is always written and reads False when its element
        ''' is missing.
        ''' </summary>
        Private nominaCorrectaField As Boolean
        
        '''<remarks/>
        Public Property XMLNomina() As String
            Get
                Return Me.xMLNominaField
            End Get
            Set
                Me.xMLNominaField = value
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
        Public Property ErrorNomina() As String
            Get
                Return Me.errorNominaField
            End Get
            Set
                Me.errorNominaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NominaCorrecta() As Boolean
            Get
                Return Me.nominaCorrectaField
            End Get
            Set
                Me.nominaCorrectaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EmpleadoCFDI
        
        ''' <summary>
        ''' EmpleadoCFDI has the same members as EmpleadoCFDI33 except UsoCFDI, and its
        ''' subcontracting array holds SubContratacion items.
        ''' </summary>
        Private rFCField As String
        
        Private nombreField As String
        
        Private curpField As String
        
        Private noClienteField As String
        
        Private emailField As String
        
        Private contacto1Field As String
        
        Private contacto2Field As String
        
        Private telefono1Field As String
        
        Private telefono2Field As String
        
        Private noCliente2Field As String
        
        Private numSeguridadSocialField As String
        
        ''' <summary>
        ''' This Date follows the same rules as in EmpleadoCFDI33: it is always written,
        ''' Date.MinValue when unset, with its offset set by DateTimeKind.
        ''' </summary>
        Private fechaInicioRelLaboralField As Date
        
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
        ''' Both salary Doubles are written in round-trip form and default to 0, exactly as in
        ''' EmpleadoCFDI33.
        ''' </summary>
        Private salarioBaseCotAporField As Double
        
        Private salarioDiarioIntegradoField As Double
        
        Private claveEntFedField As String
        
        ''' <summary>
        ''' In the XML, the array items are named SubContratacion, after their element type. The
        ''' wrapper element is also named SubContratacion, after the property.
        ''' </summary>
        Private subContratacionField() As SubContratacion
        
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
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contacto1() As String
            Get
                Return Me.contacto1Field
            End Get
            Set
                Me.contacto1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contacto2() As String
            Get
                Return Me.contacto2Field
            End Get
            Set
                Me.contacto2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Telefono1() As String
            Get
                Return Me.telefono1Field
            End Get
            Set
                Me.telefono1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Telefono2() As String
            Get
                Return Me.telefono2Field
            End Get
            Set
                Me.telefono2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoCliente2() As String
            Get
                Return Me.noCliente2Field
            End Get
            Set
                Me.noCliente2Field = value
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
                ' Returns the stored array reference, so changes made through it alter this
                ' object's data.
                Return Me.subContratacionField
            End Get
            Set
                ' Nothing removes the element, and an empty array writes an empty wrapper element.
                ' Each array slot holds whatever reference the caller placed there.
                Me.subContratacionField = value
            End Set
        End Property
    End Class
    
End Namespace
