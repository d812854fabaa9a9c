/*
 * Builds SOAP 1.2 envelopes for SIFEN services and posts them with RestSharp, optionally
 * presenting the certificate for client authentication. SendDoc is the entry point. Its accion
 * argument chooses both the envelope builder and, through links, the endpoint: "send" for a single
 * document, "checklot" for a lot query, "cancel" and "inu" for signed events, and anything else
 * for a lot upload. The event builders assemble an rEve element, sign it with clsFirma.FirmaCanc
 * and then embed it. SendDoc saves those event envelopes to disk. Replies come back as an
 * XmlDocument: either the parsed SOAP reply or an <Error><Text> document describing the failure.
 */
using System;
using System.IO;
using System.Linq;
using System.Security.Cryptography.X509Certificates;
using System.Xml;
using System.Xml.Linq;
using System.Xml.XPath;
using RestSharp;

namespace SIFENWS
{
    /// <summary>
    /// Only static members, so the constructor keeps no state.
    /// </summary>
    public class clsSifen
    {
        public clsSifen()
        {
            
        }
        /// <summary>
        /// Embeds the document's InnerXml, for example a signed DE, inside rEnviDe beside the
        /// request id dId. Loading the string checks that it is well-formed and throws otherwise,
        /// for instance when cId contains markup. The reload through formatoXml returns the
        /// envelope as indented text, with whitespace preserved.
        /// </summary>
        private static string SOAPString(XmlDocument xmlDoc, string cId)
        {
            string mensaje;
            XmlDocument xmldata = new XmlDocument();
            xmldata.PreserveWhitespace = true;
            mensaje = "<soap:Envelope xmlns:soap=\"http://www.w3.org/2003/05/soap-envelope\">";
            mensaje += "<soap:Header/>";
            mensaje += "<soap:Body>";
            mensaje += "<rEnviDe xmlns=\"http://ekuatia.set.gov.py/sifen/xsd\">";
            mensaje += "<dId>" + cId + "</dId>";
            mensaje += "<xDE>";            
            mensaje += xmlDoc.InnerXml;
            mensaje += "</xDE>";
            mensaje += "</rEnviDe>";
            mensaje += "</soap:Body>";
            mensaje += "</soap:Envelope>";

            xmldata.LoadXml(mensaje);
            xmldata.LoadXml(clsXml.formatoXml(xmldata));

            return xmldata.InnerXml;
        }
        /// <summary>
        /// file64 is placed verbatim as the text of xDE in rEnvioLote, so it must contain nothing
        /// that breaks the XML. SendDoc passes its cpathFile argument here.
        /// </summary>
        private static string SOAPStringLote(string file64, string cId)
        {
            string mensaje;
            XmlDocument xmldata = new XmlDocument();
            xmldata.PreserveWhitespace = true;
            mensaje = "<soap:Envelope xmlns:soap=\"http://www.w3.org/2003/05/soap-envelope\">";
            mensaje += "<soap:Header/>";
            mensaje += "<soap:Body>";
            mensaje += "<rEnvioLote xmlns=\"http://ekuatia.set.gov.py/sifen/xsd\">";
            mensaje += "<dId>" + cId + "</dId>";
            mensaje += "<xDE>";
            mensaje += file64;
            mensaje += "</xDE>";
            mensaje += "</rEnvioLote>";
            mensaje += "</soap:Body>";
            mensaje += "</soap:Envelope>";

            xmldata.LoadXml(mensaje);
            xmldata.LoadXml(clsXml.formatoXml(xmldata));

            return xmldata.InnerXml;
        }

