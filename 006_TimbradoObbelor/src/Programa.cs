using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Text;
using System.Xml;
using Newtonsoft.Json;
using TimbradoObbelor.ContJSonClass;

namespace TimbradoObbelor
{
    /// <summary>
    /// Start of the part: stamps one CFDI (option T) by posting a ContJSon to the address in the
    /// .exe.config (ObbelorPruebas for flag T, ObbelorProduccion for P); the stamped CFDI, or the
    /// service's error text, goes to &lt;file&gt;.out.
    /// </summary>
    static class Programa
    {
        static void Main()
        {
            // GetCommandLineArgs puts the program path at index 0, so the first user argument is
            // args[1]. Length < 8 means fewer than seven user arguments, though only args[1] to
            // args[4] are read.
            string[] args = Environment.GetCommandLineArgs();
            if (args.Length < 8)
            {
                Console.WriteLine("No se han indicado los parámetros necesarios en la línea de comandos...");
                return;
            }
            string archivo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, args[3]);
            WriteToErrorLog("0000", DateTime.Now + " T " + args[4]);
            if (!File.Exists(archivo))
            {
                WriteToErrorLog("0010", "No existe el archivo " + archivo);
                return;
            }
            var comprobante = new XmlDocument();
            comprobante.Load(archivo);
            // Rfc is null when there is no cfdi:Emisor element, because the list indexer returns
            // null and ?. stops there.
            var solicitud = new ContJSon
            {
                Credentials = new Credentials { Id = args[1], Token = args[2] },
                Issuer = new Issuer { Rfc = ((XmlElement)comprobante.GetElementsByTagName("cfdi:Emisor")[0])?.GetAttribute("Rfc") },
                Document = new Document
                {
                    RefId = Path.GetFileNameWithoutExtension(args[3]),
                    CertificateNumber = comprobante.DocumentElement.GetAttribute("NoCertificado"),
                    Content = Convert.ToBase64String(File.ReadAllBytes(archivo))
                }
            };
            try
            {
                WriteToErrorLog("0020", "Timbrado " + args[3]);
                using (var cliente = new WebClient { Encoding = Encoding.UTF8 })
                {
                    cliente.Headers[HttpRequestHeader.ContentType] = "application/json";
                    // Only an exact "P" picks ObbelorProduccion; any other flag, such as "T", goes
                    // to ObbelorPruebas.
                    string respuesta = cliente.UploadString(ConfigurationManager.AppSettings[args[4] == "P" ? "ObbelorProduccion" : "ObbelorPruebas"], JsonConvert.SerializeObject(solicitud));
                    var contenido = JsonConvert.DeserializeObject<Contents>(respuesta);
                    File.WriteAllText(archivo + ".out", Encoding.UTF8.GetString(Convert.FromBase64String(contenido.content)));
                    WriteToErrorLog("0030", "CFDi timbrado " + contenido.uuid);
                }
            }
            catch (WebException ex)
            {
                // With no HTTP response, for example when the connection is refused, the exception
                // message is written instead, so the caller always finds the outcome in .out.
                string texto = ex.Response == null ? ex.Message : new StreamReader(ex.Response.GetResponseStream()).ReadToEnd();
                File.WriteAllText(archivo + ".out", texto);
                WriteToErrorLog("0990", "Error en WS: " + texto);
            }
        }

        /// <summary>Writes to the console and to Errores\errlog.txt, as the siblings do.</summary>
        static void WriteToErrorLog(string msg, string stkTrace)
        {
            Console.WriteLine(msg + " " + stkTrace);
            string carpeta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Errores");
            // CreateDirectory does nothing when Errores already exists, so each call can run it
            // before appending.
            Directory.CreateDirectory(carpeta);
            File.AppendAllText(Path.Combine(carpeta, "errlog.txt"), msg + " " + stkTrace + Environment.NewLine);
        }
    }
}
