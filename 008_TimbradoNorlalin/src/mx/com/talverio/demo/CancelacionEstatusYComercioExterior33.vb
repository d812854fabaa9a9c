' Request and response shapes that XmlSerializer maps to and from XML. Every class takes its XML
' namespace from its own XmlType attribute, and together they cover cancellation, status change,
' the Plus stamping call and the comercio exterior calls. Each class holds only private fields
' behind plain Get/Set properties with no logic, so nothing here validates, defaults, computes or
' cross-checks a value; callers supply every number, including totals and line amounts. Each
' request carries Usuario and Contrasena strings plus a UUID, nested objects linked by reference
' or through arrays, or both. Each response pairs a Boolean success flag with a CodigoError string
' and an error text. Element names come straight from the property names as written, so renaming a
' property changes the XML that is produced and accepted.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.demo

    ''' <summary>
    ''' Groups the tax lines into two arrays alongside two separate totals. Nothing here sums the
    ''' arrays into the totals. With Retenciones holding importes of 100.0 and 50.5,
    ''' TotalImpuestosRetenidos stays 0 until the caller assigns 150.5 itself. The Serializable
    ''' attribute lets runtime serializers persist the private fields by their own names, such as
    ''' retencionesField. XmlSerializer instead works through the public properties, so each naming
    ''' layer matters to a different serializer. DebuggerStepThrough makes the debugger step over
    ''' these accessors rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ImpuestosCP

        ''' <summary>
        ''' Holds the caller's array itself rather than a copy, so changing an element after
        ''' assignment also changes what gets serialized later. A Nothing array is left out of the
        ''' XML entirely.
        ''' </summary>
        Private retencionesField() As RetencionesCP

        Private trasladosField() As TrasladosCP

        ''' <summary>
        ''' Value-type totals start at 0 and XmlSerializer always writes them, because no Specified
        ''' companion exists. On the receiving side, a total that was never set therefore looks the
        ''' same as a real total of 0.
        ''' </summary>
        Private totalImpuestosRetenidosField As Double

        Private totalImpuestosTrasladadosField As Double

        ''' <summary>
        ''' With no XmlArray attribute, the array serializes as a Retenciones wrapper element with
        ''' one RetencionesCP child per item. An empty array gives an empty wrapper, while Nothing
        ''' omits the wrapper altogether.
        ''' </summary>
        Public Property Retenciones() As RetencionesCP()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property

        Public Property Traslados() As TrasladosCP()
            Get
                Return Me.trasladosField
            End Get
            Set
                Me.trasladosField = value
            End Set
        End Property

        ''' <summary>
        ''' This is a stored value only; reading it after editing Retenciones returns whatever was
        ''' last assigned, not a fresh sum.
        ''' </summary>
        Public Property TotalImpuestosRetenidos() As Double
            Get
                Return Me.totalImpuestosRetenidosField
            End Get
            Set
                Me.totalImpuestosRetenidosField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the traslados total independently of the Traslados array, on the same terms as
        ''' TotalImpuestosRetenidos.
        ''' </summary>
        Public Property TotalImpuestosTrasladados() As Double
            Get
                Return Me.totalImpuestosTrasladadosField
            End Get
            Set
                Me.totalImpuestosTrasladadosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A single entry in ImpuestosCP.Retenciones, made of an Impuesto string and an Importe amount,
    ''' with no rate or base. A Nothing Impuesto is omitted from the XML, while Importe is always
    ''' written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class RetencionesCP

        Private impuestoField As String

        ''' <summary>
        ''' XmlSerializer writes doubles with invariant formatting and round-trip precision.
        ''' Assigning 3 * 0.1 therefore emits 0.30000000000000004, so any rounding has to happen
        ''' before the value is stored here.
        ''' </summary>
        Private importeField As Double

        Public Property Impuesto() As String
            Get
                Return Me.impuestoField
            End Get
            Set
                Me.impuestoField = value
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
    ''' A single entry in ImpuestosCP.Traslados. Unlike RetencionesCP, it also carries TipoFactor
    ''' and TasaOCuota as text, so the rate reaches the XML exactly as the caller formatted it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class TrasladosCP

        Private impuestoField As String

        Private tipoFactorField As String

        ''' <summary>
        ''' Because this is a String and not a Double, a value such as "0.160000" keeps all six
        ''' decimals in the XML. A Double 0.16, as held in ImpuestoTrasladado33, would instead
        ''' serialize as 0.16.
        ''' </summary>
        Private tasaOCuotaField As String

        Private importeField As Double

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

        Public Property TasaOCuota() As String
            Get
                Return Me.tasaOCuotaField
            End Get
            Set
                Me.tasaOCuotaField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as given; nothing derives it from TasaOCuota, because that value is text here and
        ''' is never parsed.
        ''' </summary>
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
    ''' Carries the outcome of a cancellation call. The AcuseCancelacion text and the two error
    ''' strings stay Nothing when they are absent from the XML, and CancelacionCorrecta stays False
    ''' unless the element is present and true.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Timbradov33CancelacionResponse

        ''' <summary>
        ''' Kept as an opaque string, so any structured content inside it must be parsed by the
        ''' caller after deserialization.
        ''' </summary>
        Private acuseCancelacionField As String

        Private codigoErrorField As String

        Private errorCancelacionField As String

        ''' <summary>
        ''' Nothing here ties this flag to CodigoError or ErrorCancelacion. A response can carry
        ''' True together with non-empty error text, so callers decide which field to trust.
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
        ''' XmlSerializer reads and writes this as lowercase true or false. A missing element leaves
        ''' the Boolean at its default of False.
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
    ''' The smallest request shape: credentials plus one identifier, with no nested objects. All
    ''' three members are strings, and any one left as Nothing is simply omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Timbradov33CancelacionRequest

        Private usuarioField As String

        ''' <summary>
        ''' The password travels as a plain string member of the serialized payload, exactly as
        ''' assigned, with no transformation in this class.
        ''' </summary>
        Private contrasenaField As String

        ''' <summary>
        ''' Typed as String rather than Guid, so no format check or normalization happens here;
        ''' whatever text is assigned goes out unchanged, including letter case.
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

        ''' <summary>
        ''' The element is named UUID after the property, even though the backing field is
        ''' uUIDField, because XmlSerializer only looks at public members.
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
    ''' The response to the Plus stamping request. The type name, spelled exactly as written,
    ''' becomes the XML type name, so a serializer must be built for this exact type to read the
    ''' response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDITimbradoPlusReponse

        ''' <summary>
        ''' Any returned document arrives as a single string value. During deserialization
        ''' XmlSerializer unescapes it, so the caller gets the original markup back as text.
        ''' </summary>
        Private xMLCFDIPlusField As String

        Private codigoErrorField As String

        Private errorCFDIField As String

        Private cFDICorrectoField As Boolean

        Public Property XMLCFDIPlus() As String
            Get
                Return Me.xMLCFDIPlusField
            End Get
            Set
                Me.xMLCFDIPlusField = value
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

        Public Property ErrorCFDI() As String
            Get
                Return Me.errorCFDIField
            End Get
            Set
                Me.errorCFDIField = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to False, so a response missing this element reads as unsuccessful even when
        ''' XMLCFDIPlus contains text.
        ''' </summary>
        Public Property CFDICorrecto() As Boolean
            Get
                Return Me.cFDICorrectoField
            End Get
            Set
                Me.cFDICorrectoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The Plus stamping request. It bundles credentials with five nested objects held by
    ''' reference, plus an Addenda string. Each nested object that is left as Nothing drops its
    ''' element from the XML, with no error raised here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDITimbradoPlusRequest

        Private usuarioField As String

        Private contrasenaField As String

        ''' <summary>
        ''' Holds the related-documents object by reference. Leaving it Nothing removes the
        ''' CFDIRelacionTP element, which is how a request with no relations is expressed through
        ''' this class.
        ''' </summary>
        Private cFDIRelacionTPField As CFDISRelacionados

        Private datosCFDITPField As DatosCFDITimbradoPlus

        Private emisorCFDITPField As EmisorCFDITimbradoPlus

        Private receptorCFDITPField As ReceptorCFDITimbradoPlus

        Private conceptosCFDITPField As ConceptosTimbradoPlus

        ''' <summary>
        ''' Plain text rather than an XML node, so whatever is assigned is escaped when serialized
        ''' instead of being embedded as child elements.
        ''' </summary>
        Private addendaField As String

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

        Public Property CFDIRelacionTP() As CFDISRelacionados
            Get
                Return Me.cFDIRelacionTPField
            End Get
            Set
                Me.cFDIRelacionTPField = value
            End Set
        End Property

        Public Property DatosCFDITP() As DatosCFDITimbradoPlus
            Get
                Return Me.datosCFDITPField
            End Get
            Set
                Me.datosCFDITPField = value
            End Set
        End Property

        Public Property EmisorCFDITP() As EmisorCFDITimbradoPlus
            Get
                Return Me.emisorCFDITPField
            End Get
            Set
                Me.emisorCFDITPField = value
            End Set
        End Property

        Public Property ReceptorCFDITP() As ReceptorCFDITimbradoPlus
            Get
                Return Me.receptorCFDITPField
            End Get
            Set
                Me.receptorCFDITPField = value
            End Set
        End Property

        Public Property ConceptosCFDITP() As ConceptosTimbradoPlus
            Get
                Return Me.conceptosCFDITPField
            End Get
            Set
                Me.conceptosCFDITPField = value
            End Set
        End Property

        ''' <summary>
        ''' A value like &lt;a/&gt; is written as &amp;lt;a/&amp;gt; inside the Addenda element. To
        ''' send real child elements, the caller would have to change this member's type.
        ''' </summary>
        Public Property Addenda() As String
            Get
                Return Me.addendaField
            End Get
            Set
                Me.addendaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The status-change response. Unlike the other responses it returns no document string, only
    ''' an error code, error text and the CambioCorrecto flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CambiaEstatus33Response

        Private codigoErrorField As String

        Private errorCambioEstatusField As String

        ''' <summary>
        ''' Defaults to False when the element is absent. As with the other responses, nothing here
        ''' keeps it consistent with CodigoError.
        ''' </summary>
        Private cambioCorrectoField As Boolean

        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property

        Public Property ErrorCambioEstatus() As String
            Get
                Return Me.errorCambioEstatusField
            End Get
            Set
                Me.errorCambioEstatusField = value
            End Set
        End Property

        Public Property CambioCorrecto() As Boolean
            Get
                Return Me.cambioCorrectoField
            End Get
            Set
                Me.cambioCorrectoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps a single Boolean so that a status can be sent as its own element. Pagada is always
    ''' written, as true or false, whenever an instance is present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class EstatusFactura

        Private pagadaField As Boolean

        Public Property Pagada() As Boolean
            Get
                Return Me.pagadaField
            End Get
            Set
                Me.pagadaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The status-change request: credentials, the target UUID as text, and an EstatusFactura
    ''' object that carries the new state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CambiaEstatus33Request

        Private usuarioField As String

        Private contrasenaField As String

        Private uUIDField As String

        ''' <summary>
        ''' If this stays Nothing, the whole Estatus element is omitted and Pagada is never sent.
        ''' Once an instance exists, Pagada is always sent, even when it is still False.
        ''' </summary>
        Private estatusField As EstatusFactura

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

        ''' <summary>
        ''' The caller's object is stored by reference, so setting Pagada on it after assignment
        ''' still affects the request that is serialized later.
        ''' </summary>
        Public Property Estatus() As EstatusFactura
            Get
                Return Me.estatusField
            End Get
            Set
                Me.estatusField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same members and meaning as CFDIComercioExteriorResponse. The two are still separate types
    ''' to XmlSerializer, so a serializer built for one does not produce or accept the other's type
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIComercioExteriorResponse33

        ''' <summary>
        ''' Holds the returned document as escaped text, exactly as with XMLCFDIPlus in the Plus
        ''' response.
        ''' </summary>
        Private xMLComercioExteriorField As String

        Private codigoErrorField As String

        Private errorComercioExteriorField As String

        Private comercioExteriorCorrectoField As Boolean

        Public Property XMLComercioExterior() As String
            Get
                Return Me.xMLComercioExteriorField
            End Get
            Set
                Me.xMLComercioExteriorField = value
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

        Public Property ErrorComercioExterior() As String
            Get
                Return Me.errorComercioExteriorField
            End Get
            Set
                Me.errorComercioExteriorField = value
            End Set
        End Property

        Public Property ComercioExteriorCorrecto() As Boolean
            Get
                Return Me.comercioExteriorCorrectoField
            End Get
            Set
                Me.comercioExteriorCorrectoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A withheld-tax line attached to a ConceptoComercioCFDI33. It holds Base, TasaOCuota and
    ''' Importe as independent doubles; the class never multiplies Base by TasaOCuota, so Base 1000
    ''' with TasaOCuota 0.1 leaves Importe at 0 until the caller sets 100.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ImpuestoRetenido33

        Private baseField As Double

        Private impuestoField As String

        Private tipoFactorField As String

        ''' <summary>
        ''' A Double here, unlike TrasladosCP.TasaOCuota, so the XML shows the shortest round-trip
        ''' form: 0.100000 assigned as a number serializes as 0.1.
        ''' </summary>
        Private tasaOCuotaField As Double

        Private importeField As Double

        ''' <summary>
        ''' The brackets only escape the identifier in Visual Basic; the XML element is still named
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
    ''' Same members and types as ImpuestoRetenido33, but a distinct type, so items in
    ''' ConceptoComercioCFDI33.Traslados serialize under the ImpuestoTrasladado33 element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ImpuestoTrasladado33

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

        ''' <summary>
        ''' Stored as given, with no link to Base or TasaOCuota; any rounding to a fixed number of
        ''' decimals must be done before assignment.
        ''' </summary>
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
    ''' One line item of a comercio exterior request, with catalogue keys, quantity, descriptive
    ''' text, monetary amounts and per-line tax arrays. The four Double members are independent:
    ''' Importe is not recomputed from Cantidad, ValorImporte or Descuento.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConceptoComercioCFDI33

        Private claveUnidadField As String

        Private claveProdServField As String

        ''' <summary>
        ''' Always written, even when unset, so a forgotten quantity goes out as 0 rather than being
        ''' left out.
        ''' </summary>
        Private cantidadField As Double

        Private unidadField As String

        Private descripcionField As String

        Private valorImporteField As Double

        Private descuentoField As Double

        Private datosAdicionalesField As String

        ''' <summary>
        ''' Importe and ValorImporte are separate fields. Assigning one never updates the other, and
        ''' both are always emitted.
        ''' </summary>
        Private importeField As Double

        Private noIdentificacionField As String

        ''' <summary>
        ''' Per-line tax arrays. When they stay Nothing, the Traslados and Retenciones wrapper
        ''' elements are left out for this line.
        ''' </summary>
        Private trasladosField() As ImpuestoTrasladado33

        Private retencionesField() As ImpuestoRetenido33

        Public Property ClaveUnidad() As String
            Get
                Return Me.claveUnidadField
            End Get
            Set
                Me.claveUnidadField = value
            End Set
        End Property

        Public Property ClaveProdServ() As String
            Get
                Return Me.claveProdServField
            End Get
            Set
                Me.claveProdServField = value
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

        Public Property ValorImporte() As Double
            Get
                Return Me.valorImporteField
            End Get
            Set
                Me.valorImporteField = value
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

        Public Property NoIdentificacion() As String
            Get
                Return Me.noIdentificacionField
            End Get
            Set
                Me.noIdentificacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Serializes as a Traslados wrapper with one ImpuestoTrasladado33 child per element, in
        ''' array index order.
        ''' </summary>
        Public Property Traslados() As ImpuestoTrasladado33()
            Get
                Return Me.trasladosField
            End Get
            Set
                Me.trasladosField = value
            End Set
        End Property

        Public Property Retenciones() As ImpuestoRetenido33()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Exists only to add one nesting level around the line items, so the request reads Conceptos,
    ''' then conceptos, then one ConceptoComercioCFDI33 element per item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConceptosComercioCFDI33

        Private conceptosField() As ConceptoComercioCFDI33

        ''' <summary>
        ''' The lowercase property name is used verbatim as the element name, so the XML contains
        ''' conceptos, not Conceptos. A Nothing array omits it, while an empty array writes an empty
        ''' conceptos element.
        ''' </summary>
        Public Property conceptos() As ConceptoComercioCFDI33()
            Get
                Return Me.conceptosField
            End Get
            Set
                Me.conceptosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The recipient block of the comercio exterior request. Every member is a String with no
    ''' checks, so an empty string is sent as an empty element while Nothing leaves the element out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ReceptorComercioExterior33

        Private usoCFDIField As String

        Private noClienteField As String

        Private rFCField As String

        Private razonSocialField As String

        ''' <summary>
        ''' Three separate email slots rather than a list. A fourth address has nowhere to go
        ''' without adding a member, which would also add a new element.
        ''' </summary>
        Private emailField As String

        Private email2Field As String

        Private email3Field As String

        Private contacto1Field As String

        Private contacto2Field As String

        Private telefono1Field As String

        Private telefono2Field As String

        Private calleField As String

        Private numExtField As String

        Private numIntField As String

        Private coloniaField As String

        Private municipioField As String

        Private localidadField As String

        Private referenciaField As String

        Private ciudadField As String

        ''' <summary>
        ''' Kept as text, so leading zeros in a value such as "01000" survive serialization instead
        ''' of being dropped as they would be in a number.
        ''' </summary>
        Private cpField As String

        Private estadoField As String

        Private paisField As String

        ''' <summary>
        ''' Sits beside ResidenciaFiscal, but this class applies no rule that one requires the
        ''' other; both are optional strings.
        ''' </summary>
        Private numRegIdTribField As String

        Private residenciaFiscalField As String

        Public Property UsoCFDI() As String
            Get
                Return Me.usoCFDIField
            End Get
            Set
                Me.usoCFDIField = value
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
    ''' The comercio exterior request. It joins credentials with references to header data, the
    ''' receiver, a concept wrapper, taxes, owner, recipient and goods. A value reaches the XML
    ''' through chains such as Conceptos.conceptos(0).Traslados(0).Importe, so each link must exist
    ''' before a deeper value can be set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIComercioExteriorRequest33

        ''' <summary>
        ''' Sent in the payload as assigned, next to Contrasena; together they make up the only
        ''' credentials carried by this request.
        ''' </summary>
        Private usuarioField As String

        Private contrasenaField As String

        Private datosComercioExteriorField As DatosComercioExteriorCFDI

        Private receptorComercioExteriorField As ReceptorComercioExterior33

        ''' <summary>
        ''' Points to the wrapper type, not an array, so a caller must create
        ''' ConceptosComercioCFDI33 and then set its conceptos array before any line item can
        ''' serialize.
        ''' </summary>
        Private conceptosField As ConceptosComercioCFDI33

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

        Public Property ReceptorComercioExterior() As ReceptorComercioExterior33
            Get
                Return Me.receptorComercioExteriorField
            End Get
            Set
                Me.receptorComercioExteriorField = value
            End Set
        End Property

        Public Property Conceptos() As ConceptosComercioCFDI33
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
        ''' Lowercase like ConceptosComercioCFDI33.conceptos, so the element is named propietario.
        ''' Changing the case of this property would change the element name too.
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
    ''' Header data for a comercio exterior request. It mixes strings, a Date, doubles and integers;
    ''' the value-type members are always serialized, even when never assigned, while each string is
    ''' left out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class DatosComercioExteriorCFDI

        Private tipodeComprobanteField As String

        Private formadePagoField As String

        Private metododePagoField As String

        Private serieField As String

        Private folioField As String

        Private folioFiscalOriginalField As String

        ''' <summary>
        ''' If never set, this holds Date.MinValue and is written as 0001-01-01T00:00:00. Value
        ''' types cannot be omitted, so an unset date is still sent.
        ''' </summary>
        Private fechaField As Date

        Private subtotalField As Double

        Private totalField As Double

        Private descuentoField As Double

        Private monedaField As String

        ''' <summary>
        ''' Stored independently of TipoCambioUSD and the totals, and nothing here converts Subtotal
        ''' or Total with it.
        ''' </summary>
        Private tipoCambioField As Double

        Private condicionesDePagoField As String

        Private lugarDeExpedicionField As String

        Private cuentaField As String

        Private datosAdicionalesField As String

        Private mensajePDFField As String

        Private motivoTrasladoField As String

        Private tipoOperacionField As String

        Private claveDePedimentoField As String

        ''' <summary>
        ''' An Integer, so an unset value is sent as 0 and cannot be told apart from an explicit 0.
        ''' </summary>
        Private certificadoOrigenField As Integer

        Private numCertificadoOrigenField As String

        Private numeroExportacionConfiableField As String

        Private incotermField As String

        ''' <summary>
        ''' Also an Integer defaulting to 0 and always emitted, whatever the other header fields
        ''' say.
        ''' </summary>
        Private subDivisionField As Integer

        Private observacionesField As String

        Private tipoCambioUSDField As Double

        ''' <summary>
        ''' Nothing here derives this from Total and TipoCambioUSD. With Total 2000 and
        ''' TipoCambioUSD 20, TotalUSD still reads 0 until it is assigned.
        ''' </summary>
        Private totalUSDField As Double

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

        ''' <summary>
        ''' XmlSerializer writes this as an xs:dateTime. A value of Utc kind gains a trailing Z, a
        ''' Local one gains the local offset, and an Unspecified one has no zone suffix.
        ''' </summary>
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
    ''' Same shape as CFDIComercioExteriorResponse33: a returned document string, CodigoError, error
    ''' text, and a success flag that defaults to False when missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CFDIComercioExteriorResponse

        Private xMLComercioExteriorField As String

        Private codigoErrorField As String

        Private errorComercioExteriorField As String

        Private comercioExteriorCorrectoField As Boolean

        Public Property XMLComercioExterior() As String
            Get
                Return Me.xMLComercioExteriorField
            End Get
            Set
                Me.xMLComercioExteriorField = value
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

        Public Property ErrorComercioExterior() As String
            Get
                Return Me.errorComercioExteriorField
            End Get
            Set
                Me.errorComercioExteriorField = value
            End Set
        End Property

        Public Property ComercioExteriorCorrecto() As Boolean
            Get
                Return Me.comercioExteriorCorrectoField
            End Get
            Set
                Me.comercioExteriorCorrectoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A simpler line item than ConceptoComercioCFDI33. It has Precio instead of ValorImporte and
    ''' no ClaveUnidad, ClaveProdServ, Descuento or tax arrays, so taxes cannot be attached per line
    ''' through this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConceptoComercioCFDI

        Private cantidadField As Double

        Private unidadField As String

        Private descripcionField As String

        ''' <summary>
        ''' Independent of Importe and Cantidad; the class never multiplies them, so the caller must
        ''' keep the three consistent.
        ''' </summary>
        Private precioField As Double

        Private datosAdicionalesField As String

        Private importeField As Double

        Private noIdentificacionField As String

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
    ''' The wrapper counterpart of ConceptosComercioCFDI33 for the simpler line item, adding the
    ''' same single level of nesting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ConceptosComercioCFDI

        Private conceptosField() As ConceptoComercioCFDI

        ''' <summary>
        ''' The element is named conceptos in lowercase, and each child is written as
        ''' ConceptoComercioCFDI. A Nothing array drops the element entirely.
        ''' </summary>
        Public Property conceptos() As ConceptoComercioCFDI()
            Get
                Return Me.conceptosField
            End Get
            Set
                Me.conceptosField = value
            End Set
        End Property
    End Class
End Namespace
