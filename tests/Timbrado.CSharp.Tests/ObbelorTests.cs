// Part 006: stamp over the JSON service, a refusal without credentials, and a missing file,
// through Programa.Main.
using System.IO;
using System.Text.RegularExpressions;
using Xunit;
using static Timbrado.CSharp.Tests.Arnes;

namespace Timbrado.CSharp.Tests
{
    public class ObbelorTests
    {
        const string Exe = "TimbradoObbelor.exe";

        static string Preparada()
        {
            string carpeta = Preparar("006_TimbradoObbelor");
            Configurar(carpeta, Exe + ".config", Exe + ".config");
            Copiar(carpeta, "cfdi1.xml", "factura.xml");
            return carpeta;
        }

        [Fact]
        public void TimbraUnCfdi()
        {
            string carpeta = Preparada();
            // Programa reads usuario, token, factura.xml and T as args[1] to args[4]; the other
            // four arguments only lift the count past its minimum.
            Ejecutar(carpeta, Exe, "usuario", "token", "factura.xml", "T", "csd.cer", "csd.key", "12345678a", "T");
            string timbrado = Leer(carpeta, "factura.xml.out");
            string uuid = Regex.Match(timbrado, "UUID=\"([0-9A-F-]{36})\"").Groups[1].Value;
            Assert.Equal("Vigente", StandIn.Timbrador.Estado(uuid));
            Assert.Contains("CFDi timbrado " + uuid, Leer(carpeta, "Errores/errlog.txt"));
        }

        [Fact]
        public void SinCredencialesElServicioRechaza()
        {
            string carpeta = Preparada();
            // An empty token is sent as it is; the service's refusal text reaches .out through the
            // WebException path.
            Ejecutar(carpeta, Exe, "usuario", "", "factura.xml", "T", "csd.cer", "csd.key", "12345678a", "T");
            Assert.Contains("Credenciales no válidas", Leer(carpeta, "factura.xml.out"));
        }

        [Fact]
        public void UnArchivoQueNoExisteQuedaEnElLog()
        {
            string carpeta = Preparada();
            Ejecutar(carpeta, Exe, "usuario", "token", "no_existe.xml", "T", "csd.cer", "csd.key", "12345678a", "T");
            Assert.Contains("0010 No existe el archivo", Leer(carpeta, "Errores/errlog.txt"));
            // Main returns right after logging 0010, before any .out is written.
            Assert.False(File.Exists(Path.Combine(carpeta, "no_existe.xml.out")));
        }
    }
}
