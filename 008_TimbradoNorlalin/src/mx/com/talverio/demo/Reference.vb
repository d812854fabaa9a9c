' Holds the data classes that XmlSerializer writes to and reads from the message bodies of a web
' service. TimbradoPlusComercioExteriorRequest sits at the top and nests the Datos, Emisor and
' Receptor classes, plus wrapper classes whose single property is an array of concept, tax, owner,
' recipient or goods items, some of which hold further arrays. The cancellation requests and
' responses and TimbradoPlusNominaResponse33 stand alone. Every class only keeps values in private
' fields behind public properties, with no validation, computation or copying. Callers build a
' request graph top down, and replies are filled by deserialization.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.demo
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class ConceptoComercioTimbrado
        Inherits Object
        
        ''' <summary>
        ''' Double is a value type, so a quantity can never be absent. An unset Cantidad keeps 0,
        ''' and XmlSerializer still writes it as an element with the text 0, because no companion
        ''' Specified field exists to suppress it.
        ''' </summary>
        Private cantidadField As Double
        
        ''' <summary>
        ''' Strings start as Nothing. XmlSerializer leaves out the element for a Nothing reference,
        ''' so an unset Unidad disappears from the XML. An empty string, by contrast, produces an
        ''' empty element, so the two cases reach the wire differently.
        ''' </summary>
        Private unidadField As String
        
        ''' <summary>
        ''' Text is stored exactly as given. Escaping of characters such as an ampersand or a
        ''' less-than sign happens in the serializer when writing, not in this class.
        ''' </summary>
        Private descripcionField As String
        
        ''' <summary>
        ''' Doubles are written through XmlConvert in invariant culture. A Precio of 10.5 therefore
        ''' goes out as 10.5 with a dot, even when the thread culture would format it with a comma.
        ''' </summary>
        Private precioField As Double
        
        ''' <summary>
        ''' Nothing here derives Importe from Cantidad and Precio. With Cantidad 2 and Precio 10.5,
        ''' Importe stays 0 until the caller assigns a value such as 21 itself.
        ''' </summary>
        Private importeField As Double
        
        ''' <summary>
        ''' Mercancia also has a NoIdentificacion. The code shown does not link the two, so any
        ''' match between a concept and a good depends on the caller giving both the same string.
        ''' </summary>
        Private noIdentificacionField As String
        
        '''<remarks/>
        Public Property Cantidad() As Double
            Get
                ' Getters hand back the stored field directly, with no side effects, so the
                ' serializer or the caller may read them any number of times.
                Return Me.cantidadField
            End Get
            Set
                ' Setters accept any value, including negatives, NaN, infinity or, for strings,
                ' Nothing. Any range check has to happen before assignment, because none happens
                ' here.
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
        Public Property Importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoIdentificacion() As String
            Get
                Return Me.noIdentificacionField
            End Get
            Set
                Me.noIdentificacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class ConceptosComercioTimbrado
        Inherits Object
        
        ''' <summary>
        ''' XmlSerializer writes an array property as an element named exactly after the property,
        ''' here lower-case conceptos because XML names are case-sensitive. Inside it goes one
        ''' ConceptoComercioTimbrado element per entry. A Nothing array omits the element, and a
        ''' zero-length array writes it empty.
        ''' </summary>
        Private conceptosField() As ConceptoComercioTimbrado
        
        '''<remarks/>
        Public Property conceptos() As ConceptoComercioTimbrado()
            Get
                ' Returns the same array instance that was stored, not a copy, so changing an
                ' entry through the returned array changes this object's content too.
                Return Me.conceptosField
            End Get
            Set
                ' Keeps the caller's array reference. Because ReDim, with or without Preserve,
                ' creates a new array, a caller who later resizes their variable holds a different
                ' array from the one stored here.
                Me.conceptosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class ReceptorComercioExteriorTimbrado
        Inherits Object
        
        ''' <summary>
        ''' All fifteen fields of this class are strings, so any of them may be left Nothing and is
        ''' then dropped from the XML. The class marks none as required.
        ''' </summary>
        Private noClienteField As String
        
        ''' <summary>
        ''' The field name uses lower-case r and upper-case FC. The XML element takes the property
        ''' name, RFC, not the field name.
        ''' </summary>
        Private rFCField As String
        
        Private razonSocialField As String
        
        Private calleField As String
        
        ''' <summary>
        ''' House numbers are kept as text rather than numbers, so values containing letters,
        ''' slashes or leading zeros survive unchanged.
        ''' </summary>
        Private numExtField As String
        
        Private numIntField As String
        
        Private coloniaField As String
        
        Private municipioField As String
        
        ''' <summary>
        ''' In this class Localidad comes before Referencia and Ciudad. In
        ''' EmisorComercioExteriorTimbrado it comes after Estado. The serializer writes elements in
        ''' the order it finds the properties, in practice the declaration order, so each class
        ''' keeps its own sequence.
        ''' </summary>
        Private localidadField As String
        
        Private referenciaField As String
        
        Private ciudadField As String
        
        ''' <summary>
        ''' A postal code is held as a string, so a value such as 01000 keeps its leading zero,
        ''' which an Integer field would reduce to 1000.
        ''' </summary>
        Private cpField As String
        
        Private estadoField As String
        
        Private paisField As String
        
        ''' <summary>
        ''' Propietario and Destinatario also have a NumRegIdTrib. Each class keeps its own copy,
        ''' and nothing here keeps them in agreement.
        ''' </summary>
        Private numRegIdTribField As String
        
        '''<remarks/>
        Public Property NoCliente() As String
            Get
                ' Returns Nothing when the property was never set. Code reading it should not call
                ' string methods on the result without checking first.
                Return Me.noClienteField
            End Get
            Set
                Me.noClienteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set
                ' Assigning a new value replaces the old one outright. There is no trimming,
                ' upper-casing or length check, so the value is sent exactly as given.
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
                Me.numRegIdTribField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class EmisorComercioExteriorTimbrado
        Inherits Object
        
        ''' <summary>
        ''' This class holds twenty-four string fields. Every one is optional from this class's
        ''' point of view, and each unset one is simply missing from the serialized element.
        ''' </summary>
        Private rFCField As String
        
        Private razonSocialField As String
        
        ''' <summary>
        ''' Held as free text. The class does not restrict it to any list of codes, so any string is
        ''' accepted and sent.
        ''' </summary>
        Private regimenFiscalField As String
        
        Private calleField As String
        
        Private numExtField As String
        
        Private numIntField As String
        
        Private coloniaField As String
        
        Private municipioField As String
        
        Private referenciaField As String
        
        Private ciudadField As String
        
        Private cpField As String
        
        Private estadoField As String
        
        Private localidadField As String
        
        Private paisField As String
        
        ''' <summary>
        ''' Starts a second block of nine address strings prefixed s_. It parallels the unprefixed
        ''' block but has s_Delegacion, which the first block lacks, and lacks Municipio, Referencia
        ''' and Localidad. The two blocks are independent, and nothing copies one into the other.
        ''' </summary>
        Private s_CalleField As String
        
        Private s_NumExtField As String
        
        Private s_NumIntField As String
        
        Private s_ColoniaField As String
        
        ''' <summary>
        ''' Setting s_Ciudad does not affect Ciudad, nor the reverse. A caller that wants both
        ''' filled must assign each.
        ''' </summary>
        Private s_CiudadField As String
        
        ''' <summary>
        ''' s_Delegacion has no counterpart among the unprefixed fields. The underscore in its
        ''' property name is legal in XML names, so the element is written as s_Delegacion
        ''' unchanged.
        ''' </summary>
        Private s_DelegacionField As String
        
        Private s_EstadoField As String
        
        Private s_PaisField As String
        
        ''' <summary>
        ''' Postal code for the s_ block, kept as a string for the same leading-zero reason as
        ''' cpField.
        ''' </summary>
        Private s_CPField As String
        
        ''' <summary>
        ''' This is the last property, so its element follows the whole s_ block rather than sitting
        ''' next to RFC.
        ''' </summary>
        Private cURPField As String
        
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
        Public Property RegimenFiscal() As String
            Get
                Return Me.regimenFiscalField
            End Get
            Set
                Me.regimenFiscalField = value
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
        Public Property Localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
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
        Public Property s_Calle() As String
            Get
                ' Each s_ getter returns its own field; reading s_Calle never falls back to Calle
                ' when it is empty.
                Return Me.s_CalleField
            End Get
            Set
                Me.s_CalleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property s_NumExt() As String
            Get
                Return Me.s_NumExtField
            End Get
            Set
                Me.s_NumExtField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property s_NumInt() As String
            Get
                Return Me.s_NumIntField
            End Get
            Set
                Me.s_NumIntField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property s_Colonia() As String
            Get
                Return Me.s_ColoniaField
            End Get
            Set
                Me.s_ColoniaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property s_Ciudad() As String
            Get
                Return Me.s_CiudadField
            End Get
            Set
                Me.s_CiudadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property s_Delegacion() As String
            Get
                Return Me.s_DelegacionField
            End Get
            Set
                Me.s_DelegacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property s_Estado() As String
            Get
                Return Me.s_EstadoField
            End Get
            Set
                Me.s_EstadoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property s_Pais() As String
            Get
                Return Me.s_PaisField
            End Get
            Set
                Me.s_PaisField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property s_CP() As String
            Get
                Return Me.s_CPField
            End Get
            Set
                Me.s_CPField = value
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
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class DatosComercioExteriorTimbrado
        Inherits Object
        
        ''' <summary>
        ''' Free text, not an enum, so any value reaches the XML unchanged. The class performs no
        ''' check on it.
        ''' </summary>
        Private tipodeComprobanteField As String
        
        Private formadePagoField As String
        
        Private metododePagoField As String
        
        Private serieField As String
        
        ''' <summary>
        ''' Serie and Folio are strings, so a folio such as 000123 keeps its leading zeros, and
        ''' folios with letters are accepted.
        ''' </summary>
        Private folioField As String
        
        Private folioFiscalOriginalField As String
        
        ''' <summary>
        ''' Date is a value type whose default is midnight of 1 January of year 1. An unassigned
        ''' Fecha therefore still goes out, as 0001-01-01T00:00:00, rather than being omitted.
        ''' </summary>
        Private fechaField As Date
        
        ''' <summary>
        ''' Subtotal, Total and Descuento are stored independently. With Subtotal 100 and Descuento
        ''' 10, the class produces no 90 and no Total; whatever the caller assigns is what is sent.
        ''' </summary>
        Private subtotalField As Double
        
        Private totalField As Double
        
        Private descuentoField As Double
        
        Private monedaField As String
        
        ''' <summary>
        ''' A Double defaulting to 0. It is written as 0 when unset, since it cannot be absent from
        ''' the XML.
        ''' </summary>
        Private tipoCambioField As Double
        
        Private condicionesDePagoField As String
        
        Private lugarDeExpedicionField As String
        
        Private cuentaField As String
        
        Private motivoTrasladoField As String
        
        Private tipoOperacionField As String
        
        Private claveDePedimentoField As String
        
        ''' <summary>
        ''' An Integer rather than a Boolean or a string, so it is sent as a whole number and is 0
        ''' when never assigned.
        ''' </summary>
        Private certificadoOrigenField As Integer
        
        Private numCertificadoOrigenField As String
        
        Private numeroExportacionConfiableField As String
        
        Private incotermField As String
        
        ''' <summary>
        ''' If a caller compiled with Option Strict Off assigns a Double here, VB converts with
        ''' round-half-to-even. A value of 2.5 is stored as 2 and 3.5 as 4, with no error.
        ''' </summary>
        Private subDivisionField As Integer
        
        ''' <summary>
        ''' Free-form text. Line breaks and other characters pass through, with escaping left to the
        ''' serializer.
        ''' </summary>
        Private observacionesField As String
        
        ''' <summary>
        ''' TipoCambioUSD and TotalUSD are separate from TipoCambio and Total. Nothing here computes
        ''' TotalUSD from the other values, so it stays 0 until set.
        ''' </summary>
        Private tipoCambioUSDField As Double
        
        Private totalUSDField As Double
        
        '''<remarks/>
        Public Property TipodeComprobante() As String
            Get
                Return Me.tipodeComprobanteField
            End Get
            Set
                Me.tipodeComprobanteField = value
            End Set
        End Property
        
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
        Public Property FolioFiscalOriginal() As String
            Get
                Return Me.folioFiscalOriginalField
            End Get
            Set
                Me.folioFiscalOriginalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Fecha() As Date
            Get
                ' The stored Date is returned unchanged, including its Kind. When serializing, a
                ' Utc value ends in Z, a Local value carries the machine's UTC offset, and an
                ' Unspecified value carries neither.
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
        Public Property Total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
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
        Public Property CondicionesDePago() As String
            Get
                Return Me.condicionesDePagoField
            End Get
            Set
                Me.condicionesDePagoField = value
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
        Public Property Cuenta() As String
            Get
                Return Me.cuentaField
            End Get
            Set
                Me.cuentaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MotivoTraslado() As String
            Get
                Return Me.motivoTrasladoField
            End Get
            Set
                Me.motivoTrasladoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoOperacion() As String
            Get
                Return Me.tipoOperacionField
            End Get
            Set
                Me.tipoOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveDePedimento() As String
            Get
                Return Me.claveDePedimentoField
            End Get
            Set
                Me.claveDePedimentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CertificadoOrigen() As Integer
            Get
                Return Me.certificadoOrigenField
            End Get
            Set
                Me.certificadoOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumCertificadoOrigen() As String
            Get
                Return Me.numCertificadoOrigenField
            End Get
            Set
                Me.numCertificadoOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumeroExportacionConfiable() As String
            Get
                Return Me.numeroExportacionConfiableField
            End Get
            Set
                Me.numeroExportacionConfiableField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Incoterm() As String
            Get
                Return Me.incotermField
            End Get
            Set
                Me.incotermField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SubDivision() As Integer
            Get
                Return Me.subDivisionField
            End Get
            Set
                Me.subDivisionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoCambioUSD() As Double
            Get
                Return Me.tipoCambioUSDField
            End Get
            Set
                Me.tipoCambioUSDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalUSD() As Double
            Get
                Return Me.totalUSDField
            End Get
            Set
                Me.totalUSDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class TimbradoPlusComercioExteriorRequest
        Inherits Object
        
        ''' <summary>
        ''' Usuario and Contrasena are carried inside the request object rather than in a header.
        ''' Each request instance has its own copy, and an instance left with Nothing sends no
        ''' element for them.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        ''' <summary>
        ''' The nested objects are stored by reference, not cloned. One
        ''' DatosComercioExteriorTimbrado assigned to two requests is shared, so a change made
        ''' through either request shows in both.
        ''' </summary>
        Private datosComercioExteriorField As DatosComercioExteriorTimbrado
        
        Private emisorComercioExteriorField As EmisorComercioExteriorTimbrado
        
        Private receptorComercioExteriorField As ReceptorComercioExteriorTimbrado
        
        ''' <summary>
        ''' Holds the wrapper, not the array, so the XML nests three levels: a Conceptos element for
        ''' this property, then the wrapper's conceptos element, then one ConceptoComercioTimbrado
        ''' element per item.
        ''' </summary>
        Private conceptosField As ConceptosComercioTimbrado
        
        ''' <summary>
        ''' Left Nothing, the whole Impuestos element is omitted. Set to a wrapper whose array is
        ''' Nothing, an Impuestos element with no children is written instead.
        ''' </summary>
        Private impuestosField As ImpuestosComercio
        
        ''' <summary>
        ''' The property name is lower-case propietario, and so is its element. Changing the
        ''' property's case changes the element name the service receives.
        ''' </summary>
        Private propietarioField As PropietarioComercioExterior
        
        ''' <summary>
        ''' This singular property holds DestinatariosComercioExterior, whose array property is
        ''' Destinatarios. The resulting path is Destinatario, then Destinatarios, then one
        ''' Destinatario element per entry.
        ''' </summary>
        Private destinatarioField As DestinatariosComercioExterior
        
        ''' <summary>
        ''' The property and the wrapper's array share the name Mercancias. This gives two nested
        ''' Mercancias elements with Mercancia items inside.
        ''' </summary>
        Private mercanciasField As MercanciasComercioExterior
        
        '''<remarks/>
        Public Property Usuario() As String
            Get
                Return Me.usuarioField
            End Get
            Set
                ' The setter accepts Nothing and simply stores it. No exception occurs here, and
                ' the missing element only shows up in the serialized body.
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
        Public Property DatosComercioExterior() As DatosComercioExteriorTimbrado
            Get
                Return Me.datosComercioExteriorField
            End Get
            Set
                Me.datosComercioExteriorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmisorComercioExterior() As EmisorComercioExteriorTimbrado
            Get
                Return Me.emisorComercioExteriorField
            End Get
            Set
                Me.emisorComercioExteriorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReceptorComercioExterior() As ReceptorComercioExteriorTimbrado
            Get
                Return Me.receptorComercioExteriorField
            End Get
            Set
                Me.receptorComercioExteriorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Conceptos() As ConceptosComercioTimbrado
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
                Me.mercanciasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class ImpuestosComercio
        Inherits Object
        
        ''' <summary>
        ''' Array of Impuesto. It serializes as a lower-case impuestos element, named after the
        ''' property, holding one Impuesto element per entry.
        ''' </summary>
        Private impuestosField() As Impuesto
        
        '''<remarks/>
        Public Property impuestos() As Impuesto()
            Get
                ' The same array instance is returned each time. Replacing an entry in it, for
                ' example setting index 0 to a new Impuesto, changes what this wrapper serializes.
                Return Me.impuestosField
            End Get
            Set
                Me.impuestosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class Impuesto
        Inherits Object
        
        Private nombreField As String
        
        ''' <summary>
        ''' Tasa is stored as given and applied to nothing. Importe is a separate stored value, so a
        ''' Tasa set with Importe left alone still sends an Importe of 0.
        ''' </summary>
        Private tasaField As Double
        
        Private importeField As Double
        
        ''' <summary>
        ''' A string rather than an enum, so any spelling is accepted and sent unchanged, and it is
        ''' not checked against Nombre.
        ''' </summary>
        Private tipoField As String
        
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
        Public Property Tasa() As Double
            Get
                Return Me.tasaField
            End Get
            Set
                Me.tasaField = value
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
        Public Property Tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class PropietarioComercioExterior
        Inherits Object
        
        ''' <summary>
        ''' The array of Propietario is held by this wrapper. A zero-length array writes an empty
        ''' propietarios element, while Nothing writes none.
        ''' </summary>
        Private propietariosField() As Propietario
        
        '''<remarks/>
        Public Property propietarios() As Propietario()
            Get
                Return Me.propietariosField
            End Get
            Set
                Me.propietariosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class Propietario
        Inherits Object
        
        ''' <summary>
        ''' Both fields are strings with no format rule. An owner entry with both left Nothing
        ''' serializes as an empty Propietario element.
        ''' </summary>
        Private numRegIdTribField As String
        
        Private residenciaFiscalField As String
        
        '''<remarks/>
        Public Property NumRegIdTrib() As String
            Get
                Return Me.numRegIdTribField
            End Get
            Set
                Me.numRegIdTribField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidenciaFiscal() As String
            Get
                Return Me.residenciaFiscalField
            End Get
            Set
                Me.residenciaFiscalField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class DestinatariosComercioExterior
        Inherits Object
        
        ''' <summary>
        ''' Each Destinatario entry carries its own array of addresses, so the data forms a
        ''' two-level array: recipients, then addresses per recipient.
        ''' </summary>
        Private destinatariosField() As Destinatario
        
        '''<remarks/>
        Public Property Destinatarios() As Destinatario()
            Get
                Return Me.destinatariosField
            End Get
            Set
                Me.destinatariosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class Destinatario
        Inherits Object
        
        Private numRegIdTribField As String
        
        Private razonSocialField As String
        
        ''' <summary>
        ''' Being an array, one Destinatario can hold several addresses. The property and its
        ''' element type share the name DomicilioDestinatario, giving DomicilioDestinatario items
        ''' inside a DomicilioDestinatario element.
        ''' </summary>
        Private domicilioDestinatarioField() As DomicilioDestinatario
        
        '''<remarks/>
        Public Property NumRegIdTrib() As String
            Get
                Return Me.numRegIdTribField
            End Get
            Set
                Me.numRegIdTribField = value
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
        Public Property DomicilioDestinatario() As DomicilioDestinatario()
            Get
                ' This returns the stored array itself. Appending an address needs a new, larger
                ' array assigned back through the setter, because arrays cannot grow in place.
                Return Me.domicilioDestinatarioField
            End Get
            Set
                Me.domicilioDestinatarioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class DomicilioDestinatario
        Inherits Object
        
        ''' <summary>
        ''' Ten string fields. Unlike the address fields in the issuer and receiver classes, there
        ''' is no Ciudad here.
        ''' </summary>
        Private calleField As String
        
        Private numExtField As String
        
        Private numIntField As String
        
        Private coloniaField As String
        
        Private localidadField As String
        
        Private referenciaField As String
        
        Private municipioField As String
        
        Private estadoField As String
        
        Private paisField As String
        
        ''' <summary>
        ''' CP is the last property, so its element comes after Pais here, while in the receiver
        ''' class it comes before Estado.
        ''' </summary>
        Private cpField As String
        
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
        Public Property Municipio() As String
            Get
                Return Me.municipioField
            End Get
            Set
                Me.municipioField = value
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
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class MercanciasComercioExterior
        Inherits Object
        
        ''' <summary>
        ''' Array of Mercancia inside the wrapper. Entries are serialized in array order, so index 0
        ''' is written first.
        ''' </summary>
        Private mercanciasField() As Mercancia
        
        '''<remarks/>
        Public Property Mercancias() As Mercancia()
            Get
                Return Me.mercanciasField
            End Get
            Set
                Me.mercanciasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class Mercancia
        Inherits Object
        
        Private noIdentificacionField As String
        
        ''' <summary>
        ''' A string, so a code keeps its exact digits, leading zeros and any separators.
        ''' </summary>
        Private fraccionArancelariaField As String
        
        ''' <summary>
        ''' CantidadAduana, ValorUnitarioAduana and ValorDolares are independent Doubles.
        ''' ValorDolares is not derived from the other two and keeps whatever the caller assigns, 0
        ''' if nothing.
        ''' </summary>
        Private cantidadAduanaField As Double
        
        Private unidadAduanaField As String
        
        Private valorUnitarioAduanaField As Double
        
        Private valorDolaresField As Double
        
        ''' <summary>
        ''' An optional nested array. Left Nothing, no DescripcionesEspecificas element is written
        ''' for this good. Otherwise each entry becomes a DescripcionEspecifica element.
        ''' </summary>
        Private descripcionesEspecificasField() As DescripcionEspecifica
        
        '''<remarks/>
        Public Property NoIdentificacion() As String
            Get
                Return Me.noIdentificacionField
            End Get
            Set
                Me.noIdentificacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FraccionArancelaria() As String
            Get
                Return Me.fraccionArancelariaField
            End Get
            Set
                Me.fraccionArancelariaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CantidadAduana() As Double
            Get
                Return Me.cantidadAduanaField
            End Get
            Set
                Me.cantidadAduanaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnidadAduana() As String
            Get
                Return Me.unidadAduanaField
            End Get
            Set
                Me.unidadAduanaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValorUnitarioAduana() As Double
            Get
                Return Me.valorUnitarioAduanaField
            End Get
            Set
                Me.valorUnitarioAduanaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValorDolares() As Double
            Get
                Return Me.valorDolaresField
            End Get
            Set
                Me.valorDolaresField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionesEspecificas() As DescripcionEspecifica()
            Get
                Return Me.descripcionesEspecificasField
            End Get
            Set
                Me.descripcionesEspecificasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class DescripcionEspecifica
        Inherits Object
        
        ''' <summary>
        ''' Four optional strings with no rules. An entry with all four Nothing becomes an empty
        ''' DescripcionEspecifica element.
        ''' </summary>
        Private marcaField As String
        
        Private modeloField As String
        
        Private submodeloField As String
        
        ''' <summary>
        ''' Kept as a string, so serial values with letters, dashes or leading zeros pass through
        ''' exactly as assigned.
        ''' </summary>
        Private numeroSerieField As String
        
        '''<remarks/>
        Public Property Marca() As String
            Get
                Return Me.marcaField
            End Get
            Set
                Me.marcaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Modelo() As String
            Get
                Return Me.modeloField
            End Get
            Set
                Me.modeloField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Submodelo() As String
            Get
                Return Me.submodeloField
            End Get
            Set
                Me.submodeloField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumeroSerie() As String
            Get
                Return Me.numeroSerieField
            End Get
            Set
                Me.numeroSerieField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class TimbradoPlusNominaCancelacionResponse33
        Inherits Object
        
        ''' <summary>
        ''' Filled by deserialization of the service's reply. An element missing from the reply
        ''' leaves the matching field at its default, which is Nothing for the strings here.
        ''' </summary>
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        ''' <summary>
        ''' Deserialization matches elements by exact name, so this binds only to an element spelled
        ''' CanelacionCorrecta. It defaults to False, so an absent element and an explicit false
        ''' look the same from this field alone.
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
                ' The Boolean is read from the reply through XmlConvert, so reply text of true or
                ' 1 gives True, and false or 0 gives False.
                Return Me.canelacionCorrectaField
            End Get
            Set
                Me.canelacionCorrectaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class TibradoPlusNominaCancelacioRequest33
        Inherits Object
        
        ''' <summary>
        ''' Same three fields as TibradoPlusNominaCancelacioRequest. The types are still distinct,
        ''' so an instance of one cannot be passed where the other is expected.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        ''' <summary>
        ''' A String rather than a Guid, so the value is sent exactly as assigned, with its letter
        ''' case and any braces. No format check happens.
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
                Me.uUIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class TimbradoPlusNominaCancelacionResponse
        Inherits Object
        
        ''' <summary>
        ''' Same shape as TimbradoPlusNominaCancelacionResponse33. Values are not shared between
        ''' instances of the two types; each is filled from its own reply.
        ''' </summary>
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        ''' <summary>
        ''' Starts False on a new instance. It becomes True only when deserialization reads a true
        ''' value for CanelacionCorrecta.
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
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class TibradoPlusNominaCancelacioRequest
        Inherits Object
        
        ''' <summary>
        ''' A new instance has all three fields Nothing. Each must be assigned before sending, or
        ''' its element is left out of the request.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        ''' <summary>
        ''' Holds a single identifier string, so one request object carries exactly one UUID.
        ''' Several cancellations need several request objects.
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
                Me.uUIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0")>  _
    Partial Public Class TimbradoPlusNominaResponse33
        Inherits Object
        
        ''' <summary>
        ''' An XML document carried as a string. The markup inside travels escaped and reaches this
        ''' property as plain text, which has to be parsed separately when its structure is needed.
        ''' </summary>
        Private xMLNominaField As String
        
        Private codigoErrorField As String
        
        ''' <summary>
        ''' ErrorNomina and CodigoError are plain strings, Nothing when the reply omits them. A null
        ''' check should come before reading their length or content.
        ''' </summary>
        Private errorNominaField As String
        
        ''' <summary>
        ''' Defaults to False. It is True only when the reply's NominaCorrecta element reads as
        ''' true, so an omitted element counts as False.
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
    
End Namespace
