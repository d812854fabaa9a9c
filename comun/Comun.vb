' Shared by the parts whose start was written anew (001, 002, 007, 011, 012): the siblings'
' argument layout, their error log and the CFDI values the starts read.
Imports System.IO
Imports System.Xml

Friend Module Comun
    Private nivelBitacora As Integer = 1

    ''' <summary>
    ''' The siblings' layout: user, PAC password, file, flag, certificate, key, key password, then
    ''' [rfc] [option] [proxy] [NOLOG|LOGDET]. With eight arguments the eighth is the option; with
    ''' nine or more, the ninth. Returns Nothing when the seven required ones are missing.
    ''' </summary>
    Friend Function LeeArgumentos(ByRef opcion As String) As String()
        Dim args() As String = Environment.GetCommandLineArgs()
        If args.Length < 8 Then
            Console.WriteLine("No se han indicado los parámetros necesarios en la línea de comandos...")
            Return Nothing
        End If
        opcion = If(args.Length > 9, args(9), If(args.Length > 8, args(8), "T"))
        Dim posLog As Integer = If(args.Length > 10, 11, If(args.Length > 9, 10, 9))
        If args.Length > posLog Then
            If args(posLog).ToUpper() = "NOLOG" Then nivelBitacora = 0
            If args(posLog).ToUpper() = "LOGDET" Then nivelBitacora = 2
        End If
        Return args
    End Function

    ''' <summary>Writes to the console, and to Errores\errlog.txt up to the chosen log level.</summary>
    Friend Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, Optional ByVal nErrLog As Integer = 1)
        Console.WriteLine(msg & " " & stkTrace)
        If nErrLog > nivelBitacora Then Return
        Directory.CreateDirectory(Application.StartupPath & "\Errores\")
        File.AppendAllText(Application.StartupPath & "\Errores\errlog.txt", msg & " " & stkTrace & vbCrLf)
    End Sub

    ''' <summary>
    ''' Logs the run, then loads the file named by the third argument from the exe's folder into
    ''' Archivo; Nothing (logged) when it does not exist.
    ''' </summary>
    Friend Function LeeComprobante(ByVal args() As String, ByVal opcion As String, ByRef Archivo As String) As XmlDocument
        Archivo = Application.StartupPath & "\" & args(3)
        WriteToErrorLog("0000", Date.Now.ToString() & " " & opcion & " " & args(4))
        If Not File.Exists(Archivo) Then
            WriteToErrorLog("0010", "No existe el archivo " & Archivo)
            Return Nothing
        End If
        Dim comprobante As New XmlDocument
        comprobante.Load(Archivo)
        Return comprobante
    End Function

    ''' <summary>The SAT cancellation request (unsigned) for one UUID of the CFDI's Emisor.</summary>
    Friend Function SolicitudCancelacion(ByVal comprobante As XmlDocument, ByVal uuid As String) As String
        Return "<Cancelacion xmlns=""http://cancelacfd.sat.gob.mx"" Fecha=""" & Date.Now.ToString("yyyy-MM-ddTHH:mm:ss") &
            """ RfcEmisor=""" & Dato(comprobante, "cfdi:Emisor", "Rfc") & """><Folios><UUID>" & uuid & "</UUID></Folios></Cancelacion>"
    End Function

    ''' <summary>An attribute of the first element of that prefixed name, or "" when there is none.</summary>
    Friend Function Dato(ByVal comprobante As XmlDocument, ByVal elemento As String, ByVal atributo As String) As String
        Dim nodo As XmlElement = CType(comprobante.GetElementsByTagName(elemento).Item(0), XmlElement)
        Return If(nodo Is Nothing, "", nodo.GetAttribute(atributo))
    End Function

    ''' <summary>Writes a cancellation result to the .out with XmlSerializer, as the siblings do.</summary>
    Friend Sub GrabaXml(ByVal archivo As String, ByVal resultado As Object)
        Using escritor As New StreamWriter(archivo)
            Dim serializador As New Serialization.XmlSerializer(resultado.GetType())
            serializador.Serialize(escritor, resultado)
        End Using
    End Sub
End Module
