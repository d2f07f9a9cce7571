' Stand-in for NetSuite SuiteTalk (SOAP web services 2021_1): an HTTP server on 127.0.0.1 that answers the
' operations QE Creator calls (getDataCenterUrls, add, get, update, delete, search, searchMoreWithId) from
' the records it holds (Records.vb), reading and writing the SOAP bodies with the program's own proxy classes.

Namespace NetSuiteStub
    Public Module Program
        Public Const MsgNs As String = "urn:messages_2021_1.platform.webservices.netsuite.com"
        Public Const CoreNs As String = "urn:core_2021_1.platform.webservices.netsuite.com"
        Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
        Private ReadOnly serializers As New Dictionary(Of String, XmlSerializer)
        Private store As Records
        Private baseUrl As String

        Function Main(args As String()) As Integer
            Dim port As Integer = 18080
            Dim dataDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
            For i As Integer = 0 To args.Length - 2
                If args(i) = "--port" Then port = CInt(args(i + 1))
                If args(i) = "--data" Then dataDir = args(i + 1)
            Next
            baseUrl = "http://127.0.0.1:" & port
            store = New Records(dataDir)
            Dim listener As New HttpListener
            listener.Prefixes.Add(baseUrl & "/")
            listener.Start()
            Console.WriteLine("ready {0}/services/NetSuitePort_2021_1 ({1} records in {2})", baseUrl, store.Count, dataDir)
            Do
                Dim c As HttpListenerContext = listener.GetContext()
                Try
                    Handle(c)
                Catch ex As Exception
                    Log("error " & ex.GetBaseException().Message)
                    Try
                        Reply(c, 500, Fault("soapenv:Server", ex.GetBaseException().Message))
                    Catch
                    End Try
                End Try
            Loop
        End Function

        Public Sub Log(text As String)
            Console.WriteLine("{0:yyyy-MM-dd HH:mm:ss} {1}", DateTime.Now, text)
        End Sub

        Private Sub Handle(c As HttpListenerContext)
            Dim action As String = If(c.Request.Headers("SOAPAction"), "").Trim(""""c)
            If c.Request.HttpMethod <> "POST" Then
                Reply(c, 200, Encoding.UTF8.GetBytes("NetSuite stand-in: POST SOAP requests to /services/NetSuitePort_2021_1"), "text/plain")
                Return
            End If
            Dim doc As New XmlDocument
            doc.Load(c.Request.InputStream)
            Dim nsm As New XmlNamespaceManager(doc.NameTable)
            nsm.AddNamespace("s", SoapNs)
            Dim header As XmlNode = doc.SelectSingleNode("/s:Envelope/s:Header", nsm)
            Dim op As XmlElement = CType(doc.SelectSingleNode("/s:Envelope/s:Body/*", nsm), XmlElement)
            If op Is Nothing Then Throw New InvalidDataException("no SOAP body")
            If action = "" Then action = op.LocalName

            If action <> "getDataCenterUrls" AndAlso Not HasPassport(header) Then
                Log(action & " refused: no tokenPassport")
                Reply(c, 500, Fault("soapenv:Server.userException", "Ambiguous authentication: the request carries no tokenPassport."))
                Return
            End If

            Dim result As Object
            Dim name As String = "writeResponse", ns As String = MsgNs
            Dim line As String
            Select Case action
                Case "getDataCenterUrls"
                    ' All three domains are this server's own address, so every later call comes
                    ' back here; NetSuite answers with the account's own web services, REST and
                    ' system domains.
                    Dim urls As New DataCenterUrls With {.webservicesDomain = baseUrl, .restDomain = baseUrl, .systemDomain = baseUrl}
                    result = New GetDataCenterUrlsResult With {.status = Records.Ok(), .dataCenterUrls = urls}
                    name = "getDataCenterUrlsResult" : ns = CoreNs
                    line = Arg(op, "account")
                Case "add"
                    result = store.Add(CType(Arg(op, "record", GetType(Record)), Record), line)
                Case "update"
                    result = store.Update(CType(Arg(op, "record", GetType(Record)), Record), line)
                Case "delete"
                    Dim reason As DeletionReason = CType(Arg(op, "deletionReason", GetType(DeletionReason)), DeletionReason)
                    result = store.Delete(CType(Arg(op, "baseRef", GetType(BaseRef)), BaseRef), line)
                    If reason IsNot Nothing Then line &= " memo=" & reason.deletionReasonMemo
                Case "get"
                    result = store.Get(CType(Arg(op, "baseRef", GetType(BaseRef)), BaseRef), line)
                    name = "readResponse"
                Case "search"
                    Dim prefs As XmlNode = If(header Is Nothing, Nothing, header.SelectSingleNode("*[local-name()='searchPreferences']/*[local-name()='pageSize']"))
                    result = store.Search(CType(Arg(op, "searchRecord", GetType(SearchRecord)), SearchRecord), If(prefs Is Nothing, 0, CInt(prefs.InnerText)), line)
                    name = "searchResult" : ns = CoreNs
                Case "searchMoreWithId"
                    result = store.SearchMore(CStr(Arg(op, "searchId")), CInt(Arg(op, "pageIndex")), line)
                    name = "searchResult" : ns = CoreNs
                Case Else
                    Log(action & " not supported")
                    Reply(c, 500, Fault("soapenv:Server", "The stand-in does not support the operation " & action & "."))
                    Return
            End Select
            Log(action & " " & line)

            Dim ms As New MemoryStream
            Using w As XmlWriter = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
                w.WriteStartElement("soapenv", "Envelope", SoapNs)
                w.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
                w.WriteStartElement("soapenv", "Body", SoapNs)
                w.WriteStartElement(action & "Response", MsgNs)
                Serializer(result.GetType(), name, ns).Serialize(w, result)
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
            End Using
            Reply(c, 200, ms.ToArray())
        End Sub

        ' Only the presence of a filled-in token passport is checked, not its signature.
        Private Function HasPassport(header As XmlNode) As Boolean
            If header Is Nothing Then Return False
            Dim tp As XmlNode = header.SelectSingleNode("*[local-name()='tokenPassport']")
            If tp Is Nothing Then Return False
            For Each part As String In {"account", "consumerKey", "token", "nonce", "timestamp", "signature"}
                Dim n As XmlNode = tp.SelectSingleNode("*[local-name()='" & part & "']")
                If n Is Nothing OrElse n.InnerText.Trim() = "" Then Return False
            Next
            Return True
        End Function

        ' A parameter of the operation: a proxy object read with XmlSerializer, or the text of a simple one.
        Private Function Arg(op As XmlElement, name As String, Optional type As Type = Nothing) As Object
            Dim n As XmlElement = Nothing
            For Each child As XmlNode In op.ChildNodes
                If child.NodeType = XmlNodeType.Element AndAlso child.LocalName = name Then n = CType(child, XmlElement) : Exit For
            Next
            If n Is Nothing Then Return Nothing
            If type Is Nothing Then Return n.InnerText
            ' The parameter goes to the serializer as text of its own, with the prefixes declared above it (xsi:type values
            ' use them); read through an XmlNodeReader, Mono's XmlSerializer does not know the CustomFieldRef subclasses.
            Dim copy As New XmlDocument
            Dim e As XmlElement = CType(copy.AppendChild(copy.ImportNode(n, True)), XmlElement)
            Dim up As XmlNode = n.ParentNode
            While up IsNot Nothing AndAlso up.NodeType = XmlNodeType.Element
                For Each a As XmlAttribute In up.Attributes
                    If a.Prefix = "xmlns" AndAlso Not e.HasAttribute(a.Name) Then e.SetAttributeNode(CType(copy.ImportNode(a, True), XmlAttribute))
                Next
                up = up.ParentNode
            End While
            Return Serializer(type, name, n.NamespaceURI).Deserialize(New StringReader(e.OuterXml))
        End Function

        Public Function Serializer(type As Type, name As String, ns As String) As XmlSerializer
            Dim key As String = type.FullName & "|" & name & "|" & ns
            If Not serializers.ContainsKey(key) Then serializers(key) = New XmlSerializer(type, New XmlRootAttribute(name) With {.Namespace = ns})
            Return serializers(key)
        End Function

        Private Function Fault(code As String, message As String) As Byte()
            Return Encoding.UTF8.GetBytes(String.Format("<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv=""{0}""><soapenv:Body><soapenv:Fault><faultcode>{1}</faultcode><faultstring>{2}</faultstring></soapenv:Fault></soapenv:Body></soapenv:Envelope>", SoapNs, code, Global.System.Security.SecurityElement.Escape(message)))
        End Function

        Private Sub Reply(c As HttpListenerContext, status As Integer, body As Byte(), Optional contentType As String = "text/xml; charset=utf-8")
            c.Response.StatusCode = status
            c.Response.ContentType = contentType
            c.Response.ContentLength64 = body.Length
            c.Response.OutputStream.Write(body, 0, body.Length)
            c.Response.Close()
        End Sub
    End Module
End Namespace
