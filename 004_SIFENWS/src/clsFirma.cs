/*
 * Signs SIFEN XML with an XML-DSig enveloped signature, using RSA-SHA256 with a SHA-256 digest.
 * The signing key comes from an X509 certificate whose private key must be exportable. FirmaXml
 * stamps dFecFirma first and then signs the first DE element by its Id. FirmaCanc signs the first
 * rEve element of an event and leaves its date alone. Both methods append the Signature as the
 * last child of the root element. SignedXmlWithId adds a document-wide search for an Id attribute
 * when the base lookup finds nothing, so each "#Id" reference can be resolved.
 */
using System;
using System.IO;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;
using System.Xml;


namespace SIFENWS
{
    /// <summary>
    /// Holds only static signing helpers, so the constructor keeps no state.
    /// </summary>
    public class clsFirma
    {
        public clsFirma()
        {
            
        }


        /// <summary>
        /// Stamps dFecFirma, then signs the DE element whose Id is referenced. On any failure the
        /// exception is logged and rethrown to the caller.
        /// </summary>
        public static XmlDocument FirmaXml(XmlDocument xmlDoc, X509Certificate2 cert, string cDateCustom)
        {
            Logger.Info("Iniciando método FirmaXml.");
            // These four URIs select the signature, digest, enveloped-transform and
            // canonicalization algorithms. FirmaCanc declares the same set, so a change here must
            // be repeated there to keep both signatures alike.
            string signedXmlRsa = "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256";
            string DigestMethod = "http://www.w3.org/2001/04/xmlenc#sha256";
            string XmlDsigEnvelopedSignatureTransformUrl = "http://www.w3.org/2000/09/xmldsig#enveloped-signature";
            string XmlDsigExcC14NTransformUrl = "http://www.w3.org/2001/10/xml-exc-c14n#";


            string vDataEnvio = "";
            try
            {
                Logger.Info("Validando parâmetros de entrada em FirmaXml.");
                // The argument checks sit inside the try, so a null document or certificate is
                // logged by the catch below before the caller receives the ArgumentException.
                if (xmlDoc == null)
                    throw new ArgumentException("xmlDoc");
                if (cert == null)
                    throw new ArgumentException("Cert");

                // Serializando o XML
                Logger.Info("Parâmetros válidos. Iniciando a serialização do xmlDoc.");
                using (StringWriter stringWriter = new StringWriter())
                {
                    xmlDoc.Save(stringWriter);
                    string filecliente = stringWriter.ToString();
                }

                // Recuperando o Id do XML para assinar
                Logger.Info("Recuperando referência do XML para assinatura.");
                // Reads the Id attribute of the first DE element. If no DE exists it returns "",
                // and the reference URI built from it becomes just "#".
                vDataEnvio = clsXml.getIdXml(xmlDoc);

                // Preparando informações de chave RSA
                var key = cert.PrivateKey.ToXmlString(true);
                // The private key is exported as XML, which needs an exportable key such as
                // GetCertificado loads. It is then imported into provider type 24, the RSA-AES
                // provider that can sign with SHA-256. PersistKeyInCsp false keeps the key out of
                // a stored key container.
                var rsa = new RSACryptoServiceProvider(new CspParameters(24))
                {
                    PersistKeyInCsp = false
                };
                rsa.FromXmlString(key);

                // Definindo a data de assinatura do documento
                string xdDate = clsSifen.validateDate(cDateCustom);
                // dFecFirma must be written before ComputeSignature, because the digest covers the
                // referenced DE content. Changing it afterwards would invalidate the signature.
                // setValor overwrites every dFecFirma in the SIFEN namespace, using cDateCustom
                // verbatim or the current local time.
                xmlDoc = clsXml.setValor(xmlDoc, "de", "http://ekuatia.set.gov.py/sifen/xsd", "dFecFirma", xdDate);

                // Configuração da assinatura
                Logger.Info("Configurando assinatura digital.");
                // SignedXmlWithId is used so that the "#Id" reference can resolve through its
                // fallback search when the base lookup returns null.
                var SignedXml = new SignedXmlWithId(xmlDoc)
                {
                    SigningKey = rsa,
                    SignedInfo = { SignatureMethod = signedXmlRsa }
                };

                // Referência para o XML
                var reference = new Reference
                {
                    Uri = "#" + vDataEnvio,
                    DigestMethod = DigestMethod
                };

                // Transformações de segurança
                var transformEnveloped = new XmlDsigEnvelopedSignatureTransform(true)
                {
                    Algorithm = XmlDsigEnvelopedSignatureTransformUrl
                };
                // Transforms run in the order they are added: the enveloped transform first drops
                // Signature elements from the referenced content, then exclusive canonicalization
                // fixes the bytes that get digested.
                reference.AddTransform(transformEnveloped);

                var transformC14n = new XmlDsigExcC14NTransform
                {
                    Algorithm = XmlDsigExcC14NTransformUrl
                };
                reference.AddTransform(transformC14n);

                SignedXml.AddReference(reference);

                // Informações do certificado
                Logger.Info("Incluindo informações do certificado na assinatura.");
                // The KeyInfo carries the signer certificate as X509Data, so a verifier can take
                // the public key from the message itself.
                var keyInfo = new KeyInfo();
                keyInfo.AddClause(new KeyInfoX509Data(cert));
                SignedXml.KeyInfo = keyInfo;

                // Calculando a assinatura
                Logger.Info("Computando a assinatura digital.");
                SignedXml.ComputeSignature();
                var xmlDigitalSignature = SignedXml.GetXml();
                // GetXml returns an element that belongs to another document, so it is imported
                // into xmlDoc before being appended as the root's last child.
                xmlDoc.DocumentElement.AppendChild(xmlDoc.ImportNode(xmlDigitalSignature, true));
                Logger.Info("Assinatura Realizada");
            }
            catch (Exception ex)
            {
                Logger.Info("Falha ao realizar a assinatura no método FirmaXml: " + ex.Message);
                Console.WriteLine("No fue posible realizar la firma.", ex.Message);                
                // The bare throw passes the original exception and its stack trace on to the
                // caller after logging.
                throw;
            }
            Logger.Info("Método FirmaXml finalizado.");
            // The same instance that was passed in is returned; setValor and AppendChild both
            // changed it in place.
            return xmlDoc;
        }

