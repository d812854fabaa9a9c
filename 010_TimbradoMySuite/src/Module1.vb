Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Xml.Schema
Imports System.Xml.XPath
Imports System.IO.StringReader
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Xml.XPath.XPathExpression
Imports System.Security.Cryptography.Xml
Imports System.Net
Imports System.Windows
Imports System.Xml.Serialization

''' <summary>
''' Sends XML invoice files (CFDI) to a SOAP web service, either to obtain a fiscal stamp or to
''' cancel a stamped invoice with a signed cancellation request, and writes each answer to a ".out"
''' file beside the input. Main reads the command line, sets up logging, proxy, TLS and the client
''' certificate, then loops over one file or a list read from an ini-style file. For each file it
''' loads the XML into the shared doc, chooses Entity, and calls Timbra or Cancelar, which wrap
''' their payload with Solicitud, post it, and decode the base64 response data. State passes through
''' module fields, so Main must set doc, cfdiBase, sRuta, Entity, RfcEmisor and folio before those
''' calls, and Solicitud replaces doc. WriteToErrorLog keeps its detail level in a static variable
''' that the first "LOG" call sets.
''' </summary>
Module Module1
    Dim identificador As String
    Dim FormBarra As New Form
    Dim progresBar As New ProgressBar
    Dim total As Integer = Nothing
    Dim cfdiBase As String
    Dim timbre As String
    Dim Usuario As String
    Dim Requestor As String
    Dim Entity As String
    Dim Ambiente As String
    Dim llavePublica As String
    Dim llavePrivada As String
    Dim claveLlavePrivada As String
    ''' <summary>
    ''' "T" requests stamping and "C" cancellation; with any other value the loop only loads and
    ''' logs each file.
    ''' </summary>
    Dim Opcion As String = "T"
    Dim cProxy As String = ""
    Dim cUrl As String
    Dim cert As X509Certificate2
    Dim doc As New XmlDocument
    Dim UTF8withoutBOM As Encoding = New UTF8Encoding(True)
    Dim validSchema As Boolean = True
    Dim nodoXml As XmlNodeList
    Dim CadenaXML As String
    Dim bytes As Byte()
    ''' <summary>
    ''' "." means no entity was given on the command line; it is only looked at in the test
    ''' environment.
    ''' </summary>
    Dim RfcEntity As String = "."
    Dim RfcEmisor As String
    Dim RfcReceptor As String
    Dim folio As String
    ''' <summary>
    ''' Folder prefix, ending in a backslash, used for both the input XML files and the ".out",
    ''' "_firma.xml" results.
    ''' </summary>
    Dim sRuta As String

    Sub Main()
        Dim aParamProxy(6) As String
        Dim nomArch As String = "timbradocfdi.ini"
        Dim comprobante(0) As String
        Dim ParamCount As Integer
        Dim nCtaPar As Integer
        Dim nErrLog As Integer

        ' The array includes the executable path at index 0, so at least seven user arguments are
        ' required: user, requestor, file or list name, environment, public key, certificate file
        ' and its password.
        If System.Environment.GetCommandLineArgs.Length >= 8 Then
            ParamCount = System.Environment.GetCommandLineArgs.Length
            nCtaPar = 8
            nErrLog = 1
            Usuario = System.Environment.GetCommandLineArgs(1)
            Requestor = System.Environment.GetCommandLineArgs(2)
            cfdiBase = System.Environment.GetCommandLineArgs(3)
            Ambiente = System.Environment.GetCommandLineArgs(4)
            llavePublica = System.Environment.GetCommandLineArgs(5)
            llavePrivada = System.Environment.GetCommandLineArgs(6)
            claveLlavePrivada = System.Environment.GetCommandLineArgs(7)

            ' Optional arguments shift positions: with 9 elements index 8 is Opcion; with 10 or
            ' more index 8 is the entity and 9 is Opcion; with 11 or more index 10 is the proxy
            ' string. nCtaPar ends as the index of the log flag, so the flag is only read when
            ' twelve or more elements are present.
            If ParamCount > 10 Then
                cProxy = System.Environment.GetCommandLineArgs(10)
                nCtaPar = 11
            End If
            If ParamCount > 9 Then
                RfcEntity = System.Environment.GetCommandLineArgs(8)
                Opcion = System.Environment.GetCommandLineArgs(9)
                nCtaPar = IIf(nCtaPar > 9, nCtaPar, 10)
            ElseIf ParamCount > 8 Then
                Opcion = System.Environment.GetCommandLineArgs(8)
                nCtaPar = IIf(nCtaPar > 8, nCtaPar, 9)
            Else
                Opcion = "T"
            End If
            ' NOLOG gives level 0, LOGDET level 2, anything else keeps level 1; WriteToErrorLog
            ' writes to file only messages whose level is at or below this value.
            If ParamCount > nCtaPar Then
                Dim cLog As String = System.Environment.GetCommandLineArgs(nCtaPar).ToUpper
                If cLog = "NOLOG" Then
                    nErrLog = 0
                ElseIf cLog = "LOGDET" Then
                    nErrLog = 2
                End If
            End If
            ' Borra logs viejos
            DeleteLogs()

            ' Stores the chosen level in WriteToErrorLog's static variable; nothing is written by
            ' this call.
            WriteToErrorLog("LOG", "", , nErrLog)
            Dim errLog As String = "0000"

            WriteToErrorLog(errLog, DateTime.Now.ToString & " " & Opcion & " " & Ambiente, , 1)

            ' Fills aParamProxy as flag, host, port, use-default-credentials flag, user, password,
            ' domain; flag "0" when no proxy was given.
            Call ParamProxy(cProxy, aParamProxy)
            Dim nomArch2 As String = cfdiBase
            ' Keeps the first 12 and last 4 characters, so a name like "timbradocfdi0042.ini"
            ' reduces to "timbradocfdi.ini" and selects list mode; names under 12 characters are
            ' compared whole.
            If cfdiBase.Length >= 12 Then nomArch2 = cfdiBase.Substring(0, 12) & cfdiBase.Substring(cfdiBase.Length - 4, 4)
            If nomArch2.ToLower = nomArch Then
                ' In list mode the middle part of the name is kept as identificador, the listed
                ' file names come from the ini file, and the XML files are looked up under the
                ' Recibos subfolder.
                identificador = GetIdentificador(cfdiBase)
                Call LeeArchivo(cfdiBase, comprobante)
                sRuta = Application.StartupPath() & "\Recibos\"
            Else
                ' Single-file mode: the argument itself is the XML file name, relative to the
                ' application folder.
                comprobante(0) = cfdiBase
                sRuta = Application.StartupPath() & "\"
            End If

            ' Only the certificate file named by the sixth argument is checked; the run stops here
            ' if it is absent.
            If Not System.IO.File.Exists(llavePrivada) Then
                WriteToErrorLog("0010", "Archivo de certificado no encontrado " & llavePrivada, , 1)
                Exit Sub
            End If
            ' "T" selects the test endpoint from settings; every other value goes to production.
            If Ambiente = "T" Then
                cUrl = My.Settings.FactWSFrontPruebas
            Else
                cUrl = My.Settings.FactWSFrontProduccion
            End If

            WriteToErrorLog("0020", "url del WS " & cUrl, , 2)
            If aParamProxy(0) = "1" Then
                WriteToErrorLog("0030", "Autenticación Proxy", , 2)
                ' Val returns 0 for a non-numeric port.
                Dim nPort As Integer = Val(aParamProxy(2))
                Dim webProxy = New System.Net.WebProxy(aParamProxy(1), nPort)
                If aParamProxy(3) = "1" Then
                    webProxy.Credentials = CredentialCache.DefaultCredentials
                Else
                    Dim myCredential As New System.Net.NetworkCredential(aParamProxy(4), aParamProxy(5), aParamProxy(6))
                    webProxy.Credentials = myCredential
                End If
                ' Becomes the default proxy used by the HttpWebRequest.CreateDefault calls in
                ' Timbra and Cancelar.
                WebRequest.DefaultWebProxy = webProxy
            End If

            WriteToErrorLog("0040", "Protocolo de seguridad", , 2)
            ' Disabling Expect: 100-continue sends the body together with the headers instead of
            ' waiting for an interim reply.
            System.Net.ServicePointManager.Expect100Continue = False
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls12

            WriteToErrorLog("0050", "Carga certificado", , 2)
            ' Loads the password-protected certificate file once; Timbra and Cancelar attach it as
            ' the TLS client certificate.
            cert = New X509Certificate2(llavePrivada, claveLlavePrivada, X509KeyStorageFlags.DefaultKeySet)

            ' total is also shown in the progress form title by progreso.
            total = comprobante.Length
            Call progresPro(total)

            ' The loop variable is the module field cfdiBase, which is how Timbra, Cancelar and
            ' Firma learn the current file name.
            For Each cfdiBase In comprobante

                ' No message loop runs in this console program, so DoEvents lets the progress form
                ' repaint between files.
                Application.DoEvents()

                progreso()

                If Opcion = "T" Then
                    WriteToErrorLog("0060", "Obtiene TFD " & cfdiBase & " " & DateTime.Now.ToString, , 1)
                Else
                    WriteToErrorLog("0070", "Cancela TFD " & cfdiBase & " " & DateTime.Now.ToString, , 1)
                End If

                If Not System.IO.File.Exists(sRuta & cfdiBase) Then
                    WriteToErrorLog("0080", "No existe el archivo " & sRuta & cfdiBase, , 1)
                Else

                    WriteToErrorLog("0110", "Carga xml", , 2)
                    Try
                        ' Loads into the shared doc; any failure, including a missing Emisor or
                        ' Receptor element in the CFDI 3.x namespace or a missing lowercase rfc
                        ' attribute, is logged as 0090 and the file is skipped.
                        doc.Load(sRuta & cfdiBase)

                        WriteToErrorLog("0120", "Lee xml", , 2)
                        RfcEmisor = doc.GetElementsByTagName("Emisor", "http://www.sat.gob.mx/cfd/3")(0).Attributes("rfc").Value
                        RfcReceptor = doc.GetElementsByTagName("Receptor", "http://www.sat.gob.mx/cfd/3")(0).Attributes("rfc").Value
                    Catch ex As Exception
                        WriteToErrorLog("0090", "Error al leer " & sRuta & cfdiBase & " " & ex.Message, , 1)
                        Continue For
                    End Try

                    ' In production the entity is the issuer's RFC. In test it is set only when
                    ' the issuer RFC matches the fixed test value, taking the command-line entity
                    ' or a fixed default; otherwise Entity keeps whatever an earlier file left.
                    If Ambiente = "T" Then
                        If RfcEmisor = "AAA010101AAA" Then
                            If RfcEntity = "." Then
                                Entity = "FRU021226V91"
                            Else
                                Entity = RfcEntity
                            End If
                        End If
                    Else
                        Entity = RfcEmisor
                    End If

                    If Opcion = "T" Then
                        WriteToErrorLog("0130", "Ejecuta Timbra()", , 2)
                        If Timbra() Then
                            WriteToErrorLog("0140", "Timbrado correcto", , 1)
                        End If

                    ElseIf Opcion = "C" Then

                        WriteToErrorLog("2010", "Valida UUID", , 2)
                        ' Matches by qualified name, so the stamp node is found only when it uses
                        ' the tfd prefix.
                        nodoXml = doc.GetElementsByTagName("tfd:TimbreFiscalDigital")
                        If nodoXml.Count = 0 Then
                            WriteToErrorLog("2020", "CFDI no contiene TFD", , 1)
                        Else
                            ' The stamp's UUID goes to folio, which Firma places in the
                            ' cancellation request.
                            folio = nodoXml(0).SelectSingleNode("@UUID").Value

                            WriteToErrorLog("2030", "Ejecuta Cancelar()", , 2)

                            If Cancelar() Then
                                WriteToErrorLog("2040", "Cancelación correcta", , 1)
                            End If
                        End If

                    End If

                End If
            Next

        Else
            Console.WriteLine("No se han indicado los parámetros necesarios en la línea de comandos...")
        End If
    End Sub

    Public Function Timbra() As Boolean
        Dim ms As New MemoryStream()
        Dim tw As New XmlTextWriter(ms, UTF8withoutBOM)
        Dim xmlResp As New XmlDocument

        WriteToErrorLog("1010", "Timbra()", , 2)
        doc.Save(tw)

        Try

            ' The argument doc.OuterXml is evaluated before Solicitud replaces doc with the
            ' envelope, so the CFDI text is what gets encoded.
            CadenaXML = Solicitud("TIMBRAR", doc.OuterXml)

            bytes = System.Text.Encoding.UTF8.GetBytes(CadenaXML)

            WriteToErrorLog("1020", "Crea Request", , 2)
            Dim myReq As HttpWebRequest = DirectCast(HttpWebRequest.CreateDefault(New Uri(cUrl)), HttpWebRequest)

            myReq.ContentType = "text/xml; charset=utf-8"
            ' ContentLength must be the UTF-8 byte count, not the character count; an accented
            ' character counts as two bytes.
            myReq.ContentLength = bytes.Length
            myReq.Headers.Add("SOAPAction", "http://www.fact.com.mx/schema/ws/RequestTransaction")
            myReq.Method = "POST"
            ' Timeout is 15000 ms; a timeout surfaces as a WebException handled at the end.
            myReq.Timeout = 15000

            If cert IsNot Nothing Then
                myReq.ClientCertificates.Add(cert)
            End If

            WriteToErrorLog("1040", "ServicePointManager", , 2)
            System.Net.ServicePointManager.Expect100Continue = False
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls12

            ' Server certificates are accepted only when the TLS check reports no policy errors;
            ' the callback is process-wide.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidarCertificado

            WriteToErrorLog("1050", "GetRequestStream", , 2)

            Using requestStream As Stream = myReq.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
            End Using

            WriteToErrorLog("1060", "GetResponse", , 2)
            Dim myResp As HttpWebResponse = DirectCast(myReq.GetResponse(), HttpWebResponse)

            ' The numeric status is kept as text, e.g. "200", for comparison with "307" and for
            ' the error message.
            Dim stCodigo As String = CInt(myResp.StatusCode)
            Dim stDescripcion As String = myResp.StatusDescription

            WriteToErrorLog("1070", "GetResponseStream", , 2)
            xmlResp.Load(myResp.GetResponseStream())
            myResp.Close()

            If Not IsNothing(xmlResp) Then
                WriteToErrorLog("1080", "Procesa respuesta", , 2)
                nodoXml = xmlResp.GetElementsByTagName("Response")

                Dim lResult As Boolean
                ' Success requires the first Response element's Result text to be exactly "true";
                ' a missing element throws an exception that is not a WebException.
                lResult = nodoXml(0).Item("Result").InnerText = "true"

                If lResult Or stCodigo = "307" Then
                    WriteToErrorLog("1090", "Graba TFD", , 2)
                    ' Timbre fiscal generado
                    nodoXml = xmlResp.GetElementsByTagName("ResponseData")
                    ' ResponseData1 holds the stamp on success, ResponseData2 is read for the 307
                    ' case; both are base64 of UTF-8 text.
                    If lResult Then
                        timbre = b642txt(nodoXml(0).Item("ResponseData1").InnerText)
                    Else
                        timbre = b642txt(nodoXml(0).Item("ResponseData2").InnerText)
                    End If
                    System.IO.File.WriteAllText(sRuta & cfdiBase & ".out", timbre)
                    Return True
                Else
                    WriteToErrorLog("1100", "Timbre fiscal no generado", , 2)
                    timbre = ""
                    ' Description and Hint are prepended only when the Data text does not already
                    ' contain them, since InStr returns 0 when not found; with Data "E1: bad seal"
                    ' and Description "bad seal", only Hint (if absent) and Data are written.
                    If InStr(1, nodoXml(0).Item("Data").InnerText, nodoXml(0).Item("Description").InnerText) = 0 Then
                        timbre = nodoXml(0).Item("Description").InnerText & vbCrLf
                    End If
                    If InStr(1, nodoXml(0).Item("Data").InnerText, nodoXml(0).Item("Hint").InnerText) = 0 Then
                        timbre = timbre & nodoXml(0).Item("Hint").InnerText & vbCrLf
                    End If

                    timbre = timbre & nodoXml(0).Item("Data").InnerText
                    WriteToErrorLog("1110", timbre, , 2)
                    System.IO.File.WriteAllText(sRuta & cfdiBase & ".out", timbre)
                    Return False

                End If
            Else
                WriteToErrorLog("1120", "Status indica error", , 2)
                WriteToErrorLog("1130", stCodigo & " " & stDescripcion, , 2)
                System.IO.File.WriteAllText(sRuta & cfdiBase & ".out", stCodigo & " " & stDescripcion)
                Return False
            End If

        Catch ex As WebException
            ' Connection failures, timeouts and error status codes raised by GetResponse all land
            ' here, and their message becomes the ".out" content.
            WriteToErrorLog("1990", "Timbra() - " & ex.Message, , 1)
            System.IO.File.WriteAllText(sRuta & cfdiBase & ".out", ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds the SOAP request text: Transaction names the operation and Data1 the payload, sent
    ''' base64-encoded; the result is also left in doc and CadenaXML.
    ''' </summary>
    Public Function Solicitud(ByVal Transaction As String, ByVal Data1 As String) As String
        WriteToErrorLog("2010", "Ensobreta", , 2)
        ' Replaces the module's doc, so callers must read anything they need from the previous
        ' document before calling.
        doc = New XmlDocument

        ' Envelope and Body are created without a namespace URI; the replacements near the end
        ' make the serialized tags carry the soap: prefix declared by the xmlns:soap attribute.
        Dim nodoMaster As XmlElement = doc.CreateElement("soap:Envelope")

        nodoMaster.SetAttribute("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        nodoMaster.SetAttribute("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
        nodoMaster.SetAttribute("xmlns:soap", "http://schemas.xmlsoap.org/soap/envelope/")
        doc.AppendChild(nodoMaster)

        Dim nodoBody As XmlElement = doc.CreateElement("soap:Body")
        doc.DocumentElement.AppendChild(nodoBody)

        Dim nodoRequest As XmlElement = doc.CreateElement("RequestTransaction")
        ' xmlns is set as a plain attribute and the child elements have no namespace, so in the
        ' sent text they fall under this default namespace declaration.
        nodoRequest.SetAttribute("xmlns", "http://www.fact.com.mx/schema/ws")
        nodoBody.AppendChild(nodoRequest)

        Dim nodoRequestor As XmlElement = doc.CreateElement("Requestor")
        nodoRequestor.InnerText = Requestor
        nodoRequest.AppendChild(nodoRequestor)

        Dim nodoTransaction As XmlElement = doc.CreateElement("Transaction")
        nodoTransaction.InnerText = Transaction
        nodoRequest.AppendChild(nodoTransaction)

        Dim nodoCountry As XmlElement = doc.CreateElement("Country")
        nodoCountry.InnerText = "MX"
        nodoRequest.AppendChild(nodoCountry)

        Dim nodoEntity As XmlElement = doc.CreateElement("Entity")
        nodoEntity.InnerText = Entity
        nodoRequest.AppendChild(nodoEntity)

        Dim nodoUser As XmlElement = doc.CreateElement("User")
        ' User carries the requestor value, the same as Requestor.
        nodoUser.InnerText = Requestor
        nodoRequest.AppendChild(nodoUser)

        Dim nodoUserName As XmlElement = doc.CreateElement("UserName")
        ' E.g. entity E and user U give "MX.E.U".
        nodoUserName.InnerText = "MX." & Entity & "." & Usuario
        nodoRequest.AppendChild(nodoUserName)

        Dim nodoData1 As XmlElement = doc.CreateElement("Data1")
        ' Data1 holds the payload as base64 of its UTF-8 bytes; Data2 and Data3 go out empty.
        nodoData1.InnerText = txt2b64(Data1)
        nodoRequest.AppendChild(nodoData1)

        Dim nodoData2 As XmlElement = doc.CreateElement("Data2")
        nodoRequest.AppendChild(nodoData2)

        Dim nodoData3 As XmlElement = doc.CreateElement("Data3")
        nodoRequest.AppendChild(nodoData3)

        Dim xmlDeclaration As XmlDeclaration = doc.CreateXmlDeclaration("1.0", Nothing, Nothing)
        xmlDeclaration.Encoding = "utf-8"

        Dim root As XmlElement = doc.DocumentElement
        doc.InsertBefore(xmlDeclaration, root)

        WriteToErrorLog("1030", "GetBytes", , 2)
        CadenaXML = doc.OuterXml
        CadenaXML = CadenaXML.Replace("<Envelope ", "<soap:Envelope ")
        CadenaXML = CadenaXML.Replace("</Envelope", "</soap:Envelope")
        CadenaXML = CadenaXML.Replace("<Body", "<soap:Body")
        CadenaXML = CadenaXML.Replace("</Body", "</soap:Body")

        Return CadenaXML

    End Function

    Public Function Cancelar() As Boolean

        Dim xmlResp As New XmlDocument
        WriteToErrorLog("3010", "Cancelar()", , 2)

        Try

            WriteToErrorLog("3020", "Genera Signature", , 2)
            ' Firma swallows its own errors, so the existence check below is how failure is
            ' detected.
            Firma()

            ' E.g. "f1.xml" becomes "f1_firma.xml".
            Dim archXML As String = Replace(cfdiBase, ".xml", "_firma.xml")

            ' Firma deletes any earlier signed file before building a new one, so a file present
            ' here comes from this call.
            If Not System.IO.File.Exists(sRuta & archXML) Then
                WriteToErrorLog("3030", "Ocurrió un problema al firmar el CFDi! (XML-Signature para cancelación)", , 1)
                Return False
            End If

            WriteToErrorLog("3040", "Lee Signature", , 2)
            ' The signed request replaces the CFDI in doc and becomes Data1 of the envelope.
            doc.Load(sRuta & archXML)

            CadenaXML = Solicitud("CANCEL_CFDI", doc.OuterXml)

            bytes = System.Text.Encoding.UTF8.GetBytes(CadenaXML)

            WriteToErrorLog("3050", "Ensobreta", , 2)

            Dim myReq As HttpWebRequest = DirectCast(HttpWebRequest.CreateDefault(New Uri(cUrl)), HttpWebRequest)

            myReq.ContentType = "text/xml; charset=utf-8"

            myReq.ContentLength = bytes.Length
            myReq.Headers.Add("SOAPAction", "http://www.fact.com.mx/schema/ws/RequestTransaction")
            myReq.Method = "POST"
            myReq.Timeout = 15000

            If cert IsNot Nothing Then
                myReq.ClientCertificates.Add(cert)
            End If

            WriteToErrorLog("3060", "ServicePointManager", , 2)
            System.Net.ServicePointManager.Expect100Continue = False
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls12
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidarCertificado

            WriteToErrorLog("3070", "GetRequestStream", , 2)
            Using requestStream As Stream = myReq.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
            End Using

            WriteToErrorLog("3080", "GetResponse", , 2)
            Dim myResp As HttpWebResponse = DirectCast(myReq.GetResponse(), HttpWebResponse)

            WriteToErrorLog("3090", "Status", , 2)
            Dim stCodigo As String = CInt(myResp.StatusCode)
            Dim stDescripcion As String = myResp.StatusDescription

            WriteToErrorLog("3100", "GetResponseStream", , 2)
            xmlResp.Load(myResp.GetResponseStream())
            myResp.Close()

            If Not IsNothing(xmlResp) Then
                WriteToErrorLog("3110", "Procesa respuesta", , 2)
                Dim lResult As Boolean
                nodoXml = xmlResp.GetElementsByTagName("Response")
                lResult = nodoXml(0).Item("Result").InnerText = "true"
                ' ResponseData1 carries the base64 cancellation acknowledgement.
                If lResult Or stCodigo = "202" Then
                    WriteToErrorLog("3120", "Obtiene acuse de cancelación", , 2)
                    nodoXml = xmlResp.GetElementsByTagName("ResponseData")
                    timbre = b642txt(nodoXml(0).Item("ResponseData1").InnerText)
                    System.IO.File.WriteAllText(sRuta & cfdiBase & ".out", timbre)
                    Return True
                Else
                    WriteToErrorLog("3130", "Timbre fiscal no cancelado", , 2)
                    timbre = ""
                    ' Same message assembly as in Timbra: Description and Hint are added only when
                    ' Data does not already contain them.
                    If InStr(1, nodoXml(0).Item("Data").InnerText, nodoXml(0).Item("Description").InnerText) = 0 Then
                        timbre = nodoXml(0).Item("Description").InnerText & vbCrLf
                    End If
                    If InStr(1, nodoXml(0).Item("Data").InnerText, nodoXml(0).Item("Hint").InnerText) = 0 Then
                        timbre = timbre & nodoXml(0).Item("Hint").InnerText & vbCrLf
                    End If

                    timbre = timbre & nodoXml(0).Item("Data").InnerText
                    WriteToErrorLog("3140", timbre, , 2)
                    System.IO.File.WriteAllText(sRuta & cfdiBase & ".out", timbre)
                    Return False
                End If
            Else
                WriteToErrorLog("3150", "Status indica error", , 2)
                WriteToErrorLog("3160", stCodigo & " " & stDescripcion, , 2)
                System.IO.File.WriteAllText(sRuta & cfdiBase & ".out", stCodigo & " " & stDescripcion)
                Return False
            End If

        Catch ex As WebException
            ' Network, timeout and error-status failures end here and their message becomes the
            ' ".out" content.
            WriteToErrorLog("3990", "Cancelar() - " & ex.Message, , 1)
            System.IO.File.WriteAllText(sRuta & cfdiBase & ".out", ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes "&lt;name&gt;_firma.xml": a Cancelacion element with the current local time,
    ''' RfcEmisor and a Folios/UUID entry for folio, enveloped-signed with the certificate file;
    ''' errors are logged as 2080 and not raised.
    ''' </summary>
    Public Sub Firma()

        Try

            ' File.Delete does not fail when the file is absent, so a first run needs no existence
            ' check.
            System.IO.File.Delete(sRuta & Replace(cfdiBase, ".xml", "_firma.xml"))

            ' Create a new CspParameters object to specify a key container.
            Dim cspParams As CspParameters = New CspParameters()
            cspParams.KeyContainerName = "XML_DSIG_RSA_KEY"

            ' Create a new RSA key and save it in the container.
            Dim rsaKey As New RSACryptoServiceProvider(cspParams)

            Dim xmlDSig As New XmlDocument

            WriteToErrorLog("2050", "Crea xmlSignature", , 2)
            xmlDSig = New XmlDocument()

            Dim nodoCancelacion As XmlElement = xmlDSig.CreateElement("Cancelacion")
            ' Local time as year-month-day T hour:minute:second, with no UTC offset.
            nodoCancelacion.SetAttribute("Fecha", DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss"))
            nodoCancelacion.SetAttribute("RfcEmisor", RfcEmisor)
            nodoCancelacion.SetAttribute("xmlns", "http://cancelacfd.sat.gob.mx")
            nodoCancelacion.SetAttribute("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
            nodoCancelacion.SetAttribute("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
            xmlDSig.AppendChild(nodoCancelacion)

            Dim nodoFolios As XmlNode = xmlDSig.CreateNode(XmlNodeType.Element, "", "Folios", "")
            ' The UUID element is created in the cancellation namespace by CreateNode; Folios
            ' itself has none.
            nodoFolios.AppendChild(CreateNode(xmlDSig, "UUID", folio))
            nodoCancelacion.AppendChild(nodoFolios)

            WriteToErrorLog("2060", "Certificado", , 2)
            ' The certificate is loaded again here with default flags; its private key is what
            ' signXml signs with.
            Dim Certificado As New X509Certificate2(llavePrivada, claveLlavePrivada)

            WriteToErrorLog("2070", "Integra firma", , 2)
            ' The signature is computed over the serialized text and the signed string is parsed
            ' back into xmlDSig.
            xmlDSig.LoadXml(signXml(xmlDSig.OuterXml, Certificado))

            ' Canonicalization leaves out the XML declaration, so adding it after signing does not
            ' change the digest.
            Dim xmlDeclaration As XmlDeclaration = xmlDSig.CreateXmlDeclaration("1.0", Nothing, Nothing)
            xmlDeclaration.Encoding = "utf-8"

            Dim root As XmlElement = xmlDSig.DocumentElement
            xmlDSig.InsertBefore(xmlDeclaration, root)

            xmlDSig.Save(sRuta & Replace(cfdiBase, ".xml", "_firma.xml"))

        Catch e As Exception
            WriteToErrorLog("2080", "Firma() - " & e.Message, , 1)
        End Try

    End Sub

    ''' <summary>
    ''' Returns xml with an enveloped XML-DSig Signature appended as the last child of the root;
    ''' Reference Uri "" covers the whole document minus the signature itself.
    ''' </summary>
    Public Function signXml(ByVal xml As String, ByVal certificado As X509Certificate2) As String
        Dim document = New XmlDocument
        Dim nodoSignature As XmlElement
        ' Whitespace-only text nodes are dropped on load, so the signed content is the document
        ' without indentation.
        document.PreserveWhitespace = False

        document.LoadXml(xml)

        Dim signedXml As New SignedXml(document)
        ' The certificate must carry a private key, as one loaded from the password-protected file
        ' does.
        signedXml.SigningKey = certificado.PrivateKey

        Dim keyInfo As New KeyInfo
        Dim data As New KeyInfoX509Data(certificado)
        ' KeyInfo embeds the certificate plus its issuer name and serial number so the receiver
        ' can identify the signer.
        data.AddIssuerSerial(certificado.Issuer, certificado.GetSerialNumberString)
        keyInfo.AddClause(data)

        signedXml.KeyInfo = keyInfo

        Dim reference As New Reference
        reference.Uri = ""
        Dim env As New XmlDsigEnvelopedSignatureTransform
        reference.AddTransform(env)
        signedXml.AddReference(reference)

        signedXml.ComputeSignature()
        nodoSignature = signedXml.GetXml
        document.DocumentElement.AppendChild(document.ImportNode(nodoSignature, True))

        Return document.OuterXml
    End Function

    ''' <summary>
    ''' UTF-8 then base64, e.g. "Hi" gives "SGk=".
    ''' </summary>
    Public Function txt2b64(ByVal cadena As String) As String
        Dim plainBytes As Byte()
        plainBytes = System.Text.Encoding.UTF8.GetBytes(cadena)
        cadena = System.Convert.ToBase64String(plainBytes)
        Return cadena
    End Function

    ''' <summary>
    ''' Inverse of txt2b64; FromBase64String throws FormatException on text that is not valid
    ''' base64.
    ''' </summary>
    Public Function b642txt(ByVal cadena As String) As String
        Dim all As Byte()
        all = System.Convert.FromBase64String(cadena)
        cadena = System.Text.Encoding.UTF8.GetString(all)
        Return cadena
    End Function

    ''' <summary>
    ''' Returns an element in the cancellation namespace; an empty or Nothing value yields an empty
    ''' element.
    ''' </summary>
    Public Function CreateNode(ByVal Document As XmlDocument, ByVal Tag As String, ByVal Value As String)
        Dim Node As XmlElement = Document.CreateElement(Tag, "http://cancelacfd.sat.gob.mx")
        If Not String.IsNullOrEmpty(Value) Then Node.AppendChild(Document.CreateTextNode(Value))
        Return Node
    End Function

    ''' <summary>
    ''' msg is a code such as "1020" and stkTrace the text. Every call prints to the console; the
    ''' file "Errores\errlog.txt" receives the line only when nErrLog is at or below the stored
    ''' level, e.g. level 2 messages are written with LOGDET but not by default.
    ''' </summary>
    Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, _
                               Optional ByVal title As String = "", Optional ByVal nErrLog As Integer = 0)

        ' Static, so the level set by the first "LOG" call holds for all later calls.
        Static nLogLev As Integer = 0

        If msg.ToUpper = "LOG" Then
            nLogLev = nErrLog
            Exit Sub
        End If

        Console.WriteLine(msg & " " & stkTrace)

        If nErrLog > nLogLev Then
            Exit Sub
        End If

        Dim stream As FileStream
        Dim writer As StreamWriter

        ' firstly, make sure the folder for the logfile is present
        If Not Directory.Exists(Application.StartupPath & "\Errores\") Then
            Directory.CreateDirectory(Application.StartupPath & "\Errores\")
        End If

        ' A new log file starts with a title line, the product name and version when no title is
        ' passed.
        If Not File.Exists(Application.StartupPath & "\Errores\errlog.txt") Then

            ' create the log file
            stream = New FileStream(Application.StartupPath & "\Errores\errlog.txt", _
                            FileMode.OpenOrCreate, FileAccess.ReadWrite)

            ' write title information
            writer = New StreamWriter(stream)

            ' log the application version
            If title Is String.Empty Then
                title = Application.ProductName & " " & Application.ProductVersion
            End If

            writer.Write(title & vbCrLf)

            ' close the file
            writer.Close()
            stream.Close()

        End If

        ' Open file for appending and write new text
        stream = New FileStream(Application.StartupPath & "\Errores\errlog.txt", _
                            FileMode.Append, FileAccess.Write)
        writer = New StreamWriter(stream)
        writer.Write(msg & Chr(32))

        ' log the exception, if present
        writer.Write(stkTrace & vbCrLf)

        writer.Close()
        stream.Close()


    End Sub

    ''' <summary>
    ''' Reads the list file from the application folder: the first line must be exactly "[RECIBOS]"
    ''' and each later line, blank ones included, becomes one file name.
    ''' </summary>
    Private Sub LeeArchivo(sArchivoIni As String, ByRef sComprobantes() As String)

        Dim nomArch As String
        Dim nArchivo As Integer = FreeFile()
        Dim sLinea As String

        ' Primer registro [RECIBOS]
        ' Segundo en adelante los comprobantes CFDI nombre.xml

        Dim cont As Integer

        nomArch = Application.StartupPath() & "\" & sArchivoIni
        FileOpen(nArchivo, nomArch, OpenMode.Input)
        cont = 0
        Do While Not EOF(nArchivo)
            sLinea = LineInput(nArchivo)
            If cont = 0 Then
                ' A wrong header stops reading and leaves sComprobantes as passed, a single unset
                ' element.
                If sLinea <> "[RECIBOS]" Then Exit Do
            Else

                ' The array grows by one per line: a header plus three lines gives three elements.
                ReDim Preserve sComprobantes(cont - 1)
                sComprobantes(cont - 1) = sLinea
            End If
            cont = cont + 1
        Loop
        FileClose(nArchivo)


    End Sub

    ''' <summary>
    ''' Expects "[PROXY][f1][f2]...": Mid from position 9 with length Len-9 drops "[PROXY][" and the
    ''' final "]", and "][" becomes the split separator, e.g. "[PROXY][1][h][80][1]" gives 1, h, 80,
    ''' 1.
    ''' </summary>
    Private Sub ParamProxy(ByVal cProxy As String, ByRef aParamProxy As String())
        If Not IsNothing(cProxy) And Mid(cProxy, 1, 7) = "[PROXY]" And Len(cProxy) > 7 Then
            cProxy = Mid(cProxy, 9, Len(cProxy) - 9)
            cProxy = cProxy.Replace("][", "|")
            ' Split replaces the caller's array, so it has only as many elements as fields were
            ' given.
            aParamProxy = cProxy.Split("|")
        Else
            aParamProxy(0) = "0"
        End If
    End Sub

    ''' <summary>
    ''' Returns the text between the 12-character prefix and the 4-character extension, e.g.
    ''' "timbradocfdi0042.ini" (20 characters) gives "0042"; names of 16 characters or fewer give
    ''' "".
    ''' </summary>
    Public Function GetIdentificador(ByVal identif As String) As String
        ' Retorna los dígitos ********nnnn antes de la extensión del archivo
        If identif.Length > 16 Then
            Dim nTam As Integer = identif.Length - 16
            identif = identif.Substring(12, nTam)
        Else
            identif = ""
        End If
        Return identif
    End Function

    ''' <summary>
    ''' Shows a borderless-control form with a bar ranging from 0 to max; it must run before
    ''' progreso.
    ''' </summary>
    Private Sub progresPro(ByVal max As Integer)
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
        progresBar.Maximum = max
        progresBar.Minimum = 0
        progresBar.Value = 0

        Exit Sub
    End Sub

    ''' <summary>
    ''' Called once per file, so the value reaches total exactly and never passes Maximum.
    ''' </summary>
    Private Sub progreso()
        progresBar.Value = 1 + progresBar.Value
        FormBarra.Text = "Timbrando " & progresBar.Value & "/" & total
        Exit Sub
    End Sub

    ''' <summary>
    ''' Deletes "errlog&lt;identificador&gt;.txt" in the Errores folder when it exists.
    ''' </summary>
    Private Sub EliminaLog()

        If System.IO.File.Exists(Application.StartupPath & "\Errores\errlog" & identificador & ".txt") Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Errores\errlog" & identificador & ".txt")
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Deletes every .txt in the Errores folder whose last access date is not today; any error,
    ''' such as the folder not existing yet, is ignored.
    ''' </summary>
    Private Sub DeleteLogs()
        ' Eliminar archivos errlog???.txt que no tengan la fecha de hoy
        Dim d As Date

        Try
            For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
                Application.StartupPath & "\Errores\", FileIO.SearchOption.SearchTopLevelOnly, "*.txt")
                d = IO.File.GetLastAccessTime(foundFile)
                ' Dates are compared as short date strings, so only the day matters, not the time.
                If d.ToShortDateString <> DateTime.Now.ToShortDateString Then 'comparo si el ultimo acceso es distinto al dia para removerlos
                    My.Computer.FileSystem.DeleteFile(foundFile)
                End If
            Next
        Catch ex As Exception
            ' No eliminar
        End Try

        Exit Sub

    End Sub
    ''' <summary>
    ''' Passes a server certificate only when SslPolicyErrors is None; name mismatch, chain or
    ''' missing-certificate errors reject the connection.
    ''' </summary>
    Private Function ValidarCertificado(ByVal sender As Object, ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

End Module
