' Models a payment complement as a tree of plain objects for XmlSerializer. ComplementoPagos holds
' an array of PagoCP, and each PagoCP carries its own arrays of related documents and taxes. None
' of the members has logic, and each class is marked for both XML and binary serialization, with
' its XML type in one shared namespace. Callers build the tree from the top down and hand the root
' to a serializer; an array left as Nothing produces no element.
Imports System.Xml.Serialization


Namespace mx.com.talverio.demo
    <System.SerializableAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class ComplementoPagos

        ''' <summary>
        ''' Kept by reference: the getter returns this same array, so changing an item after
        ''' assignment changes what is serialized.
        ''' </summary>
        Private cFDIPagosField() As PagoCP

        Public Property CFDIPagos() As PagoCP()
            Get
                Return Me.cFDIPagosField
            End Get
            Set(ByVal value As PagoCP())
                Me.cFDIPagosField = value
            End Set
        End Property

    End Class

    <System.SerializableAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class PagoCP

        ''' <summary>
        ''' Date and Double properties are value types, so the serializer always writes them; an
        ''' unset Monto therefore appears as 0 rather than being left out.
        ''' </summary>
        Public Property FechaPago As Date
        Public Property FormaDePagoP As String
        Public Property MonedaP As String
        Public Property TipoCambioP As Double
        Public Property Monto As Double
        Public Property NumOperacion As String
        Public Property RfcEmisorCtaOrd As String
        Public Property NomBancoOrdExt As String
        Public Property CtaOrdenante As String
        Public Property RfcEmisorCtaBen As String
        Public Property CtaBeneficiario As String
        Public Property TipoCadPago As String
        Public Property CertPago As String
        Public Property CadPago As String
        Public Property SelloPago As String
        Public Property DoctoRelacionado() As DoctoRelacionadoCP()
        Public Property Impuestos() As ImpuestosCP()

    End Class

    <System.SerializableAttribute(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")> _
    Public Class DoctoRelacionadoCP

        Public Property IdDocumento As String
        Public Property Serie As String
        Public Property Folio As String
        Public Property MonedaDR As String
        Public Property TipoCambioDR As Double
        Public Property MetodoDePagoDR As String
        ''' <summary>
        ''' Stored as an Integer, so an instance created without a value reads back as 0, never
        ''' Nothing.
        ''' </summary>
        Public Property NumParcialidad As Integer
        Public Property ImpSaldoAnt As Double
        Public Property ImpPagado As Double
        Public Property ImpSaldoInsoluto As Double

    End Class

End Namespace