        /// <summary>
        /// Same signing as FirmaXml, but for an event: it references the rEve Id and does not touch
        /// dFecFirma, which the caller already wrote. Failures are logged and rethrown to the
        /// caller.
        /// </summary>
        public static XmlDocument FirmaCanc(XmlDocument xmlDoc, X509Certificate2 cert)
        {
            Logger.Info("Iniciando método FirmaCanc.");
            string signedXmlRsa = "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256";
            string DigestMethod = "http://www.w3.org/2001/04/xmlenc#sha256";
            string XmlDsigEnvelopedSignatureTransformUrl = "http://www.w3.org/2000/09/xmldsig#enveloped-signature";
            string XmlDsigExcC14NTransformUrl = "http://www.w3.org/2001/10/xml-exc-c14n#";


            string vDataEnvio = "";
            try
            {
                Logger.Info("Validando parâmetros de entrada em FirmaCanc.");
                if (xmlDoc == null)
                    throw new ArgumentException("xmlDoc");
                if (cert == null)
                    throw new ArgumentException("Cert");
                // References the Id of the first rEve element. The caller builds that element with
                // dFecFirma already filled in, so no date is set here.
                vDataEnvio = clsXml.getIdrEve(xmlDoc);

                var key = cert.PrivateKey.ToXmlString(true);
                var rsa = new RSACryptoServiceProvider(new CspParameters(24))
                {
                    PersistKeyInCsp = false
                };
                rsa.FromXmlString(key);

                var SignedXml = new SignedXmlWithId(xmlDoc)
                {
                    SigningKey = rsa,
                    SignedInfo = { SignatureMethod = signedXmlRsa }
                };
                var reference = new Reference
                {
                    Uri = "#" + vDataEnvio,
                    DigestMethod = DigestMethod
                };

                var transformEnveloped = new XmlDsigEnvelopedSignatureTransform(true) // #enveloped-signature
                {
                    Algorithm = XmlDsigEnvelopedSignatureTransformUrl
                };
                reference.AddTransform(transformEnveloped);

                var transformC14n = new XmlDsigExcC14NTransform
                {
                    Algorithm = XmlDsigExcC14NTransformUrl
                };
                reference.AddTransform(transformC14n);

                SignedXml.AddReference(reference);

                var keyInfo = new KeyInfo();
                keyInfo.AddClause(new KeyInfoX509Data(cert));
                SignedXml.KeyInfo = keyInfo;

                SignedXml.ComputeSignature();
                var xmlDigitalSignature = SignedXml.GetXml();
                // As in FirmaXml, the signature is appended to the root, here rGesEve, outside the
                // signed rEve element.
                xmlDoc.DocumentElement.AppendChild(xmlDoc.ImportNode(xmlDigitalSignature, true));

                Logger.Info("Assinatura realizada com sucesso em FirmaCanc.");
            }
            catch (Exception ex)
            {
                Logger.Info("Falha ao realizar a assinatura no método FirmaCanc: " + ex.Message);
                Console.WriteLine("No fue posible realizar la firma.", ex.Message);
                throw;
            }
            Logger.Info("Método FirmaCanc finalizado.");
            return xmlDoc;
        }

    }

    /// <summary>
    /// A SignedXml whose element lookup also accepts any element carrying an attribute named
    /// exactly Id.
    /// </summary>
    public class SignedXmlWithId : SignedXml
    {
        public SignedXmlWithId(XmlDocument xml) : base(xml) {
            
        }
        public SignedXmlWithId(XmlElement xmlElement) : base(xmlElement) {
            
        }
        public override XmlElement GetIdElement(XmlDocument doc, string id)
        {
            var elem = base.GetIdElement(doc, id);
            if (elem == null)
                elem = doc.SelectSingleNode("//*[@Id='" + id + "']") as XmlElement;
            return elem;
        }
    }
}
