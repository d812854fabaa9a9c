' Defines the object model for the parts of an invoice as read and written by XmlSerializer:
' issuer, receiver, related invoices, line items with their taxes, customs data, property account,
' sub-parts and per-line complements. The main types share one XML namespace, while each
' complement type (third parties, vehicle sales, education) declares its own, so the serializer
' qualifies those elements separately. Data hangs downward by reference: ConceptosTimbradoPlus
' holds the lines, each line holds arrays of taxes, customs entries and parts plus an optional
' ComplementosConcepto, which points to at most one object of each complement kind. Properties
' only store and return values, so nothing here computes or checks amounts.
Namespace mx.com.talverio.demo

    ''' <summary>
    ''' Pairs one relation type with a list of invoice identifiers. TipoRelacion applies to every
    ''' entry in Relacionados, so identifiers that need different relation types need separate
    ''' instances. DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.SerializableAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class CFDISRelacionados

        Private tipoRelacionField As String

        ''' <summary>
        ''' The getter hands back this same array rather than a copy, so editing an element after
        ''' assignment changes the output. A Nothing array writes no Relacionados element, while an
        ''' empty array writes an empty one.
        ''' </summary>
        Private relacionadosField() As CFDISRelacionado

        Public Property TipoRelacion() As String
            Get
                Return Me.tipoRelacionField
            End Get
            Set(ByVal value As String)
                Me.tipoRelacionField = value
            End Set
        End Property

        Public Property Relacionados() As CFDISRelacionado()
            Get
                Return Me.relacionadosField
            End Get
            Set(ByVal value As CFDISRelacionado())
                Me.relacionadosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps a single UUID string so that each related invoice becomes its own CFDISRelacionado
    ''' item inside the Relacionados array. The text is stored and written exactly as given, with no
    ''' format check.
    ''' </summary>
    <System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class CFDISRelacionado

        Public Property UUID() As String
    End Class

    ''' <summary>
    ''' Holds the issuer identity as three plain strings backed by private fields. None of them is
    ''' required or validated here. A property left Nothing is absent from the XML, while an empty
    ''' string is written as an empty element.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class EmisorCFDITimbradoPlus

        Private rFCField As String
        Private razonSocialField As String
        Private regimenFiscalField As String

        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set(value As String)
                Me.rFCField = value
            End Set
        End Property

        Public Property RazonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set(value As String)
                Me.razonSocialField = value
            End Set
        End Property

        Public Property RegimenFiscal() As String
            Get
                Return Me.regimenFiscalField
            End Get
            Set(value As String)
                Me.regimenFiscalField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' XmlInclude registers ReceptorCFDI with the serializer. A member typed as this base class can
    ''' therefore hold a ReceptorCFDI, which is written with an xsi:type marker and read back as the
    ''' derived type. Without the include, the serializer rejects that instance as an unexpected
    ''' type.
    ''' </summary>
    <System.SerializableAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(ReceptorCFDI)), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class ReceptorCFDITimbradoPlus

        ''' <summary>
        ''' The fields mirror the issuer's RFC and RazonSocial and add foreign-residence data. Each
        ''' is an independent string, and ResidenciaFiscal and NumRegIdTrib are not checked against
        ''' each other.
        ''' </summary>
        Private rFCField As String
        Private razonSocialField As String
        Private residenciaFiscalField As String
        Private numRegIdTribField As String
        Private usoCfdiField As String


        Public Property RFC() As String
            Get
                Return Me.rFCField
            End Get
            Set(value As String)
                Me.rFCField = value
            End Set
        End Property

        Public Property RazonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set(value As String)
                Me.razonSocialField = value
            End Set
        End Property
        Public Property ResidenciaFiscal() As String
            Get
                Return Me.residenciaFiscalField
            End Get
            Set(value As String)
                Me.residenciaFiscalField = value
            End Set
        End Property
        Public Property NumRegIdTrib() As String
            Get
                Return Me.numRegIdTribField
            End Get
            Set(value As String)
                Me.numRegIdTribField = value
            End Set
        End Property

        ''' <summary>
        ''' USO CFDI
        ''' </summary>
        Public Property UsoCfdi() As String
            Get
                Return Me.usoCfdiField
            End Get
            Set(value As String)
                Me.usoCfdiField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Extends the receiver with six contact fields. The serializer writes the inherited receiver
    ''' members before these, so the base fields always come first in the element. Because
    ''' XmlInclude sits on the base class, an instance can travel where the base type is declared.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class ReceptorCFDI
        Inherits ReceptorCFDITimbradoPlus

        ''' <summary>
        ''' These exist only on the derived class, so code holding a ReceptorCFDITimbradoPlus
        ''' reference must cast before reading them; none of them is formatted or validated.
        ''' </summary>
        Private noClienteField As String
        Private emailField As String
        Private contacto1Field As String
        Private contacto2Field As String
        Private telefono1Field As String
        Private telefono2Field As String

        Public Property NoCliente() As String
            Get
                Return Me.noClienteField
            End Get
            Set(value As String)
                Me.noClienteField = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set(value As String)
                Me.emailField = value
            End Set
        End Property

        Public Property Contacto1() As String
            Get
                Return Me.contacto1Field
            End Get
            Set(value As String)
                Me.contacto1Field = value
            End Set
        End Property

        Public Property Contacto2() As String
            Get
                Return Me.contacto2Field
            End Get
            Set(value As String)
                Me.contacto2Field = value
            End Set
        End Property

        Public Property Telefono1() As String
            Get
                Return Me.telefono1Field
            End Get
            Set(value As String)
                Me.telefono1Field = value
            End Set
        End Property

        Public Property Telefono2() As String
            Get
                Return Me.telefono2Field
            End Get
            Set(value As String)
                Me.telefono2Field = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Wraps the line-item array so that all concepts travel as one object. The setters in this and
    ''' the following classes use the implicit value parameter, which is why they declare none.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class ConceptosTimbradoPlus

        ''' <summary>
        ''' A Nothing array yields no Conceptos element. Otherwise each line is written as a
        ''' ConceptoCFDITimbradoPlus item, in array order.
        ''' </summary>
        Private conceptosField() As ConceptoCFDITimbradoPlus

        Public Property Conceptos() As ConceptoCFDITimbradoPlus()
            Get
                Return Me.conceptosField
            End Get
            Set
                Me.conceptosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One invoice line. Descriptive strings, numeric amounts and nested collections sit side by
    ''' side, and no member reads another. Taxes, customs entries and parts are arrays, while the
    ''' property account and the complements container are single objects that may be Nothing.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class ConceptoCFDITimbradoPlus

        Private claveProdServField As String

        Private noIdentificacionField As String

        ''' <summary>
        ''' Cantidad, ValorUnitario, Importe and Descuento are Doubles, so each defaults to 0 and is
        ''' always written, even when the caller never set it.
        ''' </summary>
        Private cantidadField As Double

        Private claveUnidadField As String

        Private unidadField As String

        Private descripcionField As String

        Private valorUnitarioField As Double

        ''' <summary>
        ''' Importe is not derived from the other fields. With Cantidad 2 and ValorUnitario 150.5,
        ''' Importe stays 0 until the caller sets it to 301 itself.
        ''' </summary>
        Private importeField As Double

        ''' <summary>
        ''' An unset Descuento is still written as 0, because the serializer has no way to tell "no
        ''' discount given" from "discount of zero" on a Double.
        ''' </summary>
        Private descuentoField As Double

        ''' <summary>
        ''' Transferred and withheld taxes are kept as separate arrays of separate types. They
        ''' serialize as Traslados and Retenciones wrappers whose items are named after the element
        ''' types.
        ''' </summary>
        Private trasladosField() As ImpuestoTrasladado

        Private retencionesField() As ImpuestoRetenido

        Private informacionAduanaField() As InformacionAduanera

        ''' <summary>
        ''' A single account rather than an array, so a line can carry at most one CuentaPredial;
        ''' Nothing omits the element.
        ''' </summary>
        Private predialField As CuentaPredial

        Private parteField() As Parte

        ''' <summary>
        ''' The container for per-line complements; Nothing leaves the whole complements element
        ''' out.
        ''' </summary>
        Private complementosConceptosField As ComplementosConcepto


        Public Property ClaveProdServ() As String
            Get
                Return Me.claveProdServField
            End Get
            Set
                Me.claveProdServField = value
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

        Public Property Cantidad() As Double
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property

        ''' <summary>
        ''' Clave de la unidad de medida
        ''' </summary>
        Public Property claveUnidad() As String
            Get
                ' The XML element name follows the property name, so this one is written as
                ' claveUnidad with a lowercase first letter, unlike its neighbours. Renaming the
                ' property changes the XML that is produced and read.
                Return Me.claveUnidadField
            End Get
            Set
                Me.claveUnidadField = value
            End Set
        End Property

        ''' <summary>
        ''' Descripcion de la unidada de Medida (Clave Unidad).
        ''' </summary>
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

        Public Property ValorUnitario() As Double
            Get
                Return Me.valorUnitarioField
            End Get
            Set
                Me.valorUnitarioField = value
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

        ''' <summary>
        ''' Trapaso de impuestos
        ''' </summary>
        Public Property Traslados() As ImpuestoTrasladado()
            Get
                Return Me.trasladosField
            End Get
            Set
                Me.trasladosField = value
            End Set
        End Property

        ''' <summary>
        ''' Retencion de Impuestos
        ''' </summary>
        Public Property Retenciones() As ImpuestoRetenido()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same InformacionAduanera type as Parte.InformacionAduana, so a change to that
        ''' class affects both lines and sub-parts.
        ''' </summary>
        Public Property InformacionAduana() As InformacionAduanera()
            Get
                Return Me.informacionAduanaField
            End Get
            Set
                Me.informacionAduanaField = value
            End Set
        End Property

        Public Property Predial() As CuentaPredial
            Get
                Return Me.predialField
            End Get
            Set
                Me.predialField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a Parte wrapper holding one Parte item per sub-part. A sub-part repeats the
        ''' main line fields but has no taxes, claveUnidad or complements.
        ''' </summary>
        Public Property Parte() As Parte()
            Get
                Return Me.parteField
            End Get
            Set
                Me.parteField = value
            End Set
        End Property

        Public Property ComplementosConceptos() As ComplementosConcepto
            Get
                Return Me.complementosConceptosField
            End Get
            Set
                Me.complementosConceptosField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One transferred tax for a line. Importe is not computed from Base and TasaOCuota: with Base
    ''' 1000 and TasaOCuota 0.16 it stays 0 unless the caller sets 160.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class ImpuestoTrasladado

        Private baseField As Double

        Private impuestoField As String

        Private tipoFactorField As String

        Private tasaOCuotaField As Double

        Private importeField As Double


        ''' <summary>
        ''' The brackets escape the reserved word Base; the property and its element are still named
        ''' Base.
        ''' </summary>
        Public Property [Base]() As Double
            Get
                Return Me.baseField
            End Get
            Set
                Me.baseField = value
            End Set
        End Property

        Public Property Impuesto() As String
            Get
                Return Me.impuestoField
            End Get
            Set
                Me.impuestoField = value
            End Set
        End Property

        Public Property TipoFactor() As String
            Get
                Return Me.tipoFactorField
            End Get
            Set
                Me.tipoFactorField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as a Double, so the serializer formats the rate itself (0.16 is written as 0.16),
        ''' unlike Traslado.tasa, which keeps the caller's text.
        ''' </summary>
        Public Property TasaOCuota() As Double
            Get
                Return Me.tasaOCuotaField
            End Get
            Set
                Me.tasaOCuotaField = value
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
    ''' Has the same five members as ImpuestoTrasladado but is a distinct type, so the two arrays on
    ''' a line cannot be mixed and each keeps its own item name in the XML.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class ImpuestoRetenido

        Private baseField As Double

        Private impuestoField As String

        Private tipoFactorField As String

        Private tasaOCuotaField As Double

        Private importeField As Double


        Public Property [Base]() As Double
            Get
                Return Me.baseField
            End Get
            Set
                Me.baseField = value
            End Set
        End Property

        Public Property Impuesto() As String
            Get
                Return Me.impuestoField
            End Get
            Set
                Me.impuestoField = value
            End Set
        End Property

        Public Property TipoFactor() As String
            Get
                Return Me.tipoFactorField
            End Get
            Set
                Me.tipoFactorField = value
            End Set
        End Property

        Public Property TasaOCuota() As Double
            Get
                Return Me.tasaOCuotaField
            End Get
            Set
                Me.tasaOCuotaField = value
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
    ''' This customs entry carries only an order number string. It is distinct from
    ''' InformacionAduanera1 and InformacionAduanera2, which add a date and a customs office and
    ''' live in the complement namespaces.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class InformacionAduanera

        Private numeroPedimentoField As String


        Public Property NumeroPedimento() As String
            Get
                Return Me.numeroPedimentoField
            End Get
            Set
                Me.numeroPedimentoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Holds only the account number, as a string, so leading zeros and any separators are kept as
    ''' given.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class CuentaPredial

        Private numeroField As String


        Public Property Numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A sub-part of a line. It keeps its own quantity, unit price and amount, and, as on the
    ''' parent line, Importe is stored independently of Cantidad and ValorUnitario.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class Parte

        Private claveProdServField As String

        Private noIdentificacionField As String

        Private cantidadField As Double

        Private unidadField As String

        Private descripcionField As String

        Private valorUnitarioField As Double

        Private importeField As Double

        ''' <summary>
        ''' Each sub-part can list its own customs entries, separate from those on the parent line.
        ''' </summary>
        Private informacionAduanaField() As InformacionAduanera


        Public Property ClaveProdServ() As String
            Get
                Return Me.claveProdServField
            End Get
            Set
                Me.claveProdServField = value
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

        Public Property ValorUnitario() As Double
            Get
                Return Me.valorUnitarioField
            End Get
            Set
                Me.valorUnitarioField = value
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

        Public Property InformacionAduana() As InformacionAduanera()
            Get
                Return Me.informacionAduanaField
            End Get
            Set
                Me.informacionAduanaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Holds up to three complement objects, one of each kind. Nothing here enforces that only one
    ''' is set, so every non-Nothing property is written, each in its own namespace.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class ComplementosConcepto

        Private tercerosField As PorCuentadeTerceros

        Private ventadeVehiculosField As VentaVehiculos

        ''' <summary>
        ''' Named iedu in lowercase, and the serializer uses that name as the element name, so it
        ''' must match when reading existing XML.
        ''' </summary>
        Private ieduField As InstEducativas

        Public Property Terceros() As PorCuentadeTerceros
            Get
                Return Me.tercerosField
            End Get
            Set
                Me.tercerosField = value
            End Set
        End Property

        Public Property VentadeVehiculos() As VentaVehiculos
            Get
                Return Me.ventadeVehiculosField
            End Get
            Set
                Me.ventadeVehiculosField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name comes from this property name as written, so its casing matters when
        ''' matching XML.
        ''' </summary>
        Public Property iedu() As InstEducativas
            Get
                Return Me.ieduField
            End Get
            Set
                Me.ieduField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The third-party complement lives in its own namespace. Its nested objects are written as
    ''' child elements, while version, rfc and nombre become attributes on the complement element
    ''' itself.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sat.gob.mx/terceros")> _
    Public Class PorCuentadeTerceros

        Private informacionFiscalTerceroField As InformacionFiscalTercero

        Private informacionAduaneraField As InformacionAduanera1

        ''' <summary>
        ''' Refers to the Impuestos class in the third-party namespace, whose Retencion and Traslado
        ''' items differ from the line-level ImpuestoTrasladado and ImpuestoRetenido.
        ''' </summary>
        Private impuestosField As Impuestos

        Private versionField As String

        Private rfcField As String

        Private nombreField As String


        Public Property InformacionFiscalTercero() As InformacionFiscalTercero
            Get
                Return Me.informacionFiscalTerceroField
            End Get
            Set
                Me.informacionFiscalTerceroField = value
            End Set
        End Property

        Public Property InformacionAduanera() As InformacionAduanera1
            Get
                Return Me.informacionAduaneraField
            End Get
            Set
                Me.informacionAduaneraField = value
            End Set
        End Property

        Public Property Impuestos() As Impuestos
            Get
                Return Me.impuestosField
            End Get
            Set
                Me.impuestosField = value
            End Set
        End Property

        ''' <summary>
        ''' As an attribute, a Nothing string is left off the element entirely, while an empty
        ''' string is written as an empty attribute value.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property rfc() As String
            Get
                Return Me.rfcField
            End Get
            Set
                Me.rfcField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Each of the ten address properties is an XML attribute, so this element carries no child
    ''' elements; each property left Nothing simply drops its attribute.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sat.gob.mx/terceros")> _
    Public Class InformacionFiscalTercero

        Private calleField As String

        Private noExteriorField As String

        Private noInteriorField As String

        Private coloniaField As String

        Private localidadField As String

        Private referenciaField As String

        Private municipioField As String

        Private estadoField As String

        Private paisField As String

        Private codigoPostalField As String


        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property calle() As String
            Get
                Return Me.calleField
            End Get
            Set
                Me.calleField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property noExterior() As String
            Get
                Return Me.noExteriorField
            End Get
            Set
                Me.noExteriorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property noInterior() As String
            Get
                Return Me.noInteriorField
            End Get
            Set
                Me.noInteriorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property colonia() As String
            Get
                Return Me.coloniaField
            End Get
            Set
                Me.coloniaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property referencia() As String
            Get
                Return Me.referenciaField
            End Get
            Set
                Me.referenciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property municipio() As String
            Get
                Return Me.municipioField
            End Get
            Set
                Me.municipioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property pais() As String
            Get
                Return Me.paisField
            End Get
            Set
                Me.paisField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property codigoPostal() As String
            Get
                Return Me.codigoPostalField
            End Get
            Set
                Me.codigoPostalField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' XmlType renames the XML type to InformacionAduanera in the third-party namespace. The
    ''' numeric suffix only keeps the class name apart from the main InformacionAduanera class,
    ''' while the XML keeps the shared name.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute("InformacionAduanera", Namespace:="http://www.sat.gob.mx/terceros")> _
    Public Class InformacionAduanera1

        Private numeroField As String

        Private fechaField As Date

        Private aduanaField As String


        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property

        ''' <summary>
        ''' A Date attribute is always written; an unset value appears as the minimum date in
        ''' xs:dateTime form, not as an absent attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property aduana() As String
            Get
                Return Me.aduanaField
            End Get
            Set
                Me.aduanaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Splits third-party taxes into withheld and transferred arrays. Each is written as a wrapper
    ''' element whose items are named Retencion and Traslado after their types.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sat.gob.mx/terceros")> _
    Public Class Impuestos

        Private retencionesField() As Retencion

        Private trasladosField() As Traslado

        ''' <summary>
        ''' With IsNullable False, a Nothing entry inside the array is skipped instead of being
        ''' written as a nil element, so the item count in the XML can be lower than the array
        ''' length.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
        Public Property Retenciones() As Retencion()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
        Public Property Traslados() As Traslado()
            Get
                Return Me.trasladosField
            End Get
            Set
                Me.trasladosField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Both members are attributes; importe is a Double, so it always appears, as 0 when unset.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sat.gob.mx/terceros")> _
    Public Class Retencion

        Private impuestoField As String

        Private importeField As Double

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property impuesto() As String
            Get
                Return Me.impuestoField
            End Get
            Set
                Me.impuestoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Unlike Retencion, this type also carries a rate, kept as text.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sat.gob.mx/terceros")> _
    Public Class Traslado

        Private impuestoField As String

        Private tasaField As String

        Private importeField As Double

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property impuesto() As String
            Get
                Return Me.impuestoField
            End Get
            Set
                Me.impuestoField = value
            End Set
        End Property

        ''' <summary>
        ''' A string rather than a number, so the rate is written exactly as the caller formatted
        ''' it, with no numeric conversion.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property tasa() As String
            Get
                Return Me.tasaField
            End Get
            Set
                Me.tasaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The vehicle-sale complement in its own namespace. The vehicle key, identifier and version
    ''' are attributes, and the customs entries are child elements.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sat.gob.mx/ventavehiculos")> _
    Public Class VentaVehiculos

        Private informacionAduaneraField() As InformacionAduanera2

        Private versionField As String

        Private claveVehicularField As String

        Private nivField As String


        ''' <summary>
        ''' XmlElement on the array drops the wrapper element: each entry is written as a repeated
        ''' InformacionAduanera child directly under VentaVehiculos, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("InformacionAduanera")> _
        Public Property InformacionAduanera() As InformacionAduanera2()
            Get
                Return Me.informacionAduaneraField
            End Get
            Set
                Me.informacionAduaneraField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property ClaveVehicular() As String
            Get
                Return Me.claveVehicularField
            End Get
            Set
                Me.claveVehicularField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Niv() As String
            Get
                Return Me.nivField
            End Get
            Set
                Me.nivField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Same shape as InformacionAduanera1, but typed in the vehicle-sale namespace under the XML
    ''' name InformacionAduanera. The separate class lets each complement keep its own namespace.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute("InformacionAduanera", Namespace:="http://www.sat.gob.mx/ventavehiculos")> _
    Public Class InformacionAduanera2

        Private numeroField As String

        Private fechaField As Date

        Private aduanaField As String


        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property aduana() As String
            Get
                Return Me.aduanaField
            End Get
            Set
                Me.aduanaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The education complement in its own namespace. Each of its six members is an attribute, so
    ''' the element has no children, and unset strings drop their attributes.
    ''' </summary>
    <System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.sat.gob.mx/iedu")> _
    Public Class InstEducativas

        Private versionField As String

        Private nombreAlumnoField As String

        Private cURPField As String

        Private nivelEducativoField As String

        Private autRVOEField As String

        Private rfcPagoField As String

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property version() As String
            Get
                Return Me.versionField
            End Get
            Set
                Me.versionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property nombreAlumno() As String
            Get
                Return Me.nombreAlumnoField
            End Get
            Set
                Me.nombreAlumnoField = value
            End Set
        End Property

        ''' <summary>
        ''' The property name sets the attribute name, so it is written as CURP in capitals while
        ''' the other attributes here start lowercase.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property CURP() As String
            Get
                Return Me.cURPField
            End Get
            Set
                Me.cURPField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property nivelEducativo() As String
            Get
                Return Me.nivelEducativoField
            End Get
            Set
                Me.nivelEducativoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property autRVOE() As String
            Get
                Return Me.autRVOEField
            End Get
            Set
                Me.autRVOEField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property rfcPago() As String
            Get
                Return Me.rfcPagoField
            End Get
            Set
                Me.rfcPagoField = value
            End Set
        End Property

    End Class

End Namespace