        /// <summary>
        /// Wraps a lot number into rEnviConsLoteDe/dProtConsLote; SendDoc supplies that number
        /// through its nombreArch argument.
        /// </summary>
        private static string SOAPStringConsulta(string cNumLoteSIFEN, string cId)
        {
            string mensaje;
            XmlDocument xmldata = new XmlDocument();
            xmldata.PreserveWhitespace = true;
            mensaje = "<soap:Envelope xmlns:soap=\"http://www.w3.org/2003/05/soap-envelope\">";
            mensaje += "<soap:Header/>";
            mensaje += "<soap:Body>";
            mensaje += "<rEnviConsLoteDe xmlns=\"http://ekuatia.set.gov.py/sifen/xsd\">";
            mensaje += "<dId>" + cId + "</dId>";
            mensaje += "<dProtConsLote>";
            mensaje += cNumLoteSIFEN;
            mensaje += "</dProtConsLote>";
            mensaje += "</rEnviConsLoteDe>";
            mensaje += "</soap:Body>";
            mensaje += "</soap:Envelope>";

            xmldata.LoadXml(mensaje);
            xmldata.LoadXml(clsXml.formatoXml(xmldata));

            return xmldata.InnerXml;
        }

        /// <summary>
        /// Builds a cancellation event for the CDC in cCDC. The rEve Id reuses cId, the same value
        /// as dId. The event is loaded on its own, signed and then spliced into the envelope as
        /// text. It is not reformatted after signing, so the signed content keeps the exact
        /// whitespace it was digested with.
        /// </summary>
        private static XmlDocument SOAPStrCA(string cCDC, string cId, X509Certificate2 cert, string cNombArchEnvio, string cDateCustom)
        {

            string mensaje;
            string eventos;
            XmlDocument xmlCan = new XmlDocument();
            XmlDocument xmlDocFirmado = new XmlDocument();
            xmlCan.PreserveWhitespace = true;
            
            // The same date string goes into dFecFirma here; FirmaCanc does not rewrite it.
            string xdDate = validateDate(cDateCustom);
            

            mensaje = "<soap:Envelope xmlns:soap=\"http://www.w3.org/2003/05/soap-envelope\">";
            mensaje += "<soap:Header/>";
            mensaje += "<soap:Body>";
            mensaje += "<rEnviEventoDe xmlns=\"http://ekuatia.set.gov.py/sifen/xsd\">";
            mensaje += "<dId>" + cId + "</dId>";
            mensaje += "<dEvReg>";
            mensaje += "<gGroupGesEve xsi:schemaLocation=\"http://ekuatia.set.gov.py/sifen/xsd siRecepEvento_v150.xsd\" xmlns=\"http://ekuatia.set.gov.py/sifen/xsd\" xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\">";

            eventos = "<rGesEve xsi:schemaLocation=\"http://ekuatia.set.gov.py/sifen/xsd siRecepEvento_v150.xsd\" xmlns=\"http://ekuatia.set.gov.py/sifen/xsd\" xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\">";
            eventos += "<rEve Id=\"" + cId + "\">";
            eventos += "<dFecFirma>" + xdDate + "</dFecFirma>";
            eventos += "<dVerFor>150</dVerFor>";
            eventos += "<gGroupTiEvt>";
            eventos += "<rGeVeCan>";
            eventos += "<Id>" + cCDC + "</Id>";
            eventos += "<mOtEve>Cancelacion de CDC " + cCDC + "</mOtEve>";
            eventos += "</rGeVeCan>";
            eventos += "</gGroupTiEvt>";
            eventos += "</rEve>";
            eventos += "</rGesEve>";

            xmlCan.LoadXml(eventos);
            // FirmaCanc rethrows on failure, and SendDoc calls this outside its try, so a signing
            // error reaches SendDoc's caller.
            xmlCan = clsFirma.FirmaCanc(xmlCan, cert);

            mensaje += xmlCan.InnerXml;
            mensaje += "</gGroupGesEve>";
            mensaje += "</dEvReg>";
            mensaje += "</rEnviEventoDe>";
            mensaje += "</soap:Body>";
            mensaje += "</soap:Envelope>";

            // xmlCan is reused to hold the full envelope, so the returned document is the whole
            // SOAP message, not only the event.
            xmlCan.LoadXml(mensaje);

            return xmlCan;
        }

