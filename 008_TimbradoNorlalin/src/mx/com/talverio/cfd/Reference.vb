' Defines plain data classes that XmlSerializer maps to and from XML, each in the namespace named
' by its XmlType attribute, for the ComercioExterior request and for the NominaCancelacion and
' Nomina messages. TimbradoPlusComercioExteriorRequest is the root. It holds the header, issuer
' and receiver objects directly. It reaches line items, taxes, owners, recipients and goods
' through small wrapper classes whose only member is an array of the item type. Every property is
' a bare get/set over a private field, so no member validates, trims, computes or cross-checks
' anything; amounts, totals and exchange-rate figures must be filled in consistently by the
' caller. The objects share no state and need no call order beyond setting properties before
' serializing. Option Strict Off permits implicit narrowing and late binding in this file, though
' each setter here only assigns a value of its own property type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.cfd
    
    ''' <summary>
    ''' Holds one line item of the ComercioExterior request; instances live in
    ''' ConceptosComercioTimbrado.conceptos. GeneratedCode marks the class as tool-produced.
    ''' Serializable lets runtime formatters copy the private fields. DebuggerStepThrough makes the
    ''' debugger skip the accessors. DesignerCategory("code") opens the file in the code view.
    ''' XmlType places the type's content in the given namespace, so changing that namespace changes
    ''' every element this type writes and the elements it expects to read. Every other class in
    ''' this file carries the same set of attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConceptoComercioTimbrado
        Inherits Object
        
        ''' <summary>
        ''' Double fields have no unset state: XmlSerializer always writes value-type members, so an
        ''' item whose Cantidad was never assigned is sent as 0 rather than being left out.
        ''' </summary>
        Private cantidadField As Double
        
        ''' <summary>
        ''' A String member left as Nothing is omitted from the XML, while an empty string is
        ''' written as an empty element, so Nothing and "" reach the receiver differently.
        ''' </summary>
        Private unidadField As String
        
        Private descripcionField As String
        
        Private precioField As Double
        
        ''' <summary>
        ''' Importe is stored exactly as given and is never computed from Cantidad and Precio: with
        ''' Cantidad = 3 and Precio = 12.5 it stays 0 until the caller sets it.
        ''' </summary>
        Private importeField As Double
        
        ''' <summary>
        ''' Mercancia also has a NoIdentificacion, but nothing in these classes links the two
        ''' values; any matching between a line item and a goods entry is up to the code that fills
        ''' them.
        ''' </summary>
        Private noIdentificacionField As String
        
        ''' <summary>
        ''' XmlSerializer writes Double values with invariant formatting, so the decimal separator
        ''' is a dot whatever the thread culture: 2.5 goes out as 2.5, never as 2,5.
        ''' </summary>
        Public Property Cantidad() As Double
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        Public Property Unidad() As String
            Get
                Return Me.unidadField
            End Get
            Set
                Me.unidadField = value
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
        
        Public Property Precio() As Double
            Get
                Return Me.precioField
            End Get
            Set
                Me.precioField = value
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
        
        Public Property NoIdentificacion() As String
            Get
                Return Me.noIdentificacionField
            End Get
            Set
                Me.noIdentificacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper whose only job is to carry the line-item array.
    ''' TimbradoPlusComercioExteriorRequest.Conceptos points to it, so the items sit one level
    ''' deeper than the property name suggests: request.Conceptos.conceptos(0) is the first item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConceptosComercioTimbrado
        Inherits Object
        
        ''' <summary>
        ''' Left as Nothing, the whole array element is omitted; an empty array still writes an
        ''' empty wrapper element. With no XmlArrayItem attribute, each entry is written as an
        ''' element named after ConceptoComercioTimbrado.
        ''' </summary>
        Private conceptosField() As ConceptoComercioTimbrado
        
        ''' <summary>
        ''' The lowercase property name becomes the XML element name verbatim. Renaming or recasing
        ''' it changes what is written, and also what an incoming document must contain to be read
        ''' back.
        ''' </summary>
        Public Property conceptos() As ConceptoComercioTimbrado()
            Get
                ' The getter returns the stored array itself, not a copy, so changing an entry
                ' through any reference changes this object's contents.
                Return Me.conceptosField
            End Get
            Set
                Me.conceptosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Receiver party of the ComercioExterior request, referenced once from
    ''' TimbradoPlusComercioExteriorRequest.ReceptorComercioExterior. Every member is a String, so
    ''' unset values stay Nothing and drop out of the XML; no member checks format, length or case.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ReceptorComercioExteriorTimbrado
        Inherits Object
        
        ''' <summary>
        ''' NoCliente exists only on the receiver; EmisorComercioExteriorTimbrado has no
        ''' counterpart, so it cannot be copied across.
        ''' </summary>
        Private noClienteField As String
        
        ''' <summary>
        ''' Stored exactly as assigned, with no upper-casing or trimming here, so surrounding spaces
        ''' are sent along with the value.
        ''' </summary>
        Private rFCField As String
        
        Private razonSocialField As String
        
        Private calleField As String
        
        Private numExtField As String
        
        Private numIntField As String
        
        Private coloniaField As String
        
        Private municipioField As String
        
        ''' <summary>
        ''' The receiver declares Localidad between Municipio and Referencia, while the issuer
        ''' declares it after Estado. The two classes are separate types and cannot be assigned to
        ''' each other, even where member names coincide.
        ''' </summary>
        Private localidadField As String
        
        Private referenciaField As String
        
        Private ciudadField As String
        
        Private cpField As String
        
        Private estadoField As String
        
        Private paisField As String
        
        ''' <summary>
        ''' NumRegIdTrib also appears on Propietario and Destinatario. Each copy is an independent
        ''' field, so a value set here does not reach those lists.
        ''' </summary>
        Private numRegIdTribField As String
        
        Public Property NoCliente() As String
            Get
                Return Me.noClienteField
            End Get
            Set
                Me.noClienteField = value
            End Set
        End Property
        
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
        ''' CP is a String, not a number, so leading zeros survive: "01000" is sent as written,
        ''' whereas an Integer would have turned it into 1000.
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
    ''' Issuer party of the request, holding two groups of similarly named strings: the unprefixed
    ''' ones and the s_-prefixed ones. The groups are stored independently, so filling Calle leaves
    ''' s_Calle as Nothing, and each of a pair must be set on its own if both are wanted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EmisorComercioExteriorTimbrado
        Inherits Object
        
        Private rFCField As String
        
        Private razonSocialField As String
        
        ''' <summary>
        ''' RegimenFiscal, CURP and the s_ members exist only on the issuer; the receiver class has
        ''' none of them.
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
        ''' The s_ group pairs by name with Calle, NumExt, NumInt, Colonia, Ciudad, Estado, Pais and
        ''' CP. s_Delegacion has no unprefixed partner, and Municipio, Referencia and Localidad have
        ''' no s_ partner.
        ''' </summary>
        Private s_CalleField As String
        
        Private s_NumExtField As String
        
        Private s_NumIntField As String
        
        Private s_ColoniaField As String
        
        Private s_CiudadField As String
        
        Private s_DelegacionField As String
        
        Private s_EstadoField As String
        
        Private s_PaisField As String
        
        Private s_CPField As String
        
        ''' <summary>
        ''' Declared last among the issuer's fields. Like every string here, it stays Nothing until
        ''' assigned and is then absent from the XML.
        ''' </summary>
        Private cURPField As String
        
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
        
        Public Property RegimenFiscal() As String
            Get
                Return Me.regimenFiscalField
            End Get
            Set
                Me.regimenFiscalField = value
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
        
        Public Property Localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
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
        
        ''' <summary>
        ''' The underscore-prefixed property name is used verbatim as the element name;
        ''' XmlSerializer applies no casing change and does not strip the prefix.
        ''' </summary>
        Public Property s_Calle() As String
            Get
                Return Me.s_CalleField
            End Get
            Set
                Me.s_CalleField = value
            End Set
        End Property
        
        Public Property s_NumExt() As String
            Get
                Return Me.s_NumExtField
            End Get
            Set
                Me.s_NumExtField = value
            End Set
        End Property
        
        Public Property s_NumInt() As String
            Get
                Return Me.s_NumIntField
            End Get
            Set
                Me.s_NumIntField = value
            End Set
        End Property
        
        Public Property s_Colonia() As String
            Get
                Return Me.s_ColoniaField
            End Get
            Set
                Me.s_ColoniaField = value
            End Set
        End Property
        
        Public Property s_Ciudad() As String
            Get
                Return Me.s_CiudadField
            End Get
            Set
                Me.s_CiudadField = value
            End Set
        End Property
        
        Public Property s_Delegacion() As String
            Get
                Return Me.s_DelegacionField
            End Get
            Set
                Me.s_DelegacionField = value
            End Set
        End Property
        
        Public Property s_Estado() As String
            Get
                Return Me.s_EstadoField
            End Get
            Set
                Me.s_EstadoField = value
            End Set
        End Property
        
        Public Property s_Pais() As String
            Get
                Return Me.s_PaisField
            End Get
            Set
                Me.s_PaisField = value
            End Set
        End Property
        
        Public Property s_CP() As String
            Get
                Return Me.s_CPField
            End Get
            Set
                Me.s_CPField = value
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
    End Class
    
    ''' <summary>
    ''' Document-level header of the request, with type, payment, series, folio, date, amounts,
    ''' currency and the fields specific to ComercioExterior. Integer, Double and Date members are
    ''' always written even when unset, while String members are written only when not Nothing.
    ''' Nothing in the class keeps the amounts consistent with one another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DatosComercioExteriorTimbrado
        Inherits Object
        
        Private tipodeComprobanteField As String
        
        Private formadePagoField As String
        
        Private metododePagoField As String
        
        Private serieField As String
        
        Private folioField As String
        
        Private folioFiscalOriginalField As String
        
        ''' <summary>
        ''' An unset Date holds Date.MinValue, and XmlSerializer still writes it, so a forgotten
        ''' Fecha goes out as that value instead of being omitted. The written form follows the
        ''' value's Kind: Local adds the machine's UTC offset, Utc adds a Z, and Unspecified adds no
        ''' offset.
        ''' </summary>
        Private fechaField As Date
        
        ''' <summary>
        ''' Subtotal, Total and Descuento are not linked. With Subtotal = 1000 and Descuento = 100,
        ''' Total stays 0 until set, and nothing rejects a Total of 950 that disagrees with the
        ''' other two.
        ''' </summary>
        Private subtotalField As Double
        
        Private totalField As Double
        
        Private descuentoField As Double
        
        Private monedaField As String
        
        ''' <summary>
        ''' TipoCambio and TipoCambioUSD are separate fields; assigning one leaves the other at 0.
        ''' </summary>
        Private tipoCambioField As Double
        
        Private condicionesDePagoField As String
        
        Private lugarDeExpedicionField As String
        
        Private cuentaField As String
        
        Private motivoTrasladoField As String
        
        Private tipoOperacionField As String
        
        Private claveDePedimentoField As String
        
        ''' <summary>
        ''' Declared as Integer and always serialized, so an unset CertificadoOrigen is sent as 0.
        ''' </summary>
        Private certificadoOrigenField As Integer
        
        Private numCertificadoOrigenField As String
        
        Private numeroExportacionConfiableField As String
        
        Private incotermField As String
        
        ''' <summary>
        ''' Also an Integer that defaults to 0 and is always written; this class offers no way to
        ''' leave it out of the XML.
        ''' </summary>
        Private subDivisionField As Integer
        
        Private observacionesField As String
        
        Private tipoCambioUSDField As Double
        
        ''' <summary>
        ''' Never derived from Total and TipoCambioUSD: setting Total to 2000 and TipoCambioUSD to
        ''' 20 leaves TotalUSD at 0 until the caller assigns it.
        ''' </summary>
        Private totalUSDField As Double
        
        ''' <summary>
        ''' Stored as free text; this class enforces no list of allowed values for this or any other
        ''' code-like string member.
        ''' </summary>
        Public Property TipodeComprobante() As String
            Get
                Return Me.tipodeComprobanteField
            End Get
            Set
                Me.tipodeComprobanteField = value
            End Set
        End Property
        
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
        
        Public Property FolioFiscalOriginal() As String
            Get
                Return Me.folioFiscalOriginalField
            End Get
            Set
                Me.folioFiscalOriginalField = value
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
        
        Public Property Total() As Double
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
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
        
        Public Property CondicionesDePago() As String
            Get
                Return Me.condicionesDePagoField
            End Get
            Set
                Me.condicionesDePagoField = value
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
        
        Public Property Cuenta() As String
            Get
                Return Me.cuentaField
            End Get
            Set
                Me.cuentaField = value
            End Set
        End Property
        
        Public Property MotivoTraslado() As String
            Get
                Return Me.motivoTrasladoField
            End Get
            Set
                Me.motivoTrasladoField = value
            End Set
        End Property
        
        Public Property TipoOperacion() As String
            Get
                Return Me.tipoOperacionField
            End Get
            Set
                Me.tipoOperacionField = value
            End Set
        End Property
        
        Public Property ClaveDePedimento() As String
            Get
                Return Me.claveDePedimentoField
            End Get
            Set
                Me.claveDePedimentoField = value
            End Set
        End Property
        
        Public Property CertificadoOrigen() As Integer
            Get
                Return Me.certificadoOrigenField
            End Get
            Set
                Me.certificadoOrigenField = value
            End Set
        End Property
        
        Public Property NumCertificadoOrigen() As String
            Get
                Return Me.numCertificadoOrigenField
            End Get
            Set
                Me.numCertificadoOrigenField = value
            End Set
        End Property
        
        Public Property NumeroExportacionConfiable() As String
            Get
                Return Me.numeroExportacionConfiableField
            End Get
            Set
                Me.numeroExportacionConfiableField = value
            End Set
        End Property
        
        Public Property Incoterm() As String
            Get
                Return Me.incotermField
            End Get
            Set
                Me.incotermField = value
            End Set
        End Property
        
        Public Property SubDivision() As Integer
            Get
                Return Me.subDivisionField
            End Get
            Set
                Me.subDivisionField = value
            End Set
        End Property
        
        Public Property Observaciones() As String
            Get
                ' Free text. XmlSerializer escapes characters such as < and & on write and
                ' restores them on read, so callers need no manual escaping.
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
        Public Property TipoCambioUSD() As Double
            Get
                Return Me.tipoCambioUSDField
            End Get
            Set
                Me.tipoCambioUSDField = value
            End Set
        End Property
        
        Public Property TotalUSD() As Double
            Get
                Return Me.totalUSDField
            End Get
            Set
                Me.totalUSDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root message of the ComercioExterior call. It holds the credentials, one object each for
    ''' header, issuer and receiver, and one wrapper each for line items, taxes, owners, recipients
    ''' and goods. Any reference left as Nothing is omitted from the XML, so a partly built request
    ''' still serializes without error but lacks those sections.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoPlusComercioExteriorRequest
        Inherits Object
        
        ''' <summary>
        ''' Usuario and Contrasena are plain String members, serialized in the same body and in the
        ''' same way as the business data.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private datosComercioExteriorField As DatosComercioExteriorTimbrado
        
        Private emisorComercioExteriorField As EmisorComercioExteriorTimbrado
        
        Private receptorComercioExteriorField As ReceptorComercioExteriorTimbrado
        
        Private conceptosField As ConceptosComercioTimbrado
        
        ''' <summary>
        ''' Impuestos, propietario, Destinatario and Mercancias each point to a wrapper whose only
        ''' member is an array, so reaching an item takes two hops, for example
        ''' request.Mercancias.Mercancias(0).
        ''' </summary>
        Private impuestosField As ImpuestosComercio
        
        Private propietarioField As PropietarioComercioExterior
        
        ''' <summary>
        ''' The property is singular, Destinatario, but its type holds an array named Destinatarios,
        ''' so several recipients fit under this one property.
        ''' </summary>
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
        
        Public Property Contrasena() As String
            Get
                Return Me.contrasenaField
            End Get
            Set
                Me.contrasenaField = value
            End Set
        End Property
        
        Public Property DatosComercioExterior() As DatosComercioExteriorTimbrado
            Get
                Return Me.datosComercioExteriorField
            End Get
            Set
                Me.datosComercioExteriorField = value
            End Set
        End Property
        
        Public Property EmisorComercioExterior() As EmisorComercioExteriorTimbrado
            Get
                Return Me.emisorComercioExteriorField
            End Get
            Set
                Me.emisorComercioExteriorField = value
            End Set
        End Property
        
        Public Property ReceptorComercioExterior() As ReceptorComercioExteriorTimbrado
            Get
                Return Me.receptorComercioExteriorField
            End Get
            Set
                Me.receptorComercioExteriorField = value
            End Set
        End Property
        
        Public Property Conceptos() As ConceptosComercioTimbrado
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
        ''' The lowercase name is kept verbatim as the XML element name, and its type wraps an array
        ''' property that is also lowercase, propietarios.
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
    ''' Wrapper for the request's tax list. It carries no totals, so any sum of the Impuesto.Importe
    ''' values has to be computed by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ImpuestosComercio
        Inherits Object
        
        ''' <summary>
        ''' If this stays Nothing, the taxes section is omitted; otherwise each entry is written as
        ''' an element named Impuesto inside the impuestos element.
        ''' </summary>
        Private impuestosField() As Impuesto
        
        Public Property impuestos() As Impuesto()
            Get
                Return Me.impuestosField
            End Get
            Set
                Me.impuestosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One tax entry. Tasa and Importe are independent Doubles, and the class holds no base amount:
    ''' a Tasa of 0.16 leaves Importe at 0 until the caller assigns a figure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Impuesto
        Inherits Object
        
        Private nombreField As String
        
        Private tasaField As Double
        
        Private importeField As Double
        
        ''' <summary>
        ''' Tipo is free text; nothing here restricts its values or ties it to Nombre.
        ''' </summary>
        Private tipoField As String
        
        Public Property Nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        Public Property Tasa() As Double
            Get
                Return Me.tasaField
            End Get
            Set
                Me.tasaField = value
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
        
        Public Property Tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper for the owner entries of the request, reached through
    ''' TimbradoPlusComercioExteriorRequest.propietario.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PropietarioComercioExterior
        Inherits Object
        
        ''' <summary>
        ''' Nothing omits the section; an empty array writes an empty propietarios element, and each
        ''' entry is written as a Propietario element.
        ''' </summary>
        Private propietariosField() As Propietario
        
        Public Property propietarios() As Propietario()
            Get
                Return Me.propietariosField
            End Get
            Set
                Me.propietariosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Owner entry with two strings. Both default to Nothing and are omitted when unset, so an
    ''' entry with neither set serializes as an empty Propietario element rather than being dropped
    ''' from the array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Propietario
        Inherits Object
        
        Private numRegIdTribField As String
        
        Private residenciaFiscalField As String
        
        Public Property NumRegIdTrib() As String
            Get
                Return Me.numRegIdTribField
            End Get
            Set
                Me.numRegIdTribField = value
            End Set
        End Property
        
        Public Property ResidenciaFiscal() As String
            Get
                Return Me.residenciaFiscalField
            End Get
            Set
                Me.residenciaFiscalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper for the recipient entries, reached through
    ''' TimbradoPlusComercioExteriorRequest.Destinatario.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DestinatariosComercioExterior
        Inherits Object
        
        ''' <summary>
        ''' The getter returns the stored array reference; replacing the whole list means assigning
        ''' a new array, because arrays cannot grow in place.
        ''' </summary>
        Private destinatariosField() As Destinatario
        
        Public Property Destinatarios() As Destinatario()
            Get
                Return Me.destinatariosField
            End Get
            Set
                Me.destinatariosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Recipient entry. Unlike the issuer and receiver, it keeps its address as a nested array of
    ''' DomicilioDestinatario rather than flat strings, so one recipient can carry several.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Destinatario
        Inherits Object
        
        Private numRegIdTribField As String
        
        Private razonSocialField As String
        
        ''' <summary>
        ''' Nothing omits every address for this recipient. Each entry that is present is written as
        ''' its own DomicilioDestinatario element.
        ''' </summary>
        Private domicilioDestinatarioField() As DomicilioDestinatario
        
        Public Property NumRegIdTrib() As String
            Get
                Return Me.numRegIdTribField
            End Get
            Set
                Me.numRegIdTribField = value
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
        
        Public Property DomicilioDestinatario() As DomicilioDestinatario()
            Get
                Return Me.domicilioDestinatarioField
            End Get
            Set
                Me.domicilioDestinatarioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One address of a recipient. It has no Ciudad member, unlike the issuer and receiver shapes,
    ''' so code copying an address from those classes must drop or remap Ciudad.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DomicilioDestinatario
        Inherits Object
        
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
        ''' Kept as a String, like the other CP members, so leading zeros pass through unchanged.
        ''' </summary>
        Private cpField As String
        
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
        
        Public Property Municipio() As String
            Get
                Return Me.municipioField
            End Get
            Set
                Me.municipioField = value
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
        
        Public Property CP() As String
            Get
                Return Me.cpField
            End Get
            Set
                Me.cpField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wrapper for the goods entries, reached as
    ''' TimbradoPlusComercioExteriorRequest.Mercancias.Mercancias, where the outer and inner
    ''' properties share a name but hold different types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MercanciasComercioExterior
        Inherits Object
        
        ''' <summary>
        ''' Nothing omits the goods section; each array entry is written as a Mercancia element.
        ''' </summary>
        Private mercanciasField() As Mercancia
        
        Public Property Mercancias() As Mercancia()
            Get
                Return Me.mercanciasField
            End Get
            Set
                Me.mercanciasField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Goods entry. CantidadAduana, ValorUnitarioAduana and ValorDolares are independent Doubles:
    ''' with CantidadAduana = 4 and ValorUnitarioAduana = 25, the class computes no product, and
    ''' ValorDolares stays 0 unless set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Mercancia
        Inherits Object
        
        Private noIdentificacionField As String
        
        ''' <summary>
        ''' A String rather than a number, so any leading zeros or separators the caller supplies
        ''' are sent as given.
        ''' </summary>
        Private fraccionArancelariaField As String
        
        Private cantidadAduanaField As Double
        
        Private unidadAduanaField As String
        
        Private valorUnitarioAduanaField As Double
        
        Private valorDolaresField As Double
        
        ''' <summary>
        ''' Optional nested array. Left as Nothing, the element is omitted; entries that are present
        ''' are written as DescripcionEspecifica elements.
        ''' </summary>
        Private descripcionesEspecificasField() As DescripcionEspecifica
        
        Public Property NoIdentificacion() As String
            Get
                Return Me.noIdentificacionField
            End Get
            Set
                Me.noIdentificacionField = value
            End Set
        End Property
        
        Public Property FraccionArancelaria() As String
            Get
                Return Me.fraccionArancelariaField
            End Get
            Set
                Me.fraccionArancelariaField = value
            End Set
        End Property
        
        Public Property CantidadAduana() As Double
            Get
                Return Me.cantidadAduanaField
            End Get
            Set
                Me.cantidadAduanaField = value
            End Set
        End Property
        
        Public Property UnidadAduana() As String
            Get
                Return Me.unidadAduanaField
            End Get
            Set
                Me.unidadAduanaField = value
            End Set
        End Property
        
        Public Property ValorUnitarioAduana() As Double
            Get
                Return Me.valorUnitarioAduanaField
            End Get
            Set
                Me.valorUnitarioAduanaField = value
            End Set
        End Property
        
        Public Property ValorDolares() As Double
            Get
                Return Me.valorDolaresField
            End Get
            Set
                Me.valorDolaresField = value
            End Set
        End Property
        
        Public Property DescripcionesEspecificas() As DescripcionEspecifica()
            Get
                Return Me.descripcionesEspecificasField
            End Get
            Set
                Me.descripcionesEspecificasField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Four free-text strings attached to one Mercancia. This class requires none of them, and each
    ''' defaults to Nothing and is then absent from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DescripcionEspecifica
        Inherits Object
        
        Private marcaField As String
        
        Private modeloField As String
        
        Private submodeloField As String
        
        Private numeroSerieField As String
        
        Public Property Marca() As String
            Get
                Return Me.marcaField
            End Get
            Set
                Me.marcaField = value
            End Set
        End Property
        
        Public Property Modelo() As String
            Get
                Return Me.modeloField
            End Get
            Set
                Me.modeloField = value
            End Set
        End Property
        
        Public Property Submodelo() As String
            Get
                Return Me.submodeloField
            End Get
            Set
                Me.submodeloField = value
            End Set
        End Property
        
        Public Property NumeroSerie() As String
            Get
                Return Me.numeroSerieField
            End Get
            Set
                Me.numeroSerieField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to the cancellation call whose request type is TibradoPlusNominaCancelacioRequest33. A
    ''' reply without CanelacionCorrecta deserializes as False, the Boolean default, so a missing
    ''' flag looks the same as a reported failure. CodigoError and ErrorCancelacion stay Nothing
    ''' when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoPlusNominaCancelacionResponse33
        Inherits Object
        
        ''' <summary>
        ''' Held as a single String. Any markup inside arrives unescaped by XmlSerializer, so the
        ''' value is text as received and has to be parsed separately to read its structure.
        ''' </summary>
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        ''' <summary>
        ''' Defaults to False; only an element carrying true in the reply sets it.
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
    ''' Request that names a single UUID. There is no array member, so cancelling several UUIDs
    ''' takes one instance per UUID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TibradoPlusNominaCancelacioRequest33
        Inherits Object
        
        Private usuarioField As String
        
        Private contrasenaField As String
        
        ''' <summary>
        ''' Stored as a plain String with no format check; whatever is assigned is sent verbatim.
        ''' </summary>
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
    ''' Same four members as the 33 variant. Because XmlType takes its type name from the class
    ''' name, the two are distinct XML types, and neither can be read where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoPlusNominaCancelacionResponse
        Inherits Object
        
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        ''' <summary>
        ''' Like the 33 variant, False both when the reply reports failure and when the element is
        ''' missing.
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
    ''' Same members as TibradoPlusNominaCancelacioRequest33 but a distinct XML type, so the request
    ''' class must match the call it is used with.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TibradoPlusNominaCancelacioRequest
        Inherits Object
        
        Private usuarioField As String
        
        Private contrasenaField As String
        
        ''' <summary>
        ''' Plain String, not checked here; an unset value stays Nothing and is left out of the
        ''' request entirely.
        ''' </summary>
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
    ''' Reply that carries a document as the String XMLNomina, together with an error code, an error
    ''' text and a success flag. None of these members is filled in or checked by this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TimbradoPlusNominaResponse33
        Inherits Object
        
        ''' <summary>
        ''' The document travels as escaped text inside the element rather than as nested XML. After
        ''' deserialization it must be parsed separately, for example with XmlDocument.LoadXml,
        ''' before its contents can be inspected.
        ''' </summary>
        Private xMLNominaField As String
        
        Private codigoErrorField As String
        
        Private errorNominaField As String
        
        ''' <summary>
        ''' Defaults to False, and a missing element also reads as False, so CodigoError and
        ''' ErrorNomina are what tell a reported failure from an incomplete reply.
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
