' Part 001: stamp, signed cancel and cancellation status, and a missing file, through inicio.Main.
Imports System.IO
Imports Xunit

Public Class PrivovanTests
    Private Const Exe As String = "TimbradoPrivovan.exe"

    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal ambiente As String, ByVal opcion As String) As String
        ' Same fixed arguments as the other inicio.Main runners, with csd.pfx as the key.
        Return Ejecutar(carpeta, Exe, "usuario", "clavepac", archivo, ambiente, "csd.cer", "csd.pfx", "12345678a", opcion)
    End Function

    <Fact>
    Public Sub TimbraUnCfdi()
        Dim carpeta As String = Preparar("001_TimbradoPrivovan", Exe)
        Copiar(carpeta, "cfdi1.xml", "factura.xml")
        Correr(carpeta, "factura.xml", "T", "T")
        Dim timbrado As String = Leer(carpeta, "factura.xml.out")
        Assert.Contains("tfd:TimbreFiscalDigital", timbrado)
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(timbrado)))
    End Sub

    <Fact>
    Public Sub CancelaYConsultaUnCfdiTimbrado()
        Dim carpeta As String = Preparar("001_TimbradoPrivovan", Exe)
        ' csd.pfx is copied first because the cancel run names it as the key.
        Copiar(carpeta, "csd.pfx")
        Dim uuid As String = Timbrado(carpeta, "factura.xml")
        Correr(carpeta, "factura.xml", "P", "C")
        ' The cancel answer uses the capitalised tag EstatusUUID.
        Assert.Contains("<EstatusUUID>201</EstatusUUID>", Leer(carpeta, "factura.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))

        Correr(carpeta, "factura.xml", "T", "E")
        ' The status query in "T" answers with lowercase estatusUUID 201 and a mensaje of
        ' Cancelado, so the two outputs are told apart by their tags.
        Assert.Contains("<estatusUUID>201</estatusUUID>", Leer(carpeta, "factura.xml.out"))
        Assert.Contains("<mensaje>Cancelado</mensaje>", Leer(carpeta, "factura.xml.out"))
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoExisteQuedaEnElLog()
        Dim carpeta As String = Preparar("001_TimbradoPrivovan", Exe)
        Correr(carpeta, "no_existe.xml", "T", "T")
        ' A missing input is logged with code 0010.
        Assert.Contains("0010 No existe el archivo", Leer(carpeta, "Errores/errlog.txt"))
    End Sub
End Class