        /// <summary>
        /// Builds a disablement (rGeVeInu) event for a number range. It follows the same build,
        /// sign and splice steps as SOAPStrCA, with the range taken from cDatos.
        /// </summary>
        private static XmlDocument SOAPStrINU(string cCDC, string cId, X509Certificate2 cert, string cNombArchEnvio, string cDatos, string cDateCustom)
        {

            string mensaje = "";
            string eventos;
            XmlDocument xmlCan = new XmlDocument();
            XmlDocument xmlDocFirmado = new XmlDocument();
            xmlCan.PreserveWhitespace = true;
            // cDatos must hold at least six '|'-separated fields, or the index reads below throw.
            // Example: "12345678|001|002|0000001|0000050|1" gives dNumTim 12345678, dEst 001,
            // dPunExp 002, dNumIn 0000001, dNumFin 0000050 and iTiDE 1.
            string[] aDatos = cDatos.Split('|');

            string xdDate = validateDate(cDateCustom);

            mensaje = "<soap:Envelope xmlns:soap=\"http://www.w3.org/2003/05/soap-envelope\">";
            mensaje += "<soap:Header/>";
            mensaje += "<soap:Body>";
            mensaje += "<rEnviEventoDe xmlns=\"http://ekuatia.set.gov.py/sifen/xsd\">";
            mensaje += "<dId>" + cId + "</dId>";
            mensaje += "<dEvReg>";
            mensaje += "<gGroupGesEve xsi:schemaLocation=\"http://ekuatia.set.gov.py/sifen/xsd siRecepEvento_v150.xsd\" xmlns=\"http://ekuatia.set.gov.py/sifen/xsd\" xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\">";
            

            eventos = "<rGesEve xsi:schemaLocation=\"http://ekuatia.set.gov.py/sifen/xsd siRecepEvento_v150.xsd\" xmlns=\"http://ekuatia.set.gov.py/sifen/xsd\" xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\">";
            eventos += "<rEve Id=\"" + cId + "\">";
            eventos += "<dFecFirma>" + xdDate + "</dFecFirma>";
            eventos += "<dVerFor>150</dVerFor>";
            eventos += "<gGroupTiEvt>";
            eventos += "<rGeVeInu>";
            eventos += "<dNumTim>" + aDatos[0] + "</dNumTim>";
            eventos += "<dEst>" + aDatos[1] + "</dEst>";
            eventos += "<dPunExp>" + aDatos[2] + "</dPunExp>";
            eventos += "<dNumIn>" + aDatos[3] + "</dNumIn>";
            eventos += "<dNumFin>" + aDatos[4] + "</dNumFin>";
            eventos += "<iTiDE>" + aDatos[5] + "</iTiDE>";
            eventos += "<mOtEve>Inutilizacion de" + cCDC + "</mOtEve>";
            eventos += "</rGeVeInu>";
            eventos += "</gGroupTiEvt>";
            eventos += "</rEve>";
            eventos += "</rGesEve>";

            xmlCan.LoadXml(eventos);
            xmlCan = clsFirma.FirmaCanc(xmlCan, cert);

            mensaje += xmlCan.InnerXml;
            mensaje += "</gGroupGesEve>";
            mensaje += "</dEvReg>";
            mensaje += "</rEnviEventoDe>";
            mensaje += "</soap:Body>";
            mensaje += "</soap:Envelope>";

            xmlCan.LoadXml(mensaje);
           
            return xmlCan;
        }

        /// <summary>
        /// Extracts an error text from a non-SOAP HTML reply. It prefers the page title and
        /// otherwise tries to read SIFEN response codes from the body as XML.
        /// </summary>
        private static string respHtml(string cCadena)
        {
            // <title>Soap - SIFEN</title>
            Logger.Info("respHtml");
            Logger.Info(cCadena);
            string mensaje = "";
            int nPosIni = 0;
            int nPosFim = 0;
            // IndexOf gives the start of the tag, so 7, the length of "<title>", is added to start
            // after it. Example: in "<html><title>Soap - SIFEN</title>", "<title>" is at 6, giving
            // 13, and the substring runs to the "</title>" index.
            nPosIni = cCadena.IndexOf("<title>") + 7;
            nPosFim = cCadena.IndexOf("</title>");
            if (nPosIni > 0 && nPosFim > 0)
            {
                mensaje =  cCadena.Substring(nPosIni, nPosFim - nPosIni);
            }
            // An empty title, or no match at all, falls back to parsing the body for dCodRes and
            // dMsgRes.
            if (string.IsNullOrEmpty(mensaje))
            {
                Logger.Info("ProcessarRespostaXml");
                mensaje = ProcessarRespostaXml(cCadena);
            }
            return mensaje;
        }

