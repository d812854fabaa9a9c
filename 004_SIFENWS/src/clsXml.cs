/*
 * XML utilities shared by the signing and sending code: loading, indenting, Id lookup, value
 * reading and writing, certificate loading and QR generation. Values are found by tag name with
 * GetElementsByTagName, and only the first match is used. setValor, by contrast, writes to every
 * match through a namespaced XPath. AddQRCod reads the signature's DigestValue, so it works only
 * on a document that has already been signed.
 */
using System;
using System.IO;
using System.Linq;
using System.Net.Security;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Text;
using System.Xml;
using System.Xml.XPath;

namespace SIFENWS
{
    public class clsXml
    {
        /// <summary>
        /// PreserveWhitespace keeps the file's whitespace, so the content is not altered before it
        /// is signed.
        /// </summary>
        public static XmlDocument documentoXml(string cFilePath)
        {
            XmlDocument xmlDoc = new XmlDocument();
            xmlDoc.PreserveWhitespace = true;            
            xmlDoc.Load(cFilePath);

            return xmlDoc;
        }

        /// <summary>
        /// Returns "" when there is no DE element. A DE without an Id attribute makes the Value
        /// access throw a NullReferenceException.
        /// </summary>
        public static string getIdXml(XmlDocument xmlDoc)
        {
            string cId = "";

            XmlNodeList nodelist = xmlDoc.GetElementsByTagName("DE");
            if (nodelist.Count > 0)
                cId = nodelist[0].Attributes["Id"].Value;

            return cId;
        }

        /// <summary>
        /// Returns a new document holding a copy of the first DE element, or an empty document when
        /// none exists.
        /// </summary>
        public static XmlDocument getDE(XmlDocument xmlDoc)
        {
            XmlNodeList nodelist = xmlDoc.GetElementsByTagName("DE");
            string cXml = "";
            XmlDocument xmlRetorn = new XmlDocument();

            if (nodelist.Count > 0)
            {
                cXml = nodelist[0].OuterXml;
                xmlRetorn.LoadXml(cXml);
            }

            return xmlRetorn;
        }

        /// <summary>
        /// Writes the document indented into a UTF-16 memory stream and reads it back as a string;
        /// callers reload that string to reformat a document.
        /// </summary>
        public static string formatoXml(XmlDocument xmlx)
        {
            MemoryStream ms = new MemoryStream();
            XmlTextWriter tw = new XmlTextWriter(ms, System.Text.Encoding.Unicode);
            tw.Formatting = Formatting.Indented;


            xmlx.WriteContentTo(tw);
            tw.Flush();
            ms.Flush();


            //Go back to the beginning of the memory stream

            ms.Position = 0;
            // The stream is rewound to position 0 before this read; without that, ReadToEnd would
            // start at the end and return an empty string.
            String sXmldocument;
            StreamReader sr = new StreamReader(ms);

            sXmldocument = sr.ReadToEnd();


            ms.Close();
            tw.Close();

            return sXmldocument;
        }

        /// <summary>
        /// Returns null instead of throwing on a wrong password or unreadable file, so FirmaXml
        /// will reject a missing certificate with an ArgumentException.
        /// </summary>
        public static X509Certificate2 GetCertificado(string cFile, string cPass)
        {
            X509Certificate2 cert;

            try
            {
                Logger.Info("GetCertificado OK");
                // Exportable is required because FirmaXml exports the private key with
                // ToXmlString(true).
                cert = new X509Certificate2(cFile, cPass, X509KeyStorageFlags.Exportable);
                return cert;
            }
            catch (Exception ex)
            {
                Logger.Info("Erro GetCertificado: " + ex.Message);
                Console.WriteLine(ex.Message);
                return null;
            }
        }

        /// <summary>
        /// Builds the dCarQR URL from values of the signed document and appends it inside a new
        /// gCamFuFD element at the end of the root. cAmbiente "P" selects the production query
        /// page; any other value selects the test page.
        /// </summary>
        public static XmlDocument AddQRCod(XmlDocument xmlDoc, string cAmbiente, string cIdCSC, string cCSC)

