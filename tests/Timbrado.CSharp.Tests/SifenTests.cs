// Part 004: send, sign only, a lot and its query, cancel and void events, and too few arguments,
// through Program.Main.
using System;
using System.IO;
using System.Linq;
using Xunit;
using static Timbrado.CSharp.Tests.Arnes;

namespace Timbrado.CSharp.Tests
{
    public class SifenTests
    {
        const string Exe = "SIFENWS.exe";
        /// <summary>
        /// A single generator is shared by every test; the assembly-wide setting runs the tests one
        /// at a time.
        /// </summary>
        static readonly Random azar = new Random();

        /// <summary>A folder with the exe, test.txt pointed at the stand-in and the PFX.</summary>
        static string Preparada()
        {
            string carpeta = Preparar("004_SIFENWS");
            Configurar(carpeta, "SIFENWS.test.txt", "test.txt");
            Copiar(carpeta, "csd.pfx");
            return carpeta;
        }

        /// <summary>Writes the DE sample under a new CDC; returns the CDC.</summary>
        static string DE(string carpeta, string nombre)
        {
            string cdc = string.Concat(Enumerable.Range(0, 44).Select(i => azar.Next(10)));
            // Every occurrence of the sample's fixed CDC is replaced.
            string texto = File.ReadAllText(Datos("sifen_de.xml")).Replace("01800695631001001000000612026120115595714694", cdc);
            // Names such as lote/uno.xml need their subfolder to exist first.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(carpeta, nombre)));
            File.WriteAllText(Path.Combine(carpeta, nombre), texto);
            return cdc;
        }

        /// <summary>
        /// The leading arguments are fixed and come in this order: the folder with a trailing
        /// slash, the file, the PFX and its password, then four more values, with the operation
        /// ninth and the extras after it.
        /// </summary>
        static int Correr(string carpeta, string archivo, string operacion, params string[] resto) =>
            Ejecutar(carpeta, Exe, new[] { carpeta + "/", archivo, "csd.pfx", "12345678a", "T", "1", "0001", "CSC00000000000000000000000000000", operacion }.Concat(resto).ToArray());

        static bool Recibido(string cdc) { lock (StandIn.Sifen.Documentos) return StandIn.Sifen.Documentos.ContainsKey(cdc); }

        [Fact]
        public void FirmaYEnviaUnDE()
        {
            string carpeta = Preparada();
            string cdc = DE(carpeta, "de.xml");
            Correr(carpeta, "de.xml", "T", "x");
            // Besides the 0260 reply in .out, de.xml itself is rewritten to carry its QR data.
            Assert.Contains("<dCodRes>0260</dCodRes>", Leer(carpeta, "de.xml.out"));
            Assert.Contains("<dCarQR>", Leer(carpeta, "de.xml"));
            Assert.True(Recibido(cdc));
        }

        [Fact]
        public void SoloFirmaTerminaSinEnviar()
        {
            string carpeta = Preparada();
            string cdc = DE(carpeta, "de.xml");
            // The extra A stops after signing: the exit code is 0, the signature is in de.xml,
            // there is no .out and nothing is received.
            Assert.Equal(0, Correr(carpeta, "de.xml", "T", "x", "A"));
            Assert.Contains("<Signature", Leer(carpeta, "de.xml"));
            Assert.False(File.Exists(Path.Combine(carpeta, "de.xml.out")));
            Assert.False(Recibido(cdc));
        }

        [Fact]
        public void SinClavePrivadaNoFirmaNiReescribeElDE()
        {
            string carpeta = Preparada();
            // csd.cer is copied over csd.pfx, so the key file holds no private key; the run must
            // fail and leave de.xml without QR data.
            Copiar(carpeta, "csd.cer", "csd.pfx");
            DE(carpeta, "de.xml");
            Assert.NotEqual(0, Correr(carpeta, "de.xml", "T", "x", "A"));
            Assert.DoesNotContain("<dCarQR>", Leer(carpeta, "de.xml"));
        }

