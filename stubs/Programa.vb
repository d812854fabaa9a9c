' Stand-in provider: a small replacement for the stamping providers' servers, which cannot be
' reached from here. It listens on 127.0.0.1 at the port given as its argument, one path prefix
' per part (/003/ ...), and stamps, cancels and reports status for real from what it holds.
Imports System.Threading

Public Module Programa
    Sub Main(ByVal args() As String)
        Dim puerto As Integer = If(args.Length > 0, CInt(args(0)), 8080)
        Servidor.Iniciar(puerto)
        Console.WriteLine("Proveedor sustituto escuchando en http://127.0.0.1:" & puerto & "/")
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
