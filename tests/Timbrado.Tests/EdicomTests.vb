' Part 007: stamp, status and cancel, a refusal as the service's fault, and a missing file,
' through inicio.Main.
Imports System.IO
Imports Xunit

Public Class EdicomTests
    ''' <summary>
    ''' Exe is passed both to Preparar and to every Ejecutar call, so renaming the executable means
    ''' changing only this constant.
    ''' </summary>
    Private Const Exe As String = "TimbradoEDICOMTimbradoEDICOM.exe"

    ''' <summary>
    ''' Only the input file, the environment letter and the option vary between tests; the other six
    ''' arguments stay fixed, and Ejecutar receives them all in this order: "usuario", "clavepac",
    ''' file, environment, "csd.cer", "csd.pfx", "12345678a", option.
    ''' </summary>
    Private Function Correr(ByVal carpeta As String, ByVal archivo As String, ByVal ambiente As String, ByVal opcion As String) As String
        Return Ejecutar(carpeta, Exe, "usuario", "clavepac", archivo, ambiente, "csd.cer", "csd.pfx", "12345678a", opcion)
    End Function

    <Fact>
    Public Sub TimbraUnCfdiYRechazaSuRepeticion()
        Dim carpeta As String = Preparar("007_TimbradoEDICOMTimbradoEDICOM", Exe)
        Copiar(carpeta, "cfdi1.xml", "factura.xml")
        ' Option "T" in environment "T" stamps; the test then reads the result from the input name
        ' with ".out" appended.
        Correr(carpeta, "factura.xml", "T", "T")
        Dim timbrado As String = Leer(carpeta, "factura.xml.out")
        ' The UUID taken from the output must be reported as Vigente by StandIn.Timbrador.Estado,
        ' which ties the .out content to a recorded stamp.
        Assert.Equal("Vigente", StandIn.Timbrador.Estado(UUIDDe(timbrado)))

        ' The stamped output is written back as a fresh input, so the second run submits a
        ' document that already carries a stamp.
        File.WriteAllText(Path.Combine(carpeta, "timbrado.xml"), timbrado)
        Correr(carpeta, "timbrado.xml", "P", "T")
        ' Under environment "P" the refusal text is expected in timbrado.xml.out, not in the error
        ' log.
        Assert.Contains("ya está timbrado", Leer(carpeta, "timbrado.xml.out"))
    End Sub

    <Fact>
    Public Sub ConsultaYCancelaUnCfdiTimbrado()
        Dim carpeta As String = Preparar("007_TimbradoEDICOMTimbradoEDICOM", Exe)
        ' Correr names csd.pfx as the key file, so it is copied into the folder before the status
        ' and cancel calls that follow.
        Copiar(carpeta, "csd.pfx")
        Dim uuid As String = Timbrado(carpeta, "factura.xml")
        Correr(carpeta, "factura.xml", "T", "E")
        ' Option "E" queries status; the match on ">Vigente</status>" only requires the closing
        ' tag, whatever prefix or attributes the opening tag has.
        Assert.Contains(">Vigente</status>", Leer(carpeta, "factura.xml.out"))

        Correr(carpeta, "factura.xml", "P", "C")
        ' The escaped "&lt;EstatusUUID&gt;" means the cancellation answer arrives as escaped XML
        ' text inside the output, carrying code 201.
        Assert.Contains("&lt;EstatusUUID&gt;201&lt;/EstatusUUID&gt;", Leer(carpeta, "factura.xml.out"))
        Assert.Equal("Cancelado", StandIn.Timbrador.Estado(uuid))

        ' Querying again after the cancel must show Cancelado, so this checks that the query
        ' reflects the cancellation and not a cached state.
        Correr(carpeta, "factura.xml", "T", "E")
        Assert.Contains(">Cancelado</status>", Leer(carpeta, "factura.xml.out"))
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoExisteQuedaEnElLog()
        Dim carpeta As String = Preparar("007_TimbradoEDICOMTimbradoEDICOM", Exe)
        Correr(carpeta, "no_existe.xml", "T", "T")
        ' For this executable a missing input is logged with code 0010; other executables use
        ' other codes for the same case (0002, 0020).
        Assert.Contains("0010 No existe el archivo", Leer(carpeta, "Errores/errlog.txt"))
    End Sub
End Class
