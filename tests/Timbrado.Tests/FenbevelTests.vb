' Part 011: stamp with the test service, cancel with the production one and a missing file,
' through inicio.Main.
Imports System.IO
Imports Xunit

Public Class FenbevelTests
    Private Const Exe As String = "TimbradoFenbevel.exe"

    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal ambiente As String, ByVal opcion As String) As String
        ' Same argument order as the other inicio.Main runners, but the key passed is csd.key
        ' rather than csd.pfx.
        Return Ejecutar(carpeta, Exe, "usuario", "clavepac", archivo, ambiente, "csd.cer", "csd.key", "12345678a", opcion)
    End Function

    <Fact>
    Public Sub TimbraUnCfdi()
        Dim carpeta As String = Preparar("011_TimbradoFenbevel", Exe)
        Copiar(carpeta, "cfdi1.xml", "factura.xml")
        Correr(carpeta, "factura.xml", "T", "T")
        Dim timbre As String = Leer(carpeta, "factura.xml.out")
        ' StartsWith shows that the .out file holds just the TimbreFiscalDigital element, not the
        ' whole stamped document.
        Assert.StartsWith("<tfd:TimbreFiscalDigital", timbre)
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(timbre)))
    End Sub

    <Fact>
    Public Sub CancelaUnCfdiTimbrado()
        Dim carpeta As String = Preparar("011_TimbradoFenbevel", Exe)
        ' Both csd.cer and csd.key are copied because the cancel runs name them as certificate and
        ' key.
        Copiar(carpeta, "csd.cer")
        Copiar(carpeta, "csd.key")
        Dim uuid As String = Timbrado(carpeta, "factura.xml")
        Correr(carpeta, "factura.xml", "P", "C")
        ' The first cancel of the UUID must answer estatusUUID 201.
        Assert.Contains("<estatusUUID>201</estatusUUID>", Leer(carpeta, "factura.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))

        Correr(carpeta, "factura.xml", "P", "C")
        ' Cancelling the same UUID again is not logged as an error: the .out file is overwritten
        ' with estatusUUID 202.
        Assert.Contains("<estatusUUID>202</estatusUUID>", Leer(carpeta, "factura.xml.out"))
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoExisteQuedaEnElLog()
        Dim carpeta As String = Preparar("011_TimbradoFenbevel", Exe)
        Correr(carpeta, "no_existe.xml", "T", "T")
        ' A missing input is expected in Errores/errlog.txt with code 0010.
        Assert.Contains("0010 No existe el archivo", Leer(carpeta, "Errores/errlog.txt"))
    End Sub
End Class
