// Test harness for the C# parts: starts the stand-in provider on a free port, lays a temp folder
// with a part's build output and inputs, and runs the exe under Mono.
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;

// Test classes run one after another: Mono 6.8 now and then dies (SIGSEGV) when several test
// threads load and compile their methods at once.
[assembly: Xunit.CollectionBehavior(DisableTestParallelization = true)]

namespace Timbrado.CSharp.Tests
{
    static class Arnes
    {
        static readonly object candado = new object();
        static int puerto;

        /// <summary>The stand-in's port; the first call starts it in this process.</summary>
        public static int Puerto
        {
            get
            {
                lock (candado)
                {
                    if (puerto == 0)
                    {
                        var libre = new TcpListener(IPAddress.Loopback, 0);
                        libre.Start();
                        int elegido = ((IPEndPoint)libre.LocalEndpoint).Port;
                        libre.Stop();
                        StandIn.Servidor.Iniciar(elegido);
                        puerto = elegido;
                    }
                    return puerto;
                }
            }
        }

        public static string Raiz
        {
            get
            {
                string carpeta = AppDomain.CurrentDomain.BaseDirectory;
                while (!File.Exists(Path.Combine(carpeta, "Timbrado.sln")))
                    carpeta = Path.GetDirectoryName(carpeta.TrimEnd(Path.DirectorySeparatorChar));
                return carpeta;
            }
        }

        public static string Datos(string nombre) => Path.Combine(Raiz, "tests", "data", nombre);

        /// <summary>A new folder holding the part's build output (exe and libraries).</summary>
        public static string Preparar(string parte)
        {
            string configuracion = Path.GetFileName(AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar));
            string salida = Path.Combine(Raiz, parte, "src", "bin", configuracion);
            string carpeta = Path.Combine(Path.GetTempPath(), "timbrado-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(carpeta);
            foreach (string archivo in Directory.GetFiles(salida).Where(a => a.EndsWith(".exe") || a.EndsWith(".dll")))
                File.Copy(archivo, Path.Combine(carpeta, Path.GetFileName(archivo)));
            return carpeta;
        }

        /// <summary>Writes a ready file from stubs/config into the folder, pointed at the stand-in.</summary>
        public static void Configurar(string carpeta, string listo, string nombre)
        {
            string texto = File.ReadAllText(Path.Combine(Raiz, "stubs", "config", listo));
            File.WriteAllText(Path.Combine(carpeta, nombre), texto.Replace("127.0.0.1:8080", "127.0.0.1:" + Puerto));
        }

        public static string Copiar(string carpeta, string dato, string nombre = null)
        {
            string destino = Path.Combine(carpeta, nombre ?? dato);
            Directory.CreateDirectory(Path.GetDirectoryName(destino));
            File.Copy(Datos(dato), destino, true);
            return destino;
        }

        /// <summary>Runs the exe in its folder with MONO_IOMAP=all; returns its exit code.</summary>
        public static int Ejecutar(string carpeta, string exe, params string[] argumentos)
        {
            var inicio = new ProcessStartInfo("mono", exe + " " + string.Join(" ", argumentos.Select(a => "\"" + a + "\"")))
            {
                WorkingDirectory = carpeta, UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true
            };
            inicio.EnvironmentVariables["MONO_IOMAP"] = "all";
            using (var proceso = Process.Start(inicio))
            {
                var errores = proceso.StandardError.ReadToEndAsync();
                proceso.StandardOutput.ReadToEnd();
                if (!proceso.WaitForExit(120000)) proceso.Kill();
                errores.Wait();
                return proceso.ExitCode;
            }
        }

        public static string Leer(string carpeta, string nombre)
        {
            string archivo = Path.Combine(carpeta, nombre);
            return File.Exists(archivo) ? File.ReadAllText(archivo) : "";
        }
    }
}
