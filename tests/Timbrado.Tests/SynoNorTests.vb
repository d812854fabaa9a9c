' Part 009: stamp, status, cancel, cancellation requests over a batch list and a missing key,
' through inicio.Main.
Imports System.IO
Imports Xunit

Public Class SynoNorTests
    Private Const Exe As String = "TimbradoSynoNor.exe"

    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal opcion As String, Optional ByVal llave As String = "csd.pfx") As String
        ' The value "x" always goes before the option, and the key defaults to csd.pfx.
        Return Ejecutar(carpeta, Exe, "usuario", "clavepac", archivo, "T", "csd.cer", llave, "12345678a", "x", opcion)
    End Function

    Private Function Preparada() As String
        Dim carpeta As String = Preparar("009_TimbradoSynoNor", Exe)
        Copiar(carpeta, "csd.pfx")
        Return carpeta
    End Function

    <Fact>
    Public Sub TimbraUnCfdi()
        Dim carpeta As String = Preparada()
        Copiar(carpeta, "cfdi1.xml", "factura_0001.xml")
        Correr(carpeta, "factura_0001.xml", "T")
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "factura_0001.xml.out"))))
    End Sub

    <Fact>
    Public Sub ConsultaYCancelaUnCfdiTimbrado()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "factura_0002.xml")
        Correr(carpeta, "factura_0002.xml", "E")
        Assert.Contains("<estado>Vigente</estado>", Leer(carpeta, "factura_0002.xml.out"))

        Correr(carpeta, "factura_0002.xml", "C")
        ' A successful cancel writes an Acuse document to the .out file.
        Assert.StartsWith("<Acuse", Leer(carpeta, "factura_0002.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))

        Correr(carpeta, "factura_0002.xml", "C")
        ' A repeated cancel leaves nothing but "2" in the .out file.
        Assert.Equal("2", Leer(carpeta, "factura_0002.xml.out")) ' EnumCancelado.PreviamenteCancelado
    End Sub

    <Fact>
    Public Sub SolicitaCancelacionesDeUnaLista()
        Dim carpeta As String = Preparada()
        Dim sustituto As String = Timbrado(carpeta, "Recibos/uno.xml")
        Dim sustituido As String = Timbrado(carpeta, "Recibos/dos.xml")
        ' The dos.xml line uses reason 01 with uno.xml's UUID as its replacement; the uno.xml line
        ' uses reason 09, which this run must reject.
        Lista(carpeta, "timbradocfdi_03.ini", "dos.xml 01 " & sustituto, "uno.xml 09")
        Correr(carpeta, "timbradocfdi_03.ini", "S")
        Assert.Contains("<estatusUUID>201</estatusUUID>", Leer(carpeta, "Recibos/dos.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(sustituido))
        ' The rejected reason produces a "Motivo de cancelación" message, and uno.xml's UUID stays
        ' Vigente.
        Assert.Contains("Motivo de cancelación", Leer(carpeta, "Recibos/uno.xml.out"))
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(sustituto))
        ' The log name follows the list's "_03" suffix and also records the successful request,
        ' with code 1520.
        Assert.Contains("1520 Solicitud de cancelación realizada", Leer(carpeta, "Errores/errlog_03.txt"))
    End Sub

    <Fact>
    Public Sub SinLlavePrivadaNoSeCancela()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "factura_0002.xml")
        Correr(carpeta, "factura_0002.xml", "C", "no_existe.pfx")
        ' With the key missing, 0030 is logged and the UUID stays Vigente, so no cancellation
        ' reaches the record.
        Assert.Contains("0030 No existe archivo de llave privada", Leer(carpeta, "Errores/errlog.txt"))
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(uuid))
    End Sub

    <Fact>
    Public Sub CancelaEnMinusculasUnCfdiConVersionYRfcEnMinuscula()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "factura_0002.xml", "cfdi32.xml")
        ' The lowercase option "c" must still cancel a document stamped from cfdi32.xml.
        Correr(carpeta, "factura_0002.xml", "c")
        Assert.StartsWith("<Acuse", Leer(carpeta, "factura_0002.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))
    End Sub

    <Fact>
    Public Sub UnaListaDeSolicitudesSigueTrasUnaLineaEnBlancoYUnArchivoQueNoEsXml()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "Recibos/uno.xml")
        File.WriteAllText(Path.Combine(carpeta, "Recibos", "malo.xml"), "no es xml")
        Lista(carpeta, "timbradocfdi_04.ini", "", "malo.xml 02", "uno.xml 02")
        Correr(carpeta, "timbradocfdi_04.ini", "S")
        ' After the blank line, malo.xml is logged as 0140; in this executable that code means
        ' invalid XML, while MySuite uses 0140 for a successful stamp.
        Assert.Contains("0140 El xml no es válido", Leer(carpeta, "Errores/errlog_04.txt"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))
    End Sub
End Class