        /// <summary>
        /// Reformats the document in place, then writes it next to cNombArchEnvio with a
        /// "_sendtocancel.XML" suffix. The returned string is always empty.
        /// </summary>
        private static string imprimirAntes(XmlDocument xmlDoc, string cNombArchEnvio)
        {
            xmlDoc.LoadXml(clsXml.formatoXml(xmlDoc));
            xmlDoc.Save(cNombArchEnvio + "_sendtocancel.XML");
            string xml = "";
            return xml;
        }

        /// <summary>
        /// Returns cDateCustom unchanged whenever it is non-empty, with no format check. Otherwise
        /// it returns the current local time as yyyy-MM-ddTHH:mm:ss, with no offset.
        /// </summary>
        public static string validateDate(string cDateCustom)
        {
            string xdDate = DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss");
            if (!string.IsNullOrEmpty(cDateCustom))
                xdDate = cDateCustom;

            return xdDate;
        }

        /// <summary>
        /// Parameters change meaning with accion. For "zipsend", cAux is the folder searched for
        /// the URL file and cpathFile is the lot payload. For "cancel" and "inu", cAux is the CDC
        /// text and cpathFile + nombreArch is the save path. For "checklot", nombreArch is the lot
        /// number.
        /// </summary>
        public static XmlDocument SendDoc(string cAmbiente, XmlDocument xmlDoc, X509Certificate2 cert, string cId, string accion, string cpathFile, string cDatos, string cDateCustom, string cAux, string nombreArch)
        {
            string cMensaje = "";
            XmlDocument xmlResp = new XmlDocument();
            XmlDocument xmlDocAnt = new XmlDocument();

            // For actions other than "zipsend" that reach the default branch below, cpathFile
            // serves both as the URL-file folder and as the lot payload.
            var client = new RestClient(links(cAmbiente, accion== "zipsend" ? cAux : cpathFile, accion));
            client.Timeout = -1;
            // The certificate is added for client authentication only when one is given; a null
            // cert sends the request without one.
            client.ClientCertificates = new X509CertificateCollection();
            if (cert != null)
            {
                client.ClientCertificates.Add(cert);
            }
            var request = new RestRequest(Method.POST);
            request.AddHeader("Content-Type", "application/xml");

            // Envelope construction happens before the try, so builder and signing exceptions
            // propagate to the caller instead of becoming an error document.
            switch (accion)
            {
                case "send":
                    request.AddParameter("application/xml", SOAPString(xmlDoc, cId), ParameterType.RequestBody);
                    break;
                case "checklot":
                    request.AddParameter("application/xml", SOAPStringConsulta(nombreArch, cId), ParameterType.RequestBody);
                    break;
                case "cancel":
                    xmlDocAnt = SOAPStrCA(cAux, cId, cert, cpathFile + nombreArch, cDateCustom);
                    request.AddParameter("application/xml", xmlDocAnt.InnerXml, ParameterType.RequestBody);
                    // The request body is taken before saveXml runs, because saveXml reformats
                    // xmlDocAnt in place. Saving first would send the reindented text, which no
                    // longer matches the signed bytes.
                    saveXml(xmlDocAnt, cpathFile + nombreArch);
                    break;
                case "inu":
                    xmlDocAnt = SOAPStrINU(cAux, cId, cert, cpathFile + nombreArch, cDatos, cDateCustom);
                    request.AddParameter("application/xml", xmlDocAnt.InnerXml, ParameterType.RequestBody);
                    saveXml(xmlDocAnt, cpathFile + nombreArch);
                    break;
                default:
                    request.AddParameter("application/xml", SOAPStringLote(cpathFile, cId), ParameterType.RequestBody);
                    break;
            }
            try
            {
                // Only the execution and reply handling are guarded. Any exception here, including
                // a reply or error text that fails to parse, is logged, and an empty XmlDocument
                // with no root is returned.
                IRestResponse response = client.Execute(request);
                // Only an "application/soap+xml" content type is parsed as a reply. Parameters,
                // such as a charset, are ignored when comparing the type.
                if ((response.ContentType ?? "").Split(';')[0].Trim() == "application/soap+xml")
                {
                    Logger.Info("application/soap+xml + xmlResp.LoadXml");
                    xmlResp.LoadXml(response.Content);
                }
                else
                {
                    Logger.Info("response.ContentType != application/soap+xml");
                    Logger.Info($"response.StatusCode: {response.StatusCode}");
                    Logger.Info("response.Content: " + response.Content);
                    Logger.Info("response.ContentType: " + response.ContentType);

                    // The error text is concatenated raw, so markup characters in it make the
                    // LoadXml below throw, which lands in the catch.
                    cMensaje += "<Error>";
                    cMensaje += "<Text>";
                    // This test compares the whole header against two exact values, unlike the
                    // soap+xml check above, which ignores parameters.
                    if (response.ContentType == "text/html; charset=utf-8" || response.ContentType == "text/html")
                    {
                        Logger.Info("Verificando respHtml");
                        cMensaje += respHtml(response.Content.ToString());
                    }
                    else
                    {
                        Logger.Info("IsNullOrEmpty(response.ErrorMessage)");
                        if (!string.IsNullOrEmpty(response.ErrorMessage))
                        {
                            Logger.Info("response.ErrorMessage; "+response.ErrorMessage);
                            cMensaje += response.ErrorMessage;
                        }
                        else { 
                            Logger.Info("Error al intentar realizar el envio.");
                            cMensaje += "Error al intentar realizar el envio."; 
                        }
                    }
                    cMensaje += "</Text>";
                    cMensaje += "</Error>";
                    Logger.Info("Gravando retorno webService LoadXml");
                    // The error document is reloaded through formatoXml, so callers receive it
                    // indented.
                    xmlResp.LoadXml(cMensaje);
                    xmlResp.LoadXml(clsXml.formatoXml(xmlResp));
                }
                
            }
            catch (Exception ex)
            {
                Logger.Info("No fue posible realizar el envio del " + ex.Message);
            }
            return xmlResp;
        }

