' Command-line batch tool that sends CFDI XML files to a stamping web service, either the demo or
' the production client chosen by the Flag argument, to stamp them or cancel them. Each result is
' written next to its input as a .out file. Main parses positional arguments and passes them to
' Timbrado. Timbrado sets up an optional proxy, resolves either a single file or a list read from
' a timbradocfdi*.ini file, and loops over the files while a small progress form updates. All
' logging goes through WriteToErrorLog, whose threshold is set once by a "LOG" call and whose file
' name depends on the identificador field. Old logs in the Errores folder are purged at the start
' of each run.
Imports TimbradoNorlalin.mx.com.talverio.demo
Imports System.Web.Services
Imports System.Windows.Forms
Imports System.Xml


Public Class inicio
    ''' <summary>
    ''' Suffix taken from an ini file name by GetIdentificador; it selects the errlog file used by
    ''' WriteToErrorLog and EliminaLog, and stays Nothing (giving errlog.txt) when a single XML is
    ''' processed.
    ''' </summary>
    Dim identificador As String
    ''' <summary>
    ''' Created here but only shown by progresPro; progreso rewrites its caption for each file.
    ''' </summary>
    Dim FormBarra As New System.Windows.Forms.Form
    Dim progresBar As New System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Number of files to process, set in Timbrado and shown as the denominator in the progress
    ''' caption.
    ''' </summary>
    Dim total As Integer = Nothing

    ''' <summary>
    ''' Index 0 of GetCommandLineArgs is the executable path, so at least 8 entries means seven
    ''' positional arguments: PAC user, PAC password, file name, demo/production flag and three
    ''' certificate values.
    ''' </summary>
    Public Shared Sub Main()
        Dim cPrefijoLOG, cOpcLog, cProxy As String
        Dim nNoArg, nPosLOG, nNivErr As Integer
        Dim insvcTimbr As New inicio

        If System.Environment.GetCommandLineArgs.Length >= 8 Then

            nNoArg = System.Environment.GetCommandLineArgs.Length
            cOpcLog = "T"
            cProxy = ""
            nPosLOG = 8
            nNivErr = 1
            ' Optional trailing arguments are resolved by count. With 12 entries the operation is
            ' at 9, the proxy spec at 10 and the log mode at 11. With 9 entries the operation
            ' comes from 8 and no log mode is read.
            If nNoArg > 10 Then
                cProxy = System.Environment.GetCommandLineArgs(10)
                nPosLOG = 11
            End If
            If nNoArg > 9 Then
                cOpcLog = System.Environment.GetCommandLineArgs(9)
                ' IIf keeps position 11 when a proxy argument was found; otherwise the log mode is
                ' expected right after the operation.
                nPosLOG = IIf(nPosLOG > 9, nPosLOG, 10)
            ElseIf nNoArg > 8 Then
                cOpcLog = System.Environment.GetCommandLineArgs(8)
                nPosLOG = IIf(nPosLOG > 8, nPosLOG, 9)
            End If

            ' The log mode becomes WriteToErrorLog's threshold: NOLOG gives 0 so no file lines are
            ' written, LOGDET gives 2 to include detail steps, and anything else keeps 1 for
            ' summary lines only.
            If nNoArg > nPosLOG Then
                cPrefijoLOG = System.Environment.GetCommandLineArgs(nPosLOG).ToUpper
                If cPrefijoLOG = "NOLOG" Then
                    nNivErr = 0
                ElseIf cPrefijoLOG = "LOGDET" Then
                    nNivErr = 2
                End If
            End If

            insvcTimbr.Timbrado(System.Environment.GetCommandLineArgs(1), _
                               System.Environment.GetCommandLineArgs(2), _
                               System.Environment.GetCommandLineArgs(3), _
                               System.Environment.GetCommandLineArgs(4), _
                               System.Environment.GetCommandLineArgs(5), _
                               System.Environment.GetCommandLineArgs(6), _
                               System.Environment.GetCommandLineArgs(7), cOpcLog, cProxy, nNivErr)
        Else
            Console.WriteLine("No se han introducido los parametros correctos")

        End If

    End Sub

    ''' <summary>
    ''' Flag "T" routes calls to the demo client and any other value to the production client.
    ''' Opcion "T" stamps each file and "C" cancels it by UUID; any other value only runs the
    ''' validation steps.
    ''' </summary>
    Private Sub Timbrado(ByVal usuarioPAC As String, ByVal passPAC As String, ByVal Archivo As String, ByVal Flag As String, ByVal Certificado As String, _
                         ByVal keyCertif As String, ByVal CveCertif As String, ByVal Opcion As String, ByVal cProxy As String, ByVal nErrLog As Integer)
        ' Starts as a one-slot array so the single-file case can fill index 0; LeeArchivo replaces
        ' it when a list file is given.
        Dim sArchivosIni() As String = New String(0) {}
        ' Seven slots match the positions listed in ParamProxy, though a parsed proxy spec
        ' replaces this array with one sized by its own field count.
        Dim aParamProxy() As String = New String(6) {}
        Dim sNom_Archivo_Ini As String = "timbradocfdi.ini"
        Dim cIdentifica As String
        Dim otimbreDemo As New DigiFact
        Dim otimbreProduccion As New mx.com.talverio.cfd.DigiFact
        Dim reqTimbreDemo As TimbraCFDI33Request = New TimbraCFDI33Request
        Dim respTimbreDemo As TimbraCFDI33Response = New TimbraCFDI33Response
        Dim canceReqDemo As CFDIv33CancelacionRequest = New CFDIv33CancelacionRequest
        Dim canceRespDemo As CFDIv33CancelacionResponse = New CFDIv33CancelacionResponse
        Dim reqTimbreProd As mx.com.talverio.cfd.TimbraCFDI33Request = New mx.com.talverio.cfd.TimbraCFDI33Request
        Dim respTimbreProd As mx.com.talverio.cfd.TimbraCFDI33Response = New mx.com.talverio.cfd.TimbraCFDI33Response
        Dim canceReqProd As mx.com.talverio.cfd.CFDIv33CancelacionRequest = New mx.com.talverio.cfd.CFDIv33CancelacionRequest
        Dim canceRespProd As mx.com.talverio.cfd.CFDIv33CancelacionResponse = New mx.com.talverio.cfd.CFDIv33CancelacionResponse
        Dim xmlDocComprob As System.Xml.XmlDocument
        Dim XMLTimb, strResp, nomArchivo, rutaArchivo, cError, Folio_Fiscal, RFC_Emisor As String
        Dim cVersion As String = ""
        Dim xNodeList As XmlNodeList


        XMLTimb = ""
        RFC_Emisor = ""
        Folio_Fiscal = ""
        cError = ""

        ' The purge targets every .txt in Errores, not only this run's log.
        DeleteLogs()

        ParamProxy(cProxy, aParamProxy)

        If aParamProxy(0) = "1" Then

            ' Val yields 0 for a non-numeric port text.
            Dim cm_puerto As Integer = Val(aParamProxy(2))
            Dim cmproxyUserCredential As System.Net.NetworkCredential

            Dim cmproxy = New System.Net.WebProxy( _
                aParamProxy(1), cm_puerto)

            ' "1" in field 3 uses the process's default credentials; any other value builds
            ' explicit credentials from user, password and domain in fields 4 to 6.
            If aParamProxy(3) = "1" Then
                cmproxy.Credentials = System.Net.CredentialCache.DefaultCredentials

            Else
                cmproxyUserCredential = New System.Net.NetworkCredential(aParamProxy(4), aParamProxy(5), aParamProxy(6))
                cmproxy.Credentials = cmproxyUserCredential
            End If

            ' Only the client that will actually be called gets the proxy, matching the Flag test
            ' used later.
            If Flag = "T" Then
                otimbreDemo.Proxy = cmproxy
            Else
                otimbreProduccion.Proxy = cmproxy
            End If

        End If

        ' Keeps the first 12 and last 4 characters, so a name like timbradocfdi_ABC.ini reduces to
        ' timbradocfdi.ini and is recognized as a list file whatever its middle part.
        If Archivo.Length >= 12 Then
            cIdentifica = Archivo.Substring(0, 12) + Archivo.Substring(Archivo.Length - 4, 4)
        Else
            cIdentifica = Archivo
        End If

        ' For timbradocfdi_ABC.ini, identificador becomes _ABC, the list is read from the startup
        ' folder, and the listed XML files are looked up under Recibos.
        If cIdentifica.ToLower = sNom_Archivo_Ini Then
            identificador = GetIdentificador(Archivo)
            LeeArchivo(Archivo, sArchivosIni)
            rutaArchivo = Application.StartupPath + "\Recibos\"
        Else
            sArchivosIni(0) = Archivo

            rutaArchivo = Application.StartupPath + "\"
        End If
        ' Must run before any other log call: the "LOG" message only stores nErrLog as the static
        ' threshold inside WriteToErrorLog.
        WriteToErrorLog("LOG", "", "", nErrLog)
        total = sArchivosIni.Length()
        ' The progress window is sized to the file count; progreso advances it once per file at
        ' the top of the loop.
        progresPro(total)
        ' The Archivo parameter is reused as the loop variable, so from here on it names each
        ' listed file rather than the original argument.
        For Each Archivo In sArchivosIni
            ' DoEvents lets the progress form repaint, because the whole loop runs synchronously
            ' on this thread.
            Application.DoEvents()
            progreso()
            ' The last argument is the line's level: level 1 lines are written in normal mode,
            ' level 2 lines only in LOGDET mode.
            WriteToErrorLog("0010", "Procesando " + Archivo + " " + DateTime.Now.ToString(), "", 1)
            If System.IO.File.Exists(rutaArchivo + Archivo) = False Then
                WriteToErrorLog("0020", "No existe el archivo " + rutaArchivo + Archivo + " " + Opcion + " " + DateTime.Now.ToString, "", 1)
            Else
                WriteToErrorLog("0030", "Valida xml", "", 2)
                xmlDocComprob = New System.Xml.XmlDocument
                Try
                    xmlDocComprob.Load(rutaArchivo + Archivo)
                Catch ex As XmlException
                    WriteToErrorLog("0060", "El xml no es válido: " + ex.Message, "", 1)
                    Continue For
                End Try
                ' GetElementsByTagName matches the qualified name, so the root must use the
                ' literal cfdi prefix to be accepted.
                xNodeList = xmlDocComprob.GetElementsByTagName("cfdi:Comprobante")
                If xNodeList.Count = 0 Then
                    WriteToErrorLog("0040", "El xml no es un CFDi", "", 1)
                    Continue For
                End If
                WriteToErrorLog("0050", "Lee versión del xml", "", 2)
                ' The attribute is tried as Version and then as version; a file with neither is
                ' skipped.
                cVersion = CType(xNodeList.Item(0), XmlElement).GetAttribute("Version")

                If cVersion = String.Empty Then
                    cVersion = CType(xNodeList.Item(0), XmlElement).GetAttribute("version")
                    If cVersion = String.Empty Then
                        WriteToErrorLog("0060", "El xml no es válido", "", 1)
                        Continue For
                    End If
                End If
                ' RFC_Emisor is declared outside the loop and is not reset per file.
                If RFC_Emisor Is String.Empty Then
                    WriteToErrorLog("0070", "Lee RFC del xml", "", 2)
                    RFC_Emisor = CType(xmlDocComprob.GetElementsByTagName("cfdi:Emisor").Item(0), XmlElement).GetAttribute("Rfc")
                End If
                If Opcion = "T" Then
                    ' Compared as strings, so in stamping mode a version of "3.2" is rejected
                    ' while "3.3" passes.
                    If cVersion < "3.3" Then
                        WriteToErrorLog("0080", "El archivo xml no corresponde a un CFDi v3.3", "", 1)
                        Continue For
                    End If
                End If

                If Opcion = "T" Then
                    strResp = xmlDocComprob.InnerXml

                    ' Reset per file because the result variables are shared by all iterations.
                    XMLTimb = ""
                    cError = ""

                    WriteToErrorLog("0090", "Accede al WS para timbrar " + Flag, "", 2)
                    Try
                        If Flag = "T" Then
                            ' Request objects are created once and reused; each file overwrites
                            ' user, password and XML before the call.
                            reqTimbreDemo.Usuario = usuarioPAC
                            reqTimbreDemo.Password = passPAC
                            reqTimbreDemo.XML = strResp
                            respTimbreDemo = otimbreDemo.TimbraCFDIV33(reqTimbreDemo)
                            If respTimbreDemo.TimbreCorrecto Then
                                XMLTimb = respTimbreDemo.XML
                            Else
                                cError = respTimbreDemo.Error
                            End If
                        Else
                            reqTimbreProd.Usuario = usuarioPAC
                            reqTimbreProd.Password = passPAC
                            reqTimbreProd.XML = strResp
                            respTimbreProd = otimbreProduccion.TimbraCFDIV33(reqTimbreProd)
                            If respTimbreProd.TimbreCorrecto Then
                                XMLTimb = respTimbreProd.XML
                            Else
                                cError = respTimbreProd.Error
                            End If
                        End If
                        WriteToErrorLog("0100", "Procesa respuesta", "", 2)
                        ' On this path the .out file always gets written: the stamped XML when the
                        ' service returned one, otherwise its error text.
                        If XMLTimb IsNot String.Empty Then
                            ' Replaces the loaded input with the service's response so the stamp
                            ' element can be looked for in it.
                            xmlDocComprob.LoadXml(XMLTimb)
                            xNodeList = xmlDocComprob.GetElementsByTagName("tfd:TimbreFiscalDigital")
                            If xNodeList.Count = 0 Then
                                ' Without a TimbreFiscalDigital element, the whole returned XML is
                                ' logged for inspection.
                                WriteToErrorLog("0110", XMLTimb, "", 1)
                            Else
                                WriteToErrorLog("0120", "CFDi timbrado", "", 1)
                            End If

                            System.IO.File.WriteAllText(rutaArchivo + Archivo + ".out", XMLTimb)

                        Else
                            System.IO.File.WriteAllText(rutaArchivo + Archivo + ".out", cError)
                        End If
                    Catch ex As Exception
                        ' Network or service exceptions also leave a .out file, holding only the
                        ' exception message.
                        WriteToErrorLog("0990", "Error en WS: " + ex.Message, "", 1)
                        System.IO.File.WriteAllText(rutaArchivo + Archivo + ".out", ex.Message)
                    End Try
                ElseIf Opcion = "C" Then
                    WriteToErrorLog("1010", "Valida solicitud de cancelar", "", 2)
                    ' Cancellation needs an already stamped CFDI, since the UUID is read from the
                    ' TimbreFiscalDigital element; only the first such element is used.
                    xNodeList = xmlDocComprob.GetElementsByTagName("tfd:TimbreFiscalDigital")
                    If xNodeList.Count = 0 Then
                        WriteToErrorLog("1020", "El CFDi no contiene complemento de timbre fiscal digital", "", 1)
                    Else
                        Folio_Fiscal = xmlDocComprob.GetElementsByTagName("tfd:TimbreFiscalDigital").Item(0).SelectSingleNode("@UUID").InnerText

                        strResp = ""
                        cError = ""

                        If Folio_Fiscal Is String.Empty Then
                            WriteToErrorLog("1030", "No se encontró folio fiscal", "", 2)
                        Else

                            Try
                                WriteToErrorLog("1040", "CancelaTFD()", "", 2)
                                If Flag = "T" Then
                                    canceReqDemo.Usuario = usuarioPAC
                                    canceReqDemo.Contrasena = passPAC
                                    canceReqDemo.UUID = Folio_Fiscal
                                    canceRespDemo = otimbreDemo.CancelaCFDIV33(canceReqDemo)
                                    If canceRespDemo.CancelacionCorrecta Then
                                        strResp = canceRespDemo.AcuseCancelacion
                                    Else
                                        cError = canceRespDemo.ErrorCancelacion
                                    End If

                                Else
                                    canceReqProd.Usuario = usuarioPAC
                                    canceReqProd.Contrasena = passPAC
                                    canceReqProd.UUID = Folio_Fiscal
                                    canceRespProd = otimbreProduccion.CancelaCFDIV33(canceReqProd)
                                    If canceRespProd.CancelacionCorrecta Then
                                        strResp = canceRespProd.AcuseCancelacion
                                    Else
                                        cError = canceRespProd.ErrorCancelacion
                                    End If
                                End If

                                WriteToErrorLog("1050", "Procesa respuesta", "", 2)
                                ' Success writes the acknowledgement plus ". UUID CANCELADO" to
                                ' .out; a failure reported by the service is only logged and
                                ' writes no .out file.
                                If strResp IsNot String.Empty Then
                                    WriteToErrorLog("1060", "CFDi cancelado", "", 1)
                                    System.IO.File.WriteAllText(rutaArchivo + Archivo + ".out", strResp + ". UUID CANCELADO")
                                Else
                                    WriteToErrorLog("1070", "Error al cancelar: " + cError, "", 1)
                                End If

                            Catch ex As Exception
                                WriteToErrorLog("1990", ex.Message, "", 1)
                                ' The ". ERROR" suffix lets the .out file be told apart from a
                                ' cancellation acknowledgement.
                                System.IO.File.WriteAllText(rutaArchivo + Archivo + ".out", ex.Message + ". ERROR")
                            End Try

                        End If
                    End If
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Every message except the "LOG" setup call is echoed to the console. It is also appended to
    ''' Errores\errlog&lt;identificador&gt;.txt only when nErrLog is at most the stored threshold.
    ''' For example, with LOGDET (2) both level 1 and level 2 lines are written, and with NOLOG (0)
    ''' none are.
    ''' </summary>
    Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, Optional ByVal title As String = "", Optional ByVal nErrLog As Integer = 0)
        ' Static, so the threshold set by the "LOG" call survives between calls; it is 0 until
        ' that call.
        Static Referencia As Integer

        If msg.ToUpper = "LOG" Then
            Referencia = nErrLog
            Return
        Else
            Console.WriteLine(msg + " " + stkTrace)
        End If

        If nErrLog > Referencia Then Return

        Dim stLine As String
        If Not System.IO.Directory.Exists(Application.StartupPath + "\Errores\") Then
            System.IO.Directory.CreateDirectory(Application.StartupPath + "\Errores\")
        End If

        ' A new file starts with a header line: the title argument or, when that is empty, the
        ' product name and version.
        If Not System.IO.File.Exists(Application.StartupPath + "\Errores\errlog" + identificador + ".txt") Then
            Dim fsNewFile As New System.IO.FileStream(Application.StartupPath + "\Errores\errlog" + identificador + ".txt", _
               System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.ReadWrite)
            Dim swNewFile As New System.IO.StreamWriter(fsNewFile)
            If title Is String.Empty Then
                title = Application.ProductName + " " + Application.ProductVersion
            End If
            swNewFile.Write(title + ControlChars.CrLf)
            swNewFile.Close()
            fsNewFile.Close()
        End If

        ' Reopened in Append mode for every message, so no handle stays open between calls.
        Dim fs As New System.IO.FileStream(Application.StartupPath + "\Errores\errlog" + identificador + ".txt", _
            System.IO.FileMode.Append, System.IO.FileAccess.Write)
        Dim sw As New System.IO.StreamWriter(fs)

        sw.Write(msg + " ")
        sw.Write(stkTrace + ControlChars.CrLf)
        sw.Close()
        fs.Close()
    End Sub

    ''' <summary>
    ''' Reads the list file from the startup folder. The first line must be exactly [RECIBOS]; each
    ''' following line, blank ones included, becomes one entry of sComprobantes, which grows by
    ''' ReDim Preserve. If the first line differs, reading stops and the caller's array is left as
    ''' passed.
    ''' </summary>
    Private Sub LeeArchivo(ByVal sArchivoIni As String, ByRef sComprobantes() As String)
        Dim sLinea As String
        Dim iFichEntra As Integer
        Dim Archivo As String
        Dim cont As Integer

        ' FreeFile supplies an unused file number for the FileOpen/LineInput functions.
        iFichEntra = FreeFile()
        Archivo = Application.StartupPath + "\" + sArchivoIni

        FileOpen(iFichEntra, Archivo, OpenMode.Input)

        cont = 0
        Do While Not EOF(iFichEntra)
            sLinea = LineInput(iFichEntra)
            If cont = 0 Then
                If sLinea <> "[RECIBOS]" Then
                    Exit Do
                End If
            Else
                ReDim Preserve sComprobantes(cont - 1)
                sComprobantes(cont - 1) = sLinea
            End If
            cont = cont + 1
        Loop

        FileClose(iFichEntra)

    End Sub

    ''' <summary>
    ''' Expects the form [PROXY][1][host][port][auth][user][password][domain]. Input that does not
    ''' start with [PROXY], or has nothing after it, sets field 0 to "0" so no proxy is configured.
    ''' </summary>
    Private Sub ParamProxy(ByVal cProxy As String, ByRef aParamProxy() As String)

        If Not IsNothing(cProxy) And Mid(cProxy, 1, 7) = "[PROXY]" And Len(cProxy) > 7 Then
            ' Mid is 1-based: starting at 9 skips "[PROXY][" and length Len-9 drops the final "]".
            ' So "[PROXY][1][srv][8080][1]" becomes "1][srv][8080][1" and then "1|srv|8080|1"
            ' after the bracket pairs are replaced.
            cProxy = Mid(cProxy, 9, Len(cProxy) - 9).Replace("][", "|")
            ' Split replaces the caller's array with one sized by the field count, four elements
            ' in the example above.
            aParamProxy = cProxy.Split({"|"c})
            'proxy
            'a[0] = 0 => sin proxy
            'a[0] = 1 => con proxy
            'a[1] = IP o nombre del servidor
            'a[2] = PUERTO 
            'a[3] = Mecanismo de autentificación (0=Own credentials, 1=Default credential)
            'a[4] = Usuario
            'a[5] = Password
            'a[6] = Dominio
        Else
            aParamProxy(0) = "0"
        End If
    End Sub

    ''' <summary>
    ''' Strips the 12-character prefix and the 4-character extension: "timbradocfdi_ABC.ini" (20
    ''' characters) gives Substring(12, 4) = "_ABC". Names of 16 characters or fewer give an empty
    ''' string.
    ''' </summary>
    Public Function GetIdentificador(ByVal identif As String) As String
        If identif.Length > 16 Then
            Dim Longitud As Integer = identif.Length - 16

            identif = identif.Substring(12, Longitud)
        Else
            identif = ""
        End If
        Return identif
    End Function


    ''' <summary>
    ''' Shows the form at once and sets the bar range from 0 to max; progreso is called once per
    ''' file, which keeps Value within this range.
    ''' </summary>
    Private Sub progresPro(ByVal max As Integer)


        With FormBarra
            .Visible = True
            .Height = 75
            .Width = 500
            .ControlBox = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            .StartPosition = FormStartPosition.CenterScreen


        End With

        'Configuracion de la barra de Progreso
        With progresBar
            .Height = 33
            .Width = 500
        End With

        FormBarra.Controls.Add(progresBar)
        progresBar.Maximum = max
        progresBar.Minimum = 0
        progresBar.Value = 0

    End Sub

    Private Sub progreso()
        ' Increments before the file is processed, so the caption names the file currently being
        ' handled, for example "Timbrando 3/10".
        progresBar.Value += 1
        FormBarra.Text = "Timbrando " + CStr(progresBar.Value) + "/" + CStr(total)
    End Sub

    ''' <summary>
    ''' Deletes only the current identificador's log, unlike DeleteLogs, which removes every .txt
    ''' not created today.
    ''' </summary>
    Private Sub EliminaLog()
        If System.IO.File.Exists(Application.StartupPath + "\Errores\errlog" + identificador + ".txt") Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\Errores\errlog" + identificador + ".txt")
        End If
    End Sub

    ''' <summary>
    ''' Removes every .txt in Errores whose creation date differs from today's, compared as short
    ''' date strings. Any exception, such as a missing Errores folder on the first run, is swallowed
    ''' so processing continues.
    ''' </summary>
    Private Sub DeleteLogs()
        Dim f As String
        Dim c As Date
        Try
            For Each f In My.Computer.FileSystem.GetFiles(
                 Application.StartupPath + "\Errores\",
                 Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.txt")

                c = IO.File.GetCreationTime(f)
                If c.ToShortDateString() <> DateTime.Now.ToShortDateString() Then
                    My.Computer.FileSystem.DeleteFile(f)
                End If

            Next
        Catch ex As Exception

        End Try

    End Sub

End Class