        {
            string cNameSpace;
            string cUrlQR = "";
            string cStringQR = "";
            string cTemp = "";
            string xmlTemp = "";
            XmlElement gCamFuFD;

            // The first child node must be the root element and must carry an xmlns attribute; a
            // leading XML declaration has no attributes and makes this throw.
            cNameSpace = xmlDoc.ChildNodes[0].Attributes["xmlns"].Value;

            gCamFuFD = xmlDoc.CreateElement("gCamFuFD", cNameSpace);

            XmlElement dCarQR;
            dCarQR = xmlDoc.CreateElement("dCarQR", cNameSpace);
            if (cAmbiente == "P")
                cUrlQR = "https://ekuatia.set.gov.py/consultas/qr?";
            else
                cUrlQR = "https://ekuatia.set.gov.py/consultas-test/qr?";

            // Field order in the query string is fixed, and the hash below depends on it.
            cStringQR += "nVersion=" + getValor(xmlDoc, "dVerFor", false) + "&";
            cStringQR += "Id=" + getIdXml(xmlDoc) + "&";
            cStringQR += "dFeEmiDE=" + getValor(xmlDoc, "dFeEmiDE", true) + "&";
            // getValor returns "0" for a missing dRucRec, so documents without it use the
            // dNumIDRec field instead.
            if (getValor(xmlDoc, "dRucRec", false) != "0")
                cTemp = "dRucRec";
            else
                cTemp = "dNumIDRec";
            cStringQR += cTemp + "=" + getValor(xmlDoc, cTemp, false) + "&";
            cStringQR += "dTotGralOpe=" + getValor(xmlDoc, "dTotGralOpe", false) + "&";
            cStringQR += "dTotIVA=" + getValor(xmlDoc, "dTotIVA", false) + "&";
            // cItems is the number of dCodInt elements, one per item line.
            cStringQR += "cItems=" + getNumItems(xmlDoc, "dCodInt") + "&";
            // DigestValue comes from the Signature, which is why signing must happen first. Like
            // dFeEmiDE, it is hex-encoded by getHexa.
            cStringQR += "DigestValue=" + getValor(xmlDoc, "DigestValue", true) + "&";
            cStringQR += "IdCSC=" + cIdCSC;
            cUrlQR += cStringQR;
            // The CSC is appended directly after the IdCSC value and only to the hashed text, so
            // it is never shown in the URL.
            cStringQR += cCSC;
            // Example: for query text q and CSC c, cHashQR is the lowercase SHA-256 hex of q
            // followed by c.
            cUrlQR += "&cHashQR=" + getHashSha256(cStringQR);
            dCarQR.InnerText = cUrlQR;
            gCamFuFD.AppendChild(dCarQR);
            xmlDoc.DocumentElement.AppendChild(xmlDoc.ImportNode(gCamFuFD.CloneNode(true), true));
            xmlDoc.LoadXml(formatoXml(xmlDoc));

            Logger.Info("clsXml.AddQRCod Gerado");
            return xmlDoc;
        }

        /// <summary>
        /// Returns the InnerText of the first element with that tag. When none exists, it gives "0"
        /// for dRucRec, dTotGralOpe and dTotIVA, and "" otherwise. lHexa hex-encodes the result.
        /// </summary>
        public static string getValor(XmlDocument xmlDoc, string elemento, bool lHexa)
        {
            string xmlString = "";

            try
            {
                XmlNodeList nodelist;
                nodelist = xmlDoc.GetElementsByTagName(elemento);
                if (nodelist.Count > 0)
                    xmlString = nodelist[0].InnerText;
                else if (elemento == "dRucRec" || elemento == "dTotGralOpe" || elemento == "dTotIVA")
                    xmlString = "0";
            }
            catch (Exception ex)
            {
                Console.WriteLine("No se encontró el elemento: " + elemento);
            }

            if (lHexa)
                xmlString = getHexa(xmlString);

            return xmlString;
        }

        public static string getNumItems(XmlDocument xmlDoc, string elemento)
        {
            return xmlDoc.GetElementsByTagName(elemento).Count.ToString();
        }

        /// <summary>
        /// Each character becomes its code in lowercase hex without padding. Example: "A1" becomes
        /// "4131", while a newline (code 10) becomes just "a".
        /// </summary>
        public static string getHexa(string cStr)
        {
            StringBuilder builder = new StringBuilder();
            string str = cStr;
            for (int i = 0; i < str.Length; i++)
            {
                char ctmp = str[i];
                builder.Append(Convert.ToInt32(ctmp).ToString("x"));
            }

            return builder.ToString();
        }

        /// <summary>
        /// Hashes the UTF-8 bytes and returns 64 lowercase hex characters, two per byte.
        /// </summary>
        public static string getHashSha256(string cText)
        {
            byte[] bytes = Encoding.UTF8.GetBytes(cText);
            SHA256Managed hashstring = new SHA256Managed();
            byte[] hash = hashstring.ComputeHash(bytes);
            string hashString = string.Empty;
            foreach (var x in hash)
            {
                hashString += string.Format("{0:x2}", x);
            }
            return hashString;
        }

        /// <summary>
        /// Maps cPrefix to cUri and sets the text of every element //prefix:name. If nothing
        /// matches, the document is returned unchanged.
        /// </summary>
        public static XmlDocument setValor(XmlDocument xmlDoc, string cPrefix, string cUri, string xPath, string cValor)
        {
            XPathNavigator nav = xmlDoc.CreateNavigator();
            XmlNamespaceManager nsmgr = new XmlNamespaceManager(nav.NameTable);
            nsmgr.AddNamespace(cPrefix, cUri);

            XPathNodeIterator iter = nav.Select("//" + cPrefix + ":" + xPath, nsmgr);



            foreach (XPathNavigator nitem in iter)
            {
                nitem.SetValue(cValor);
            }

            return xmlDoc;
        }
        /// <summary>
        /// Returns "" when no rEve exists; an rEve without an Id attribute throws a
        /// NullReferenceException.
        /// </summary>
        public static string getIdrEve(XmlDocument xmlDoc)
        {
            string cId = "";

            XmlNodeList nodelist = xmlDoc.GetElementsByTagName("rEve");
            if (nodelist.Count > 0)
                cId = nodelist[0].Attributes["Id"].Value;

            return cId;
        }
        /// <summary>
        /// cError is inserted raw, so text with markup characters makes LoadXml throw instead of
        /// returning a document.
        /// </summary>
        public static XmlDocument XmlError(string cError)
        {
            string cDoc = "";
            XmlDocument xmlRetorn = new XmlDocument();

            xmlRetorn.PreserveWhitespace = true;
            cDoc = "<Error>";
            cDoc += "<Text>";
            cDoc += cError;
            cDoc += "</Text>";
            cDoc += "</Error>";
            xmlRetorn.LoadXml(cDoc);
            xmlRetorn.LoadXml(formatoXml(xmlRetorn));

            return xmlRetorn;
        }
    }
}
