' Part 003: stamp, cancel, batch list and a missing file, through the program's start.
Imports System.IO
Imports Xunit

Public Class SelvaDexTests
    Private Const Exe As String = "TimbradoSelvaDex.exe"

    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal opcion As String) As String
        ' This runner differs from the others: the password is "clave", the key is csd.key, and an
        ' extra "EKU9003173C9" sits before the option.
        Return Ejecutar(carpeta, Exe, "usuario", "clave", archivo, "T", "csd.cer", "csd.key", "12345678a", "EKU9003173C9", opcion)
    End Function

    <Fact>
    Public Sub TimbraYCancelaUnCfdi()
        Dim carpeta As String = Preparar("003_TimbradoSelvaDex", Exe)
        Copiar(carpeta, "cfdi1.xml", "factura_0001.xml")
        Correr(carpeta, "factura_0001.xml", "T")
        Dim timbrado As String = Leer(carpeta, "factura_0001.xml.out")
        Dim uuid As String = UUIDDe(timbrado)
        Assert.Contains("tfd:TimbreFiscalDigital", timbrado)
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(uuid))

        File.WriteAllText(Path.Combine(carpeta, "factura_0002.xml"), timbrado)
        Correr(carpeta, "factura_0002.xml", "C")
        ' The cancel output is an Acuse document that must contain the UUID.
        Assert.StartsWith("<Acuse", Leer(carpeta, "factura_0002.xml.out"))
        Assert.Contains(uuid, Leer(carpeta, "factura_0002.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))

        Correr(carpeta, "factura_0002.xml", "C")
        ' A repeated cancel writes text beginning "(202)".
        Assert.StartsWith("(202)", Leer(carpeta, "factura_0002.xml.out"))
    End Sub

    <Fact>
    Public Sub TimbraUnaListaDeRecibos()
        Dim carpeta As String = Preparar("003_TimbradoSelvaDex", Exe)
        Copiar(carpeta, "cfdi1.xml", "Recibos/uno.xml")
        ' Both list entries must be stamped, each with its own .out file next to it under Recibos.
        Copiar(carpeta, "cfdi2.xml", "Recibos/dos.xml")
        Lista(carpeta, "timbradocfdi01.ini", "uno.xml", "dos.xml")
        Correr(carpeta, "timbradocfdi01.ini", "T")
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "Recibos/uno.xml.out"))))
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "Recibos/dos.xml.out"))))
        ' The log also records successful stamps, with code 0050.
        Assert.Contains("0050 CFDi timbrado", Leer(carpeta, "Errores/errlog.txt"))
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoExisteQuedaEnElLog()
        Dim carpeta As String = Preparar("003_TimbradoSelvaDex", Exe)
        Correr(carpeta, "no_existe_000.xml", "T")
        ' Only the message text is matched here, so any code prefix passes.
        Assert.Contains("No existe el archivo", Leer(carpeta, "Errores/errlog.txt"))
    End Sub

    <Fact>
    Public Sub UnaListaSigueTrasUnArchivoQueNoEsXml()
        Dim carpeta As String = Preparar("003_TimbradoSelvaDex", Exe)
        Copiar(carpeta, "cfdi1.xml", "Recibos/uno.xml")
        File.WriteAllText(Path.Combine(carpeta, "Recibos", "malo.xml"), "no es xml")
        Lista(carpeta, "timbradocfdi02.ini", "malo.xml", "uno.xml")
        Correr(carpeta, "timbradocfdi02.ini", "T")
        ' The non-XML entry is logged, and uno.xml after it must still be stamped.
        Assert.Contains("Error al leer", Leer(carpeta, "Errores/errlog.txt"))
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "Recibos/uno.xml.out"))))
    End Sub

    <Fact>
    Public Sub UnNombreCortoEsUnSoloArchivo()
        Dim carpeta As String = Preparar("003_TimbradoSelvaDex", Exe)
        ' A very short name such as "f.xml" must still be processed as one input, producing
        ' f.xml.out with a Vigente UUID.
        Copiar(carpeta, "cfdi1.xml", "f.xml")
        Correr(carpeta, "f.xml", "T")
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "f.xml.out"))))
    End Sub
End Class
