' Part 013: CFDI and retention stamp and cancel, a mixed batch list and a missing PFX, through
' Inicio.Main.
Imports System.IO
Imports Xunit

Public Class CaldaLioTests
    Private Const Exe As String = "TimbradoCaldaLio.exe"

    ''' <summary>
    ''' Every run passes the same credentials, certificate names and working folder. Only the input
    ''' file, the key file and the last option vary; these tests use T to stamp and C to cancel. The
    ''' key defaults to the csd.pfx that Preparada copies.
    ''' </summary>
    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal opcion As String, Optional ByVal llave As String = "csd.pfx") As String
        Return Ejecutar(carpeta, Exe, "usuario", "clavepac", archivo, "T", "csd.cer", llave, "12345678a", ".", opcion)
    End Function

    Private Function Preparada() As String
        Dim carpeta As String = Preparar("013_TimbradoCaldaLio", Exe)
        Copiar(carpeta, "csd.pfx")
        Return carpeta
    End Function

    Private Sub TimbraYCancela(ByVal dato As String)
        Dim carpeta As String = Preparada()
        Copiar(carpeta, dato, "documento.xml")
        Correr(carpeta, "documento.xml", "T")
        Dim timbrado As String = Leer(carpeta, "documento.xml.out")
        Dim uuid As String = UUIDDe(timbrado)
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(uuid))

        File.WriteAllText(Path.Combine(carpeta, "timbrado.xml"), timbrado)
        Correr(carpeta, "timbrado.xml", "C")
        Assert.StartsWith("<CancelacionResponse code=""201""", Leer(carpeta, "timbrado.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))
    End Sub

    <Fact>
    Public Sub TimbraYCancelaUnCfdi()
        TimbraYCancela("cfdi32.xml")
    End Sub

    <Fact>
    Public Sub TimbraYCancelaUnaRetencion()
        TimbraYCancela("retencion1.xml")
    End Sub

    <Fact>
    Public Sub TimbraUnaListaConCfdiYRetencion()
        ' The list holds bare names while the files sit under Recibos. The assertions expect the
        ' error log to carry the same 05 as the list file's name.
        Dim carpeta As String = Preparada()
        Copiar(carpeta, "cfdi32.xml", "Recibos/uno.xml")
        Copiar(carpeta, "retencion1.xml", "Recibos/dos.xml")
        Lista(carpeta, "timbradocfdi05.ini", "uno.xml", "dos.xml")
        Correr(carpeta, "timbradocfdi05.ini", "T")
        Assert.Contains("cfdi:Comprobante", Leer(carpeta, "Recibos/uno.xml.out"))
        Assert.Contains("retenciones:Retenciones", Leer(carpeta, "Recibos/dos.xml.out"))
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "Recibos/dos.xml.out"))))
        Assert.Contains("0005 CFDi timbrado", Leer(carpeta, "Errores/errlog05.txt"))
    End Sub

    <Fact>
    Public Sub SinPfxNoSeCancela()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "timbrado.xml", "cfdi32.xml")
        Correr(carpeta, "timbrado.xml", "C", "no_existe.pfx")
        Assert.Contains("0125 No existe certificado PFX", Leer(carpeta, "Errores/errlog.txt"))
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(uuid))
    End Sub

    <Fact>
    Public Sub UnaListaSigueTrasUnArchivoQueNoEsXml()
        ' The non-XML file is listed first, so the Vigente check on uno.xml shows the run went on
        ' past it.
        Dim carpeta As String = Preparada()
        Copiar(carpeta, "cfdi32.xml", "Recibos/uno.xml")
        File.WriteAllText(Path.Combine(carpeta, "Recibos", "malo.xml"), "no es xml")
        Lista(carpeta, "timbradocfdi06.ini", "malo.xml", "uno.xml")
        Correr(carpeta, "timbradocfdi06.ini", "T")
        Assert.Contains("0003 El xml no es válido", Leer(carpeta, "Errores/errlog06.txt"))
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(Leer(carpeta, "Recibos/uno.xml.out"))))
    End Sub

    <Fact>
    Public Sub UnaListaNoCancelaUnArchivoSinTimbreConElUUIDDelAnterior()
        Dim carpeta As String = Preparada()
        Dim uuid As String = Timbrado(carpeta, "Recibos/uno.xml", "cfdi32.xml")
        Copiar(carpeta, "cfdi32.xml", "Recibos/dos.xml")
        Lista(carpeta, "timbradocfdi07.ini", "uno.xml", "dos.xml")
        Correr(carpeta, "timbradocfdi07.ini", "C")
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))
        ' Leer gives "" when dos.xml.out is absent, so this assertion also holds if the unstamped
        ' file produced no output.
        Assert.DoesNotContain(uuid, Leer(carpeta, "Recibos/dos.xml.out"))
    End Sub
End Class
