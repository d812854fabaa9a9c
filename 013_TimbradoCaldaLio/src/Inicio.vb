Imports System.Text
Imports System.Security.Cryptography
Imports System.IO
Imports System.Xml
Imports System.IO.File
Imports System.Net
Imports System.Windows.Forms
Public Class Inicio
    Dim identificador As String
    Dim FormBarra As New Form
    Dim progresBar As New ProgressBar
    Private total As Integer
    Public Shared Sub Main()
        ' Index 0 is the executable, so 8 entries means the seven required arguments, which go to
        ' Timbrado's first seven parameters by position.
        If System.Environment.GetCommandLineArgs.Length >= 8 Then
            Dim NInicio As New Inicio
            Dim NoArg As Integer = 8
            Dim nArgLog As Integer = System.Environment.GetCommandLineArgs.Length ' cantidad argumentos
            ' cTestProd becomes Timbrado's Opcion (T stamps, C cancels) and cOption becomes its
            ' cProxy, so with no extra arguments the run stamps without a proxy.
            Dim cOption As String = "", cTestProd As String = "T", nErrLog As Integer = 1
            If nArgLog > 10 Then
                cOption = System.Environment.GetCommandLineArgs(10) ' opcion
                NoArg = 11
            End If
            If nArgLog > 9 Then ' Si existe
                cTestProd = System.Environment.GetCommandLineArgs(9)   ' Identificador ControTest o produccion
                NoArg = IIf(NoArg > 9, NoArg, 10)
            ElseIf nArgLog > 8 Then
                cTestProd = System.Environment.GetCommandLineArgs(8)   ' Identificador ControTest o produccion
                NoArg = IIf(NoArg > 8, NoArg, 9)
            End If
            ' The log type is read only from the argument right after the last one consumed; any
            ' value other than NOLOG or LOGDET keeps level 1.
            If nArgLog > NoArg Then
                Dim Log As String = System.Environment.GetCommandLineArgs(NoArg).ToUpper   ' Tipo de LOG
                If Log = "NOLOG" Then
                    nErrLog = 0
                ElseIf Log = "LOGDET" Then
                    nErrLog = 2
                End If
            End If
            NInicio.Timbrado(
              System.Environment.GetCommandLineArgs(1),
              System.Environment.GetCommandLineArgs(2),
              System.Environment.GetCommandLineArgs(3),
              System.Environment.GetCommandLineArgs(4),
              System.Environment.GetCommandLineArgs(5),
              System.Environment.GetCommandLineArgs(6),
              System.Environment.GetCommandLineArgs(7),
              cTestProd,
              cOption,
              nErrLog)
        Else
            System.Console.WriteLine("No se han indicado los parámetros necesarios en la línea de comandos...")
        End If
    End Sub

    Private Sub Timbrado(ByVal usuarioPAC As String, ByVal passPAC As String, ByVal Archivo As String, ByVal Flag As String, ByVal Certificado As String, ByVal KeyCertif As String, ByVal CveCertif As String, ByVal Opcion As String, ByVal cProxy As String, ByVal nErrLog As Integer)
        progresPro()
        Dim aParamProxy(6) As String    ' Parametros del proxy
        Dim docUTF8() As Byte    ' Documento xml
        Dim doc As XmlDocument   ' Objeto de xmlDocument que se pide timbrar
        Dim rDoc As XmlDocument  ' Objeto que se recibe del PAC
        Dim CodRep As String     ' Codigo de la respuesta del PAC
        Dim EsRetencion As String   ' Variable que define si es una retencion
        Dim ms As MemoryStream   ' StreamMemory que se envia
        Dim nl As XmlNodeList
        Dim cer_pfx() As Byte
        Dim oWebProxy As New WebProxy ' Proxy que se emplea
        Dim uid As String   ' UUID o folio de cancelación
        Dim rfc As String   ' Rfc del emisor

        Dim archivoIni As String = "timbradocfdi.ini"   ' Nombre del archivo ini
        Dim sb As StringBuilder                         ' String para formatear la contraseña de encriptación
        ' One empty slot lets a single file go into index 0 without ReDim. An ini without the
        ' [RECIBOS] header leaves the slot empty, and the loop then logs it as missing.
        Dim sArch(Nothing) As String
        Dim nomTimbrado As String                        ' Nombre del archivo ini sin rutas previas
        Dim RuTaLoG As String = Application.StartupPath & "\"      ' Ruta en la que se encuentran lso CFDi
        Dim CFDi_timbrado As New ServiceCaldaLio.CfdMassStamper
        Dim CFDi_timbrado_PRO As New ServiceCaldaLioPro.CfdMassStamper
        Dim SolRet_Timbrado As New RetencionesCaldaLio.RetentionMassStamper
        Dim SolRet_Timbrado_PRO As New RetencionesCaldaLioPro.RetentionMassStamper
        sb = New StringBuilder
        rDoc = New XmlDocument
        ' Without a resolver, DTDs and external entities referenced by a document are not fetched.
        rDoc.XmlResolver = Nothing
        DeleteLogs()
        WriteToErrorLog("LOG", "", , nErrLog)
        ' Analiza los parámetros del proxy, a la izquierda de la cadena [PROXY][URL DEL PROXY][PUERTO][TIPO ACCESO][USUARIO][PASS][DOMINIO]
        ParamProxy(cProxy, aParamProxy)
        ' Index 0 is the flag field of the proxy string; any value but 1 leaves the services'
        ' Proxy property untouched.
        If aParamProxy(0) = "1" Then
            Dim niPuerto As Integer ' Número del puerto
            ' Val returns 0 for a non-numeric port.
            niPuerto = Val(aParamProxy(2)) ' Entero del puerto
            oWebProxy = New WebProxy(aParamProxy(1), niPuerto) ' Define el proxy
            If aParamProxy(3) = "1" Then ' Identifica el tipo de acceso
                oWebProxy.Credentials = System.Net.CredentialCache.DefaultCredentials ' Credenciales sesión activa
            Else
                Dim ncUser As New NetworkCredential(aParamProxy(4), aParamProxy(5), aParamProxy(6))   ' Credenciales específicas
                oWebProxy.Credentials = ncUser  ' Credencial
            End If
            CFDi_timbrado.Proxy = oWebProxy ' Se asigna el proxy al objeto
            CFDi_timbrado_PRO.Proxy = oWebProxy ' Se asigna el proxy al objeto
            SolRet_Timbrado.Proxy = oWebProxy
            SolRet_Timbrado_PRO.Proxy = oWebProxy
        End If
        ' timbradocfdi.ini has 16 characters. Keeping the first 12 and the last 4 lets a batch
        ' suffix sit in between, e.g. timbradocfdiABC.ini still matches.
        If Archivo.Length >= 12 Then
            nomTimbrado = Archivo.Substring(0, 12) & Archivo.Substring(Archivo.Length - 4, 4)   ' Se identifica si se pide timbrar el archivo
        Else
            nomTimbrado = Archivo
        End If
        If nomTimbrado.ToLower = archivoIni Then
            If Not System.IO.File.Exists(RuTaLoG & Archivo) Then
                WriteToErrorLog("0000", "No existe el archivo " & archivoIni & " " & DateTime.Now.ToString, , 1)
            Else
                identificador = GetIdentificador(Archivo)
                ' The first line is the [RECIBOS] header, so only the remaining lines advance the
                ' bar through Carga.
                progresBar.Maximum = File.ReadAllLines(RuTaLoG & Archivo).Length - 1
                Call LeeArchivo(Archivo, sArch)
                ' The ini is read from the startup folder, but the receipts it lists are read and
                ' answered inside Recibos.
                RuTaLoG = RuTaLoG & "Recibos\"
            End If
        Else
            sArch(0) = Archivo
        End If
        total = sArch.Length
        progresBar.Value = 0
        ' The stamping pass restarts the bar with one step per entry, including entries that are
        ' later skipped.
        progresBar.Maximum = total

        Dim hash() As Byte      ' Almacena el valor de la contraseña encriptada
        Dim md5Hash As MD5 = MD5.Create("MD5")  ' Objeto de encriptación con tipa MD5
        Try
            ' The service gets the 32-character lowercase hex MD5 of the UTF-8 password, computed
            ' once for the whole batch.
            hash = md5Hash.ComputeHash(Encoding.UTF8.GetBytes(passPAC)) ' Separa la contraseña en Bytes y los Encripta
            Dim b As Byte
            For Each b In hash ' Recorrido de los Bytes encriptados, formatea a hexadecimal para ponerlos a la PassPAC
                sb.Append(b.ToString("x2"))
            Next
            passPAC = sb.ToString() ' Contraseña lista para ser enviada
        Finally
            If md5Hash IsNot Nothing Then ' Libera Recursos
                md5Hash.Dispose()
            End If
        End Try
        For Each Archivo In sArch
            ' The progress form has no message loop of its own, so it repaints only when DoEvents
            ' runs.
            System.Windows.Forms.Application.DoEvents() ' Permite acciones del proceso mientras se ejecuta
            ' The file is counted before the existence check, so skipped files still move the bar.
            progreso() ' Progress Bar
            WriteToErrorLog("0001", "Obtiene TFD " & Archivo & " " & DateTime.Now.ToString, , 1)
            ' Identifica la existencia del archivo que se pide timbrar
            If Not System.IO.File.Exists(RuTaLoG & Archivo) Then
                WriteToErrorLog("0002", "No existe el archivo " & RuTaLoG & Archivo & " " & Opcion & " " & DateTime.Now.ToString, , 1)
                Continue For
            End If  ' Proceso Normal de Timbrado
            WriteToErrorLog("0003", "Lee archivo xml", , 2)
            doc = New XmlDocument  ' Objeto que almacena el archivo XMl
            doc.XmlResolver = Nothing
            Try
                doc.Load(RuTaLoG & Archivo)  ' Carga Objeto XMl
            Catch ex As XmlException
                WriteToErrorLog("0003", "El xml no es válido: " & ex.Message, , 1)
                Continue For
            End Try
            ' The result is stored as the text True or False and converted back in the If tests.
            ' Only the literal retenciones prefix is recognised; any other document takes the CFDI
            ' path.
            EsRetencion = InStr(doc.InnerXml, "retenciones:Retenciones") > 0
            If Opcion = "T" Then ' Verifica la opcion Timbrado
                WriteToErrorLog("0004", "Solicitud de Timbrado", , 2)
                docUTF8 = UTF8Encoding.UTF8.GetBytes(doc.InnerXml)
                Try  ' Intenta, realizar todo el proceso de timbrado, en caso de error (certificado,) lo captura y no bloquea el proceso
                    If EsRetencion Then ' Si la opcion timbrado, tiene activa la retencion, el proceso siguiente es timbrar retencion
                        ' Flag selects the test (T) or production (P) services. With any other
                        ' value no service is called, and docUTF8 still holds the request.
                        If Flag = "T" Then
                            docUTF8 = SolRet_Timbrado.StampRetention(docUTF8, usuarioPAC, passPAC)
                        ElseIf Flag = "P" Then
                            docUTF8 = SolRet_Timbrado_PRO.StampRetention(docUTF8, usuarioPAC, passPAC)
                        End If
                    Else
                        If Flag = "T" Then ' Metodo de CFDi_timbrado
                            docUTF8 = CFDi_timbrado.StampCFDBytes(docUTF8, usuarioPAC, passPAC)
                        ElseIf Flag = "P" Then ' Metodo de CFDi_timbrado
                            docUTF8 = CFDi_timbrado_PRO.StampCFDBytes(docUTF8, usuarioPAC, passPAC)
                        End If
                    End If
                    ms = New MemoryStream(docUTF8)  ' Objeto MemoryStream que almacena la respuesta del PAC
                    ' rDoc is reused; Load discards the previous file's response.
                    rDoc.Load(ms)  ' Pasa la respueta al objeto a un documentoXML  
                    nl = rDoc.GetElementsByTagName("tfd:TimbreFiscalDigital")
                    ' Stamping counts as done only when the response holds a TimbreFiscalDigital;
                    ' otherwise the first Description element is logged as the error.
                    If nl.Count > 0 Then
                        System.IO.File.WriteAllText(RuTaLoG & Archivo & ".out", rDoc.InnerXml)
                        WriteToErrorLog("0005", "CFDi timbrado", , 1)
                        Continue For
                    End If
                    ' Error al Timbrar
                    nl = rDoc.GetElementsByTagName("Description")
                    System.IO.File.WriteAllText(RuTaLoG & Archivo & ".out", rDoc.InnerXml)
                    WriteToErrorLog("0006", "Error al timbrar: " & nl.Item(0).InnerXml, , 1)
                Catch ex As Exception ' Error al proceso de Timbrado general
                    System.IO.File.WriteAllText(RuTaLoG & Archivo & ".out", ex.Message)
                    WriteToErrorLog("0007", ex.Message, , 1)
                End Try
            ElseIf Opcion = "C" Then ' Verifica la Cancelación del documento
                WriteToErrorLog("0104", "Solicitud de Cancelacion", , 2)
                Try
                    ' Buscar y asigna el UID
                    uid = ""
                    nl = doc.GetElementsByTagName("tfd:TimbreFiscalDigital")
                    If nl.Count > 0 Then
                        uid = nl.Item(0).SelectSingleNode("@UUID").InnerText
                    End If
                    ' Carga certificados para la operación
                    If File.Exists(KeyCertif) Then
                        cer_pfx = File.ReadAllBytes(KeyCertif)
                    Else
                        WriteToErrorLog("0125", "No existe certificado PFX" & Certificado, , 1)
                        ' This stops the remaining files as well, because every file uses the same
                        ' PFX path.
                        Exit For
                    End If
                    ' Busco el RFC del emisor
                    If EsRetencion Then
                        nl = doc.GetElementsByTagName("retenciones:Emisor")
                        If nl.Count > 0 Then
                            rfc = nl.Item(0).SelectSingleNode("@RFCEmisor").InnerText
                        End If
                        ' Si la opcion es cancelación, tiene activa la retencion, el proceso siguiente es Cancelar retencion
                        If Flag = "T" Then
                            docUTF8 = SolRet_Timbrado.CancelRetention(uid, rfc, cer_pfx, CveCertif, usuarioPAC, passPAC)
                        ElseIf Flag = "P" Then
                            docUTF8 = SolRet_Timbrado_PRO.CancelRetention(uid, rfc, cer_pfx, CveCertif,
                                        usuarioPAC, passPAC)
                        End If
                    Else
                        nl = doc.GetElementsByTagName("cfdi:Emisor")
                        If nl.Count > 0 Then
                            rfc = nl.Item(0).SelectSingleNode("@rfc").InnerText
                        End If
                        nl = doc.GetElementsByTagName("tfd:TimbreFiscalDigital")
                        ' Cancelar el CFDI
                        If Flag = "T" Then
                            docUTF8 = CFDi_timbrado.CancelCFDi(uid, rfc, cer_pfx, CveCertif, usuarioPAC, passPAC)
                        ElseIf Flag = "P" Then
                            docUTF8 = CFDi_timbrado_PRO.CancelCFDi(uid, rfc, cer_pfx, CveCertif, usuarioPAC, passPAC)
                        End If
                    End If
                    ms = New MemoryStream(docUTF8)
                    rDoc.Load(ms)
                    CodRep = ""
                    nl = rDoc.GetElementsByTagName("CancelacionResponse")
                    If nl.Count > 0 Then
                        CodRep = nl.Item(0).SelectSingleNode("@code").InnerText
                    End If
                    ' Code 201 counts as cancelled for both kinds; 1201 is accepted only for
                    ' retentions.
                    If CodRep = "201" Or (CodRep = "1201" And EsRetencion) Then
                        System.IO.File.WriteAllText(RuTaLoG & Archivo & ".out", rDoc.InnerXml)
                        WriteToErrorLog("0105", "CFDi cancelado", , 1)
                        Continue For
                    End If
                    System.IO.File.WriteAllText(RuTaLoG & Archivo & ".out", rDoc.InnerXml)
                    WriteToErrorLog("0106", "Error al cancelar ", , 1)
                Catch ex As Exception
                    System.IO.File.WriteAllText(RuTaLoG & Archivo & ".out", ex.Message)
                    WriteToErrorLog("0107", ex.Message, , 1)
                End Try
            End If
        Next
    End Sub

    Public Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, Optional ByVal title As String = "", Optional nErrLog As Integer = 0)
        ' Static keeps the level set by the LOG call for the whole run. Before that call it is 0,
        ' and only level-0 messages reach the file.
        Static nLog As Integer = 0

        ' The LOG message only sets the threshold and is never written.
        If msg.ToUpper = "LOG" Then
            nLog = nErrLog
            Exit Sub
        End If

        ' The console gets every message, whatever its level.
        Console.WriteLine(msg & " " & stkTrace)

        ' Level 1 is normal and 2 is detail. NOLOG (0) keeps both out of the file, and LOGDET (2)
        ' lets both in.
        If nErrLog > nLog Then
            Exit Sub
        End If
        Dim stream As FileStream
        Dim writer As StreamWriter
        If Not System.IO.Directory.Exists(Application.StartupPath & "\Errores\") Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\Errores\")
        End If
        ' identificador is empty until an ini batch is read, so single-file runs and earlier
        ' messages go to errlog.txt.
        If Not System.IO.File.Exists(Application.StartupPath & "\Errores\errlog" & identificador & ".txt") Then
            Dim stream2 As FileStream = New FileStream(Application.StartupPath & "\Errores\errlog" & identificador & ".txt", FileMode.OpenOrCreate, FileAccess.ReadWrite)
            Dim writer2 As StreamWriter = New StreamWriter(stream2)
            If title Is String.Empty Then
                title = Application.ProductName & " " & Application.ProductVersion
            End If
            writer2.Write(title & vbCrLf)
            writer2.Close()
            stream2.Close()
        End If
        stream = New FileStream(Application.StartupPath & "\Errores\errlog" & identificador & ".txt", FileMode.Append, FileAccess.Write)
        writer = New StreamWriter(stream)

        writer.Write(msg & " ")
        writer.Write(stkTrace & vbCrLf)
        writer.Close()
        stream.Close()
    End Sub

    Private Sub LeeArchivo(ByVal sArchivoIni As String, ByRef sComprobantes As String())
        Dim fdfArch As Integer
        Dim Leer As String
        Dim iLin As Integer
        fdfArch = FreeFile()
        Dim cRuta As String = Application.StartupPath & "\" & sArchivoIni

        FileOpen(fdfArch, cRuta, OpenMode.Input)
        iLin = 0
        Do While Not EOF(fdfArch)
            Leer = LineInput(fdfArch) ' Obtiene una línea del texto
            If iLin = 0 Then ' Si es la primer línea
                ' Any other first line stops reading and leaves the caller's array as it was.
                If Leer <> "[RECIBOS]" Then ' Verifica el nombre de la sección
                    Exit Do
                End If
            Else ' Se posiciona en la posición del vector correspondiente al comprobante
                ' The array grows by one per line; blank lines become entries too.
                ReDim Preserve sComprobantes(iLin - 1)
                sComprobantes(iLin - 1) = Leer ' Se asigna el valor leído
                Carga()
                Application.DoEvents()
            End If
            iLin += 1
        Loop
        FileClose(fdfArch)

    End Sub

    Private Sub ParamProxy(ByVal cProxy As String, ByRef aParamProxy As String())
        If Not IsNothing(cProxy) And Mid(cProxy, 1, 7) = "[PROXY]" And Len(cProxy) > 7 Then
            ' Mid from position 9 drops the leading "[PROXY][" and the final "]". For example,
            ' "[PROXY][1][h][80][1]" becomes 1|h|80|1 and splits into {1, h, 80, 1}.
            cProxy = (Mid(cProxy, 9, Len(cProxy) - 9)).Replace("][", "|")
            ' The split replaces the caller's seven-slot array, so it holds only as many entries
            ' as the string supplied.
            aParamProxy = cProxy.Split("|"c) ' Separa pipes
        Else
            aParamProxy(0) = "0"
        End If
    End Sub

    Public Function GetIdentificador(ByVal identif As String) As String
        ' For timbradocfdiABC.ini (19 characters) this returns the 3 characters from index 12,
        ' ABC. Names of 16 characters or fewer give an empty identifier.
        If identif.Length > 16 Then
            Dim lon As Integer = identif.Length - 16
            identif = identif.Substring(12, lon)
        Else
            identif = ""
        End If
        Return identif
    End Function

    Private Sub progresPro()
        ' The form is made visible without a message loop, so it updates only when DoEvents runs.
        FormBarra.Visible = True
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
        progresBar.Maximum = 1
        progresBar.Minimum = 0
        progresBar.Value = 0
    End Sub

    Private Sub progreso()
        progresBar.Value = progresBar.Value + 1
        FormBarra.Text = "Timbrando " & progresBar.Value & "/" & total
    End Sub

    Private Sub Carga()
        progresBar.Value = progresBar.Value + 1
        FormBarra.Text = "Cargando información"
    End Sub

    Private Sub EliminaLog(ByVal Archivo As String)
        If System.IO.File.Exists(Application.StartupPath & "\Errores\errlog" & identificador & ".txt") Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Errores\errlog" & identificador & ".txt")
        End If
    End Sub

    Private Sub DeleteLogs()
        Dim Fecha As DateTime
        Try
            ' Only logs created today are kept, which makes the log daily. A missing Errores
            ' folder on the first run is swallowed by the Catch.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Errores\", Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.txt")
                Fecha = System.IO.File.GetCreationTime(foundFile)
                If Fecha.ToShortDateString <> System.DateTime.Now.ToShortDateString Then
                    My.Computer.FileSystem.DeleteFile(foundFile)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