        /// <summary>
        /// Reformats the document in place and writes it to cpathFile + "Env.XML". It always
        /// returns null.
        /// </summary>
        public static string saveXml(XmlDocument xml, string cpathFile)
        {
            xml.LoadXml(clsXml.formatoXml(xml));
            xml.Save(cpathFile + "Env.XML");

            return null;
        }

        /// <summary>
        /// Chooses the endpoint for an action. A config file in cpathFile takes precedence over the
        /// built-in addresses. Only "T" selects the test file and test hosts; every other value
        /// selects production.
        /// </summary>
        public static string links(string cAmbiente, string cpathFile, string accion)
        {
            string nombURL = "";
            string nombTXT = "";

           
            string[] aLinks = new string[5];
            if (cAmbiente == "T")
                nombTXT = "test.txt";
            else
                nombTXT = "production.txt";

            if (File.Exists(cpathFile + nombTXT))
            {
                Console.WriteLine(cpathFile + nombTXT +"--");
                aLinks = readFiletxt(cpathFile + nombTXT);
                switch (accion)
                {
                    case "send":
                        nombURL = aLinks[0];
                        break;
                    case "checklot":
                        nombURL = aLinks[1];
                        break;
                    case "cancel":
                        nombURL = aLinks[2];
                        break;
                    case "inu":
                        nombURL = aLinks[2];
                        break;
                    default:
                        nombURL = aLinks[3];
                        break;
                }
                Console.WriteLine(aLinks[1] + "   ");  
                Console.WriteLine(aLinks[2] + "   ");  
                Console.WriteLine(aLinks[3] + "   ");  
                Console.WriteLine("-----------fin----links por txt----------------");  
            }
            else
            {
                // Without a config file, the built-in addresses for the chosen environment apply,
                // with the same mapping of actions to services.
                if (cAmbiente == "T")
                {
                    switch (accion)
                    {
                        case "send":
                            nombURL = "https://sifen-test.set.gov.py/de/ws/sync/recibe.wsdl";
                            break;
                        case "checklot":
                            nombURL = "https://sifen-test.set.gov.py/de/ws/consultas/consulta-lote.wsdl";
                            break;
                        case "cancel":
                            nombURL = "https://sifen-test.set.gov.py/de/ws/eventos/evento.wsdl";
                            break;
                        case "inu":
                            nombURL = "https://sifen-test.set.gov.py/de/ws/eventos/evento.wsdl";
                            break;
                        default:
                            nombURL = "https://sifen-test.set.gov.py/de/ws/async/recibe-lote.wsdl";
                            break;
                    }
                }
                else
                {
                    switch (accion)
                    {
                        case "send":
                            nombURL = "https://sifen.set.gov.py/de/ws/sync/recibe.wsdl";
                            break;
                        case "checklot":
                            nombURL = "https://sifen.set.gov.py/de/ws/consultas/consulta-lote.wsdl";
                            break;
                        case "cancel":
                            nombURL = "https://sifen.set.gov.py/de/ws/eventos/evento.wsdl";
                            break;
                        case "inu":
                            nombURL = "https://sifen.set.gov.py/de/ws/eventos/evento.wsdl";
                            break;
                        default:
                            nombURL = "https://sifen.set.gov.py/de/ws/async/recibe-lote.wsdl";
                            break;
                    }
                }
            }


            return nombURL;
        }

