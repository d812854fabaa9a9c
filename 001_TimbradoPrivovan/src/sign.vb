' Signs an XML string with a certificate's private key as an enveloped XML-DSig signature over the
' whole document, adds the certificate plus its issuer and serial number to KeyInfo, and returns
' the signed text.
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.Web.Services.Protocols
Imports System.Web.Services

Public Class Sign
    Public Shared Function signatureXmlP(ByVal xml As String, ByVal certificado As X509Certificate2) As String
        Dim xtDoc As New XmlDocument()

        ' Insignificant whitespace is dropped on load, so the returned text may be laid out
        ' differently from the input.
        xtDoc.PreserveWhitespace = False

        xtDoc.LoadXml(xml)


        Dim signedXml As New Security.Cryptography.Xml.SignedXml(xtDoc)

        signedXml.SigningKey = certificado.PrivateKey
        Dim keyinfo As New Security.Cryptography.Xml.KeyInfo()
        Dim data As New Security.Cryptography.Xml.KeyInfoX509Data(certificado)

        data.AddIssuerSerial(certificado.Issuer, certificado.GetSerialNumberString())

        keyinfo.AddClause(data)
        signedXml.KeyInfo = keyinfo


        Dim reference As New Security.Cryptography.Xml.Reference
        ' An empty Uri refers to the whole document; the enveloped transform leaves the appended
        ' Signature element out of its own digest.
        reference.Uri = ""
        Dim env As New Security.Cryptography.Xml.XmlDsigEnvelopedSignatureTransform
        reference.AddTransform(env)

        signedXml.AddReference(reference)

        signedXml.ComputeSignature()

        Dim xmlDigitalSignature As XmlElement
        xmlDigitalSignature = signedXml.GetXml()

        xtDoc.DocumentElement.AppendChild(xtDoc.ImportNode(xmlDigitalSignature, True))

        Return xtDoc.OuterXml
    End Function

End Class
