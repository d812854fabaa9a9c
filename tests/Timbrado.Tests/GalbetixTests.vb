' Part 014: stamp, status, cancel, a cancellation request over a NOLOG batch, a cancel list past
' an entry that can't be signed and a missing file,
' through inicio.Main.
Imports System.IO
Imports Xunit

Public Class GalbetixTests
    Private Const Exe As String = "TimbradoGalbetix.exe"

    ''' <summary>
    ''' The environment is always "T" and "." always sits before the option; any extra values in
    ''' resto follow the option. For example, Correr(c, "x.ini", "S", "", "NOLOG") sends 11
    ''' arguments ending ".", "S", "", "NOLOG".
    ''' </summary>
    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal opcion As String, ByVal ParamArray resto() As String) As String
        Return Ejecutar(carpeta, Exe, {"usuario", "clavepac", archivo, "T", "csd.cer", "csd.pfx", "12345678a", ".", opcion}.Concat(resto).ToArray())
    End Function

    ''' <summary>
    ''' Every test starts from Preparada, so csd.pfx is always present in the folder.
    ''' </summary>
    Private Function Preparada() As String
        Dim carpeta As String = Preparar("014_TimbradoGalbetix", Exe)
        Copiar(carpeta, "csd.pfx")
        Return carpeta
    End Function

    <Fact>
    Public Sub TimbraUnCfdi()
        Dim carpeta As String = Preparada()
        Copiar(carpeta, "cfdi1.xml", "factura_0001.xml")
        Correr(carpeta, "factura_0001.xml", "T")
        Dim timbre As String = Leer(carpeta, "factura_0001.xml.out")
        Assert.StartsWith("<tfd:TimbreFiscalDigital", timbre)
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(timbre)))
    End Sub

    <Fact>
    Public Sub ConsultaYCancelaUnCfdiTimbrado()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "factura_0002.xml")
        Correr(carpeta, "factura_0002.xml", "E")
        Assert.Contains("<estado>Vigente</estado>", Leer(carpeta, "factura_0002.xml.out"))

        Correr(carpeta, "factura_0002.xml", "C")
        ' Cancelling leaves a signed request beside the input, named by replacing ".xml" with
        ' "_firma.xml" (factura_0002.xml gives factura_0002_firma.xml), and it must name the
        ' cancelled UUID.
        Assert.Contains(uuid, Leer(carpeta, "factura_0002_firma.xml"))
        ' The .out file starts with the code "201 " followed by text that contains CANCELADO.
        Assert.StartsWith("201 ", Leer(carpeta, "factura_0002.xml.out"))
        Assert.Contains("CANCELADO", Leer(carpeta, "factura_0002.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))

        Correr(carpeta, "factura_0002.xml", "E")
        Assert.Contains("<estado>Cancelado</estado>", Leer(carpeta, "factura_0002.xml.out"))
    End Sub

    <Fact>
    Public Sub SolicitaCancelacionesDeUnaListaSinLog()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "Recibos/uno.xml")
        Dim sustituido As String = Timbrado(carpeta, "Recibos/dos.xml")
        ' Each list line holds a file name under Recibos, then an optional reason code, then an
        ' optional replacing UUID; "dos.xml 01 " & uuid asks to cancel dos.xml in favour of
        ' uno.xml's UUID.
        Lista(carpeta, "timbradocfdi07.ini", "uno.xml 02", "dos.xml 01 " & uuid)
        ' Option "S" requests cancellations; the empty argument and "NOLOG" follow the option, and
        ' the final assert expects no log file to be written.
        Correr(carpeta, "timbradocfdi07.ini", "S", "", "NOLOG")
        Assert.Contains("<estatusUUID>201</estatusUUID>", Leer(carpeta, "Recibos/uno.xml.out"))
        ' The reason and the replacing UUID from the list line must appear as Motivo and
        ' FolioSustitucion attributes in dos_firma.xml.
        Assert.Contains("Motivo=""01"" FolioSustitucion=""" & uuid & """", Leer(carpeta, "Recibos/dos_firma.xml"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(sustituido))
        ' The log that would have been written takes the list's "07" suffix, errlog07.txt.
        Assert.False(File.Exists(Path.Combine(carpeta, "Errores", "errlog07.txt")))
    End Sub

    <Fact>
    Public Sub UnaListaDeCancelacionSigueTrasUnaEntradaSinTimbre()
        Dim carpeta As String = Preparada()
        Dim primero As String = Timbrado(carpeta, "Recibos/uno.xml")
        ' medio.xml is copied without being stamped, so its cancel cannot go through; the entries
        ' before and after it must still get 201.
        Copiar(carpeta, "cfdi1.xml", "Recibos/medio.xml")
        Dim ultimo As String = Timbrado(carpeta, "Recibos/tres.xml")
        Lista(carpeta, "timbradocfdi08.ini", "uno.xml", "medio.xml", "tres.xml")
        Correr(carpeta, "timbradocfdi08.ini", "C")
        Assert.StartsWith("201 ", Leer(carpeta, "Recibos/uno.xml.out"))
        Assert.StartsWith("201 ", Leer(carpeta, "Recibos/tres.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(primero))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(ultimo))
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoExisteQuedaEnElLog()
        Dim carpeta As String = Preparada()
        Correr(carpeta, "no_existe_000.xml", "T")
        ' This executable logs a missing input with code 0002.
        Assert.Contains("0002 No existe el archivo", Leer(carpeta, "Errores/errlog.txt"))
    End Sub

    <Fact>
    Public Sub UnaListaSigueTrasUnArchivoQueNoEsXmlOUnaLineaEnBlanco()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "Recibos/uno.xml")
        ' A file with non-XML content is placed first in the list, so the status query on uno.xml
        ' only happens if the run gets past that entry.
        File.WriteAllText(Path.Combine(carpeta, "Recibos", "malo.xml"), "no es xml")
        Lista(carpeta, "timbradocfdi09.ini", "malo.xml", "uno.xml")
        Correr(carpeta, "timbradocfdi09.ini", "E")
        Assert.Contains("<estado>Vigente</estado>", Leer(carpeta, "Recibos/uno.xml.out"))

        ' A blank first line must be skipped; the "02" entry under option "S" then cancels
        ' uno.xml.
        Lista(carpeta, "timbradocfdi10.ini", "", "uno.xml 02")
        Correr(carpeta, "timbradocfdi10.ini", "S")
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))
    End Sub
End Class
