' Test harness: starts the stand-in provider on a free port, lays a temp folder with a part's
' exe, its config pointed at the stand-in and the inputs, and runs the exe under Mono.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' Test classes run one after another: Mono 6.8 now and then dies (SIGSEGV) when several test
' threads load and compile their methods at once.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Public Module Arnes
    Private ReadOnly candado As New Object
    Private _puerto As Integer

    ''' <summary>The stand-in's port; the first call starts it in this process.</summary>
    Public ReadOnly Property Puerto As Integer
        Get
            SyncLock candado
                If _puerto = 0 Then
                    Dim libre As New TcpListener(IPAddress.Loopback, 0)
                    libre.Start()
                    Dim elegido As Integer = CType(libre.LocalEndpoint, IPEndPoint).Port
                    libre.Stop()
                    StandIn.Servidor.Iniciar(elegido)
                    _puerto = elegido
                End If
                Return _puerto
            End SyncLock
        End Get
    End Property

    Public ReadOnly Property Raiz As String
        Get
            Dim carpeta As String = AppDomain.CurrentDomain.BaseDirectory
            While Not File.Exists(Path.Combine(carpeta, "Timbrado.sln"))
                carpeta = Path.GetDirectoryName(carpeta.TrimEnd(Path.DirectorySeparatorChar))
            End While
            Return carpeta
        End Get
    End Property

    Public Function Datos(ByVal nombre As String) As String
        Return Path.Combine(Raiz, "tests", "data", nombre)
    End Function

    ''' <summary>
    ''' A new folder holding the part's build output (exe and libraries) and its ready config from
    ''' stubs/config, pointed at the stand-in's port.
    ''' </summary>
    Public Function Preparar(ByVal parte As String, ByVal exe As String) As String
        Dim configuracion As String = Path.GetFileName(AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar))
        Dim salida As String = Path.Combine(Raiz, parte, "src", "bin", configuracion)
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "timbrado-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
        For Each archivo As String In Directory.GetFiles(salida)
            If archivo.EndsWith(".exe") OrElse archivo.EndsWith(".dll") Then File.Copy(archivo, Path.Combine(carpeta, Path.GetFileName(archivo)))
        Next
        Dim config As String = File.ReadAllText(Path.Combine(Raiz, "stubs", "config", exe & ".config"))
        File.WriteAllText(Path.Combine(carpeta, exe & ".config"), config.Replace("127.0.0.1:8080", "127.0.0.1:" & Puerto))
        Return carpeta
    End Function

    ''' <summary>Copies a test data file into the folder, under another name if given.</summary>
    Public Function Copiar(ByVal carpeta As String, ByVal dato As String, Optional ByVal nombre As String = Nothing) As String
        Dim destino As String = Path.Combine(carpeta, If(nombre, dato))
        Directory.CreateDirectory(Path.GetDirectoryName(destino))
        File.Copy(Datos(dato), destino, True)
        Return destino
    End Function

    ''' <summary>Writes a list file: the [RECIBOS] header, then one entry a line.</summary>
    Public Sub Lista(ByVal carpeta As String, ByVal nombre As String, ByVal ParamArray entradas() As String)
        File.WriteAllText(Path.Combine(carpeta, nombre), "[RECIBOS]" & vbCrLf & String.Join(vbCrLf, entradas) & vbCrLf)
    End Sub

    ''' <summary>Runs the exe in its folder with MONO_IOMAP=all; returns what it printed.</summary>
    Public Function Ejecutar(ByVal carpeta As String, ByVal exe As String, ByVal ParamArray argumentos() As String) As String
        Dim inicio As New ProcessStartInfo("mono", exe & " " & String.Join(" ", argumentos.Select(Function(a) """" & a & """"))) With {
            .WorkingDirectory = carpeta, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        inicio.EnvironmentVariables("MONO_IOMAP") = "all"
        Using proceso As Process = Process.Start(inicio)
            Dim errores = proceso.StandardError.ReadToEndAsync()
            Dim texto As String = proceso.StandardOutput.ReadToEnd()
            If Not proceso.WaitForExit(120000) Then proceso.Kill()
            Return texto & errores.Result
        End Using
    End Function

    Public Function Leer(ByVal carpeta As String, ByVal nombre As String) As String
        Dim archivo As String = Path.Combine(carpeta, nombre)
        Return If(File.Exists(archivo), File.ReadAllText(archivo), "")
    End Function

    ''' <summary>
    ''' Writes a CFDI sample stamped by the stand-in into the folder, as a user holds it after a
    ''' stamp; returns its UUID.
    ''' </summary>
    Public Function Timbrado(ByVal carpeta As String, ByVal nombre As String, Optional ByVal dato As String = "cfdi1.xml") As String
        Dim motivo As String = Nothing
        Dim registro As StandIn.Registro = StandIn.Timbrador.Timbrar(File.ReadAllText(Datos(dato)), motivo)
        Dim destino As String = Path.Combine(carpeta, nombre)
        Directory.CreateDirectory(Path.GetDirectoryName(destino))
        File.WriteAllText(destino, registro.Xml)
        Return registro.UUID
    End Function

    ''' <summary>The UUID of the tfd:TimbreFiscalDigital in a text, or "".</summary>
    Public Function UUIDDe(ByVal texto As String) As String
        Dim encontrado = Text.RegularExpressions.Regex.Match(texto, "UUID=""([0-9A-Fa-f-]{36})""")
        Return If(encontrado.Success, encontrado.Groups(1).Value, "")
    End Function
End Module
