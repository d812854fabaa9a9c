/*
 * Command-line entry that signs and sends electronic documents to the SIFEN web service, or checks
 * batches, cancels, or voids numbering, depending on positional arguments. Main needs at least ten
 * arguments and loads the certificate through clsXml.GetCertificado. It then branches on the
 * operation code ("T" with a file mode, "CA" or "INU"), and each branch hands its work to
 * clsSifen.SendDoc with a different action name. The resulting XML reply, from the service or from
 * clsXml.XmlError, is written next to the input file. Logger is initialized first so that every
 * step is recorded.
 */
using System;
using System.IO.Compression;
using System.Xml;
using System.Security.Cryptography.X509Certificates;
using System.IO;

namespace SIFENWS
{
    class Program
    {
        static void Main(string[] args)
        {
            // Inicializar logger externo
            Logger.Initialize();
            Logger.Info("Execução iniciada. Program");

            // Holds error text that becomes the body of the error XML.
            string strResp = "";

            string strPath = "";
            string strArchivo = "";
            string strArchivoStatus = "";
            string strCert = "";
            string strPassCert = "";
            string strPassFirma = "";
            string strWsdlPath = "";
            string strEntorno = "";
            string strIP = "";
            string strOperacion = "";
            string strDir = "";
            string strCDC = "";
            string strUrlConsulta = "";
            string strnumRuc = "";
            XmlDocument docResp = new XmlDocument();
            docResp.PreserveWhitespace = true;
            clsXml cX = new clsXml();

            // Log parâmetros iniciais
            Logger.Info($"Quantidade de parâmetros recebidos: {args.Length}");

            // Arguments are positional. The required ones are path, status file, certificate file,
            // certificate password, environment, WSDL path, IP, query URL, operation and RUC
            // number. File mode, subfolder, CDC and signing password are optional and are filled
            // in that order.
            if (args.Length >= 10)
            {
                strPath = args[0];
                strArchivoStatus = args[1];
                strCert = args[2];
                strPassCert = args[3];
                strEntorno = args[4];
                strWsdlPath = args[5];
                strIP = args[6];
                strUrlConsulta = args[7];
                strOperacion = args[8];
                strnumRuc = args[9];

                if (args.Length >= 11)
                    strArchivo = args[10];

                // "X" or "X\\" means no subfolder, so the paths below reduce to strPath plus the
                // file name.
                if (args.Length >= 12)
                    strDir = (args[11] != "X" && args[11] != "X\\") ? args[11] : "";

                if (args.Length >= 13)
                    strCDC = args[12];

                if (args.Length >= 14)
                    strPassFirma = args[13];

                Logger.Info("Iniciando obtenção do certificado digital");
                // Paths are plain concatenations, so strPath must end in a separator, e.g.
                // "C:\\in\\" + "cert.pfx" gives "C:\\in\\cert.pfx".
                X509Certificate2 certificado = clsXml.GetCertificado(strPath + strCert, strPassCert);

                XmlDocument docXML = new XmlDocument();

                if (certificado != null)
                {
                    Logger.Info("Certificado digital carregado com sucesso");

                    if (strOperacion == "T")
                    {
                        Logger.Info("Iniciando processo de Transmissão");

                        // Any file mode other than "ZIP" or "CONSULTA" means a single XML
                        // document. It is signed, given a QR code and written back over the input
                        // file.
                        if (strArchivo != "ZIP" & strArchivo != "CONSULTA")
                        {
                            docXML.PreserveWhitespace = true;
                            Logger.Info("Carregando documento XML");
                            // With strPath "C:\\in\\", subfolder "lot1\\" and file "f1.xml", this
                            // reads "C:\\in\\lot1\\f1.xml".
                            docXML = clsXml.documentoXml(strPath + strDir + strArchivoStatus);
                            Logger.Info("Assinando documento XML");
                            docXML = clsFirma.FirmaXml(docXML, certificado, strPassFirma);
                            Logger.Info("Adicionando código QR ao XML");
                            // The QR code is added after signing, and the file is saved before
                            // sending, so the stored XML is the same docXML that goes to the
                            // service.
                            docXML = clsXml.AddQRCod(docXML, strEntorno, strIP, strUrlConsulta);
                            Logger.Info("Salvando documento XML assinado");
                            docXML.Save(strPath + strDir + strArchivoStatus);

                            if (strArchivo != "A")
                            {
                                Logger.Info("Enviando documento ao SIFEN (transmissão síncrona)");
                                docResp = clsSifen.SendDoc(strEntorno, docXML, certificado, strWsdlPath, "send", strPath, "", strPassFirma, strPath, "");
                                Logger.Info("Retorno do envio recebido");
                            }
                        }
                        else if (strArchivo == "ZIP")
                        {
                            Logger.Info("Compressão e transmissão assíncrona: criando arquivo ZIP");
                            // The archive sits beside the folder, e.g. "C:\\in\\" + "lot1" gives
                            // "C:\\in\\lot1.zip". The archive of an earlier run is replaced.
                            string strZip = (strPath + strDir).TrimEnd('\\', '/') + ".zip";
                            // ZipFile.CreateFromDirectory fails when the archive already exists,
                            // so the old one is deleted first. File.Delete does not fail when the
                            // file is missing.
                            File.Delete(strZip);
                            ZipFile.CreateFromDirectory(strPath + strDir, strZip);
                            // The whole archive travels inside the request as Base64 text, and
                            // docXML stays an empty document here.
                            string strZipBase64 = Convert.ToBase64String(File.ReadAllBytes(strZip));
                            Logger.Info("Enviando documento ZIP ao SIFEN");
                            docResp = clsSifen.SendDoc(strEntorno, docXML, certificado, strWsdlPath, "zipsend", strZipBase64, "", strPassFirma, strPath, "");
                            Logger.Info("Retorno do envio ZIP recebido");
                        }
                        else
                        {
                            Logger.Info("Checando lote de envio ao SIFEN");
                            // For a batch check, the subfolder argument goes to SendDoc as its
                            // last parameter instead of being part of a path.
                            docResp = clsSifen.SendDoc(strEntorno, docXML, certificado, strWsdlPath, "checklot", strPath, "", strPassFirma, strPath, strDir);
                            Logger.Info("Retorno da verificação de lote recebido");
                        }
                    }

                    //Cancelacion Asincrona
                    if (strOperacion == "CA")
                    {
                        Logger.Info("Iniciando cancelamento assíncrono");
                        // This check runs after the "T" chain as a separate test. "CA" and "INU"
                        // pass the CDC, RUC and status file to SendDoc with an empty docXML.
                        docResp = clsSifen.SendDoc(strEntorno, docXML, certificado, strWsdlPath, "cancel", strPath, strCDC, strPassFirma, strnumRuc, strArchivoStatus);
                        Logger.Info("Retorno do cancelamento recebido");
                    }
                    else if (strOperacion == "INU")
                    {
                        Logger.Info("Iniciando inutilização de numeração");
                        docResp = clsSifen.SendDoc(strEntorno, docXML, certificado, strWsdlPath, "inu", strPath, strCDC, strPassFirma, strnumRuc, strArchivoStatus);
                        Logger.Info("Retorno da inutilização de numeração recebido");
                    }
                }
                else
                {
                    strResp = "No es posible utilizar el certificado. Verifique el archivo " + strCert + " y/o la contraseña utilizada.";
                    Logger.Info("Falha ao carregar certificado digital: " + strResp);
                    // The error becomes the reply document, so it is saved as a .out file just
                    // like a service answer.
                    docResp = clsXml.XmlError(strResp);
                }
            }
            else
            {
                strResp = "El número de parámetros enviados es incorrecto. ";
                Logger.Info("Parâmetros insuficientes para execução: " + strResp);
                // With one argument or none there is no path to write to, so docResp stays empty
                // and no reply file is produced.
                if (args.Length > 1)
                {
                    strPath = args[0];
                    strArchivoStatus = args[1];
                    strResp += "' ";

                    // Every received argument is echoed between quotes. For example, arguments a
                    // and b give "El número de parámetros enviados es incorrecto. ' a b '".
                    foreach (String dato in args)
                    {
                        strResp += dato + " ";
                    }

                    strResp += "'";

                    docResp = clsXml.XmlError(strResp);
                }
            }
            // docResp also stays empty when the operation code is none of "T", "CA" or "INU".
            Logger.Info("Salvando resposta final em XML");
            // The reply goes to args[0] + args[1] + ".out" without the subfolder, e.g. "C:\\in\\"
            // + "f1.xml" gives "C:\\in\\f1.xml.out".
            // Signing only ("A") sends nothing, so there is no reply to save.
            if (docResp.DocumentElement != null)
                docResp.Save(strPath + strArchivoStatus + ".out");
            Logger.Info("Execução finalizada. Program");
        }
    }
}