        [Fact]
        public void EnviaUnLoteYLoConsulta()
        {
            string carpeta = Preparada();
            string uno = DE(carpeta, "lote/uno.xml"), dos = DE(carpeta, "lote/dos.xml");
            // Each DE is signed into lote/, with the bare file name plus the folder as the last
            // argument, before the folder is zipped and sent.
            Correr(carpeta, "uno.xml", "T", "x", "A", "lote/");
            Correr(carpeta, "dos.xml", "T", "x", "A", "lote/");
            Correr(carpeta, "envio.xml", "T", "x", "ZIP", "lote");
            // The lot number taken from the send reply becomes the argument of CONSULTA below,
            // where 0362 and the second CDC are expected.
            string lote = System.Text.RegularExpressions.Regex.Match(Leer(carpeta, "envio.xml.out"), "<dProtConsLote>(\\d+)</dProtConsLote>").Groups[1].Value;
            Assert.True(Recibido(uno) && Recibido(dos));

            Correr(carpeta, "consulta.xml", "T", "x", "CONSULTA", lote);
            Assert.Contains("<dCodResLot>0362</dCodResLot>", Leer(carpeta, "consulta.xml.out"));
            Assert.Contains("<id>" + dos + "</id>", Leer(carpeta, "consulta.xml.out"));
        }

        [Fact]
        public void UnLoteConSeparadorFinalSeComprimeJuntoALaCarpetaYSeReenvia()
        {
            string carpeta = Preparada();
            string uno = DE(carpeta, "lote/uno.xml");
            Correr(carpeta, "uno.xml", "T", "x", "A", "lote/");
            // Here the folder is given with its trailing separator; the second ZIP, run after dos
            // is added, must still exit 0 and deliver dos.
            Correr(carpeta, "envio.xml", "T", "x", "ZIP", "lote/");
            Assert.Contains("<dCodRes>0300</dCodRes>", Leer(carpeta, "envio.xml.out"));
            Assert.True(Recibido(uno));

            string dos = DE(carpeta, "lote/dos.xml");
            Correr(carpeta, "dos.xml", "T", "x", "A", "lote/");
            Assert.Equal(0, Correr(carpeta, "envio.xml", "T", "x", "ZIP", "lote/"));
            Assert.True(Recibido(dos));
        }

        [Fact]
        public void CancelaUnCDCRecibidoYRechazaUnoDesconocido()
        {
            string carpeta = Preparada();
            string cdc = DE(carpeta, "de.xml");
            Correr(carpeta, "de.xml", "T", "x");
            Correr(carpeta, "cancela.xml", "CA", cdc);
            Assert.Contains("<dCodRes>0600</dCodRes>", Leer(carpeta, "cancela.xml.out"));
            // The cancel request is also left on disk as cancela.xmlEnv.XML.
            Assert.Contains("<rGeVeCan>", Leer(carpeta, "cancela.xmlEnv.XML"));
            lock (StandIn.Sifen.Documentos) Assert.True(StandIn.Sifen.Documentos[cdc]);

            // A CDC that was never sent is refused with 4003.
            Correr(carpeta, "cancela.xml", "CA", "00000000000000000000000000000000000000000000");
            Assert.Contains("<dCodRes>4003</dCodRes>", Leer(carpeta, "cancela.xml.out"));
        }

        [Fact]
        public void InutilizaUnRango()
        {
            string carpeta = Preparada();
            // Next(10, 99) gives 10 to 98, so 42, for example, makes the fourth field 0000042, and
            // repeated runs in one process rarely repeat a range.
            string rango = "12557662|001|002|00000" + azar.Next(10, 99) + "|0000120|1";
            Correr(carpeta, "inutiliza.xml", "INU", "x", "X", "X", rango);
            Assert.Contains("<dCodRes>0600</dCodRes>", Leer(carpeta, "inutiliza.xml.out"));
            // Inutilizaciones is read under the same lock as Documentos.
            lock (StandIn.Sifen.Documentos) Assert.Contains(rango, StandIn.Sifen.Inutilizaciones);
        }

        [Fact]
        public void FaltanArgumentos()
        {
            string carpeta = Preparada();
            // Only three arguments are passed; the error text is still expected in de.xml.out even
            // though de.xml was never written.
            Ejecutar(carpeta, Exe, carpeta + "/", "de.xml", "csd.pfx");
            Assert.Contains("El número de parámetros enviados es incorrecto", Leer(carpeta, "de.xml.out"));
        }
    }
}
