Option Strict On
Option Explicit On


Namespace mx.com.talverio.cfd
    
    ''' <summary>
    ''' ReceptorComercioExteriorCFDI holds the receiving party of an export invoice as plain
    ''' strings. Every property reads and writes its backing field directly, with no trimming,
    ''' validation or formatting, so whatever text is assigned is what gets serialized. Unassigned
    ''' properties stay Nothing, and the XML serializer leaves out elements whose string value is
    ''' Nothing instead of writing them empty. DebuggerStepThroughAttribute makes the debugger step
    ''' over these accessors rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class ReceptorComercioExteriorCFDI
        Inherits Object
        
        ''' <summary>
        ''' These private fields are what SerializableAttribute-based runtime serialization records,
        ''' by field name. XML serialization works from the public property names instead. Renaming
        ''' a field therefore changes binary round-trips but not the XML shape, and renaming a
        ''' property does the opposite.
        ''' </summary>
        Private noClienteField As String
        
        Private rFCField As String
        
        Private razonSocialField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' Email, Email2 and Email3 are independent slots, and nothing moves a value into the next
        ''' free one. Setting Email2 while Email is Nothing leaves Email out of the output and
        ''' Email2 in.
        ''' </summary>
        Private email2Field As String
        
        Private email3Field As String
        
        Private contacto1Field As String
        
        Private contacto2Field As String
        
        Private telefono1Field As String
        
        Private telefono2Field As String
        
        ''' <summary>
        ''' The address is kept in separate strings and no full address is assembled from them.
        ''' Nothing here checks that CP, Municipio, Estado and Pais agree with each other.
        ''' </summary>
        Private calleField As String
        
        Private numExtField As String
        
        Private numIntField As String
        
        Private coloniaField As String
        
        Private municipioField As String
        
        Private localidadField As String
        
        Private referenciaField As String
        
        Private ciudadField As String
        
        Private cpField As String
        
        Private estadoField As String
        
        Private paisField As String
        
        ''' <summary>
        ''' NumRegIdTrib is stored like the other strings. No rule in this class ties it to Pais or
        ''' requires it when Pais has a value.
        ''' </summary>
        Private numRegIdTribField As String
        
        ''' <summary>
        ''' The XML element for each property is named after the property, including its case.
        ''' Renaming NoCliente, or changing its capitalisation, changes the element the receiving
        ''' side sees.
        ''' </summary>
        Public Property NoCliente() As String
            Get
                Return Me.noClienteField
            End Get
            Set
                Me.noClienteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RFC is kept exactly as given. There is no length, case or character check, so lowercase
        ''' or space-padded input reaches the output unchanged.
        ''' </summary>
        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set
                Me.rFCField = value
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
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property Email2() As String
            Get
                Return Me.email2Field
            End Get
            Set
                Me.email2Field = value
            End Set
        End Property
        
        Public Property Email3() As String
            Get
                Return Me.email3Field
            End Get
            Set
                Me.email3Field = value
            End Set
        End Property
        
        Public Property Contacto1() As String
            Get
                Return Me.contacto1Field
            End Get
            Set
                Me.contacto1Field = value
            End Set
        End Property
        
        Public Property Contacto2() As String
            Get
                Return Me.contacto2Field
            End Get
            Set
                Me.contacto2Field = value
            End Set
        End Property
        
        Public Property Telefono1() As String
            Get
                Return Me.telefono1Field
            End Get
            Set
                Me.telefono1Field = value
            End Set
        End Property
        
        Public Property Telefono2() As String
            Get
                Return Me.telefono2Field
            End Get
            Set
                Me.telefono2Field = value
            End Set
        End Property
        
        Public Property Calle() As String
            Get
                Return Me.calleField
            End Get
            Set
                Me.calleField = value
            End Set
        End Property
        
        Public Property NumExt() As String
            Get
                Return Me.numExtField
            End Get
            Set
                Me.numExtField = value
            End Set
        End Property
        
        Public Property NumInt() As String
            Get
                Return Me.numIntField
            End Get
            Set
                Me.numIntField = value
            End Set
        End Property
        
        Public Property Colonia() As String
            Get
                Return Me.coloniaField
            End Get
            Set
                Me.coloniaField = value
            End Set
        End Property
        
        Public Property Municipio() As String
            Get
                Return Me.municipioField
            End Get
            Set
                Me.municipioField = value
            End Set
        End Property
        
        Public Property Localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        Public Property Referencia() As String
            Get
                Return Me.referenciaField
            End Get
            Set
                Me.referenciaField = value
            End Set
        End Property
        
        Public Property Ciudad() As String
            Get
                Return Me.ciudadField
            End Get
            Set
                Me.ciudadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' CP is a String rather than a number, so leading zeros survive. A postal code of "01000"
        ''' stays five characters, where an integer property would turn it into 1000.
        ''' </summary>
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
            End Set
        End Property
        
        Public Property Estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        Public Property Pais() As String
            Get
                Return Me.paisField
            End Get
            Set
                Me.paisField = value
            End Set
        End Property
        
        Public Property NumRegIdTrib() As String
            Get
                Return Me.numRegIdTribField
            End Get
            Set
                Me.numRegIdTribField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' CFDIComercioExteriorRequest puts the account credentials and every section of an export
    ''' invoice into one object. Each section is a separate object held by reference and defaults to
    ''' Nothing. A section left unset is omitted from the XML, so the request carries only the
    ''' sections the caller assigns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDIComercioExteriorRequest
        Inherits Object
        
        ''' <summary>
        ''' Usuario and Contrasena are ordinary string properties. They are written into the
        ''' serialized request next to the invoice data and appear in any dump or log of that XML.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private datosComercioExteriorField As DatosComercioExteriorCFDI
        
        Private receptorComercioExteriorField As ReceptorComercioExteriorCFDI
        
        Private conceptosField As ConceptosComercioCFDI
        
        Private impuestosField As ImpuestosComercio
        
        Private propietarioField As PropietarioComercioExterior
        
        Private destinatarioField As DestinatariosComercioExterior
        
        Private mercanciasField As MercanciasComercioExterior
        
        Public Property Usuario() As String
            Get
                Return Me.usuarioField
            End Get
            Set
                Me.usuarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The stored value is returned as is. The class neither masks it nor clears it after use.
        ''' </summary>
        Public Property Contrasena() As String
            Get
                Return Me.contrasenaField
            End Get
            Set
                Me.contrasenaField = value
            End Set
        End Property
        
        Public Property DatosComercioExterior() As DatosComercioExteriorCFDI
            Get
                Return Me.datosComercioExteriorField
            End Get
            Set
                Me.datosComercioExteriorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns the same ReceptorComercioExteriorCFDI instance that was assigned, not
        ''' a copy. Edits made through that instance after assignment show up in the request.
        ''' </summary>
        Public Property ReceptorComercioExterior() As ReceptorComercioExteriorCFDI
            Get
                Return Me.receptorComercioExteriorField
            End Get
            Set
                Me.receptorComercioExteriorField = value
            End Set
        End Property
        
        Public Property Conceptos() As ConceptosComercioCFDI
            Get
                Return Me.conceptosField
            End Get
            Set
                Me.conceptosField = value
            End Set
        End Property
        
        Public Property Impuestos() As ImpuestosComercio
            Get
                Return Me.impuestosField
            End Get
            Set
                Me.impuestosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' propietario starts with a lowercase letter, and its XML element is written with that
        ''' same lowercase spelling. Changing the case here changes the element name the other side
        ''' reads.
        ''' </summary>
        Public Property propietario() As PropietarioComercioExterior
            Get
                Return Me.propietarioField
            End Get
            Set
                Me.propietarioField = value
            End Set
        End Property
        
        Public Property Destinatario() As DestinatariosComercioExterior
            Get
                Return Me.destinatarioField
            End Get
            Set
                Me.destinatarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mercancias, like the other section properties, stores whatever reference it is given,
        ''' including Nothing. No section is created on demand when the getter is called.
        ''' </summary>
        Public Property Mercancias() As MercanciasComercioExterior
            Get
                Return Me.mercanciasField
            End Get
            Set
                Me.mercanciasField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' CFDIv33CancelacionResponse carries the result of a cancellation: an acknowledgment string,
    ''' an error code, an error message and a success flag. The class computes nothing. The flag and
    ''' the strings are stored independently, so they can be read only as the sender filled them in.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDIv33CancelacionResponse
        Inherits Object
        
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        ''' <summary>
        ''' As a Boolean this field defaults to False. If incoming XML has no element for it,
        ''' deserialization leaves it False, so False alone cannot tell an explicit failure from a
        ''' missing element.
        ''' </summary>
        Private cancelacionCorrectaField As Boolean
        
        Public Property AcuseCancelacion() As String
            Get
                Return Me.acuseCancelacionField
            End Get
            Set
                Me.acuseCancelacionField = value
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
        
        Public Property ErrorCancelacion() As String
            Get
                Return Me.errorCancelacionField
            End Get
            Set
                Me.errorCancelacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Value-type properties have no companion Specified member here, so XML serialization
        ''' always writes them, even when they were never set. An untouched response therefore
        ''' serializes CancelacionCorrecta as false.
        ''' </summary>
        Public Property CancelacionCorrecta() As Boolean
            Get
                Return Me.cancelacionCorrectaField
            End Get
            Set
                Me.cancelacionCorrectaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' CFDIv33CancelacionRequest identifies the document to cancel only by UUID, plus the account
    ''' credentials. No other invoice data travels with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDIv33CancelacionRequest
        Inherits Object
        
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private uUIDField As String
        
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
        ''' UUID is a String, not System.Guid, so nothing checks its format on assignment. Any
        ''' casing, hyphenation or surrounding braces are sent exactly as given.
        ''' </summary>
        Public Property UUID() As String
            Get
                Return Me.uUIDField
            End Get
            Set
                Me.uUIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' CFDINominaCancelacionResponse33 has the same four members as CFDIv33CancelacionResponse,
    ''' except that its success flag is named CanelacionCorrecta. The XML element follows that
    ''' spelling, so code reading either type has to use that type's own property name; the two
    ''' cannot be handled through one shared member name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDINominaCancelacionResponse33
        Inherits Object
        
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        ''' <summary>
        ''' This flag defaults to False, so a response with no flag element reads the same as an
        ''' explicit false.
        ''' </summary>
        Private canelacionCorrectaField As Boolean
        
        Public Property AcuseCancelacion() As String
            Get
                Return Me.acuseCancelacionField
            End Get
            Set
                Me.acuseCancelacionField = value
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
        
        Public Property ErrorCancelacion() As String
            Get
                Return Me.errorCancelacionField
            End Get
            Set
                Me.errorCancelacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns only the stored flag. It does not look at CodigoError or
        ''' ErrorCancelacion, so a True flag can sit next to non-empty error strings if the sender
        ''' set both.
        ''' </summary>
        Public Property CanelacionCorrecta() As Boolean
            Get
                Return Me.canelacionCorrectaField
            End Get
            Set
                Me.canelacionCorrectaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' CFDICancelacionNominaRequest33 has the same shape as CFDIv33CancelacionRequest, credentials
    ''' plus UUID, but it is a separate type. Its XML type name is its own class name, and an
    ''' instance of one cannot be passed where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDICancelacionNominaRequest33
        Inherits Object
        
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private uUIDField As String
        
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
        
        Public Property UUID() As String
            Get
                Return Me.uUIDField
            End Get
            Set
                Me.uUIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' CFDINominaCancelacionResponse repeats the members of CFDINominaCancelacionResponse33,
    ''' including the CanelacionCorrecta spelling. Both are declared in the same XML namespace, so
    ''' only their type names tell them apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDINominaCancelacionResponse
        Inherits Object
        
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        ''' <summary>
        ''' Defaults to False, the same as in the other cancellation responses.
        ''' </summary>
        Private canelacionCorrectaField As Boolean
        
        Public Property AcuseCancelacion() As String
            Get
                Return Me.acuseCancelacionField
            End Get
            Set
                Me.acuseCancelacionField = value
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
        
        Public Property ErrorCancelacion() As String
            Get
                Return Me.errorCancelacionField
            End Get
            Set
                Me.errorCancelacionField = value
            End Set
        End Property
        
        Public Property CanelacionCorrecta() As Boolean
            Get
                Return Me.canelacionCorrectaField
            End Get
            Set
                Me.canelacionCorrectaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' CFDICancelacionNominaRequest is the third type with the credentials-plus-UUID shape. Like
    ''' the other two, it validates nothing and only holds references to the strings assigned to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDICancelacionNominaRequest
        Inherits Object
        
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private uUIDField As String
        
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
        
        Public Property UUID() As String
            Get
                Return Me.uUIDField
            End Get
            Set
                Me.uUIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' CFDINominaResponse33 returns a payroll result, with the document carried in XMLNomina as a
    ''' single string. When this object is itself serialized, that string is escaped as text, so
    ''' "&lt;" becomes "&amp;lt;". The content has to be parsed as a separate document to read its
    ''' elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDINominaResponse33
        Inherits Object
        
        Private xMLNominaField As String
        
        Private codigoErrorField As String
        
        Private errorNominaField As String
        
        ''' <summary>
        ''' NominaCorrecta defaults to False and is set independently of ErrorNomina and
        ''' CodigoError. Nothing here clears the error strings when the flag becomes True, or the
        ''' other way round.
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
    
    ''' <summary>
    ''' EmpleadoCFDI33 describes the employee on a payroll document. It has the same members, in the
    ''' same order, as EmpleadoCFDI, plus UsoCFDI. Its SubContratacion array holds SubContratacion33
    ''' items instead of SubContratacion items, so neither class can be assigned to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class EmpleadoCFDI33
        Inherits Object
        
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
        ''' A Date cannot be Nothing. If FechaInicioRelLaboral is never set it holds
        ''' DateTime.MinValue and, because value types are always serialized, it is written as
        ''' 0001-01-01T00:00:00.
        ''' </summary>
        Private fechaInicioRelLaboralField As Date
        
        ''' <summary>
        ''' Antiguedad is a String kept apart from FechaInicioRelLaboral, and no code here derives
        ''' one from the other. Changing the start date leaves Antiguedad as it was.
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
        ''' Both salary amounts are Double. The XML serializer writes them at round-trip precision,
        ''' so a value computed as 0.1 + 0.2 comes out as 0.30000000000000004 rather than 0.3. Any
        ''' rounding to a fixed number of decimals has to be applied before assignment.
        ''' </summary>
        Private salarioBaseCotAporField As Double
        
        Private salarioDiarioIntegradoField As Double
        
        Private claveEntFedField As String
        
        ''' <summary>
        ''' UsoCFDI exists only in this class, not in EmpleadoCFDI. Code filling either employee
        ''' type from a common source has to account for that difference.
        ''' </summary>
        Private usoCFDIField As String
        
        ''' <summary>
        ''' The array starts as Nothing, and the XML serializer omits it in that case. Otherwise it
        ''' is written as a wrapper element with one child per item, and a zero-length array gives
        ''' an empty wrapper.
        ''' </summary>
        Private subContratacionField() As SubContratacion33
        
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
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property Contacto1() As String
            Get
                Return Me.contacto1Field
            End Get
            Set
                Me.contacto1Field = value
            End Set
        End Property
        
        Public Property Contacto2() As String
            Get
                Return Me.contacto2Field
            End Get
            Set
                Me.contacto2Field = value
            End Set
        End Property
        
        Public Property Telefono1() As String
            Get
                Return Me.telefono1Field
            End Get
            Set
                Me.telefono1Field = value
            End Set
        End Property
        
        Public Property Telefono2() As String
            Get
                Return Me.telefono2Field
            End Get
            Set
                Me.telefono2Field = value
            End Set
        End Property
        
        Public Property NoCliente2() As String
            Get
                Return Me.noCliente2Field
            End Get
            Set
                Me.noCliente2Field = value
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
        ''' The getter hands out the stored array itself and the setter stores the caller's
        ''' reference without copying. Changing an element through either side changes this
        ''' employee's data.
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
    ''' DatosNominaCFDI33 holds the header of a payroll document: payment form and method, series
    ''' and folio, dates, currency and totals. Amounts and dates are stored exactly as assigned, and
    ''' no property recalculates another. Subtotal, Descuento, Total and the three category totals
    ''' are therefore not kept consistent by this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class DatosNominaCFDI33
        Inherits Object
        
        Private formadePagoField As String
        
        Private metododePagoField As String
        
        ''' <summary>
        ''' Serie and Folio are both Strings, so a folio such as "00042" keeps its leading zeros and
        ''' is never reformatted.
        ''' </summary>
        Private serieField As String
        
        Private folioField As String
        
        Private condicionesDePagoField As String
        
        ''' <summary>
        ''' Fecha, like the other Date fields here, holds DateTime.MinValue until set and is always
        ''' written. Its Kind affects the output: Utc values get a trailing Z, Local values get the
        ''' machine's offset, and Unspecified values get no zone.
        ''' </summary>
        Private fechaField As Date
        
        Private subtotalField As Double
        
        Private descuentoField As Double
        
        Private monedaField As String
        
        ''' <summary>
        ''' TipoCambio defaults to 0. Being a value type, it is still written when never set, so an
        ''' unset exchange rate appears as 0 in the output.
        ''' </summary>
        Private tipoCambioField As Double
        
        Private datosAdicionalesField As String
        
        Private mensajePDFField As String
        
        Private lugarDeExpedicionField As String
        
        Private tipoNominaField As String
        
        ''' <summary>
        ''' FechaPago, FechaInicialPago and FechaFinalPago are independent. Nothing checks that the
        ''' initial date comes before the final one or that NumDiasPagados matches the span between
        ''' them.
        ''' </summary>
        Private fechaPagoField As Date
        
        Private fechaInicialPagoField As Date
        
        Private fechaFinalPagoField As Date
        
        ''' <summary>
        ''' NumDiasPagados is a Double, so fractional counts such as 7.5 can be stored. A period
        ''' from the 1st to the 15th spans 15 inclusive days, but this field keeps whatever number
        ''' it is given.
        ''' </summary>
        Private numDiasPagadosField As Double
        
        Private totalPercepcionesField As Double
        
        Private totalDeduccionesField As Double
        
        Private totalOtrosPagosField As Double
        
        ''' <summary>
        ''' Total is stored, not computed. Setting TotalPercepciones to 1000 and TotalDeducciones to
        ''' 150 leaves Total at 0 until Total itself is assigned.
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
        
        Public Property CondicionesDePago() As String
            Get
                Return Me.condicionesDePagoField
            End Get
            Set
                Me.condicionesDePagoField = value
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
        
        Public Property DatosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
        
        Public Property MensajePDF() As String
            Get
                Return Me.mensajePDFField
            End Get
            Set
                Me.mensajePDFField = value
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
    ''' CFDINominaRequest33 combines the credentials, the header (DatosNominaCFDI33), the employee
    ''' (EmpleadoCFDI33) and the payroll sections into one request. Each section is a reference that
    ''' defaults to Nothing and is left out of the XML when unset, so the request carries only the
    ''' sections the caller fills.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDINominaRequest33
        Inherits Object
        
        Private usuarioField As String
        
        Private contrasenaField As String
        
        ''' <summary>
        ''' The field is datosnominaField and the property is Datosnomina with a capital D. The XML
        ''' element takes the property's spelling, not the field's.
        ''' </summary>
        Private datosnominaField As DatosNominaCFDI33
        
        Private empleadoField As EmpleadoCFDI33
        
        Private conceptoField As ConceptoNomina33
        
        Private percepcionesField As Percepciones33
        
        Private deduccionesField As Deducciones33
        
        ''' <summary>
        ''' The field and property use the singular OtroPago while the type is OtrosPagos33. The XML
        ''' element is named OtroPago, after the property.
        ''' </summary>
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
        
        Public Property Datosnomina() As DatosNominaCFDI33
            Get
                Return Me.datosnominaField
            End Get
            Set
                Me.datosnominaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' empleado and concepto are lowercase while the other properties are capitalised. Their
        ''' elements are written with exactly these spellings, so renaming them changes what the
        ''' receiving side has to match.
        ''' </summary>
        Public Property empleado() As EmpleadoCFDI33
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
        
        Public Property OtroPago() As OtrosPagos33
            Get
                Return Me.otroPagoField
            End Get
            Set
                Me.otroPagoField = value
            End Set
        End Property
        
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
    ''' CFDINominaResponse has the same four members as CFDINominaResponse33 and behaves the same
    ''' way. It is a separate XML type in the same namespace, told apart only by its class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CFDINominaResponse
        Inherits Object
        
        Private xMLNominaField As String
        
        Private codigoErrorField As String
        
        Private errorNominaField As String
        
        Private nominaCorrectaField As Boolean
        
        ''' <summary>
        ''' XMLNomina carries a whole document as one string. It is escaped as text when this
        ''' response is serialized, and it is not parsed or checked here.
        ''' </summary>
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
        ''' Defaults to False and is independent of the error strings. A missing flag element reads
        ''' the same as an explicit false.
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
    
    ''' <summary>
    ''' EmpleadoCFDI matches EmpleadoCFDI33 member for member, except that it has no UsoCFDI and its
    ''' SubContratacion array holds SubContratacion items. Every property reads and writes its field
    ''' directly, with no validation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class EmpleadoCFDI
        Inherits Object
        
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
        ''' Unset, this Date holds DateTime.MinValue, and because value types are always serialized
        ''' it is written as 0001-01-01T00:00:00.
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
        ''' The salary Doubles are written at round-trip precision, so binary rounding such as
        ''' 0.30000000000000004 reaches the output unless the caller rounds before assigning.
        ''' </summary>
        Private salarioBaseCotAporField As Double
        
        Private salarioDiarioIntegradoField As Double
        
        Private claveEntFedField As String
        
        ''' <summary>
        ''' Nothing until assigned, in which case the element is omitted. Once assigned, the array
        ''' is shared with the caller and not copied.
        ''' </summary>
        Private subContratacionField() As SubContratacion
        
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
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property Contacto1() As String
            Get
                Return Me.contacto1Field
            End Get
            Set
                Me.contacto1Field = value
            End Set
        End Property
        
        Public Property Contacto2() As String
            Get
                Return Me.contacto2Field
            End Get
            Set
                Me.contacto2Field = value
            End Set
        End Property
        
        Public Property Telefono1() As String
            Get
                Return Me.telefono1Field
            End Get
            Set
                Me.telefono1Field = value
            End Set
        End Property
        
        Public Property Telefono2() As String
            Get
                Return Me.telefono2Field
            End Get
            Set
                Me.telefono2Field = value
            End Set
        End Property
        
        Public Property NoCliente2() As String
            Get
                Return Me.noCliente2Field
            End Get
            Set
                Me.noCliente2Field = value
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
        
        ''' <summary>
        ''' Assigning replaces the stored reference. Later changes the caller makes to the same
        ''' array are visible through this employee.
        ''' </summary>
        Public Property SubContratacion() As SubContratacion()
            Get
                Return Me.subContratacionField
            End Get
            Set
                Me.subContratacionField = value
            End Set
        End Property
    End Class
End Namespace
