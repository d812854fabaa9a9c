' Defines plain data classes that XmlSerializer writes into, and reads back from, the XML bodies
' of SOAP web service calls: requests with credentials and document data, and responses with a
' result flag, an error code, an error text and sometimes an XML or acknowledgement string. Each
' class only keeps values in private fields behind read/write properties. Nothing here validates,
' computes or cross-checks anything, so totals, taxes and identifiers reach the wire exactly as
' the caller set them. Property and class names become element and type names in the namespace
' given by each XmlType attribute, so renaming a member changes the message. Option Strict Off
' lets this file convert types implicitly and bind late.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace mx.com.talverio.cfd
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ImpuestosCP
        
        ''' <summary>
        ''' Groups withheld and transferred tax lines with two totals. The totals are separate
        ''' fields and are never summed from the arrays here, so a caller who adds a RetencionesCP
        ''' entry must update TotalImpuestosRetenidos too. Like every class in this namespace, it is
        ''' marked Serializable, the debugger steps over its accessors, and the designer opens it as
        ''' code.
        ''' </summary>
        Private retencionesField() As RetencionesCP
        
        Private trasladosField() As TrasladosCP
        
        Private totalImpuestosRetenidosField As Double
        
        Private totalImpuestosTrasladadosField As Double
        
        ''' <summary>
        ''' Written as a Retenciones wrapper element whose items are named RetencionesCP after the
        ''' item type, because no XmlArrayItem attribute renames them. Nothing omits the element,
        ''' while an empty array writes an empty wrapper. The getter returns the stored array
        ''' itself, so editing an element through it edits this object.
        ''' </summary>
        Public Property Retenciones() As RetencionesCP()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same array rules as Retenciones, with items named TrasladosCP.
        ''' </summary>
        Public Property Traslados() As TrasladosCP()
            Get
                Return Me.trasladosField
            End Get
            Set
                Me.trasladosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Value-type members are always serialized, so a total that was never set is sent as 0
        ''' rather than left out.
        ''' </summary>
        Public Property TotalImpuestosRetenidos() As Double
            Get
                Return Me.totalImpuestosRetenidosField
            End Get
            Set
                Me.totalImpuestosRetenidosField = value
            End Set
        End Property
        
        Public Property TotalImpuestosTrasladados() As Double
            Get
                Return Me.totalImpuestosTrasladadosField
            End Get
            Set
                Me.totalImpuestosTrasladadosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RetencionesCP
        
        ''' <summary>
        ''' One withheld-tax line: a tax identifier kept as text and an amount. Impuesto is sent
        ''' verbatim, so any exact code or leading zeros the service needs must already be in the
        ''' string.
        ''' </summary>
        Private impuestoField As String
        
        Private importeField As Double
        
        Public Property Impuesto() As String
            Get
                Return Me.impuestoField
            End Get
            Set
                Me.impuestoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With Option Strict Off, assigning a String here compiles and is converted at run time;
        ''' text that is not a number raises InvalidCastException at the assignment, not at
        ''' serialization.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class TrasladosCP
        
        ''' <summary>
        ''' One transferred-tax line. Unlike ImpuestoTrasladado33, TasaOCuota here is a String, so
        ''' the rate travels exactly as typed. For example, "0.160000" keeps its six decimals,
        ''' whereas a Double rate would be reformatted by the serializer.
        ''' </summary>
        Private impuestoField As String
        
        Private tipoFactorField As String
        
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
        
        ''' <summary>
        ''' The text is not parsed or checked, so a malformed rate is sent unchanged and any
        ''' rejection comes from the service.
        ''' </summary>
        Public Property TasaOCuota() As String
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Timbradov33CancelacionResponse
        
        ''' <summary>
        ''' Result of a cancellation call as read back from the response. If the service omits
        ''' CancelacionCorrecta, the deserializer leaves it at its default False, so a missing flag
        ''' looks the same as a failed cancellation. Each string stays Nothing when its element is
        ''' absent.
        ''' </summary>
        Private acuseCancelacionField As String
        
        Private codigoErrorField As String
        
        Private errorCancelacionField As String
        
        Private cancelacionCorrectaField As Boolean
        
        ''' <summary>
        ''' When read from a response, any escaped markup inside the element arrives unescaped, so
        ''' this string can hold XML text ready to parse.
        ''' </summary>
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
        ''' A Boolean element is read from the literal values true, false, 1 or 0; any other text
        ''' makes deserialization of the whole response fail.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Timbradov33CancelacionRequest
        
        ''' <summary>
        ''' Input for a cancellation: an account name, its password and a document identifier, each
        ''' a plain string sent as a child element. A member left Nothing is left out of the message
        ''' rather than sent empty.
        ''' </summary>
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
        ''' The element is named UUID after the property, not after the private field uUIDField,
        ''' because XmlSerializer reads public properties, not private fields.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CFDITimbradoPlusReponse
        
        ''' <summary>
        ''' The class name, spelled as it stands, is the XML type name in the XmlType namespace, so
        ''' changing the spelling changes the type name the serializer produces and expects. Like
        ''' the other responses, a missing CFDICorrecto element deserializes as False.
        ''' </summary>
        Private xMLCFDIPlusField As String
        
        Private codigoErrorField As String
        
        Private errorCFDIField As String
        
        Private cFDICorrectoField As Boolean
        
        ''' <summary>
        ''' Holds a whole XML document as text. On the wire its markup is escaped, and after
        ''' deserialization it is plain markup again.
        ''' </summary>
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
        
        Public Property CFDICorrecto() As Boolean
            Get
                Return Me.cFDICorrectoField
            End Get
            Set
                Me.cFDICorrectoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CFDITimbradoPlusRequest
        
        ''' <summary>
        ''' Request that nests related documents, general data, issuer, receiver and concept
        ''' objects, plus an addenda string and credentials. Each nested object is written as an
        ''' element named after its property (CFDIRelacionTP, DatosCFDITP and so on), not after its
        ''' type, and any left Nothing is omitted.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private cFDIRelacionTPField As CFDISRelacionados
        
        Private datosCFDITPField As DatosCFDITimbradoPlus
        
        Private emisorCFDITPField As EmisorCFDITimbradoPlus
        
        Private receptorCFDITPField As ReceptorCFDITimbradoPlus
        
        Private conceptosCFDITPField As ConceptosTimbradoPlus
        
        ''' <summary>
        ''' Addenda is a String, so any XML placed in it is escaped as text (a less-than sign
        ''' becomes an entity) rather than embedded as child elements.
        ''' </summary>
        Private addendaField As String
        
        ''' <summary>
        ''' Each request class has its own Usuario and Contrasena pair, and nothing shares them
        ''' between requests, so every request object must be given both before it is sent.
        ''' </summary>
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
        
        Public Property Addenda() As String
            Get
                Return Me.addendaField
            End Get
            Set
                Me.addendaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CambiaEstatus33Response
        
        ''' <summary>
        ''' Outcome of a status change: a flag, an error code and an error text, with no document
        ''' payload. As with the other responses, an absent CambioCorrecto deserializes as False.
        ''' </summary>
        Private codigoErrorField As String
        
        Private errorCambioEstatusField As String
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class EstatusFactura
        
        ''' <summary>
        ''' Wraps the single Pagada flag so that it travels as the nested Estatus element of
        ''' CambiaEstatus33Request. Once the wrapper is set, Pagada is always written, as true or
        ''' false.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CambiaEstatus33Request
        
        ''' <summary>
        ''' Carries credentials, the document identifier and the new status, each as its own
        ''' element.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private uUIDField As String
        
        ''' <summary>
        ''' If Estatus is left Nothing, the whole element disappears from the request and Pagada is
        ''' not sent at all, which differs from sending false.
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
        
        Public Property Estatus() As EstatusFactura
            Get
                Return Me.estatusField
            End Get
            Set
                Me.estatusField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CFDIComercioExteriorResponse33
        
        ''' <summary>
        ''' Same four members as CFDIComercioExteriorResponse, but a separate type with no shared
        ''' base class, so code that handles one cannot take the other without copying members.
        ''' </summary>
        Private xMLComercioExteriorField As String
        
        Private codigoErrorField As String
        
        Private errorComercioExteriorField As String
        
        ''' <summary>
        ''' A missing ComercioExteriorCorrecto element leaves this False, the same as an explicit
        ''' failure.
        ''' </summary>
        Private comercioExteriorCorrectoField As Boolean
        
        ''' <summary>
        ''' Holds XML as a string. The deserializer unescapes it, so the caller gets markup text
        ''' ready for parsing.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ImpuestoRetenido33
        
        ''' <summary>
        ''' A withheld tax attached to one concept. Base, TasaOCuota and Importe are independent
        ''' Doubles, and nothing here derives one from the others, so Base 1000, TasaOCuota 0.1 and
        ''' Importe 0 would be sent unchanged.
        ''' </summary>
        Private baseField As Double
        
        Private impuestoField As String
        
        Private tipoFactorField As String
        
        Private tasaOCuotaField As Double
        
        Private importeField As Double
        
        ''' <summary>
        ''' The brackets only escape the identifier; the element is still named Base.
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
        ''' The serializer writes Doubles with invariant formatting, so 0.16 goes out as 0.16 with a
        ''' dot even on a machine whose culture uses a decimal comma.
        ''' </summary>
        Public Property TasaOCuota() As Double
            Get
                Return Me.tasaOCuotaField
            End Get
            Set
                Me.tasaOCuotaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written, so an unset amount is sent as 0.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ImpuestoTrasladado33
        
        ''' <summary>
        ''' Transferred-tax counterpart of ImpuestoRetenido33, with the same five members and the
        ''' same lack of cross-checks. A concept carries an array of these in its Traslados
        ''' property.
        ''' </summary>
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
        
        ''' <summary>
        ''' A Double, unlike the String rate of TrasladosCP, so trailing zeros are dropped: 0.160000
        ''' is written as 0.16.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ConceptoComercioCFDI33
        
        ''' <summary>
        ''' One line item of a foreign-trade request, with catalogue keys, quantity, unit,
        ''' description, amounts, an identifier and its own tax arrays. Cantidad, ValorImporte,
        ''' Descuento and Importe are four independent Doubles, and none is computed here, so
        ''' Cantidad 3, ValorImporte 50 and Importe 0 would be sent exactly like that.
        ''' </summary>
        Private claveUnidadField As String
        
        Private claveProdServField As String
        
        Private cantidadField As Double
        
        Private unidadField As String
        
        Private descripcionField As String
        
        Private valorImporteField As Double
        
        Private descuentoField As Double
        
        ''' <summary>
        ''' Free text sent verbatim, and left out when Nothing.
        ''' </summary>
        Private datosAdicionalesField As String
        
        Private importeField As Double
        
        Private noIdentificacionField As String
        
        ''' <summary>
        ''' Traslados and Retenciones nest tax objects per concept. They are written as wrapper
        ''' elements with ImpuestoTrasladado33 and ImpuestoRetenido33 items, and a concept without
        ''' withholdings can leave Retenciones Nothing to omit the element.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ConceptosComercioCFDI33
        
        ''' <summary>
        ''' Wrapper that holds the concept array, so the request's Conceptos element contains a
        ''' conceptos element, which in turn contains ConceptoComercioCFDI33 items.
        ''' </summary>
        Private conceptosField() As ConceptoComercioCFDI33
        
        ''' <summary>
        ''' The lowercase property name is the element name. XML names are case-sensitive, so
        ''' renaming this to Conceptos would change the message.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ReceptorComercioExterior33
        
        ''' <summary>
        ''' Receiver data for a foreign-trade request: tax identity, three e-mail slots, two
        ''' contacts, two phones, a postal address and foreign tax registration fields. Every member
        ''' is a String sent verbatim, so codes keep their exact characters, and unset members are
        ''' omitted rather than sent empty.
        ''' </summary>
        Private usoCFDIField As String
        
        Private noClienteField As String
        
        Private rFCField As String
        
        Private razonSocialField As String
        
        ''' <summary>
        ''' Email, Email2 and Email3 are three separate elements, not a list, so a fourth address
        ''' needs a new member.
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
        ''' CP is text, not a number, so a value such as 01000 keeps its leading zero.
        ''' </summary>
        Private cpField As String
        
        Private estadoField As String
        
        Private paisField As String
        
        ''' <summary>
        ''' NumRegIdTrib and ResidenciaFiscal are ordinary optional strings here. Nothing requires
        ''' them together or checks them against Pais.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CFDIComercioExteriorRequest33
        
        ''' <summary>
        ''' Top-level foreign-trade request. It combines credentials with header data, the receiver,
        ''' the concept wrapper, taxes, owner, recipient and goods sections, and each section left
        ''' Nothing is dropped from the message. Nothing checks that concept amounts agree with the
        ''' subtotal or total in DatosComercioExterior.
        ''' </summary>
        Private usuarioField As String
        
        Private contrasenaField As String
        
        Private datosComercioExteriorField As DatosComercioExteriorCFDI
        
        Private receptorComercioExteriorField As ReceptorComercioExterior33
        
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
        ''' Lowercase, so the element is named propietario; capitalising the property would rename
        ''' the element.
        ''' </summary>
        Public Property propietario() As PropietarioComercioExterior
            Get
                Return Me.propietarioField
            End Get
            Set
                Me.propietarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property is singular but its type, DestinatariosComercioExterior, is what the
        ''' serializer writes under the Destinatario element.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class DatosComercioExteriorCFDI
        
        ''' <summary>
        ''' Header data of a foreign-trade document: type, payment form and method, series and
        ''' folio, date, amounts, currency, exchange rates and export fields. Strings are omitted
        ''' when Nothing, but the Date, Double and Integer members are always written, so an
        ''' untouched instance still sends Fecha at Date.MinValue and every amount, rate and integer
        ''' as 0.
        ''' </summary>
        Private tipodeComprobanteField As String
        
        Private formadePagoField As String
        
        Private metododePagoField As String
        
        Private serieField As String
        
        Private folioField As String
        
        Private folioFiscalOriginalField As String
        
        ''' <summary>
        ''' Written as an xs:dateTime. A value of unspecified kind goes without a zone offset, while
        ''' a local or UTC value gets one, so the Kind of the Date assigned here changes the text
        ''' sent.
        ''' </summary>
        Private fechaField As Date
        
        Private subtotalField As Double
        
        Private totalField As Double
        
        Private descuentoField As Double
        
        Private monedaField As String
        
        ''' <summary>
        ''' TipoCambio and TipoCambioUSD are separate rates; neither is used to compute anything in
        ''' this class.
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
        ''' CertificadoOrigen is an Integer, so it goes out as a number, 0 when unset, and is not
        ''' linked to the NumCertificadoOrigen string.
        ''' </summary>
        Private certificadoOrigenField As Integer
        
        Private numCertificadoOrigenField As String
        
        Private numeroExportacionConfiableField As String
        
        Private incotermField As String
        
        ''' <summary>
        ''' Sent as an integer element, 0 when unset.
        ''' </summary>
        Private subDivisionField As Integer
        
        Private observacionesField As String
        
        Private tipoCambioUSDField As Double
        
        ''' <summary>
        ''' TotalUSD is not derived from Total and TipoCambioUSD, so Total 2000 with TipoCambioUSD
        ''' 20 still sends TotalUSD 0 unless the caller sets it.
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
        ''' With Option Strict Off, a String assigned here is converted using the current culture at
        ''' run time, so the same text can give different dates on differently configured machines.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class CFDIComercioExteriorResponse
        
        ''' <summary>
        ''' Foreign-trade response type without the 33 suffix. Its shape is identical to
        ''' CFDIComercioExteriorResponse33, and the two are not interchangeable.
        ''' </summary>
        Private xMLComercioExteriorField As String
        
        Private codigoErrorField As String
        
        Private errorComercioExteriorField As String
        
        ''' <summary>
        ''' Defaults to False when the element is missing from the response.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ConceptoComercioCFDI
        
        ''' <summary>
        ''' Simpler concept line, with Precio in place of ValorImporte and no catalogue keys,
        ''' discount or tax arrays. Cantidad, Precio and Importe are independent, so Cantidad 2 and
        ''' Precio 10 with Importe left at 0 are sent as they are.
        ''' </summary>
        Private cantidadField As Double
        
        Private unidadField As String
        
        Private descripcionField As String
        
        Private precioField As Double
        
        Private datosAdicionalesField As String
        
        Private importeField As Double
        
        ''' <summary>
        ''' Sent verbatim, and left out when Nothing.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ConceptosComercioCFDI
        
        ''' <summary>
        ''' Wraps ConceptoComercioCFDI items. Its lowercase conceptos property fixes the element
        ''' name, as in ConceptosComercioCFDI33, and a Nothing array omits the element.
        ''' </summary>
        Private conceptosField() As ConceptoComercioCFDI
        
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
