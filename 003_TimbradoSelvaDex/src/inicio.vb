' Stamps or cancels CFDI invoices through a PAC web service, for one XML file or for a list of
' files named in an ini file. Main reads the command line and passes it to Timbrado. Timbrado
' picks the test or production client, sets an optional proxy, and loops over the files. For each
' file it reads the issuer Rfc, opens a session, and writes the service reply to a file with the
' extra extension .out. WriteToErrorLog keeps a static log threshold that must be set by its "LOG"
' call before the other log calls. A small progress form, refreshed through Application.DoEvents,
' shows the count while the batch runs.
Imports System.Xml
Imports System.IO

Public Class inicio
    Private identificador As String
    Private FormBarra As New Form
    Private progresBar As New System.Windows.Forms.ProgressBar
    Private total As Integer = 0

    Shared Sub Main()
        ' Index 0 is the program path, so eight elements mean the seven required arguments 1 to 7.
        ' Those are the PAC user, the PAC password, the file, the T/P service flag, the
        ' certificate, the key and the key password.
        If Environment.GetCommandLineArgs().Length >= 8 Then
            Dim sLogNLog, sOpTimbre, sCProy As String
            Dim nErrLog, nLineaErrLog, nParam As Integer
            Dim inicio As New TimbradoSelvaDex.inicio
            nParam = Environment.GetCommandLineArgs().Length
            sOpTimbre = "T"
            sCProy = ""
            nLineaErrLog = 8
            nErrLog = 1
            ' Traced by count: with 9 elements, args(8) is the option and the log index becomes 9.
            ' With 12 elements, args(9) is the option, args(10) is the proxy string and args(11)
            ' is the log mode. Elsewhere the log index is not below the count, so the default
            ' level 1 stays.
            If nParam > 10 Then
                sCProy = Environment.GetCommandLineArgs(10)
                nLineaErrLog = 11
            End If
            If nParam > 9 Then
                sOpTimbre = Environment.GetCommandLineArgs(9)
                nLineaErrLog = IIf(nLineaErrLog > 8, nLineaErrLog, 10)
            ElseIf nParam > 8 Then
                sOpTimbre = Environment.GetCommandLineArgs(8)
                nLineaErrLog = IIf(nLineaErrLog > 8, nLineaErrLog, 9)
            End If
            If nParam > nLineaErrLog Then
                sLogNLog = Environment.GetCommandLineArgs(nLineaErrLog).ToUpper()
                ' NOLOG gives level 0, so no level 1 or 2 message reaches the file. LOGDET gives
                ' level 2, so every message is kept. Any other value keeps level 1.
                If sLogNLog = "NOLOG" Then
                    nErrLog = 0
                ElseIf sLogNLog = "LOGDET" Then
                    nErrLog = 2
                End If
            End If
            inicio.Timbrado(Environment.GetCommandLineArgs(1), Environment.GetCommandLineArgs(2), Environment.GetCommandLineArgs(3), Environment.GetCommandLineArgs(4), Environment.GetCommandLineArgs(5), Environment.GetCommandLineArgs(6), Environment.GetCommandLineArgs(7), sOpTimbre, sCProy, nErrLog)

        Else
            Console.WriteLine("No se han indicado los parámetros necesarios en la línea de comandos...")
        End If
    End Sub

    Private Sub Timbrado(ByVal usuarioPAC As String, ByVal passPAC As String, ByVal Archivo As String, ByVal Flag As String, ByVal Certificado As String, ByVal KeyCertif As String, ByVal CveCertif As String, ByVal Opcion As String, ByVal cProxy As String, ByVal nErrLog As Integer)
        Dim respuesta As String
        Dim confiabilidad As String
        Dim comprobante As XmlDocument
        Dim UUID As String
        Dim nodeLista As XmlNodeList
        Dim idSesion As String
        Dim Archivos(0) As String
        Dim obj As Object
        Dim aParamProxy(6) As String
        Dim oProxy As Net.WebProxy
        Dim puerto As Integer
        Dim oCredenciales As Net.NetworkCredential
        Dim iniFilePath As String = "timbradocfdi.ini"
        Dim sNomArmado As String
        Dim sRutaArmado As String

        ' Opcion T stamps and C cancels. Flag T selects the test endpoint and P the production
        ' one.
        If Opcion = "T" Then
            If Flag = "T" Then
                obj = New wsTimbrado.FuncionesGeneralesFac
            ElseIf Flag = "P" Then
                obj = New wsTimbradoProd.FuncionesGeneralesFac
            End If
        ElseIf Opcion = "C" Then
            If Flag = "T" Then
                obj = New wsCancela.FuncionesGeneralesFac
            ElseIf Flag = "P" Then
                obj = New wsCancelaProd.FuncionesGeneralesFac
            End If
        End If

        ' Old logs are pruned first. The "LOG" call then fixes the threshold for every later call,
        ' so it must come before the first real message.
        DeleteLogs()
        WriteToErrorLog("LOG", "", "", nErrLog)
        WriteToErrorLog("0000", Date.Now.ToString() + " " + Opcion + " " + Flag, "", 1)

        ' The proxy fields are, in order: enabled flag, host, port, use default credentials, user,
        ' password and domain. The user, password and domain go to NetworkCredential when the flag
        ' at index 3 is not "1".
        Call ParamProxy(cProxy, aParamProxy)
        If aParamProxy(0) = "1" Then
            puerto = Val(aParamProxy(2))
            oProxy = New Net.WebProxy(aParamProxy(1), puerto)
            If aParamProxy(3) = "1" Then
                oProxy.Credentials = System.Net.CredentialCache.DefaultCredentials
            Else
                oCredenciales = New System.Net.NetworkCredential(aParamProxy(4), aParamProxy(5), aParamProxy(6))
                oProxy.Credentials = oCredenciales
            End If
            obj.Proxy = oProxy
        End If

        ' Keeps the first 12 and last 4 characters, so any name like timbradocfdi<id>.ini is
        ' treated as a list file. Names shorter than 12 characters are taken as a single file.
        If Archivo.Length >= 12 Then
            sNomArmado = Archivo.Substring(0, 12) + Archivo.Substring(Archivo.Length - 4, 4)
        Else
            sNomArmado = Archivo
        End If
        ' A list file's entries are resolved under the Recibos folder. A single file is resolved
        ' under the startup folder.
        If sNomArmado.ToLower = iniFilePath Then
            identificador = GetIdentificador(Archivo)
            Call LeeArchivo(Archivo, Archivos)
            sRutaArmado = Application.StartupPath + "\Recibos\"
        Else
            Archivos(0) = Archivo
            sRutaArmado = Application.StartupPath + "\"
        End If

        ' The bar's maximum is the number of entries. progreso is called once per entry before it
        ' is processed, so the bar ends at total.
        total = Archivos.Length
        Call progresPro(total)
        For Each Archivo In Archivos
            ' The loop runs on the calling thread with no message loop. DoEvents lets the progress
            ' form repaint between files.
            Application.DoEvents()
            progreso()
            ' A missing file is only logged. No .out file is written for it.
            If Not File.Exists(sRutaArmado + Archivo) Then
                WriteToErrorLog("0000", "No existe el archivo " + sRutaArmado + Archivo + " " + Opcion + " " + Date.Now.ToString(), "", 1)
            Else
                comprobante = New XmlDocument
                ' A file that is not well-formed XML or lacks cfdi:Emisor with Rfc is logged
                ' and skipped, and the batch goes on.
                ' GetElementsByTagName matches the prefixed name, so the cfdi prefix is required.
                Try
                    comprobante.Load(sRutaArmado + Archivo)
                    confiabilidad = comprobante.GetElementsByTagName("cfdi:Emisor").Item(0).SelectSingleNode("@Rfc").InnerText
                Catch ex As Exception
                    WriteToErrorLog("0000", "Error al leer " + sRutaArmado + Archivo + ": " + ex.Message, "", 1)
                    Continue For
                End Try
                If Opcion = "T" Then
                    WriteToErrorLog("0010", "Obtiene TFD " + Archivo + " " + Date.Now.ToString(), "", 1)
                    WriteToErrorLog("0020", "Accede al WS de timbrado " + Flag, "", 2)
                    Try
                        WriteToErrorLog("0030", "Inicia sesión", "", 2)
                        ' A reply starting with "(" is a coded error and is written to the .out
                        ' file as is. Otherwise the first two characters are dropped and the rest
                        ' is passed on as the session id.
                        respuesta = obj.fnIniciaSesion(confiabilidad, usuarioPAC, passPAC)
                        If Not Mid(respuesta, 1, 1) = "(" And respuesta IsNot String.Empty Then
                            WriteToErrorLog("0040", "Generar timbre", "", 2)
                            respuesta = obj.Generartimbre(comprobante.InnerXml, Mid(respuesta, 3))
                            ' A 307 reply that still carries the stamped document is rebuilt as
                            ' the XML declaration plus "<cfdi:Comprobante..." from that tag
                            ' onward. It no longer starts with "(", so it counts as success when
                            ' it holds the TimbreFiscalDigital.
                            If Mid(respuesta, 1, 5) = "(307)" AndAlso InStr(respuesta, "cfdi:Comprobante") > 0 Then
                                respuesta = "<?xml version=""1.0"" encoding=""UTF-8""?><" + Mid(respuesta, InStr(respuesta, "cfdi:Comprobante"))
                            End If
                            If Not Mid(respuesta, 1, 1) = "(" And InStr(respuesta, "tfd:TimbreFiscalDigital") > 0 Then
                                ' Success and failure both write the .out file, so the caller
                                ' reads the result from it. Only the log code differs: 0050 or
                                ' 0060.
                                File.WriteAllText(sRutaArmado + Archivo + ".out", respuesta)
                                WriteToErrorLog("0050", "CFDi timbrado", "", 1)
                            Else
                                File.WriteAllText(sRutaArmado + Archivo + ".out", respuesta)
                                WriteToErrorLog("0060", "Error al timbrar: " + respuesta, "", 1)
                            End If
                        Else
                            If respuesta Is String.Empty Then respuesta = "Error indeterminado en el WS, no se obtuvo id_sesion"
                            File.WriteAllText(sRutaArmado + Archivo + ".out", respuesta)
                            WriteToErrorLog("0070", respuesta, "", 1)
                        End If
                    Catch ex As Exception
                        ' Exceptions from the service are only logged. No .out file is written,
                        ' and the loop goes on to the next entry.
                        WriteToErrorLog("0990", "Error en WS: " + ex.Message, "", 1)
                    End Try
                ElseIf Opcion = "C" Then
                    WriteToErrorLog("1010", "Cancelación TFD " + Archivo + " " + Date.Now.ToString(), "", 1)
                    WriteToErrorLog("1020", "Lee folio del TFD", "", 2)
                    ' Cancelling needs the UUID from the stamp. A file without
                    ' tfd:TimbreFiscalDigital is logged and skipped.
                    nodeLista = comprobante.GetElementsByTagName("tfd:TimbreFiscalDigital")
                    If nodeLista.Count = 0 Then
                        WriteToErrorLog("1030", "El CFDi no contiene TFD", "", 1)
                        Continue For
                    End If
                    UUID = nodeLista.Item(0).SelectSingleNode("@UUID").InnerText
                    WriteToErrorLog("1040", "Accede al WS de cancelación " + Flag, "", 2)
                    Try
                        WriteToErrorLog("1042", "Inicia sesión", "", 2)
                        idSesion = obj.fnIniciaSesion(confiabilidad, usuarioPAC, passPAC)
                        If Not Mid(idSesion, 1, 1) = "(" And idSesion IsNot String.Empty Then
                            WriteToErrorLog("1044", "Cancelar CFDi", "", 2)
                            respuesta = obj.CancelarCFDI(UUID, Mid(idSesion, 3))
                            ' The 2905-4C code makes the code fetch the cancellation receipt for
                            ' the same UUID and session. That reply then goes through the same
                            ' success test.
                            If Mid(respuesta, 1, 9) = "(2905-4C)" Then
                                WriteToErrorLog("1046", "Obtiene el acuse de cancelación", "", 2)
                                respuesta = obj.ObtenAcuseCancelacion(UUID, Mid(idSesion, 3))
                            End If
                            If Not Mid(respuesta, 1, 1) = "(" Then
                                ' On success the first two characters of the reply are dropped
                                ' before writing. Error replies are written whole.
                                File.WriteAllText(sRutaArmado + Archivo + ".out", Mid(respuesta, 3))
                                WriteToErrorLog("1050", "TFD cancelado", "", 1)
                            Else
                                File.WriteAllText(sRutaArmado + Archivo + ".out", respuesta)
                                WriteToErrorLog("1060", "Error al cancelar: " + respuesta, "", 1)
                            End If
                        Else
                            If idSesion Is String.Empty Then idSesion = "Error indeterminado en el WS, no se obtuvo id_sesion"
                            File.WriteAllText(sRutaArmado + Archivo + ".out", idSesion)
                            WriteToErrorLog("1070", idSesion, "", 1)
                        End If
                    Catch ex As Exception
                        WriteToErrorLog("1990", "Error en WS: " + ex.Message, "", 1)
                    End Try
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' msg holds the code, and stkTrace holds the text. Each call except "LOG" echoes to the
    ''' console whatever its level. A line is appended to Errores\errlog.txt only when its level is
    ''' not above the stored threshold.
    ''' </summary>
    Public Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, Optional ByVal title As String = "", Optional ByVal nErrLog As Integer = 0)
        ' Static, so it keeps the level from the "LOG" call across calls. Until that call it is 0,
        ' and only level-0 messages would be written.
        Static nErrLogRef As Integer = 0
        Dim fs As FileStream
        Dim fp As FileStream
        Dim sw As StreamWriter
        Dim swEnc As StreamWriter


        If msg.ToUpper() = "LOG" Then
            nErrLogRef = nErrLog
            Exit Sub
        Else
            Console.WriteLine(msg + " " + stkTrace)
        End If
        If nErrLog > nErrLogRef Then Exit Sub

        If Not Directory.Exists(Application.StartupPath + "\Errores\") Then
            Directory.CreateDirectory(Application.StartupPath + "\Errores\")
        End If

        ' A new log file starts with a header line: the given title, or the product name and
        ' version when no title is passed.
        If Not File.Exists(Application.StartupPath + "\Errores\errlog.txt") Then
            fp = New FileStream(Application.StartupPath + "\Errores\errlog.txt", FileMode.OpenOrCreate, FileAccess.ReadWrite)
            swEnc = New StreamWriter(fp)
            If title Is String.Empty Then
                title = Application.ProductName + " " + Application.ProductVersion
            End If
            swEnc.Write(title & vbCrLf)
            swEnc.Close()
            fp.Close()
        End If

        fs = New FileStream(Application.StartupPath + "\Errores\errlog.txt", FileMode.Append, FileAccess.Write)
        sw = New StreamWriter(fs)
        sw.Write(msg + " ")
        sw.Write(stkTrace + vbCrLf)
        sw.Close()
        fs.Close()

    End Sub

    ''' <summary>
    ''' The list file is always opened under the startup folder. Its first line must be exactly
    ''' "[RECIBOS]", or reading stops and the array stays unchanged. Each later line becomes one
    ''' entry, growing the array by one per line.
    ''' </summary>
    Private Sub LeeArchivo(ByVal sArchivoIni As String, ByRef sComprobantes() As String)
        Dim Archivo As Integer = FreeFile()
        Dim Linea As Integer
        Dim Tmp As String
        Dim Ruta As String

        Ruta = Application.StartupPath + "\" + sArchivoIni
        FileOpen(Archivo, Ruta, OpenMode.Input)

        Linea = 0
        Do While Not EOF(Archivo)
            Tmp = LineInput(Archivo)
            If Linea = 0 Then
                If Not Tmp = "[RECIBOS]" Then
                    Exit Do
                End If
            Else
                ReDim Preserve sComprobantes(Linea - 1)
                sComprobantes(Linea - 1) = Tmp
            End If
            Linea += 1
        Loop
        FileClose(Archivo)

    End Sub

    ''' <summary>
    ''' Expects "[PROXY][a][b]...". For "[PROXY][1][h][80]", Mid from position 9 with length Len-9
    ''' gives "1][h][80", which becomes "1|h|80". Split then replaces the caller's array with a new
    ''' one. Any other input only sets element 0 to "0".
    ''' </summary>
    Private Sub ParamProxy(ByVal cProxy As String, ByRef aParamProxy As String())
        If Not IsNothing(cProxy) And Mid(cProxy, 1, 7) = "[PROXY]" And Len(cProxy) > 7 Then
            cProxy = Mid(cProxy, 9, Len(cProxy) - 9).Replace("][", "|")
            aParamProxy = cProxy.Split("|"c)
        Else
            aParamProxy(0) = "0"
        End If
    End Sub

    ''' <summary>
    ''' Returns the text between the 12-character prefix and the 4-character suffix. For
    ''' "timbradocfdi42.ini", the length is 18, so it takes 2 characters from index 12: "42". Names
    ''' of 16 characters or fewer give "".
    ''' </summary>
    Function GetIdentificador(ByVal identif As String) As String
        If identif.Length > 16 Then
            Dim numCarac As Integer = identif.Length - 16
            identif = identif.Substring(12, numCarac)
        Else
            identif = ""
        End If
        Return identif
    End Function


    ''' <summary>
    ''' Shows the form without blocking and docks the bar at a fixed size. It sets the range 0 to
    ''' max, where max is the number of files.
    ''' </summary>
    Private Sub progresPro(ByVal max As Integer)
        FormBarra.Visible = True
        'bara progreso
        With FormBarra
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
    ''' Advances one step and shows "Timbrando n/total" in the form title. It relies on progresPro
    ''' having set Maximum to total, so the value stays in range.
    ''' </summary>
    Private Sub progreso()
        With progresBar
            .Value += 1
            FormBarra.Text = "Timbrando " & progresBar.Value & "/" & total
        End With
    End Sub
    ''' <summary>
    ''' Deletes the log named with the identifier taken from the list file's name, if it exists.
    ''' </summary>
    Private Sub EliminaLog()
        If File.Exists(Application.StartupPath + "\Errores\errlog" + identificador + ".txt") Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\Errores\errlog" + identificador + ".txt")
        End If
    End Sub

    ''' <summary>
    ''' Keeps only .txt logs last accessed today, comparing short date strings. Any error is
    ''' swallowed, such as a missing Errores folder on the first run, so pruning never stops the
    ''' batch.
    ''' </summary>
    Private Sub DeleteLogs()
        Dim FechaArchivo As DateTime
        Try
            For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
                     Application.StartupPath + "\Errores\", _
                     FileIO.SearchOption.SearchTopLevelOnly, "*.txt")

                FechaArchivo = File.GetLastAccessTime(foundFile)
                If FechaArchivo.ToShortDateString <> Date.Now.ToShortDateString Then
                    My.Computer.FileSystem.DeleteFile(foundFile)
                End If

            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
