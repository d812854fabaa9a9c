' Part 010: stamp, cancel, batch list and a missing certificate, through Module1.Main.
Imports System.IO
Imports Xunit

Public Class MySuiteTests
    Private Const Exe As String = "TimbradoMySuite.exe"

    ''' <summary>
    ''' Unlike the other runners, the second argument is "solicitante", "." goes before the option,
    ''' and the key defaults to csd.pfx unless a test passes another name.
    ''' </summary>
    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal opcion As String, Optional ByVal llave As String = "csd.pfx") As String
        Return Ejecutar(carpeta, Exe, "usuario", "solicitante", archivo, "T", "csd.cer", llave, "12345678a", ".", opcion)
    End Function

    Private Function Preparada() As String
        Dim carpeta As String = Preparar("010_TimbradoMySuite", Exe)
        Copiar(carpeta, "csd.pfx")
        Return carpeta
    End Function

    <Fact>
    Public Sub TimbraYCancelaUnCfdi()
        Dim carpeta As String = Preparada()
        ' This class stamps from cfdi32.xml rather than cfdi1.xml.
        Copiar(carpeta, "cfdi32.xml", "factura_0001.xml")
        Correr(carpeta, "factura_0001.xml", "T")
        Dim timbrado As String = Leer(carpeta, "factura_0001.xml.out")
        Dim uuid As String = UUIDDe(timbrado)
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(uuid))

        ' The stamped output becomes a new input, factura_0002.xml, so the cancel reads its UUID
        ' from the stamp.
        File.WriteAllText(Path.Combine(carpeta, "factura_0002.xml"), timbrado)
        Correr(carpeta, "factura_0002.xml", "C")
        ' The request written to factura_0002_firma.xml must carry a Signature element.
        Assert.Contains("<Signature", Leer(carpeta, "factura_0002_firma.xml"))
        Assert.Contains(uuid, Leer(carpeta, "factura_0002.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))

        Correr(carpeta, "factura_0002.xml", "C")
        ' A second cancel of the same UUID writes "previamente cancelado" into the .out file.
        Assert.Contains("previamente cancelado", Leer(carpeta, "factura_0002.xml.out"))
    End Sub

    <Fact>
    Public Sub TimbraUnaListaYMuestraElRechazo()
        Dim carpeta As String = Preparada()
        Copiar(carpeta, "cfdi32.xml", "Recibos/uno.xml")
        ' dos.xml is uno.xml with its root renamed to cfdi:Otro, so the root check rejects it.
        File.WriteAllText(Path.Combine(carpeta, "Recibos", "dos.xml"), Leer(carpeta, "Recibos/uno.xml").Replace("cfdi:Comprobante", "cfdi:Otro"))
        Lista(carpeta, "timbradocfdi01.ini", "uno.xml", "dos.xml")
        Correr(carpeta, "timbradocfdi01.ini", "T")
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "Recibos/uno.xml.out"))))
        ' The rejection text goes into dos.xml.out, while uno.xml is stamped normally.
        Assert.Contains("no es un cfdi:Comprobante", Leer(carpeta, "Recibos/dos.xml.out"))
        ' The log also records successful entries (code 0140), and for this executable it is
        ' errlog.txt even though the list is timbradocfdi01.ini.
        Assert.Contains("0140 Timbrado correcto", Leer(carpeta, "Errores/errlog.txt"))
    End Sub

    <Fact>
    Public Sub SinCertificadoNoSeTimbra()
        Dim carpeta As String = Preparada()
        Copiar(carpeta, "cfdi32.xml", "factura_0001.xml")
        ' With a key name that does not exist, the error is logged and no .out file is produced.
        Correr(carpeta, "factura_0001.xml", "T", "no_existe.pfx")
        Assert.Contains("Archivo de certificado no encontrado", Leer(carpeta, "Errores/errlog.txt"))
        Assert.False(File.Exists(Path.Combine(carpeta, "factura_0001.xml.out")))
    End Sub

    <Fact>
    Public Sub CancelaUnaListaConLaLlaveJuntoAlExeTrasUnArchivoQueNoEsXml()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "Recibos/dos.xml", "cfdi32.xml")
        File.WriteAllText(Path.Combine(carpeta, "Recibos", "malo.xml"), "no es xml")
        Lista(carpeta, "timbradocfdi02.ini", "malo.xml", "dos.xml")
        Correr(carpeta, "timbradocfdi02.ini", "C")
        ' The non-XML first entry logs 0090, and the cancel of dos.xml still runs after it.
        Assert.Contains("0090 Error al leer", Leer(carpeta, "Errores/errlog.txt"))
        Assert.Contains(uuid, Leer(carpeta, "Recibos/dos.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))
    End Sub
End Class