        /// <summary>
        /// Reads up to five lines into a fixed five-slot array; unread slots stay null.
        /// </summary>
        private static string[] readFiletxt(string cArchivo)
        {
            string[] cRetorno = new string[5];
            int contar = 0;
            try
            {
                // Lee todas las líneas del archivo y las almacena en un array de líneas.
                string[] lineas = File.ReadAllLines(cArchivo);

                // Recorre el array de líneas y guarda cada una en el array de retorno.
                foreach (string linea in lineas)
                {
                    // A sixth line indexes past the array. The resulting IndexOutOfRangeException
                    // is caught by the general catch below, so the first five lines are still
                    // returned.
                    cRetorno[contar] = linea;
                    contar++;
                }
            }
            catch (FileNotFoundException)
            {
                Console.WriteLine("El archivo txt  no existe o no se encuentra en la ruta especificada.");
            }
            catch (Exception ex)
            {
                Console.WriteLine("Error al leer el archivo: " + ex.Message);
            }
            return cRetorno;
        }
        /// <summary>
        /// Returns a one-line summary of dCodRes and dMsgRes from a SIFEN XML body. Parse errors
        /// become a message string instead of an exception.
        /// </summary>
        private static string ProcessarRespostaXml(string xmlResponse)
        {
            string cMensaje = string.Empty;
            try
            {
                // Parse o XML para um objeto XDocument
                XDocument xDoc = XDocument.Parse(xmlResponse);

                // Namespace base da resposta XML é "http://ekuatia.set.gov.py/sifen/xsd"
                XNamespace ns = "http://ekuatia.set.gov.py/sifen/xsd";

                // Buscar o código e a mensagem de resposta
                var codigoResposta = xDoc.Descendants(ns + "dCodRes").FirstOrDefault()?.Value;
                // Descendants searches the whole tree, so the first matching code and message at
                // any depth are used.
                var mensagemResposta = xDoc.Descendants(ns + "dMsgRes").FirstOrDefault()?.Value;

                // Verificar se os valores foram encontrados e concatenar
                if (!string.IsNullOrEmpty(codigoResposta) && !string.IsNullOrEmpty(mensagemResposta))
                {
                    // Both values must be non-empty. Example: dCodRes 0160 and dMsgRes "XML mal
                    // formado" give "Código: 0160, Mensagem: XML mal formado".
                    cMensaje = $"Código: {codigoResposta}, Mensagem: {mensagemResposta}";
                }
                else
                {
                    cMensaje = "Resposta sem dados válidos";
                }
            }
            catch (Exception ex)
            {
                cMensaje = $"Erro ao processar XML: {ex.Message}";
            }
            return cMensaje;
        }

    }
}
