' Part 008: stamp and cancel with the demo proxy, a batch list with the production proxy and a
' missing file, through inicio.Main.
Imports System.IO
Imports Xunit

Public Class NorlalinTests
    Private Const Exe As String = "TimbradoNorlalin.exe"

    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal ambiente As String, ByVal opcion As String) As String
        ' Same fixed arguments and order as the other inicio.Main runners, with csd.pfx as the
        ' key.
        Return Ejecutar(carpeta, Exe, "usuario", "clavepac", archivo, ambiente, "csd.cer", "csd.pfx", "12345678a", opcion)
    End Function

    <Fact>
    Public Sub TimbraYCancelaUnCfdi()
        Dim carpeta As String = Preparar("008_TimbradoNorlalin", Exe)
        Copiar(carpeta, "cfdi1.xml", "factura_0001.xml")
        Correr(carpeta, "factura_0001.xml", "T", "T")
        Dim timbrado As String = Leer(carpeta, "factura_0001.xml.out")
        Dim uuid As String = UUIDDe(timbrado)
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(uuid))

        File.WriteAllText(Path.Combine(carpeta, "factura_0002.xml"), timbrado)
        ' A cancel in environment "T" must end its .out text with ". UUID CANCELADO".
        Correr(carpeta, "factura_0002.xml", "T", "C")
        Assert.EndsWith(". UUID CANCELADO", Leer(carpeta, "factura_0002.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))

        Correr(carpeta, "factura_0002.xml", "T", "C")
        ' Here a repeated cancel goes to Errores/errlog.txt with code 1070 instead of to the .out
        ' file.
        Assert.Contains("1070 Error al cancelar: UUID previamente cancelado", Leer(carpeta, "Errores/errlog.txt"))
    End Sub

    <Fact>
    Public Sub TimbraUnaListaEnProduccion()
        Dim carpeta As String = Preparar("008_TimbradoNorlalin", Exe)
        Copiar(carpeta, "cfdi1.xml", "Recibos/uno.xml")
        ' dos.xml differs from uno.xml only by Version="3.2", which this executable refuses
        ' because it takes only version 3.3.
        File.WriteAllText(Path.Combine(carpeta, "Recibos", "dos.xml"), Leer(carpeta, "Recibos/uno.xml").Replace("Version=""3.3""", "Version=""3.2"""))
        Lista(carpeta, "timbradocfdi04.ini", "uno.xml", "dos.xml")
        Correr(carpeta, "timbradocfdi04.ini", "P", "T")
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "Recibos/uno.xml.out"))))
        ' The log name carries the list's number (timbradocfdi04.ini gives errlog04.txt).
        Assert.Contains("0080 El archivo xml no corresponde a un CFDi v3.3", Leer(carpeta, "Errores/errlog04.txt"))
        ' A refused entry gets no .out file at all.
        Assert.False(File.Exists(Path.Combine(carpeta, "Recibos", "dos.xml.out")))
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoExisteQuedaEnElLog()
        Dim carpeta As String = Preparar("008_TimbradoNorlalin", Exe)
        Correr(carpeta, "no_existe_000.xml", "T", "T")
        Assert.Contains("0020 No existe el archivo", Leer(carpeta, "Errores/errlog.txt"))
    End Sub

    <Fact>
    Public Sub UnaListaSigueTrasUnArchivoQueNoEsXmlYUnoConVersionEnMinuscula()
        Dim carpeta As String = Preparar("008_TimbradoNorlalin", Exe)
        ' viejo.xml comes from cfdi32.xml; the test expects it to be refused with 0080, the same
        ' wrong-version code.
        Copiar(carpeta, "cfdi32.xml", "Recibos/viejo.xml")
        Copiar(carpeta, "cfdi1.xml", "Recibos/uno.xml")
        File.WriteAllText(Path.Combine(carpeta, "Recibos", "malo.xml"), "no es xml")
        Lista(carpeta, "timbradocfdi06.ini", "malo.xml", "viejo.xml", "uno.xml")
        Correr(carpeta, "timbradocfdi06.ini", "T", "T")
        Dim registro As String = Leer(carpeta, "Errores/errlog06.txt")
        ' Non-XML content is logged as 0060, separately from the 0080 version refusal, and uno.xml
        ' is still stamped afterwards.
        Assert.Contains("0060 El xml no es válido", registro)
        Assert.Contains("0080 El archivo xml no corresponde a un CFDi v3.3", registro)
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "Recibos/uno.xml.out"))))
    End Sub
End Class
