Imports System.Text
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.Windows.Forms
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.Xml

Public Class inicio

    ''' <summary>
    ''' Suffix of the log file name, set by GetIdentificador only in batch mode; for a single file
    ''' it stays Nothing, so log entries go to "errlog.txt".
    ''' </summary>
    Private identificador As String
    ''' <summary>
    ''' The progress window and bar live as long as the instance: progresPro shows them, Carga
    ''' advances them while LeeArchivo loads a list, and progreso advances them once per processed
    ''' entry.
    ''' </summary>
    Private FormBarra As New System.Windows.Forms.Form()
    Private progresBar As New System.Windows.Forms.ProgressBar()
    ''' <summary>
    ''' Number of entries in the work list, set just before the main loop; progreso shows it as the
    ''' denominator.
    ''' </summary>
    Private total As Integer = 0

    ''' <summary>
    ''' Index 0 of GetCommandLineArgs is the program path, so the seven required values are indices
    ''' 1 to 7: PAC user, PAC key, input file or list, environment flag ("T" selects the test
    ''' endpoints), certificate, key file and key password.
    ''' </summary>
    <STAThread()>
    Shared Sub Main()
        Dim paramNum As Integer

        ' With fewer than 8 entries the program only prints a console message, because nothing has
        ' been set up for the log file yet.
        If Not Environment.GetCommandLineArgs.Length >= 8 Then
            Console.WriteLine("No se han indicado los parámetros necesarios en la línea de comandos...")
            Exit Sub
        End If

        Dim oCfdi As New inicio
        paramNum = Environment.GetCommandLineArgs.Length
        Dim nOpc = "T"
        Dim cProxy = ""
        Dim iniProxy = 8
        Dim cOpcLog As String
        Dim nErrLog As Integer = 1
        ' The optional values depend on the count. With 9 entries, index 8 is the option. With 10,
        ' index 9 is the option and index 8 is ignored. With 11 or more, index 10 is also the
        ' proxy string. iniProxy tracks the slot after the last one used.
        If paramNum > 10 Then
            cProxy = Environment.GetCommandLineArgs(10)
            iniProxy = 11
        End If
        If paramNum > 9 Then
            nOpc = Environment.GetCommandLineArgs(9)
            iniProxy = IIf(iniProxy > 9, iniProxy, 10)
        ElseIf paramNum > 8 Then
            nOpc = Environment.GetCommandLineArgs(8)
            iniProxy = IIf(iniProxy > 8, iniProxy, 9)
        End If
        ' Tracing the counts 8, 9, 10 and 11 shows that iniProxy ends equal to the count. So the
        ' NOLOG or LOGDET keyword is read only from index 11, and only when there are 12 or more
        ' entries; otherwise the log level stays 1.
        If paramNum > iniProxy Then
            cOpcLog = Environment.GetCommandLineArgs(iniProxy).ToUpper
            If cOpcLog = "NOLOG" Then
                nErrLog = 0
            ElseIf cOpcLog = "LOGDET" Then
                nErrLog = 2
            End If
        End If
        ' The option defaults to "T" (stamping) and the proxy string defaults to empty, which
        ' ParamProxy turns into "no proxy".
        oCfdi.Timbrado(Environment.GetCommandLineArgs(1), Environment.GetCommandLineArgs(2), Environment.GetCommandLineArgs(3), Environment.GetCommandLineArgs(4), Environment.GetCommandLineArgs(5), Environment.GetCommandLineArgs(6), Environment.GetCommandLineArgs(7), nOpc, cProxy, nErrLog)
    End Sub

    ''' <summary>
    ''' Processes every entry of the work list with one option. "T" stamps, "C" cancels with a
    ''' request built inline, "E" queries the status, and "S" cancels through SolicitaCancelacion.
    ''' Any other option only checks that each file exists.
    ''' </summary>
    Private Sub Timbrado(usuarioPAC As String, passPAC As String, Archivo As String, Flag As String, Certificado As String, KeyCertif As String, CveCertif As String, Opcion As String, cProxy As String, nErrLog As Integer)
        progresPro()
        Dim adr As String
        Dim nProxy As Integer
        Dim aParamProxy(6) As String

        ' Set process-wide before any request is created, so every endpoint used below is
        ' contacted over TLS 1.2.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ' Replaced in the C, E and S branches whenever the proxy flag is "1".
        Dim myProxy As New WebProxy()

        'Verificar texto en el Log de errores
        DeleteLogs()
        ' DeleteLogs runs first so that only logs already touched today survive. The "LOG" call
        ' only stores the level in WriteToErrorLog's static variable. It has to come before any
        ' other log call, because until then the stored level is 0 and entries at levels 1 and 2
        ' reach only the console.
        WriteToErrorLog("LOG", "", "", nErrLog)

        'Verificar si la consulta de timbrado o cancelación es para un paquete de CFDis (TIMBRADO O CANCEL PAQ)
        'Obtenemos los parámetros Proxy
        ParamProxy(cProxy, aParamProxy)
        ' In batch mode cfdPaq is rebuilt from the start and end of the name, as the comment above
        ' explains.
        Dim cfdPaq As String
        Dim lPaq As Boolean
        ' One-slot array for single-file mode; LeeArchivo replaces it with the list entries. If
        ' the list is missing or lacks its header, the slot stays Nothing, the path becomes just
        ' the folder, File.Exists fails and 0002 is logged.
        Dim sArchiv As String() = New String(0) {}
        Dim dRuta As String = ""
        Dim cRutaArchivo As String
        ' Declared outside the loop and set only while parsing "S" entries. An "S" entry with no
        ' trailing data keeps the previous entry's values, and under "C" both stay empty when they
        ' reach Firma.
        Dim cMotivoCancelacion As String = ""
        Dim cUUIDSustituye As String = ""
        ' Batch mode is detected from the first 12 and last 4 characters, compared
        ' case-insensitively. Example: "timbradoCFDI_lote1.ini" gives "timbradocfdi.ini". A name
        ' shorter than 12 characters is taken as a single file.
        cfdPaq = Archivo
        If Archivo.Length >= 12 Then cfdPaq = Archivo.Substring(0, 12) & Archivo.Substring(Archivo.Length - 4, 4)
        lPaq = cfdPaq.ToLower = "timbradocfdi.ini"

        If lPaq Then
            If Not File.Exists(Application.StartupPath & "\" & Archivo) Then
                WriteToErrorLog("0001", "No existe el archivo " & "timbradocfdi.ini" & " " & DateTime.Now.ToString(), "", 1)
            Else
                ' Example: "timbradoCFDI_lote1.ini" has 22 characters, so GetIdentificador returns
                ' Substring(12, 6) = "_lote1" and the log becomes "errlog_lote1.txt".
                identificador = GetIdentificador(Archivo)

                ' The first line of the list is the "[RECIBOS]" header, so the count minus one
                ' equals the number of Carga calls LeeArchivo makes.
                progresBar.Maximum = (File.ReadAllLines(Application.StartupPath & "\" & Archivo).Length) - 1

                LeeArchivo(Archivo, sArchiv)
                ' List entries are resolved inside the Recibos subfolder, and a single file is
                ' resolved in the program folder itself.
                dRuta = Application.StartupPath & "\Recibos\"
            End If
        Else
            sArchiv(0) = Archivo
            dRuta = Application.StartupPath & "\"
        End If

        total = sArchiv.Length
        progresBar.Value = 0
        ' The bar is reset for the processing phase; progreso adds one per entry, so Value ends
        ' exactly at total.
        progresBar.Maximum = total

        For Each sArchivo In sArchiv

            ' Everything runs on one thread, so DoEvents lets the progress window repaint between
            ' entries.
            Application.DoEvents()
            progreso()

            If Opcion = "S" Then
                'Separa el nombre del archivo de tipo CFDI y los datos de cancelación
                Dim nPosXml As Integer = sArchivo.ToUpper.IndexOf(".XML")
                Dim cArchivo As String = sArchivo
                If nPosXml >= 0 Then cArchivo = sArchivo.Substring(0, nPosXml + 4)
                Dim aUUID As String()
                If nPosXml >= 0 AndAlso sArchivo.Length > nPosXml + 4 Then
                    aUUID = sArchivo.Substring(nPosXml + 5).Split(" ")
                    cMotivoCancelacion = aUUID(0)
                    If aUUID.Length > 1 Then
                        cUUIDSustituye = aUUID(1)
                    Else
                        cUUIDSustituye = ""
                    End If
                    sArchivo = cArchivo
                End If

            End If

            ' Every later file operation uses this folder plus entry combination.
            cRutaArchivo = dRuta & sArchivo

            'Verificar si la carpeta contenedora para archivos de salida
            If Not File.Exists(cRutaArchivo) Then
                WriteToErrorLog("0002", "No existe el archivo " & dRuta & sArchivo & " " & Opcion & " " & DateTime.Now.ToString(), "", 1)
                Continue For
            End If

            If Opcion = "T" Then

                'Timbrado de CFDI
                Dim Solicitud As HttpWebRequest
                Dim requestStream As Stream
                Dim response As HttpWebResponse
                Dim responseStream As Stream
                Dim readStream As StreamReader

                Dim ascii As New System.Text.ASCIIEncoding
                Dim postData As String = ""
                Dim byteData(), byteData64() As Byte
                Dim myReader As StreamReader
                Dim strCfd, resXML, cTimbre As String
                Dim respCFDI As System.Xml.XmlDocument
                Dim noeResp As XmlNodeList

                WriteToErrorLog("0010", "Encabezado para solicitud de timbrado " & DateTime.Now.ToString(), "", 2)
                ' Test and production differ only in the endpoint taken from My.Settings; both
                ' send the PAC key in the Customerkey header.
                If Flag = "T" Then  'Ambiente de pruebas
                    Solicitud = CType(WebRequest.Create(My.Settings.TimbradoPruebas), HttpWebRequest)
                    Solicitud.Headers.Add("SOAPAction", """urn:TimbradoCFD""")
                    Solicitud.Headers.Add("Customerkey", passPAC) 'Key del cliente autenticador del servicio
                    Solicitud.Method = "POST"
                    Solicitud.ContentType = "text/xml;charset=UTF-8"
                    Solicitud.UserAgent = "Apache-HttpClient/4.1.1 (java 1.5)"
                Else   'Ambiente de producción
                    Solicitud = CType(WebRequest.Create(My.Settings.TimbradoProduccion), HttpWebRequest)
                    Solicitud.Headers.Add("SOAPAction", """urn:TimbradoCFD""")
                    Solicitud.Headers.Add("Customerkey", passPAC) 'Key del cliente autenticador del servicio
                    Solicitud.Method = "POST"
                    Solicitud.ContentType = "text/xml;charset=UTF-8"
                    Solicitud.UserAgent = "Apache-HttpClient/4.1.1 (java 1.5)"
                End If

                ' aParamProxy comes from ParamProxy: slot 0 is the on flag, 1 the host, 2 the
                ' port, 3 the default-credentials flag and 4 to 6 the user, password and domain.
                ' In this branch the credentials go on the request itself, while the C, E and S
                ' branches put them on the WebProxy.
                If aParamProxy(0) = "1" Then '¿Se utiliza proxy?

                    WriteToErrorLog("0020", "Autenticación Proxy Server", "", 2)
                    'Se requieren las credenciales del proxy: nuevo, usuario y password
                    nProxy = CInt(Val(aParamProxy(2))) 'El puerto proxy debe ser entero
                    Solicitud.Proxy = New WebProxy(aParamProxy(1), nProxy)
                    Solicitud.AllowAutoRedirect = True
                    Solicitud.PreAuthenticate = True

                    If aParamProxy(3) = "1" Then 'Sin autenticación proxy: usuario y password
                        Solicitud.Credentials = CredentialCache.DefaultCredentials
                    Else
                        Solicitud.Credentials = New NetworkCredential(aParamProxy(4), aParamProxy(5), aParamProxy(6))
                    End If

                End If

                WriteToErrorLog("0030", "Procesa " & sArchivo, "", 1)
                ' The whole file is read as text so it can be cut and embedded verbatim in the
                ' envelope.
                myReader = System.IO.File.OpenText(dRuta & sArchivo)
                strCfd = myReader.ReadToEnd
                myReader.Close()
                'Seleccionar nodo CFDI del archivo ensobretado para el servicio
                strCfd = Mid(strCfd, InStr(strCfd, "<cfdi:Comprobante"))
                WriteToErrorLog("0040", "Ensobretado...", "", 2)
                postData += "<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:new=""http://new.webservice.namespace"">" _
                    + "<soapenv:Header/><soapenv:Body>" & strCfd & "</soapenv:Body></soapenv:Envelope>"
                ' ContentLength must be the UTF-8 byte count, not the character count; a character
                ' such as "ñ" adds two bytes.
                byteData = System.Text.Encoding.UTF8.GetBytes(postData)

                Solicitud.ContentLength = byteData.Length
                'Ejecuta la consulta al WS
                Try

                    WriteToErrorLog("0050", "Solicitud de timbrado...", "", 2)
                    ' The body has to be written and its stream closed before GetResponse sends
                    ' the request and waits for the reply.
                    requestStream = Solicitud.GetRequestStream()
                    requestStream.Write(byteData, 0, byteData.Length)
                    requestStream.Close()

                    WriteToErrorLog("0060", "Procesa respuesta", "", 2)
                    response = CType(Solicitud.GetResponse(), HttpWebResponse)
                    responseStream = response.GetResponseStream()
                    readStream = New StreamReader(responseStream)

                    postData = ""
                    cTimbre = ""
                    If Not IsNothing(readStream) Then
                        postData = readStream.ReadToEnd()
                        respCFDI = New XmlDocument
                        ' With no resolver, DTDs or external entities named in the reply are not
                        ' fetched while parsing.
                        respCFDI.XmlResolver = Nothing
                        respCFDI.LoadXml(postData)

                        If Not IsNothing(respCFDI) Then
                            ' GetElementsByTagName matches the qualified name as written, so the
                            ' reply must use the "tfd" and "cfdi" prefixes for these lookups to
                            ' succeed.
                            noeResp = respCFDI.GetElementsByTagName("tfd:TimbreFiscalDigital")
                            If noeResp.Count > 0 Then
                                cTimbre = noeResp(0).OuterXml
                            Else
                                noeResp = respCFDI.GetElementsByTagName("cfdi:Error")
                                If noeResp.Count > 0 Then
                                    ' leer errores
                                    cTimbre = noeResp(0).OuterXml
                                End If
                            End If
                        End If
                    End If

                    readStream.Close()

                    ' A stamp leaves only the TimbreFiscalDigital element in the .out file.
                    ' Otherwise the file gets the cfdi:Error element, or the raw reply when
                    ' neither element was found.
                    If InStr(cTimbre, "tfd:Timbre") > 0 Then
                        System.IO.File.WriteAllText(dRuta & sArchivo & ".out", cTimbre)
                        WriteToErrorLog("0070", "CFDi timbrado", "", 1)
                    Else
                        System.IO.File.WriteAllText(dRuta & sArchivo & ".out", If(Len(cTimbre) = 0, postData, cTimbre))
                        WriteToErrorLog("0080", "Error al timbrar: " & If(Len(cTimbre) = 0, postData, cTimbre), "", 1)
                    End If
                Catch ex As Exception
                    System.IO.File.WriteAllText(dRuta & sArchivo & ".out", ex.Message)
                    WriteToErrorLog("0990", "Error en WS: " & ex.Message, "", 1)
                End Try

            ElseIf Opcion = "C" Then

                'Cancelación de CFDi
                Dim pSerial, strCFDI, firmaXml, resXML, VersionCFDI, fecha, RFC As String
                Dim Archivo_01 As String
                Dim Solicitud As HttpWebRequest
                Dim requestStream As Stream
                Dim response As HttpWebResponse
                Dim postData As String = ""
                Dim byteData() As Byte
                Dim ascii As New System.Text.ASCIIEncoding
                Dim estatusSOAP As String
                Dim estatusSOAP2, strXmlTemp As String
                Dim statusDescription As String
                Dim respCFDI As XmlDocument
                Dim noeResp As XmlNodeList
                Dim codigoEstatus As String


                WriteToErrorLog("1010", "Encabezado para solicitud de cancelación " & DateTime.Now.ToString(), "", 2)
                ' A missing key file is only logged here. Firma then fails while loading it and
                ' saves nothing, and the existence check after the signing step skips the entry.
                If Not File.Exists(Application.StartupPath & "\" & KeyCertif) Then
                    WriteToErrorLog("1020", "No existe el archivo de llave privada " & KeyCertif, "", 1)
                End If

                If Flag = "T" Then  'Ambiente de pruebas
                    Solicitud = CType(WebRequest.Create(My.Settings.CancelacionPruebas), HttpWebRequest)
                    Solicitud.Headers.Add("SOAPAction", """http://cancelacfd.sat.gob.mx/ICancelaCFDBinding/CancelaCFD""")
                    Solicitud.Headers.Add("Customerkey", passPAC) 'Key del cliente autenticador del servicio
                    Solicitud.Method = "POST"
                    Solicitud.ContentType = "text/xml;charset=UTF-8"
                    Solicitud.UserAgent = "Apache-HttpClient/4.1.1 (java 1.5)"
                Else   'Ambiente de producción
                    Solicitud = CType(WebRequest.Create(My.Settings.CancelacionProduccion), HttpWebRequest)
                    Solicitud.Headers.Add("SOAPAction", """http://cancelacfd.sat.gob.mx/ICancelaCFDBinding/CancelaCFD""")
                    Solicitud.Headers.Add("Customerkey", passPAC) 'Key del cliente autenticador del servicio
                    Solicitud.Method = "POST"
                    Solicitud.ContentType = "text/xml;charset=UTF-8"
                    Solicitud.UserAgent = "Apache-HttpClient/4.1.1 (java 1.5)"
                End If

                If aParamProxy(0) = "1" Then '¿Se utiliza proxy?

                    WriteToErrorLog("1024", "Autenticación Proxy Server", "", 2)
                    'Se requieren las credenciales del proxy: nuevo, usuario y password
                    nProxy = CInt(Val(aParamProxy(2))) 'El puerto proxy debe ser entero
                    myProxy = New WebProxy(aParamProxy(1), nProxy)

                    If aParamProxy(3) = "1" Then 'Sin autenticación proxy: usuario y password
                        myProxy.Credentials = CredentialCache.DefaultCredentials
                    Else
                        Dim nToken As New System.Net.NetworkCredential(aParamProxy(4), aParamProxy(5), aParamProxy(6))
                        myProxy.Credentials = nToken
                    End If

                    Solicitud.Proxy = myProxy
                End If

                ' Process-wide setting: the POST body is sent at once, without waiting for a "100
                ' Continue" reply.
                System.Net.ServicePointManager.Expect100Continue = False

                'Aplicar Xml-Signature
                WriteToErrorLog("1030", "Generar firmar para petición", "", 2)
                ' Whether signing worked is judged by the presence of the "_firma.xml" file Firma
                ' writes, not by its return value.
                Firma(dRuta, sArchivo, Certificado, KeyCertif, CveCertif, cMotivoCancelacion, cUUIDSustituye)

                ' Replace is case-sensitive, the same call Firma uses to name its output, so both
                ' derive the same name, for example "fac.xml" to "fac_firma.xml".
                Archivo_01 = Replace(sArchivo, ".xml", "_firma.xml")

                If Not File.Exists(dRuta & Archivo_01) Then
                    WriteToErrorLog("1040", "Ocurrió un problema al firmar el CFDi! (XML-Signature para cancelación)", "", 1)
                    Continue For
                End If

                respCFDI = New XmlDocument
                respCFDI.XmlResolver = Nothing

                ' Whitespace is dropped on load so the embedded document has the same layout as
                ' the one signXml signed.
                respCFDI.PreserveWhitespace = False
                respCFDI.Load(dRuta & Archivo_01)

                'Seleccionar nodo CFDI del archivo ensobretado para el servicio
                strCFDI = respCFDI.OuterXml
                WriteToErrorLog("1050", "Ensobretado...", "", 2)
                ' The whole signed Cancelacion document, including its Signature, is placed inside
                ' CancelaCFD.
                postData = "<s:Envelope xmlns:s=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:rec=""http://recibecfdi.sat.gob.mx"">" _
                & "<s:Header/><s:Body><CancelaCFD xmlns=""http://cancelacfd.sat.gob.mx"">" & strCFDI & "</CancelaCFD></s:Body></s:Envelope>"
                WriteToErrorLog("1060", postData, "", 2)

                ' ASCIIEncoding turns every non-ASCII character into "?", so the bytes sent and
                ' ContentLength match the text only while it is plain ASCII.
                byteData = ascii.GetBytes(postData)
                Solicitud.ContentLength = byteData.Length
                Solicitud.KeepAlive = False
                'Ejecuta la consulta al WS
                Try

                    WriteToErrorLog("1070", "Solicitud de cancelación...", "", 2)
                    requestStream = Solicitud.GetRequestStream()
                    requestStream.Write(byteData, 0, byteData.Length)
                    requestStream.Close()

                    WriteToErrorLog("1080", "Obtiene respuesta", "", 2)
                    response = CType(Solicitud.GetResponse(), HttpWebResponse)

                    WriteToErrorLog("1090", "Status", "", 2)
                    estatusSOAP = CStr(response.StatusCode)
                    statusDescription = response.StatusDescription

                    WriteToErrorLog("1100", "GetResponseStream", "", 2)

                    ' The same XmlDocument is reused; Load replaces the signed request with the
                    ' service reply.
                    respCFDI.Load(response.GetResponseStream)

                    If Not IsNothing(respCFDI) Then
                        WriteToErrorLog("1110", respCFDI.OuterXml, "", 2)
                        WriteToErrorLog("1120", "Procesa respuesta", "", 2)

                        ' If the reply has no Folios element or no EstatusUUID child, indexing
                        ' throws and the Catch writes the message to .out.
                        noeResp = respCFDI.GetElementsByTagName("Folios")
                        strXmlTemp = noeResp(0).Item("EstatusUUID").InnerText

                        ' Only the statuses "201" and "202" count as a successful cancellation;
                        ' any other value is written as an error.
                        If strXmlTemp = "201" Or strXmlTemp = "202" Then
                            System.IO.File.WriteAllText(dRuta & sArchivo & ".out", strXmlTemp & " " & statusDescription & " <UUID CANCELADO>")
                            WriteToErrorLog("1130", "CFDi cancelado", "", 1)
                        Else
                            System.IO.File.WriteAllText(dRuta & sArchivo & ".out", strXmlTemp & " ERROR")
                            WriteToErrorLog("1140", "Cancelación rechazada " & strXmlTemp & " ERROR", "", 1)
                        End If

                    Else

                        WriteToErrorLog("1200", "Verifica", "", 2)
                        If estatusSOAP = "0" Or estatusSOAP = "200" Or estatusSOAP = "201" Then
                            System.IO.File.WriteAllText(dRuta & sArchivo & ".out", estatusSOAP & " " & statusDescription & " <UUID CANCELADO>")
                            WriteToErrorLog("1210", "CFDi cancelado", "", 1)
                        Else
                            System.IO.File.WriteAllText(dRuta & sArchivo & ".out", estatusSOAP & " " & statusDescription)
                            WriteToErrorLog("1220", "Cancelación rechazada " & estatusSOAP & " " & statusDescription, "", 1)
                        End If

                    End If

                Catch ex As Exception
                    System.IO.File.WriteAllText(dRuta & sArchivo & ".out", ex.Message)
                    WriteToErrorLog("1990", "Error en WS: " & ex.Message, "", 1)
                End Try

            ElseIf Opcion = "E" Then
                'Consultar Estatus
                Dim Solicitud As HttpWebRequest

                WriteToErrorLog("1010", "Proceso de consulta de estado", "", 1)
                'Aplica cuando es consulta individual

                If Flag = "T" Then
                    ' Status queries use their own test and production endpoints from My.Settings.
                    adr = My.Settings.ConsultaPruebas
                    Solicitud = CType(WebRequest.Create(adr), HttpWebRequest)
                Else
                    adr = My.Settings.ConsultaProduccion
                    Solicitud = CType(WebRequest.Create(adr), HttpWebRequest)
                End If
                ' The status service gets the PAC key header too, and its charset is sent quoted.
                Solicitud.Headers.Add("SOAPAction", """http://tempuri.org/IConsultaCFDIService/Consulta""")
                Solicitud.Headers.Add("Customerkey", passPAC) 'autenticador para poder utilizar servicios
                Solicitud.Method = "POST"
                Solicitud.Accept = "text/xml"
                Solicitud.ContentType = "text/xml;charset=""utf-8"""

                If aParamProxy(0) = "1" Then '¿Se utiliza proxy?
                    WriteToErrorLog("1024", "Autenticación Proxy Server", "", 2)
                    'Se requieren las credenciales del proxy: nuevo, usuario y password
                    nProxy = CInt(Val(aParamProxy(2))) 'El puerto proxy debe ser entero
                    myProxy = New WebProxy(aParamProxy(1), nProxy)

                    If aParamProxy(3) = "1" Then 'Sin autenticación proxy: usuario y password
                        myProxy.Credentials = CredentialCache.DefaultCredentials
                    Else
                        Dim nToken As New System.Net.NetworkCredential(aParamProxy(4), aParamProxy(5), aParamProxy(6))
                        myProxy.Credentials = nToken
                    End If

                    Solicitud.Proxy = myProxy
                End If

                System.Net.ServicePointManager.Expect100Continue = False

                ' ConsultaEstado reads the data it needs from the stamped CFDI, fills the body of
                ' this prepared request and writes the result.
                ConsultaEstado(usuarioPAC, passPAC, Flag, dRuta, sArchivo, Solicitud)
            ElseIf Opcion = "S" Then
                ' Cancellation through SolicitaCancelacion, using the reason and replacement UUID
                ' parsed from the entry above.
                Dim Solicitud As HttpWebRequest
                If Flag = "T" Then 'Ambiente de pruebas
                    Solicitud = CType(WebRequest.Create(My.Settings.CancelacionPruebas), HttpWebRequest)
                Else 'Ambiente de producción
                    Solicitud = CType(WebRequest.Create(My.Settings.CancelacionProduccion), HttpWebRequest)
                End If
                Solicitud.Headers.Add("SOAPAction", """http://cancelacfd.sat.gob.mx/ICancelaCFDBinding/CancelaCFD""")
                Solicitud.Headers.Add("Customerkey", passPAC) 'Key del cliente autenticador del servicio
                Solicitud.Method = "POST"
                Solicitud.Accept = "gzip,deflate"
                Solicitud.ContentType = "text/xml;charset=UTF-8"
                Solicitud.UserAgent = "Jakarta Commons-HttpClient/3.1"
                ' Only a starting value: SolicitaCancelacion sets ContentLength to the real byte
                ' count before the body is written.
                Solicitud.ContentLength = 4145

                If aParamProxy(0) = "1" Then '¿Se utiliza proxy?

                    WriteToErrorLog("1024", "Autenticación Proxy Server", "", 2)
                    'Se requieren las credenciales del proxy: nuevo, usuario y password
                    nProxy = CInt(Val(aParamProxy(2))) 'El puerto proxy debe ser entero
                    myProxy = New WebProxy(aParamProxy(1), nProxy)

                    If aParamProxy(3) = "1" Then 'Sin autenticación proxy: usuario y password
                        myProxy.Credentials = CredentialCache.DefaultCredentials
                    Else
                        Dim nToken As New System.Net.NetworkCredential(aParamProxy(4), aParamProxy(5), aParamProxy(6))
                        myProxy.Credentials = nToken
                    End If

                    Solicitud.Proxy = myProxy

                End If

                SolicitaCancelacion(usuarioPAC, passPAC, Flag, dRuta, sArchivo, Certificado, KeyCertif, CveCertif, Solicitud, cMotivoCancelacion, cUUIDSustituye)

            End If

            Next

    End Sub

    'Consultar el estado de un documento
    Public Sub ConsultaEstado(usuarioPAC As String, passPAC As String, Flag As String, ruta As String, archivo As String, Solicitud As HttpWebRequest)
        ' Builds a status query from the stamped CFDI, posts it, and passes the reply to
        ' RespuestaEstado. A file that is not valid XML, or one without a TimbreFiscalDigital
        ' element, is logged and gets no .out file.
        Dim responseEstado As System.Xml.XmlDocument = New System.Xml.XmlDocument
        Dim noeResp As XmlNodeList
        ' Here total is a local string holding the invoice Total attribute, and it hides the field
        ' of the same name.
        Dim uuid, rfcEmisor, rfcReceptor, total, estatusSOAP, statusDescription As String
        Dim strXmlTemp As String
        Dim estatusSOAPConsulta As String
        Dim pKey As String = ""

        'Consulta individual
        Dim psEstatusIND As String
        Dim psEstatusINDProdu As String
        Dim pdaddres As String
        Dim postDataEstado As String
        Dim requestStreamEstado As Stream
        Dim byteDataEstado() As Byte
        Dim responseDataEstado() As Byte
        Dim response As HttpWebResponse

        Dim ascii As New System.Text.ASCIIEncoding

        responseEstado = New XmlDocument
        responseEstado.XmlResolver = Nothing
        Try
            ' Only XmlException is caught, so a malformed file ends the query with a log entry
            ' instead of stopping the whole run.
            responseEstado.Load(ruta & archivo)
        Catch ex As XmlException
            WriteToErrorLog("1020", "El xml no es válido: " & ex.Message, "", 1)
            Exit Sub
        End Try
        WriteToErrorLog("1020", "Lee datos del archivo xml", "", 2)

        noeResp = responseEstado.GetElementsByTagName("tfd:TimbreFiscalDigital")
        If noeResp.Count = 0 Then
            WriteToErrorLog("1030", "El CFDI no contiene TFD", "", 1)
            Exit Sub
        Else
            uuid = noeResp(0).SelectSingleNode("@UUID").InnerText
        End If

        ' The UUID, Total and the two Rfc values form the expression
        ' "?re=<emisor>&rr=<receptor>&tt=<total>&id=<uuid>". It is wrapped in CDATA so its
        ' ampersands need no escaping inside the SOAP body.
        noeResp = responseEstado.GetElementsByTagName("cfdi:Comprobante")
        total = noeResp(0).SelectSingleNode("@Total").InnerText

        noeResp = responseEstado.GetElementsByTagName("cfdi:Emisor")
        rfcEmisor = noeResp(0).SelectSingleNode("@Rfc").InnerText

        noeResp = responseEstado.GetElementsByTagName("cfdi:Receptor")
        rfcReceptor = noeResp(0).SelectSingleNode("@Rfc").InnerText

        'Armar cadena de consulta
        pKey = "<![CDATA[?re=" & rfcEmisor & "&rr=" & rfcReceptor & "&tt=" & total & "&id=" & uuid & "  ]]>"

        WriteToErrorLog("1040", "Accede al WS " & Flag, "", 2)

        postDataEstado = String.Format("<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" " & _
                             "xmlns:tem=""http://tempuri.org/"">" & _
                             "<soapenv:Header/><soapenv:Body><tem:Consulta><tem:expresionImpresa>" & pKey & _
                             "</tem:expresionImpresa></tem:Consulta></soapenv:Body></soapenv:Envelope>")

        WriteToErrorLog("1060", postDataEstado, "", 2)

        'Ejecuta la consulta al WS
        Try

            WriteToErrorLog("1110", "Ejecuta consulta", "", 2)
            ' ASCII bytes again, so ContentLength matches the body only while every value is plain
            ' ASCII.
            byteDataEstado = ascii.GetBytes(postDataEstado)
            Solicitud.ContentLength = byteDataEstado.Length
            Solicitud.KeepAlive = False
            requestStreamEstado = Solicitud.GetRequestStream()
            requestStreamEstado.Write(byteDataEstado, 0, byteDataEstado.Length)
            requestStreamEstado.Close()

            WriteToErrorLog("1080", "Obtiene respuesta", "", 2)
            response = CType(Solicitud.GetResponse(), HttpWebResponse)

            WriteToErrorLog("1090", "Status", "", 2)
            ' CStr on the HttpStatusCode enum gives its number, so OK becomes "200".
            estatusSOAP = CStr(response.StatusCode)
            statusDescription = response.StatusDescription

            WriteToErrorLog("1100", "GetResponseStream", "", 2)
            ' The CFDI document is reused to hold the service reply; the input file itself is not
            ' changed.
            responseEstado.Load(response.GetResponseStream)
            responseDataEstado = ascii.GetBytes(responseEstado.OuterXml)

            WriteToErrorLog("1200", "Verifica", "", 2)
            'Verifica resultado
            If estatusSOAP = "200" Then
                WriteToErrorLog("1130", "Consulta de estado realizada", "", 1)
                byteDataEstado = Convert.FromBase64String(Convert.ToBase64String(responseDataEstado))
                RespuestaEstado(Flag, responseEstado, ruta & archivo & ".out", estatusSOAP, statusDescription)
            Else
                WriteToErrorLog("1150", "Error en consulta de estado: " & statusDescription, "", 1)
                RespuestaEstado(Flag, responseEstado, ruta & archivo & ".out", estatusSOAP, statusDescription, True, estatusSOAP, statusDescription)
            End If

        Catch ex As Exception
            ' This path logs only, so a failed query leaves no .out file.
            WriteToErrorLog("1310", "Error en WS: " & ex.Message, "", 1)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the status reply as a serialized ClsEstado to the given .out path. With ConError the
    ''' error code and message take the place of the normal ones.
    ''' </summary>
    Public Sub RespuestaEstado(Flag As String, resultado As System.Xml.XmlDocument, archivo As String, codigo As String, mensaje As String, Optional ConError As Boolean = False, Optional codErr As String = "", Optional msgErr As String = "")
        Dim clsres As New ClsEstado
        Dim docTimbrado As XmlDocument = New XmlDocument
        Dim tabento As XmlNodeList
        Dim postData As String

        If ConError Then
            codigo = codErr
            mensaje = msgErr
        End If
        tabento = resultado.GetElementsByTagName("ConsultaResult")

        ' InStr tests whether codigo occurs inside "200". "200" matches and gets the fixed success
        ' text, while "202" does not and is stored as the code. Either way Estado, EsCancelable
        ' and EstatusCancelacion are copied from the first ConsultaResult.
        If (InStr("200", codigo) > 0) Then
            clsres.codigoEstatus = "S - Comprobante obtenido satisfactoriamente."
            clsres.estado = tabento(0).Item("a:Estado").InnerText
            clsres.esCancelable = tabento(0).Item("a:EsCancelable").InnerText
            clsres.estatusCancelacion = tabento(0).Item("a:EstatusCancelacion").InnerText
        Else
            clsres.codigoEstatus = codigo
            clsres.esCancelable = tabento(0).Item("a:EsCancelable").InnerText
            clsres.estado = tabento(0).Item("a:Estado").InnerText
            clsres.estatusCancelacion = tabento(0).Item("a:EstatusCancelacion").InnerText
        End If

        ' The StreamWriter creates or overwrites the .out file, which is then reloaded and
        ' entity-decoded below.
        Dim xmlS As New XmlSerializer(clsres.GetType())
        Dim strDate As String = ""
        Dim writerOfXml As New StreamWriter(archivo)
        xmlS.Serialize(writerOfXml, clsres)
        writerOfXml.Close()

        'Generar XML
        docTimbrado = New XmlDocument
        docTimbrado.Load(archivo)
        ' Reparsing and HtmlDecode turn the entity references the serializer wrote back into
        ' literal characters. Example: "&amp;" in a value ends up as "&" in the .out file.
        postData = WebUtility.HtmlDecode(docTimbrado.InnerXml.ToString)
        File.WriteAllText(archivo, postData)

    End Sub

    Public Sub SolicitaCancelacion(usuarioPAC As String, passPAC As String, ambiente As String, ruta As String, archivo As String, llavePublica As String, llavePrivada As String, clave As String, Solicitud As HttpWebRequest, cMotivoCancelacion As String, cUUIDSustituye As String)
        Dim docTimbrado As XmlDocument = New XmlDocument
        Dim ascii As New System.Text.ASCIIEncoding
        Dim postData As String = "" 'Solicitud de cancelación
        Dim byteData() As Byte
        Dim requestStream As Stream
        Dim response As HttpWebResponse
        Dim Archivo_01 As String
        Dim statusDescription As String
        Dim respCFDI As XmlDocument
        Dim noeResp As XmlNodeList
        Dim codEstatus As String

        WriteToErrorLog("1410", "Proceso de solicitud de cancelación", "", 1)
        'Aplicar Xml-Signature
        WriteToErrorLog("1420", "Genera XML-Signature", "", 2)
        ' Signing errors are caught inside Firma, so a False here means the entry ends after this
        ' log entry, with no .out file.
        If Not Firma(ruta, archivo, llavePublica, llavePrivada, clave, cMotivoCancelacion, cUUIDSustituye) Then
            WriteToErrorLog("1430", "Ocurrió un problema al generar firma del CFDI! (XML-Signature para cancelación)", "", 1)
            Exit Sub
        End If

        ' Cuts the last four characters, so "fac.xml" becomes "fac_firma.xml", the name Firma
        ' saves for a lowercase ".xml" input.
        Archivo_01 = archivo.Substring(0, archivo.Length - 4) & "_firma.xml"

        If Not File.Exists(ruta & Archivo_01) Then
            WriteToErrorLog("1440", "Ocurrió un problema al leer firma del CFDI! (XML-Signature para cancelación)", "", 1)
            Exit Sub
        End If

        WriteToErrorLog("1450", "Obtiene XML-Signature", "", 2)
        docTimbrado.XmlResolver = Nothing
        docTimbrado.Load(ruta & Archivo_01)
        ' InnerXml of the signed document is placed inside CancelaCFD, and the string is sent
        ' without further changes.
        postData += (String.Format("<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/""><soapenv:Body>" & _
            "<CancelaCFD xmlns=""http://cancelacfd.sat.gob.mx"">" & docTimbrado.InnerXml & _
            "</CancelaCFD></soapenv:Body></soapenv:Envelope>"))
        WriteToErrorLog("1060", postData, "", 2)

        byteData = ascii.GetBytes(postData)
        ' Replaces the placeholder length set by the caller with the real ASCII byte count.
        Solicitud.ContentLength = byteData.Length
        Solicitud.KeepAlive = False

        'Ejecuta la consulta al WS
        Try

            WriteToErrorLog("1070", "Solicitud de cancelación...", "", 2)
            requestStream = Solicitud.GetRequestStream()
            requestStream.Write(byteData, 0, byteData.Length)
            requestStream.Close()

            WriteToErrorLog("1080", "Obtiene respuesta", "", 2)

            response = CType(Solicitud.GetResponse(), HttpWebResponse)

            WriteToErrorLog("1090", "Status", "", 2)
            codEstatus = CStr(response.StatusCode)
            statusDescription = response.StatusDescription

            WriteToErrorLog("1100", "GetResponseStream", "", 2)
            ' docTimbrado now holds the service reply instead of the signed request.
            docTimbrado.Load(response.GetResponseStream)

            If Not IsNothing(docTimbrado) Then

                WriteToErrorLog("1110", docTimbrado.OuterXml, "", 2)
                WriteToErrorLog("1120", "Procesa respuesta", "", 2)

                noeResp = docTimbrado.GetElementsByTagName("Folios")
                Dim estatusUUID As String
                ' Without a Folios element estatusUUID stays Nothing, which takes the rejection
                ' branch; RespuestaSolicitud then writes "ERROR" with empty fields.
                If noeResp.Count > 0 Then
                    estatusUUID = noeResp(0).Item("EstatusUUID").InnerText
                End If

                ' Both branches differ only in the log entry; RespuestaSolicitud picks the
                ' accepted or rejected message from the status it receives.
                If estatusUUID = "201" Or estatusUUID = "202" Then
                    WriteToErrorLog("1130", "CFDi cancelado", "", 1)
                    RespuestaSolicitud(docTimbrado, ruta & archivo & ".out", estatusUUID)
                Else
                    WriteToErrorLog("1140", "Cancelación rechazada " & estatusUUID & " ERROR", "", 1)
                    RespuestaSolicitud(docTimbrado, ruta & archivo & ".out", estatusUUID)
                End If

            Else

                WriteToErrorLog("1200", "Verifica", "", 2)
                If codEstatus = "0" Or codEstatus = "200" Or codEstatus = "201" Then
                    File.WriteAllText(ruta & archivo & ".out", codEstatus & " " & statusDescription & " <UUID CANCELADO>")
                    WriteToErrorLog("1210", "CFDi cancelado", "", 1)
                Else
                    File.WriteAllText(ruta & archivo & ".out", codEstatus & " " & statusDescription)
                    WriteToErrorLog("1220", "Cancelación rechazada " & codEstatus & " " & statusDescription, "", 1)
                End If

            End If

        Catch ex As Exception
            File.WriteAllText(ruta & archivo & ".out", ex.Message)
            WriteToErrorLog("1990", "Error en WS: " & ex.Message, "", 1)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the cancellation reply into a ClsCancela with exactly one folio and writes it to the
    ''' given .out path. codEstatus is "0" in both branches.
    ''' </summary>
    Public Sub RespuestaSolicitud(cfdiXml As System.Xml.XmlDocument, archivo As String, xmlData As String)
        Dim objXML As ClsCancela
        objXML = New ClsCancela
        objXML.folios = New folio(0) {}
        Dim noeResp As XmlNodeList
        Dim codEstatus As String = ""
        Dim postData As String = ""

        Dim cadenas() As String = {"<?xml version=""1.0"" encoding=""utf-8""?>", "<?xml version=""1.0"" encoding=""UTF-8""?>",
            "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>"}

        postData = cfdiXml.InnerXml

        noeResp = cfdiXml.GetElementsByTagName("Folios")

        ' UUID and EstatusUUID are read from the first Folios element; a missing child element
        ' throws to the caller's Catch.
        If noeResp.Count > 0 Then
            objXML.codEstatus = "0"
            objXML.folios(0).estatusUUID = noeResp(0).Item("EstatusUUID").InnerText

            ' The message comes from the status passed in, so "201" or "202" gives "Petición
            ' aceptada." and anything else gives "Petición rechazada.".
            If xmlData = "201" Or xmlData = "202" Then
                objXML.folios(0).mensaje = "Petición aceptada."
            Else
                objXML.folios(0).mensaje = "Petición rechazada."
            End If

            objXML.folios(0).uuid = noeResp(0).Item("UUID").InnerText
        Else

            objXML.codEstatus = "0"
            objXML.folios(0).estatusUUID = ""
            objXML.folios(0).mensaje = "ERROR"
            objXML.folios(0).uuid = ""

        End If

        ' Serialized, reloaded and entity-decoded the same way as in RespuestaEstado, leaving
        ' plain characters in the .out file.
        Dim xmlS As New XmlSerializer(objXML.GetType())
        Dim strDate As String = ""
        Dim writerOfXml As New StreamWriter(archivo)
        xmlS.Serialize(writerOfXml, objXML)
        writerOfXml.Close()


        'Generar XML
        cfdiXml = New XmlDocument
        cfdiXml.Load(archivo)
        postData = WebUtility.HtmlDecode(cfdiXml.InnerXml.ToString)

        File.WriteAllText(archivo, postData)
    End Sub

    ''' <summary>
    ''' Builds and signs a cancellation document for one stamped CFDI and saves it as
    ''' "&lt;name&gt;_firma.xml" in the same folder. Returns False when the file is missing, lacks
    ''' Comprobante or TimbreFiscalDigital, or when any step throws.
    ''' </summary>
    Public Function Firma(sRuta As String, Archivo As String, Certificado As String, KeyCertif As String, CveCertif As String, cMotivoCancelacion As String, cUUIDSustituye As String) As Boolean

        Try

            Dim spkey As New CspParameters()
            spkey.KeyContainerName = "XML_DSIG_RSA_KEY"
            Dim llave As New RSACryptoServiceProvider(spkey)
            Dim respCFDI As New XmlDocument
            Dim noeResp As XmlNodeList
            Dim Serie, RFC, T_Fecha, UUID, TotalCfdi As String
            Dim cfdiOutXml As New XmlDocument
            Dim primerNodo As XmlElement
            Dim folios As XmlElement
            Dim folio As XmlElement
            Dim foliosNode As XmlNode


            Dim RutaCertif As String

            ' The key file is always looked up in the program folder, whatever folder the CFDI
            ' came from.
            RutaCertif = Application.StartupPath & "\"

            If Not File.Exists(sRuta & Archivo) Then
                WriteToErrorLog("2010", "No existe el archivo: " & Archivo, "", 2)
                Return False
            End If

            WriteToErrorLog("2020", "Lee datos del CFDi", "", 2)

            respCFDI.Load(sRuta & Archivo)
            noeResp = respCFDI.GetElementsByTagName("cfdi:Comprobante")
            If noeResp.Count = 0 Then
                WriteToErrorLog("2030", "CFDi no válido: ", "", 2)
                Return False
            End If

            ' Fecha comes from Comprobante, Rfc from Emisor, and UUID from the stamp. A missing
            ' Emisor element throws and ends in the Catch with False.
            T_Fecha = noeResp(0).SelectSingleNode("@Fecha").InnerText
            noeResp = respCFDI.GetElementsByTagName("cfdi:Emisor")
            RFC = noeResp(0).SelectSingleNode("@Rfc").InnerText
            noeResp = respCFDI.GetElementsByTagName("tfd:TimbreFiscalDigital")
            If noeResp.Count = 0 Then
                WriteToErrorLog("2040", "El CFDi no contiene timbre fiscal digital: " & Archivo, "", 2)
                Return False
            End If
            UUID = noeResp(0).SelectSingleNode("@UUID").InnerText

            WriteToErrorLog("2050", "Crea xmlSignature", "", 2)
            cfdiOutXml = New XmlDocument

            ' The namespace declarations are written as plain attributes; they take effect when
            ' signXml reparses the serialized text.
            primerNodo = cfdiOutXml.CreateElement("Cancelacion")
            primerNodo.SetAttribute("xmlns", "http://cancelacfd.sat.gob.mx")
            primerNodo.SetAttribute("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
            primerNodo.SetAttribute("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
            primerNodo.SetAttribute("Fecha", T_Fecha)
            primerNodo.SetAttribute("RfcEmisor", RFC)
            cfdiOutXml.AppendChild(primerNodo)

            ' One Folios element holding a single Folio, because each entry cancels exactly one
            ' UUID.
            foliosNode = cfdiOutXml.CreateNode(XmlNodeType.Element, "", "Folios", "")
            folio = cfdiOutXml.CreateElement("Folio")
            folio.SetAttribute("UUID", UUID)
            'Motivos de cancelación
            '01 = Comprobantes emitidos por error con relación de sustitución
            '02 = Comprobantes emitidos por error sin relación de sustitución
            '03 = No se llevó a cabo la operación
            '04 = Operación nominativa relacionada con la factura global
            folio.SetAttribute("Motivo", cMotivoCancelacion)

            ' FolioSustitucion is added only for reason "01", the only reason listed above that
            ' involves a replacement.
            If cMotivoCancelacion = "01" Then
                folio.SetAttribute("FolioSustitucion", cUUIDSustituye)
            End If

            foliosNode.AppendChild(folio)
            primerNodo.AppendChild(foliosNode)


            'Certificado, LlavePrivada, Clave, RutaCertif
            WriteToErrorLog("2060", "Certificado: " & RutaCertif & KeyCertif, "", 2)
            ' The file named by KeyCertif is opened as a certificate with its private key, using
            ' CveCertif as the password; signXml signs with that key.
            Dim certtemp As New X509Certificate2(RutaCertif & KeyCertif, CveCertif)

            WriteToErrorLog("2070", "Integra firma", "", 2)
            ' signXml works on the serialized text and returns the signed document as text, which
            ' replaces the unsigned one.
            cfdiOutXml.LoadXml(signXml(cfdiOutXml.OuterXml, certtemp))

            cfdiOutXml.PreserveWhitespace = False
            ' Same Replace on ".xml" as in the callers; this file is what both cancellation paths
            ' embed and send.
            cfdiOutXml.Save(sRuta & Replace(Archivo, ".xml", "_firma.xml"))

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            WriteToErrorLog("9998", "Catch: " & ex.Message, "", 2)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Adds an enveloped XML signature over the whole document, signed with the certificate's
    ''' private key, and returns the result as text.
    ''' </summary>
    Public Function signXml(ByVal xml As String, ByVal certificado As X509Certificate2) As String
        Dim xmlDoc As New XmlDocument
        Dim xmlFirmado As SignedXml
        Dim dsa As AsymmetricAlgorithm
        Dim infoLlave As KeyInfo
        Dim kidata As KeyInfoX509Data
        Dim xmlDigitalSignature As XmlElement
        Dim referencia As Reference
        Dim env As XmlDsigEnvelopedSignatureTransform

        ' Whitespace is dropped before signing; the signature stays valid only for this layout,
        ' which is why the callers also load with PreserveWhitespace False.
        xmlDoc.PreserveWhitespace = False
        xmlDoc.LoadXml(xml)

        xmlFirmado = New SignedXml(xmlDoc)

        ' PrivateKey needs the certificate to carry its key, as the one loaded in Firma does; the
        ' SignedXml uses it to compute the signature.
        dsa = certificado.PrivateKey
        xmlFirmado.SigningKey = dsa
        infoLlave = New KeyInfo
        kidata = New KeyInfoX509Data(certificado)

        ' KeyInfo carries the certificate itself plus its issuer and serial number, so the
        ' receiver can identify the signing certificate.
        kidata.AddIssuerSerial(certificado.Issuer, certificado.GetSerialNumberString)
        infoLlave.AddClause(kidata)
        xmlFirmado.KeyInfo = infoLlave

        ' An empty Uri references the whole document. The enveloped transform leaves the Signature
        ' element out of the digest, so appending it afterwards does not invalidate the signature.
        referencia = New Reference
        referencia.Uri = ""

        env = New XmlDsigEnvelopedSignatureTransform
        referencia.AddTransform(env)
        xmlFirmado.AddReference(referencia)
        xmlFirmado.ComputeSignature()
        ' ComputeSignature must run before GetXml; the document must not change after this point,
        ' or the digest no longer matches.
        xmlDigitalSignature = xmlFirmado.GetXml

        'Agrega el nodo signature al archivo de salida
        xmlDoc.DocumentElement.AppendChild(xmlDoc.ImportNode(xmlDigitalSignature, True))

        Return xmlDoc.OuterXml
    End Function

    ''' <summary>
    ''' Creates an element in the cancelacfd namespace. A text child is added only when Value is
    ''' neither Nothing nor empty, so otherwise the element stays empty.
    ''' </summary>
    Public Function CreateNode(Document As XmlDocument, Tag As String, Value As String)
        Dim Node As XmlElement

        Node = Document.CreateElement(Tag, "http://cancelacfd.sat.gob.mx")
        If Not String.IsNullOrEmpty(Value) Then
            Node.AppendChild(Document.CreateTextNode(Value))
        End If
        CreateNode = Node
    End Function

    'Agregar bitacora de errores
    Public Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, Optional title As String = "", Optional nErrLog As Integer = 0)
        ' The static variable keeps the file log level across calls; it stays 0 until the "LOG"
        ' call stores the level chosen in Main.
        Static nTipLog As Integer = 0

        ' The "LOG" call only configures the level and writes nothing.
        If msg.ToUpper = "LOG" Then
            nTipLog = nErrLog
            Exit Sub
        End If

        Dim stream As FileStream
        Dim writer As StreamWriter

        ' Every entry also goes to the console; the file only takes levels up to the stored one
        ' (NOLOG=0, default 1, LOGDET=2).
        Console.WriteLine(msg & " " & stkTrace)
        ' Example: with the default level 1, an entry passed with 2 reaches only the console,
        ' while one passed with 1 is also appended to the file.
        If nErrLog > nTipLog Then Exit Sub

        If Not Directory.Exists(Application.StartupPath & "\Errores\") Then
            Directory.CreateDirectory(Application.StartupPath & "\Errores\")
        End If

        ' A new log file starts with a title line, which defaults to the product name and version.
        If Not File.Exists(Application.StartupPath & "\Errores\errlog" & identificador & ".txt") Then
            Dim prueba As FileStream
            Dim write As StreamWriter

            prueba = New FileStream(Application.StartupPath & "\Errores\errlog" & identificador & ".txt", FileMode.OpenOrCreate, FileAccess.ReadWrite)
            write = New StreamWriter(prueba)

            If title Is String.Empty Then title = Application.ProductName & " " & Application.ProductVersion
            write.Write(title & vbNewLine)
            write.Close()
            prueba.Close()
        End If

        ' Each entry opens the file in append mode and closes it again, so the file is not held
        ' open between entries.
        stream = New FileStream(Application.StartupPath & "\Errores\errlog" & identificador & ".txt", FileMode.Append, FileAccess.Write)
        writer = New StreamWriter(stream)
        writer.Write(msg & " ")
        writer.Write(stkTrace & vbNewLine)
        writer.Close()
        stream.Close()
    End Sub

    'Leer los archivos a timbrar de un txt que indica la ruta de los xml
    Private Sub LeeArchivo(sArchivoIni As String, ByRef sComprobantes As String())
        ' Fills sComprobantes with the lines after the "[RECIBOS]" header, one entry per line.
        ' Blank lines count as entries too.
        Dim nArchIni = FreeFile()
        Dim cOpenArch = Application.StartupPath & "\" & sArchivoIni
        Dim nCont As Integer = 0
        Dim cLine As String
        FileOpen(nArchIni, cOpenArch, OpenMode.Input)
        While Not EOF(nArchIni)

            cLine = LineInput(nArchIni)
            ' The header must be the exact first line. Otherwise reading stops and sComprobantes
            ' keeps the caller's single empty slot.
            If nCont = 0 Then
                If Not cLine = "[RECIBOS]" Then
                    Exit While
                End If
            Else
                ' ReDim Preserve grows the array by one for each line after the header, so line n
                ' becomes index n-1.
                ReDim Preserve sComprobantes(nCont - 1)
                sComprobantes(nCont - 1) = cLine
                Carga()
                Application.DoEvents()
            End If
            nCont += 1
        End While
        FileClose(nArchIni)
    End Sub

    'Obtiene los datos proxy
    Private Sub ParamProxy(cProxy As String, ByRef aParamProxy As String())
        ' Expected shape: "[PROXY][1][host][8080][0][user][pw][dom]". Mid from character 9 drops
        ' "[PROXY][" and the final "]", and "][" becomes "|", giving "1|host|8080|0|user|pw|dom".
        ' Split then yields the seven slots, with the on flag at index 0.
        If Not IsNothing(cProxy) And Mid(cProxy, 1, 7) = "[PROXY]" And Len(cProxy) > 7 Then
            cProxy = Mid(cProxy, 9, Len(cProxy) - 9).Replace("][", "|")
            aParamProxy = cProxy.Split("|")
        Else
            aParamProxy(0) = "0"
        End If
    End Sub

    ''' <summary>
    ''' Cuts the 12-character prefix and the 4-character extension. Example:
    ''' "timbradoCFDI_lote1.ini" gives "_lote1", and a name of 16 characters or fewer, such as
    ''' "timbradoCFDI.ini", gives an empty suffix.
    ''' </summary>
    Public Function GetIdentificador(identif As String) As String
        Dim longN As Integer
        If identif.Length > 16 Then
            longN = identif.Length - 16
            identif = identif.Substring(12, longN)
        Else
            identif = ""
        End If
        Return identif
    End Function

    ''' <summary>
    ''' Shows the fixed-size progress window without a close box, centred on screen, and resets the
    ''' bar. Timbrado sets the real Maximum later.
    ''' </summary>
    Private Sub progresPro()
        FormBarra.Visible = True
        With FormBarra
            .Height = 75
            .Width = 500
            .ControlBox = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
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

    ''' <summary>
    ''' Called once per entry in the main loop. The title shows the count done against total.
    ''' </summary>
    Private Sub progreso()
        progresBar.Value += 1
        FormBarra.Text = "Timbrando " & Application.ProductName & " " & Application.ProductVersion & " " & progresBar.Value & "/" & total
    End Sub

    ''' <summary>
    ''' Called once per list line by LeeArchivo, against the Maximum set from the line count.
    ''' </summary>
    Private Sub Carga()
        progresBar.Value += 1
        FormBarra.Text = "Cargando información"
    End Sub

    ''' <summary>
    ''' Deletes the current log file, whose name depends on identificador.
    ''' </summary>
    Private Sub EliminaLog(Archivo As String)
        If File.Exists(Application.StartupPath & "\Errores\errlog" & identificador & ".txt") Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Errores\errlog" & identificador & ".txt")
        End If
    End Sub

    ''' <summary>
    ''' Deletes every .txt file in Errores whose last access date is not today. Any exception, such
    ''' as a missing folder on the first run, is swallowed so processing continues.
    ''' </summary>
    Private Sub DeleteLogs()
        Dim sFec As Date
        Try
            For Each sFil As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Errores\", FileIO.SearchOption.SearchTopLevelOnly, "*.txt")
                sFec = File.GetLastAccessTime(sFil)
                If Not sFec.ToShortDateString = Date.Now.ToShortDateString Then
                    My.Computer.FileSystem.DeleteFile(sFil)
                End If

            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Has the shape of a server certificate validation callback. It accepts a certificate only
    ''' when there are no SSL policy errors.
    ''' </summary>
    Private Function ValidarCertificado(sender As Object, certificate As X509Certificate, chain As X509Chain, erroresPolitica As System.Net.Security.SslPolicyErrors) As Boolean
        Return erroresPolitica = System.Net.Security.SslPolicyErrors.None
    End Function

End Class
