' Part 002: stamp with the test proxy, a refusal with its verification errors from the
' production proxy, cancel, and a missing file, through inicio.Main.
Imports System.IO
Imports Xunit

Public Class SyrelinTests
    Private Const Exe As String = "TimbradoSYRELIN.exe"

    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal ambiente As String, ByVal opcion As String) As String
        ' Same fixed arguments as the other inicio.Main runners, with csd.pfx as the key.
        Return Ejecutar(carpeta, Exe, "usuario", "clavepac", archivo, ambiente, "csd.cer", "csd.pfx", "12345678a", opcion)
    End Function

    <Fact>
    Public Sub TimbraUnCfdi()
        Dim carpeta As String = Preparar("002_TimbradoSYRELIN", Exe)
        Copiar(carpeta, "cfdi1.xml", "factura.xml")
        Correr(carpeta, "factura.xml", "T", "T")
        Dim timbre As String = Leer(carpeta, "factura.xml.out")
        ' The .out file must begin with the TimbreFiscalDigital element itself.
        Assert.StartsWith("<tfd:TimbreFiscalDigital", timbre)
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(timbre)))
    End Sub

    <Fact>
    Public Sub ProduccionRechazaUnCfdiYaTimbradoConSusErrores()
        Dim carpeta As String = Preparar("002_TimbradoSYRELIN", Exe)
        ' The returned UUID is not needed here; the point is that factura.xml already carries a
        ' stamp.
        Timbrado(carpeta, "factura.xml")
        Correr(carpeta, "factura.xml", "P", "T")
        ' Exact equality: the two 301 lines are joined by vbCrLf with no trailing line break, so
        ' any extra text or different line ending fails.
        Assert.Equal("301 El comprobante no pasó la verificación" & vbCrLf & "301 El comprobante ya está timbrado", Leer(carpeta, "factura.xml.out"))
    End Sub

    <Fact>
    Public Sub CancelaUnCfdiTimbrado()
        Dim carpeta As String = Preparar("002_TimbradoSYRELIN", Exe)
        Dim uuid As String = Timbrado(carpeta, "factura.xml")
        Correr(carpeta, "factura.xml", "T", "C")
        ' A cancel in environment "T" answers with EstatusUUID 201.
        Assert.Contains("<EstatusUUID>201</EstatusUUID>", Leer(carpeta, "factura.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoExisteQuedaEnElLog()
        Dim carpeta As String = Preparar("002_TimbradoSYRELIN", Exe)
        Correr(carpeta, "no_existe.xml", "T", "T")
        ' A missing input is logged with code 0010.
        Assert.Contains("0010 No existe el archivo", Leer(carpeta, "Errores/errlog.txt"))
    End Sub
End Class
