' Command-line tool that sends CFDI XML files to a stamping web service. For each file it can
' stamp it, cancel it, query its status or request a cancellation, and it writes each reply beside
' the input as a .out file. Main checks the argument count and hands the arguments to Timbrado.
' Timbrado validates the environment and option letters, sets an optional proxy, builds the file
' list (one file, or the lines of a timbradocfdi*.ini list) and dispatches each parsed document to
' one worker method. The workers store the service replies in class fields that RespuestaEstado
' and RespuestaCancela then read, so each of those must run right after the call that filled its
' field. Logging goes through WriteToErrorLog, whose level is fixed by an initial "LOG" call, and
' a small progress window counts the files.
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Net
Imports System.Net.Security
Imports System.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports TimbradoSynoNor.wsSynoNor
Imports TimbradoSynoNor.wsSynoNorConsultaP
Imports TimbradoSynoNor.wsSynoNorCancelaP


''' <summary>
''' Holds the web service clients and their last replies as fields, so the worker methods and the
''' response writers share them within one run; Main creates one instance per run.
''' </summary>
Public Class inicio
    ''' <summary>
    ''' Suffix taken from a timbradocfdi*.ini file name and appended to the log file name, so runs
    ''' on different lists log to different files; it stays Nothing for a single-file run, which
    ''' concatenates as empty and gives errlog.txt.
    ''' </summary>
    Private identificador As String
    ''' <summary>
    ''' The progress window and bar are created with the instance and configured later by
    ''' progresPro.
    ''' </summary>
    Private FormBarra As New Form
    Private progresBar As New ProgressBar
    ''' <summary>
    ''' Number of files to process, shown as the denominator in the progress title; Nothing here
    ''' means 0 until Timbrado sets it.
    ''' </summary>
    Private total As Int32 = Nothing
    ''' <summary>
    ''' Single stamping and cancellation client used for options T and C in both environments; the
    ''' environment letter chooses which method is called, not which instance.
    ''' </summary>
    Dim servicio As New wsSynoNor.ioTimbreCFDI
    Dim timbrar As New wsSynoNor.IOAcuseTimbradoCfdi
    Dim cancela As New wsSynoNor.IOAcuseCancelacion
    ''' <summary>
    ''' The status-query and cancellation-request clients and their last replies come in P and T
    ''' pairs; only the pair matching the environment letter gets the proxy and is called, and its
    ''' reply fields are read afterwards by RespuestaEstado and RespuestaCancela.
    ''' </summary>
    Dim ConsultaEstatusP As New wsSynoNorConsultaP.ConsultaSat
    Dim EstadoDocP As New wsSynoNorConsultaP.RespuestaConsultaCFDI
    Dim SolicitaCancelaP As New wsSynoNorCancelaP.Cancelacion
    Dim resultadoP40 As New wsSynoNorCancelaP.RespuestaCancelaCFDI
    Dim ConsultaEstatusT As New wsSynoNorConsultaP.ConsultaSat
    Dim EstadoDocT As New wsSynoNorConsultaP.RespuestaConsultaCFDI
    Dim SolicitaCancelaT As New wsSynoNorCancelaP.Cancelacion
    Dim resultadoT40 As New wsSynoNorCancelaP.RespuestaCancelaCFDI


    ''' <summary>
    ''' GetCommandLineArgs includes the program path at index 0, so 10 or more entries means the
    ''' nine positional arguments are present; argument 8 is not passed on and the option comes from
    ''' argument 9. Example: 'prog u p a.xml T pub.cer key.pfx pw x E' has 10 entries and runs a
    ''' status query in the test environment.
    ''' </summary>
    Public Shared Sub Main()
        Dim nParam As Integer = Environment.GetCommandLineArgs().Length
        If nParam >= 10 Then
            Dim inicio As New inicio
            Dim cProxy As String = ""
            Dim cLog As String
            ' Log level is 1 by default, 0 for NOLOG and 2 for LOGDET, compared after
            ' upper-casing; any other word keeps 1. Messages whose level is above this are only
            ' printed to the console.
            Dim nErrLog As Integer = 1
            If nParam > 10 Then
                cProxy = System.Environment.GetCommandLineArgs()(10)
            End If
            If nParam > 11 Then
                cLog = System.Environment.GetCommandLineArgs()(11).ToUpper()
                If cLog = "NOLOG" Then nErrLog = 0
                If cLog = "LOGDET" Then nErrLog = 2
            End If
            inicio.Timbrado(System.Environment.GetCommandLineArgs()(1), System.Environment.GetCommandLineArgs()(2), System.Environment.GetCommandLineArgs()(3), System.Environment.GetCommandLineArgs()(4), _
                            System.Environment.GetCommandLineArgs()(5), System.Environment.GetCommandLineArgs()(6), System.Environment.GetCommandLineArgs()(7), System.Environment.GetCommandLineArgs()(9), cProxy, nErrLog)
        Else
            System.Console.WriteLine("No se han indicado los parámetros necesarios:")
            System.Console.WriteLine("1-usuario, 2-contraseña, 3-xml, 4-ambiente: Teste/Producción, 5-llave pública, 6-llave privada, 7-clave llave privada")
            System.Console.WriteLine("8-x, 9-opción: Timbrar/Cancelar/consulta-Estado/Solicitud-cancelar [, 10-Proxy] [, 11-Log]")
        End If
    End Sub
    ''' <summary>
    ''' Drives one run: validates input, configures the proxy, gathers the file list, loads the key
    ''' when needed, then loops over the files, parses each as a CFDI and calls the worker for the
    ''' option. Per-file problems are logged and the loop moves on; only a bad environment, a bad
    ''' option or a missing key file stop the whole run.
    ''' </summary>
    Private Sub Timbrado(ByVal usuarioPAC As String, ByVal passPAC As String, ByVal Archivo As String, ByVal ambiente As String, ByVal llavePublica As String, ByVal llavePrivada As String, ByVal clave As String, ByVal Opcion As String, ByVal cProxy As String, ByVal nErrLog As Integer)
        Dim cArchivoIni As String = "timbradocfdi.ini"
        Dim cFile As String
        ' One slot covers the single-file case; LeeArchivo resizes the array for a list file.
        Dim aComprobantes(0) As String
        ' Seven slots match the proxy fields; ParamProxy may replace the array with its split
        ' result.
        Dim aParamProxy(6) As String
        Dim xmlData As String
        Dim totalCom As String
        Dim abPrivateKey() As Byte = {}
        ' Old logs are cleared and the log level is set before anything else is logged, so later
        ' calls know whether to write to the file.
        Call DeleteLogs()
        Call WriteToErrorLog("LOG", "", , nErrLog)
        ' Both letters are upper-cased first, so 't' and 'p' are accepted and every later
        ' comparison can use the capital letter.
        ambiente = UCase(ambiente)
        Opcion = UCase(Opcion)
        ' Only a single character found in the list passes; longer words such as 'TEST' fail the
        ' length check.
        If Len(ambiente) > 1 Or InStr(1, "T,P", ambiente, CompareMethod.Text) = 0 Then
            Call WriteToErrorLog("0010", "Tipo de ambiente no es válido", , 1)
            Return
        End If
        If Len(Opcion) > 1 Or InStr(1, "T,C,E,S", Opcion, CompareMethod.Text) = 0 Then
            Call WriteToErrorLog("0020", "Opción de proceso no es válido", , 1)
            Return
        End If
        ' ParamProxy fills aParamProxy from a string like
        ' [PROXY][1][host][8080][0][user][pass][domain]: index 0 says whether a proxy is used, 1
        ' is the host, 2 the port, 3 whether to use default credentials, and 4 to 6 the user,
        ' password and domain.
        Call ParamProxy(cProxy, aParamProxy)
        If aParamProxy(0) = "1" Then
            ' Establece proxy
            Dim proxyObject As WebProxy

            'Si aplicara el proxy
            Dim nmPort As Integer = Val(aParamProxy(2))
            Dim credenciales As NetworkCredential

            ' The port comes from Val, so a non-numeric port field becomes 0.
            proxyObject = New WebProxy(aParamProxy(1), nmPort)
            ' '1' in the fourth field uses the credentials of the current security context;
            ' anything else builds explicit credentials from the next three fields.
            If aParamProxy(3) = "1" Then
                proxyObject.Credentials = CredentialCache.DefaultCredentials
            Else
                credenciales = New System.Net.NetworkCredential(aParamProxy(4), aParamProxy(5), aParamProxy(6))
                proxyObject.Credentials = credenciales
            End If
            ' Options T and C go through the single stamping client, while E and S use the query
            ' and request clients; only the pair for the chosen environment gets the proxy because
            ' only that pair is called later.
            If InStr(1, "T,C", Opcion, CompareMethod.Text) > 0 Then
                'Asigna proxy a servicio de timbrado/cancelación
                servicio.Proxy = proxyObject
            Else
                'Asigna proxy a servicio de consultar estado y Solicitar cancelación
                If ambiente = "T" Then
                    ConsultaEstatusT.Proxy = proxyObject
                    SolicitaCancelaT.Proxy = proxyObject
                Else
                    ConsultaEstatusP.Proxy = proxyObject
                    SolicitaCancelaP.Proxy = proxyObject
                End If
            End If

        End If

        ' The name is treated as a list file when its first 12 and last 4 characters, lower-cased,
        ' spell timbradocfdi.ini. For example, timbradocfdi0042.ini gives identificador 0042, and
        ' its listed XML files are read from the Recibos folder; any other name is a single XML
        ' file in the program folder.
        If Archivo.Length >= 16 AndAlso Archivo.Substring(0, 12).ToLower() & Archivo.Substring(Archivo.Length - 4, 4).ToLower() = cArchivoIni Then
            'comprueba si el archivo tiene formato recibos.ini
            identificador = GetIdentificador(Archivo)
            Call LeeArchivo(Archivo, aComprobantes)
            cFile = Application.StartupPath & "\Recibos\"
        Else
            aComprobantes(0) = Archivo 'Solo considera el 1 archivo
            cFile = Application.StartupPath & "\"
        End If

        ' The private key file is read once before the loop for C and S, and the same bytes are
        ' passed for every file; a missing key ends the run before any file is processed.
        If InStr(1, "C,S", Opcion, CompareMethod.Text) > 0 Then
            If Not File.Exists(Path.Combine(Application.StartupPath, llavePrivada)) Then
                Call WriteToErrorLog("0030", "No existe archivo de llave privada " & llavePrivada, , 1)
                Return
            Else
                Call WriteToErrorLog("0040", "Lectura de certificados", , 2)
                abPrivateKey = System.IO.File.ReadAllBytes(Path.Combine(Application.StartupPath, llavePrivada))
            End If
        End If

        ' total is set before progresPro so the progress title and the bar maximum agree.
        total = aComprobantes.Length
        progresPro(total)
        ' Archivo is reused as the loop variable, so from here on it holds one list entry, not the
        ' command-line argument.
        For Each Archivo In aComprobantes
            Dim iPosAr As Integer
            Dim cArchivo As String
            Dim asParamSolCan() As String
            Dim cClvMotivo As String = ""
            Dim cUUIDRel As String = ""
            ' For a cancellation request a list line may carry extra fields after the file name:
            ' 'a.xml M R' gives cArchivo 'a.xml', motive 'M' and related UUID 'R'. The cut is made
            ' after the first '.XML' found case-insensitively, and Substring(iPosAr + 5) skips the
            ' one separator character.
            If Opcion = "S" Then
                iPosAr = Archivo.ToUpper.IndexOf(".XML")
                If iPosAr < 0 Then
                    cArchivo = Archivo
                Else
                    cArchivo = Archivo.Substring(0, iPosAr + 4)
                    ' Parameters are split only when something follows the separator; a line
                    ' ending right after .xml keeps an empty motive and related UUID.
                    If Archivo.Length > iPosAr + 5 Then
                        asParamSolCan = Archivo.Substring(iPosAr + 5).Split(" ")
                        cClvMotivo = asParamSolCan(0)
                        If asParamSolCan.Length > 1 Then cUUIDRel = asParamSolCan(1)
                    End If
                End If
            Else
                cArchivo = Archivo
            End If
            ' DoEvents lets the progress window repaint between files, since no Application.Run
            ' message loop is started.
            Application.DoEvents()
            Call progreso()
            Call WriteToErrorLog("0110", "Procesando " & cFile & cArchivo & " " & Opcion & " " & ambiente & " " & DateTime.Now.ToString(), , 1)
            ' Paths are a plain concatenation of the folder, which ends in a backslash, and the
            ' entry.
            If Not File.Exists(cFile & cArchivo) Then
                Call WriteToErrorLog("0120", "No existe el archivo", , 1)
            Else
                Dim xmlDoc As XmlDocument = New XmlDocument()
                Try
                    xmlDoc.Load(cFile & cArchivo)
                Catch ex As XmlException
                    Call WriteToErrorLog("0140", "El xml no es válido: " & ex.Message, , 1)
                    Continue For
                End Try
                Dim Parrafos As XmlNodeList
                ' The document counts as a CFDI only if it has an element with the prefixed name
                ' cfdi:Comprobante and a Version or version attribute on the first such element.
                Parrafos = xmlDoc.GetElementsByTagName("cfdi:Comprobante")
                If Parrafos.Count = 0 Then
                    Call WriteToErrorLog("0130", "El xml no es un CFDi", , 1)
                ElseIf CType(Parrafos(0), XmlElement).GetAttribute("Version") = String.Empty AndAlso CType(Parrafos(0), XmlElement).GetAttribute("version") = String.Empty Then
                    Call WriteToErrorLog("0140", "El xml no es válido", , 1)
                Else
                    Call WriteToErrorLog("0150", "Lee archivo xml", , 2)
                    ' Total is read with either capitalization and later passed to the status
                    ' query and the cancellation request; it stays empty when neither attribute
                    ' exists.
                    totalCom = CType(Parrafos(0), XmlElement).GetAttribute("Total")
                    If totalCom = String.Empty Then totalCom = CType(Parrafos(0), XmlElement).GetAttribute("total")
                    ' InnerXml re-serializes the loaded document, so the stamping service receives
                    ' the parsed content rather than the raw file bytes.
                    xmlData = xmlDoc.InnerXml
                    If Opcion = "T" Then
                        Call TimbraCFDI(usuarioPAC, passPAC, ambiente, cFile, xmlData, cArchivo)
                    ElseIf Opcion = "C" Then
                        Call Cancelacion(usuarioPAC, passPAC, ambiente, cFile, cArchivo, abPrivateKey, llavePrivada, clave)
                    ElseIf Opcion = "E" Then
                        Call ConsultaEstado(usuarioPAC, passPAC, ambiente, cFile, cArchivo, totalCom)
                    ElseIf Opcion = "S" Then
                        Call SolicitaCancelacion(usuarioPAC, passPAC, ambiente, cFile, cArchivo, abPrivateKey, clave, totalCom, cClvMotivo, cUUIDRel)
                    End If
                End If
            End If
        Next
    End Sub
    Public Sub TimbraCFDI(ByVal usuarioPAC As String, ByVal passPAC As String, ByVal ambiente As String, ByVal ruta As String, ByVal xmlData As String, ByVal archivo As String)
        Call WriteToErrorLog("0210", "Proceso de timbrado", , 1)
        Try
            If ambiente = "T" Then
                ' ws de pruebas
                timbrar = servicio.ObtenerCFDIPrueba(usuarioPAC, passPAC, xmlData)
            Else
                If ambiente = "P" Then
                    ' ws real
                    timbrar = servicio.ObtenerCFDI(usuarioPAC, passPAC, xmlData)
                End If
            End If

            ' A missing Xml in the reply is treated as a rejection, so the acuse text is both
            ' saved and logged.
            If Not IsNothing(timbrar.Xml) Then
                System.IO.File.WriteAllText(ruta & archivo & ".out", timbrar.Xml)
                Call WriteToErrorLog("0220", "CFDi timbrado", , 1)
            Else
                System.IO.File.WriteAllText(ruta & archivo & ".out", timbrar.XmlAcuse)
                Call WriteToErrorLog("0230", "Error al timbrar: " & timbrar.XmlAcuse, , 1)
            End If
        Catch e As System.Exception
            ' Muestra el mensaje de error.
            System.IO.File.WriteAllText(ruta & archivo & ".out", "Error: " & e.Message)
            Call WriteToErrorLog("0510", "Error: " & e.Message, , 1)
        End Try
    End Sub
    Public Sub Cancelacion(ByVal usuarioPAC As String, ByVal passPAC As String, ByVal ambiente As String, ByVal ruta As String, ByVal archivo As String, ByVal abPrivateKey() As Byte, ByVal llavePrivada As String, ByVal clave As String)
        Dim rfcEmisor As String
        Dim llavePrivadaB64 As String
        Dim idCFDi(0) As Guid
        Call WriteToErrorLog("0610", "Proceso de cancelación", , 1)
        ' Re-checks the key file the caller already read; the bytes sent are still the ones passed
        ' in, not a fresh read.
        If Not File.Exists(Path.Combine(Application.StartupPath, llavePrivada)) Then
            Call WriteToErrorLog("0620", "No existe llave privada " & llavePrivada, , 1)
            Return
        Else
            Call WriteToErrorLog("0630", "Lee llave privada (pfx)", , 2)
            ' The service takes the key as Base64 text, so the raw key file bytes are encoded
            ' here.
            llavePrivadaB64 = Convert.ToBase64String(abPrivateKey)
        End If
        Call WriteToErrorLog("0640", "Leer información del archivo xml", , 2)
        Dim xmlDoc As XmlDocument = New XmlDocument()
        xmlDoc.Load(ruta & archivo)
        Dim Nodos As XmlNodeList
        Nodos = xmlDoc.GetElementsByTagName("cfdi:Emisor")
        If Nodos.Count = 0 Then
            Call WriteToErrorLog("0650", "El xml no es válido", , 1)
            Return
        Else
            ' Rfc is tried first and rfc as a fallback, covering either attribute spelling.
            rfcEmisor = CType(Nodos(0), XmlElement).GetAttribute("Rfc")
            If rfcEmisor = String.Empty Then
                rfcEmisor = CType(Nodos(0), XmlElement).GetAttribute("rfc")
                If rfcEmisor Is String.Empty Then
                    Call WriteToErrorLog("0660", "El CFDI no contiene RFC Emisor", , 1)
                    Return
                End If
            End If
        End If
        Nodos = xmlDoc.GetElementsByTagName("tfd:TimbreFiscalDigital")
        If Nodos.Count = 0 Then
            Call WriteToErrorLog("0670", "El CFDI no contiene TFD", , 1)
            Return
        Else
            ' The UUID attribute text is parsed as a Guid and stored in a one-element array, since
            ' the service method takes an array of identifiers.
            idCFDi(0) = New Guid(Nodos(0).SelectSingleNode("@UUID").InnerText)
        End If
        ' Accede al WS 
        Call WriteToErrorLog("0680", "Accede al WS", , 2)
        Try
            If ambiente = "T" Then
                ' ws de pruebas
                cancela = servicio.cancelaCFDIPruebas(usuarioPAC, passPAC, rfcEmisor, idCFDi, llavePrivadaB64, clave)
            Else
                If ambiente = "P" Then
                    ' ws real
                    cancela = servicio.cancelaCFDI(usuarioPAC, passPAC, rfcEmisor, idCFDi, llavePrivadaB64, clave)
                End If
            End If

            ' A reply with no acuse is treated as failed, and the Cancelado text of the first
            ' returned item is written instead.
            If Not IsNothing(cancela.XmlAcuse) Then
                System.IO.File.WriteAllText(ruta & archivo & ".out", cancela.XmlAcuse)
                Call WriteToErrorLog("0710", "TFD cancelado", , 1)
            Else
                System.IO.File.WriteAllText(ruta & archivo & ".out", cancela.ComprobantesCancelado(0).Cancelado)
                Call WriteToErrorLog("0720", "Error en cancelación: " & cancela.ComprobantesCancelado(0).Cancelado, , 1)
            End If

        Catch e As System.Exception
            System.IO.File.WriteAllText(ruta & archivo & ".out", "Error: " & e.Message)
            Call WriteToErrorLog("0910", "Error: " & e.Message, , 1)
        End Try
    End Sub
    Public Sub ConsultaEstado(ByVal usuarioPAC As String, ByVal passPAC As String, ByVal ambiente As String, ByVal ruta As String, ByVal archivo As String, ByVal totalCom As String)
        Dim idCFDi As String
        Dim rfcEmisor As String
        Dim rfcReceptor As String
        Call WriteToErrorLog("1010", "Proceso de consulta de estado", , 1)
        Dim xmlDoc As XmlDocument = New XmlDocument()
        xmlDoc.Load(ruta & archivo)
        Dim Nodos As XmlNodeList
        Call WriteToErrorLog("1020", "Lee datos del archivo xml", , 2)
        ' Obtiene UUID
        Nodos = xmlDoc.GetElementsByTagName("tfd:TimbreFiscalDigital")
        If Nodos.Count = 0 Then
            Call WriteToErrorLog("1030", "El CFDi no contiene TFD", , 1)
            Return
        Else
            ' SelectSingleNode("@UUID") reads the attribute of the first TFD element; only the
            ' prefixed tag names are matched, so the prefixes used in the file matter.
            idCFDi = Nodos(0).SelectSingleNode("@UUID").InnerText
        End If
        ' Obtiene RFC Emisor
        Nodos = xmlDoc.GetElementsByTagName("cfdi:Emisor")
        If Nodos.Count = 0 Then
            Call WriteToErrorLog("1040", "El CFDi no contiene RFC Emisor", , 1)
            Return
        Else
            ' Only the capitalized Rfc attribute is read here, unlike Cancelacion, which also
            ' accepts rfc.
            rfcEmisor = Nodos(0).SelectSingleNode("@Rfc").InnerText
        End If
        Nodos = xmlDoc.GetElementsByTagName("cfdi:Receptor")
        If Nodos.Count = 0 Then
            Call WriteToErrorLog("1050", "El CFDi no contiene RFC Receptor", , 1)
            Return
        Else
            rfcReceptor = Nodos(0).SelectSingleNode("@Rfc").InnerText
        End If
        ' Accede al WS 
        Call WriteToErrorLog("1060", "Accede al WS " & ambiente, , 2)
        Try
            If ambiente = "T" Then
                ' ws de pruebas
                Call WriteToErrorLog("1110", "Ejecuta consulta", , 2)
                EstadoDocT = ConsultaEstatusT.TestConsultaCFDI(usuarioPAC, passPAC, idCFDi, rfcEmisor, rfcReceptor, totalCom)
                ' An empty EsCancelable marks the reply as an error, but the reply is written to
                ' the .out file either way; only the log code and wording differ.
                If Not String.IsNullOrEmpty(EstadoDocT.EsCancelable) Then
                    Call RespuestaEstado(ambiente, ruta & archivo & ".out")
                    Call WriteToErrorLog("1120", "Consulta de estado realizada: " & EstadoDocT.CodigoEstatus, , 1)
                Else
                    Call RespuestaEstado(ambiente, ruta & archivo & ".out")
                    Call WriteToErrorLog("1130", "Error en consulta de estado: " & EstadoDocT.CodigoEstatus, , 1)
                End If
            ElseIf ambiente = "P" Then
                ' ws real
                Call WriteToErrorLog("1210", "Ejecuta consulta", , 2)
                EstadoDocP = ConsultaEstatusP.ConsultaCFDI(usuarioPAC, passPAC, idCFDi, rfcEmisor, rfcReceptor, totalCom)
                If Not String.IsNullOrEmpty(EstadoDocP.EsCancelable) Then
                    Call RespuestaEstado(ambiente, ruta & archivo & ".out")
                    Call WriteToErrorLog("1220", "Consulta de estado realizada: " & EstadoDocP.CodigoEstatus, , 1)
                Else
                    Call RespuestaEstado(ambiente, ruta & archivo & ".out")
                    Call WriteToErrorLog("1230", "Error en consulta de estado: " & EstadoDocP.CodigoEstatus, , 1)
                End If
            End If

        Catch e As System.Exception
            ' Service errors are logged only; unlike TimbraCFDI, this handler writes nothing to
            ' the .out file.
            Call WriteToErrorLog("1310", "Error en WS: " & e.Message, , 1)
        End Try
    End Sub
    ''' <summary>
    ''' Copies four fields of the last status reply for the environment into a ClsEstado, serializes
    ''' it with XmlSerializer, then reloads the file and writes it back after HtmlDecode, so
    ''' entity-escaped text appears as plain characters or markup. It reads the EstadoDoc field, so
    ''' it must follow the query that set it.
    ''' </summary>
    Public Sub RespuestaEstado(ByVal ambiente As String, ByVal archivo As String)
        Dim ConsultaResul As New ClsEstado
        If ambiente = "T" Then
            ConsultaResul.codigoEstatus = EstadoDocT.CodigoEstatus
            ConsultaResul.esCancelable = EstadoDocT.EsCancelable
            ConsultaResul.estado = EstadoDocT.Estado
            ConsultaResul.estatusCancelacion = EstadoDocT.EstatusCancelacion
        ElseIf ambiente = "P" Then
            ConsultaResul.codigoEstatus = EstadoDocP.CodigoEstatus
            ConsultaResul.esCancelable = EstadoDocP.EsCancelable
            ConsultaResul.estado = EstadoDocP.Estado
            ConsultaResul.estatusCancelacion = EstadoDocP.EstatusCancelacion
        End If
        Dim SCResultC As New XmlSerializer(ConsultaResul.GetType)
        ' The writer is closed before the file is reloaded, so the load sees the complete
        ' serialized content.
        Dim writer As New StreamWriter(archivo)
        SCResultC.Serialize(writer, ConsultaResul)
        writer.Close()
        Dim xmlDoc As XmlDocument = New XmlDocument()
        xmlDoc.Load(archivo)
        File.WriteAllText(archivo, System.Net.WebUtility.HtmlDecode(xmlDoc.InnerXml.ToString))


    End Sub
    ''' <summary>
    ''' Requests the cancellation of one CFDI with a motive and an optional related UUID. It reads
    ''' the issuer, receiver and UUID, calls the test or production request with the total and the
    ''' Base64 key, marks an error when there is no reply or no folios, and lets RespuestaCancela
    ''' build the .out file from the stored reply.
    ''' </summary>
    Public Sub SolicitaCancelacion(ByVal usuarioPAC As String, ByVal passPAC As String, ByVal ambiente As String, ByVal ruta As String, ByVal cArchivo As String, ByVal abPrivateKey() As Byte, ByVal clave As String, ByVal totalCom As String, ByVal ClvMotivo As String, ByVal UUIDRel As String)

        Dim lError As Boolean = False
        Dim llavePrivadaB64 As String
        llavePrivadaB64 = Convert.ToBase64String(abPrivateKey)

        Call WriteToErrorLog("1410", "Proceso de solicitud de cancelación", , 1)

        ' lee información del archivo xml
        Dim xmlDoc As XmlDocument = New XmlDocument()
        xmlDoc.Load(ruta & cArchivo)
        Dim Nodos As XmlNodeList
        Dim rfcEmisor As String
        Dim rfcReceptor As String
        Dim UUID As String
        Call WriteToErrorLog("1420", "Lee datos del archivo xml", , 2)
        ' obtiene RFC Emisor
        Nodos = xmlDoc.GetElementsByTagName("cfdi:Emisor")
        If Nodos.Count = 0 Then
            Call WriteToErrorLog("1430", "El CFDi no contiene RFC Emisor", , 1)
            Return
        Else
            rfcEmisor = Nodos(0).SelectSingleNode("@Rfc").InnerText
        End If
        Nodos = xmlDoc.GetElementsByTagName("cfdi:Receptor")
        If Nodos.Count = 0 Then
            Call WriteToErrorLog("1440", "El CFDi no contiene RFC Receptor", , 1)
            Return
        Else
            rfcReceptor = Nodos(0).SelectSingleNode("@Rfc").InnerText
        End If

        Nodos = xmlDoc.GetElementsByTagName("tfd:TimbreFiscalDigital")
        If Nodos.Count = 0 Then
            Call WriteToErrorLog("1450", "El CFDi no contiene TFD", , 1)
            Return
        Else
            UUID = Nodos(0).SelectSingleNode("@UUID").InnerText
        End If
        Call WriteToErrorLog("1460", "Accede al WS " & ambiente, , 2)
        Try
            If ambiente = "T" Then
                ' ws de pruebas
                Call WriteToErrorLog("1510", "Solicitud de cancelación", , 2)
                resultadoT40 = SolicitaCancelaT.TestCancelaCFDIConsultaSAT(usuarioPAC, passPAC, rfcEmisor, _
                                                                            rfcReceptor, totalCom, UUID, ClvMotivo, UUIDRel, llavePrivadaB64, clave)

                ' The error flag covers both a missing reply and an empty Folios list, so
                ' Folios(0) is read later only when lError is False and at least one entry exists.
                If IsNothing(resultadoT40) Then
                    lError = True
                Else
                    If resultadoT40.Folios.Length = 0 Then lError = True
                End If
                Call RespuestaCancela(ambiente, ruta & cArchivo & ".out", lError)
                If Not lError Then
                    Call WriteToErrorLog("1520", "Solicitud de cancelación realizada: " & resultadoT40.Folios(0).CodigoEstatus.ToString(), , 1)
                Else
                    Call WriteToErrorLog("1530", "Error en solicitud de cancelación: TestCancelaCFDIConsultaSAT", , 1)
                End If
            ElseIf ambiente = "P" Then
                Call WriteToErrorLog("1610", "Solicitud de cancelación", , 2)
                resultadoP40 = SolicitaCancelaP.CancelaCFDIConsultaSAT(usuarioPAC, passPAC, rfcEmisor, _
                                                                            rfcReceptor, totalCom, UUID, ClvMotivo, UUIDRel, llavePrivadaB64, clave)
                If IsNothing(resultadoP40) Then
                    lError = True
                Else
                    If resultadoP40.Folios.Length = 0 Then lError = True
                End If
                Call RespuestaCancela(ambiente, ruta & cArchivo & ".out", lError)
                If Not lError Then
                    Call WriteToErrorLog("1620", "Solicitud de cancelación realizada: " & resultadoP40.Folios(0).CodigoEstatus.ToString(), , 1)
                Else
                    Call WriteToErrorLog("1630", "Error en solicitud de cancelación: CancelaCFDIConsultaSAT", , 1)
                End If
            End If

        Catch e As System.Exception
            Call WriteToErrorLog("1710", "Error en WS: " & e.Message, , 1)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the cancellation .out file from resultadoT40 or resultadoP40 as a ClsCancela with
    ''' exactly one folio slot. On error, codEstatus is 'Error' and the message is the reply's
    ''' ToString or 'Sin respuesta de WS'; otherwise the first folio's fields are mapped as below.
    ''' </summary>
    Public Sub RespuestaCancela(ByVal ambiente As String, ByVal archivo As String, ByVal lError As Boolean)
        Dim CResultado As New ClsCancela
        Dim cEstatus As String
        CResultado.folios = New folio(0) {}
        Dim aBuscaEncabezado() As String = {"<?xml version=""1.0"" encoding=""utf-8""?>", "<?xml version=""1.0"" encoding=""UTF-8""?>"}
        If lError Then
            CResultado.acuse = ""
            CResultado.codEstatus = "Error"
            If ambiente = "T" And Not IsNothing(resultadoT40) Then
                CResultado.mensaje = resultadoT40.ToString()
            ElseIf ambiente = "P" And Not IsNothing(resultadoP40) Then
                CResultado.mensaje = resultadoP40.ToString()
            Else
                CResultado.mensaje = "Sin respuesta de WS"
            End If
            CResultado.folios(0).estatusUUID = ""
            CResultado.folios(0).mensaje = ""
            CResultado.folios(0).uuid = ""
        Else
            If ambiente = "T" Then
                cEstatus = resultadoT40.Folios(0).Estado.ToString()
                CResultado.acuse = resultadoT40.AcuseXML
                ' An Estado containing Cancelado or Vigente maps to codEstatus '0', and any other
                ' Estado text is passed through as the code. Example: Estado 'Vigente' with empty
                ' EstatusCancelacion and empty EstatusUUID gives codEstatus '0', and both mensaje
                ' and estatusUUID equal to CodigoEstatus.
                If InStr(cEstatus, "Cancelado") > 0 Or InStr(cEstatus, "Vigente") > 0 Then
                    CResultado.codEstatus = "0"
                Else
                    CResultado.codEstatus = cEstatus
                End If
                ' The message prefers EstatusCancelacion and falls back to CodigoEstatus; the same
                ' text is copied into the folio.
                If Not String.IsNullOrEmpty(resultadoT40.Folios(0).EstatusCancelacion) Then
                    CResultado.mensaje = resultadoT40.Folios(0).EstatusCancelacion.ToString()
                Else
                    CResultado.mensaje = resultadoT40.Folios(0).CodigoEstatus.ToString()
                End If
                ' estatusUUID is set to '201' for a cancelled document. Otherwise EstatusUUID is
                ' used, unless it is empty or contains '201', in which case CodigoEstatus is used.
                If InStr(cEstatus, "Cancelado") > 0 Then
                    CResultado.folios(0).estatusUUID = "201"
                Else
                    cEstatus = resultadoT40.Folios(0).EstatusUUID.ToString
                    If InStr(cEstatus, "201") = 0 And Not String.IsNullOrEmpty(cEstatus) Then
                        CResultado.folios(0).estatusUUID = cEstatus
                    Else
                        CResultado.folios(0).estatusUUID = resultadoT40.Folios(0).CodigoEstatus.ToString()
                    End If
                End If
                CResultado.folios(0).mensaje = CResultado.mensaje
                CResultado.folios(0).uuid = resultadoT40.Folios(0).UUID.ToString()
            ElseIf ambiente = "P" Then
                ' Same mapping as the test branch, read from the production reply.
                cEstatus = resultadoP40.Folios(0).Estado.ToString()
                CResultado.acuse = resultadoP40.AcuseXML
                If InStr(cEstatus, "Cancelado") > 0 Or InStr(cEstatus, "Vigente") > 0 Then
                    CResultado.codEstatus = "0"
                Else
                    CResultado.codEstatus = cEstatus
                End If
                If Not String.IsNullOrEmpty(resultadoP40.Folios(0).EstatusCancelacion) Then
                    CResultado.mensaje = resultadoP40.Folios(0).EstatusCancelacion.ToString()
                Else
                    CResultado.mensaje = resultadoP40.Folios(0).CodigoEstatus.ToString()
                End If
                If InStr(cEstatus, "Cancelado") > 0 Then
                    CResultado.folios(0).estatusUUID = "201"
                Else
                    cEstatus = resultadoP40.Folios(0).EstatusUUID.ToString
                    If InStr(cEstatus, "201") = 0 And Not String.IsNullOrEmpty(cEstatus) Then
                        CResultado.folios(0).estatusUUID = cEstatus
                    Else
                        CResultado.folios(0).estatusUUID = resultadoP40.Folios(0).CodigoEstatus.ToString()
                    End If
                End If
                CResultado.folios(0).mensaje = CResultado.mensaje
                CResultado.folios(0).uuid = resultadoP40.Folios(0).UUID.ToString()
            End If
        End If
        ' Any XML declaration in the acuse, in either utf-8 spelling, is removed, because after
        ' HtmlDecode the acuse becomes markup inside the .out document, and a declaration there
        ' would not be valid XML.
        For Each cEncabezado As String In aBuscaEncabezado
            If InStr(1, CResultado.acuse, cEncabezado) > 0 Then CResultado.acuse = CResultado.acuse.Replace(cEncabezado, "")
        Next
        ' Serialize, reload and HtmlDecode as in RespuestaEstado, so the acuse ends up embedded as
        ' real XML instead of escaped text.
        Dim SC As New XmlSerializer(CResultado.GetType)
        Dim writer As New StreamWriter(archivo)
        SC.Serialize(writer, CResultado)
        writer.Close()
        Dim xmlDoc As XmlDocument = New XmlDocument()
        xmlDoc.Load(archivo)
        File.WriteAllText(archivo, System.Net.WebUtility.HtmlDecode(xmlDoc.InnerXml.ToString))
    End Sub

    ''' <summary>
    ''' Prints every message to the console and appends it to
    ''' Errores\errlog&lt;identificador&gt;.txt when its level is not above the level set by a 'LOG'
    ''' call. When the file is created, a first line holds the title, or the product name and
    ''' version if no title is given; in this program msg carries the message code and stkTrace the
    ''' text.
    ''' </summary>
    Public Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, Optional ByVal title As String = "", Optional ByVal nErrLog As Integer = 0)
        ' Static values persist across calls: the log level stored once by Timbrado, and the
        ' startup folder captured on the first call.
        Static nLogNvl As Integer = 0
        Static cStartupPath As String = Application.StartupPath
        ' Write out a record to a Err Log file. If the log file does not exist, then create it.

        ' write out the title and message
        If msg.ToUpper = "LOG" Then
            nLogNvl = nErrLog
            Return
        End If
        Dim fs As FileStream
        Console.WriteLine(msg & " " & stkTrace)
        ' With level 1 set, a call with nErrLog 2 returns here after printing, while a call with
        ' nErrLog 1 is written to the file.
        If nErrLog > nLogNvl Then Return

        ' Verify the directory and file exists, otherwise create one

        If System.IO.Directory.Exists(cStartupPath & "\Errores\") = False Then
            System.IO.Directory.CreateDirectory(cStartupPath & "\Errores\")
        End If
        ' The file name depends on identificador at the time of the call, so messages logged
        ' before a list file is recognized go to errlog.txt.
        If System.IO.File.Exists(cStartupPath & "\Errores\errlog" & identificador & ".txt") = False Then
            Dim fs1 As FileStream = New FileStream((cStartupPath & "\Errores\errlog" & identificador & ".txt"), FileMode.OpenOrCreate, FileAccess.ReadWrite)
            Dim s1 As StreamWriter = New StreamWriter(fs1)
            If title Is String.Empty Then title = Application.ProductName & " " & Application.ProductVersion
            s1.Write(title + Chr(13) + Chr(10))
            s1.Close()
            fs1.Close()
        End If

        ' make sure the file exists, otherwise create one
        fs = New FileStream((cStartupPath & "\Errores\errlog" & identificador & ".txt"), FileMode.Append, FileAccess.Write)

        Dim s As StreamWriter = New StreamWriter(fs)
        'Write the error and the stacktrace(if any)
        s.Write(msg & " ")
        s.Write(stkTrace + Chr(13) + Chr(10))

        ' close the stream
        s.Close()
        fs.Close()
    End Sub
    ''' <summary>
    ''' Reads the list file from the program folder with the classic VB file functions. The first
    ''' line must be exactly [RECIBOS], otherwise reading stops and sComprobantes is left as passed
    ''' in; each later line, blank ones included, is appended by growing the array one slot at a
    ''' time.
    ''' </summary>
    Private Sub LeeArchivo(ByVal sArchivoIni As String, ByRef sComprobantes() As String)
        Dim sLine As String
        Dim nFile As Integer

        ' lee los archivos a timbrar desde archivoIni
        nFile = FreeFile() 'use next free file handle
        sLine = Application.StartupPath & "\" & sArchivoIni
        FileOpen(nFile, sLine, OpenMode.Input)
        Dim contador As Integer = 0
        Do Until EOF(nFile)
            sLine = LineInput(nFile)
            ' Trace: the header line sets contador to 1 and skips the increment at the bottom, so
            ' the first entry goes to index 0 and contador then becomes 2.
            If contador = 0 Then
                If sLine = "[RECIBOS]" Then
                    contador += 1
                    Continue Do
                End If
                ' si no encabezado del archvo ini, Exit Do
                Exit Do
            Else
                ReDim Preserve sComprobantes(contador - 1)
                sComprobantes(contador - 1) = sLine
            End If
            contador += 1
        Loop
        FileClose(nFile)
    End Sub
    ''' <summary>
    ''' Turns the proxy string into an array: Mid from position 9 drops '[PROXY][', the length Len -
    ''' 9 drops the closing ']', and each '][' becomes '|'. Example: '[PROXY][1][h][80][0][u][p][d]'
    ''' becomes '1|h|80|0|u|p|d' and then seven fields. Without the [PROXY] prefix, only index 0 is
    ''' set, to '0'.
    ''' </summary>
    Private Sub ParamProxy(ByVal cProxy As String, ByRef aParamProxy() As String)
        ' Valida si hay cadena Proxy
        If Not IsNothing(cProxy) And Mid(cProxy, 1, 7) = "[PROXY]" And Len(cProxy) > 7 Then
            ' obtine información del proxy
            cProxy = (Mid(cProxy, 9, Len(cProxy) - 9)).Replace("][", "|")
            aParamProxy = cProxy.Split("|")
        Else
            ' sigue sin cadena proxy
            aParamProxy(0) = "0"
        End If
    End Sub
    ''' <summary>
    ''' Returns the characters between the 12-character prefix and the 4-character extension: the
    ''' 20-character 'timbradocfdi0042.ini' yields '0042', and names of 16 characters or fewer yield
    ''' an empty string.
    ''' </summary>
    Public Function GetIdentificador(ByVal identif As String) As String
        Dim largo As Integer
        ' obtiene el número identificador
        If identif.Length > 16 Then
            largo = identif.Length - 16
            identif = identif.Substring(12, largo)
        Else
            identif = ""
        End If
        Return identif
    End Function

    ''' <summary>
    ''' Shows a fixed-size, centered window without a control box and sets the bar range to 0..max.
    ''' The window is shown modelessly and is repainted only through the DoEvents calls in Timbrado.
    ''' </summary>
    Private Sub progresPro(ByVal max As Integer)
        With FormBarra
            .Visible = True
            .Height = 75
            .Width = 500
            .ControlBox = False
            .FormBorderStyle = FormBorderStyle.FixedSingle
            .StartPosition = FormStartPosition.CenterScreen
        End With

        With progresBar
            .Height = 33
            .Width = 500
        End With

        FormBarra.Controls.Add(progresBar)

        progresBar.Maximum = max
        progresBar.Minimum = 0
        progresBar.Value = 0

    End Sub
    ''' <summary>
    ''' Advances the bar by one per file, before that file is processed, and shows 'current/total'
    ''' in the window title.
    ''' </summary>
    Private Sub progreso()
        progresBar.Value += 1
        FormBarra.Text = "Timbrando con " & Application.ProductName & " " & Application.ProductVersion & " " & progresBar.Value & "/" & total
    End Sub

    ''' <summary>
    ''' Deletes the log file for the current identificador if it exists.
    ''' </summary>
    Private Sub EliminaLog()
        If File.Exists(Application.StartupPath & "\Errores\errlog" & identificador & ".txt") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Errores\errlog" & identificador & ".txt")
    End Sub

    ''' <summary>
    ''' Removes every .txt log in Errores whose creation date is not today, so earlier logs from the
    ''' same day are kept and appended to. Any error, such as a missing Errores folder on the first
    ''' run, is ignored.
    ''' </summary>
    Private Sub DeleteLogs()
        Try
            For Each ellog In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Errores\", FileIO.SearchOption.SearchTopLevelOnly, "*.txt")
                Dim fechaLog As Date = System.IO.File.GetCreationTime(ellog)
                If fechaLog.ToShortDateString <> DateTime.Now.ToShortDateString Then My.Computer.FileSystem.DeleteFile(ellog)
            Next
        Catch ex As Exception
            ' No hay archivos
        End Try
    End Sub

End Class
