' Part 012: cancel over the WCF client, and a missing file, through inicio.Main.
Imports System.IO
Imports Xunit

Public Class SolucionFactibleTests
    Private Const Exe As String = "TimbradoSolucionFactible.exe"

    Private Function Correr(ByVal carpeta As String, ByVal archivo As String) As String
        ' Every run is a cancel ("C") in environment "P" using csd.key; only the input file
        ' varies.
        Return Ejecutar(carpeta, Exe, "usuario", "clavepac", archivo, "P", "csd.cer", "csd.key", "12345678a", "C")
    End Function

    <Fact>
    Public Sub CancelaUnCfdiTimbrado()
        Dim carpeta As String = Preparar("012_TimbradoSolucionFactible", Exe)
        Copiar(carpeta, "csd.cer")
        Copiar(carpeta, "csd.key")
        Dim uuid As String = Timbrado(carpeta, "factura.xml")
        Correr(carpeta, "factura.xml")
        Assert.Contains("<estatusUUID>201</estatusUUID>", Leer(carpeta, "factura.xml.out"))
        ' The answer must echo the cancelled UUID inside a uuid element together with estatusUUID
        ' 201.
        Assert.Contains("<uuid>" & uuid & "</uuid>", Leer(carpeta, "factura.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))

        Correr(carpeta, "factura.xml")
        ' A second cancel of the same UUID answers 202 in the .out file.
        Assert.Contains("<estatusUUID>202</estatusUUID>", Leer(carpeta, "factura.xml.out"))
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoExisteQuedaEnElLog()
        Dim carpeta As String = Preparar("012_TimbradoSolucionFactible", Exe)
        Correr(carpeta, "no_existe.xml")
        Assert.Contains("0010 No existe el archivo", Leer(carpeta, "Errores/errlog.txt"))
    End Sub
End Class
