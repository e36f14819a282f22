' Stand-in for the vendor's SOAP licensing/update service (the BelrilinVerifier proxies in
' src/com/belrilin/www and src/com/bridafen/www) and for the address geocoder queried by
' LoadGoogleEarth (maps/geo). Replies are computed from the request and from updates.txt and
' places.txt beside the exe. Licence, registration and order operations always refuse.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Xml

''' <summary>
''' Listens over HTTP on the port given as the first argument (8765 by default) and hands each
''' accepted request to the thread pool. Handle then sends a POST that carries a SOAPAction header
''' to HandleSoap, a GET ending in /maps/geo to HandleGeo, and anything else to a plain-text 200. A
''' SOAP request must name an operation under the tempuri namespace whose element is the first child
''' of the Body, and replies and faults are built through BuildXml and sent by Reply. The data files
''' are read again on every request, and message appends are serialised through fileLock because
''' handlers run concurrently.
''' </summary>
Module StubServer

    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Const TempUri As String = "http://tempuri.org/"
    Const KmlNs As String = "http://earth.google.com/kml/2.0"
    Const Refusal As String = "Refused: licensing is not available on this server"

    Private ReadOnly fileLock As New Object
    Private ReadOnly Utf8 As New UTF8Encoding(False)

    Function Main(ByVal args() As String) As Integer
        Dim port As Integer = If(args.Length > 0, Integer.Parse(args(0), CultureInfo.InvariantCulture), 8765)
        Dim listener As HttpListener = Nothing
        ' Also 127.0.0.1 when the platform allows it; localhost alone otherwise.
        For Each hosts As String() In {New String() {"localhost", "127.0.0.1"}, New String() {"localhost"}}
            Try
                listener = New HttpListener
                For Each h As String In hosts
                    listener.Prefixes.Add("http://" & h & ":" & port & "/")
                Next
                listener.Start()
                Exit For
            Catch ex As Exception
                listener.Close()
                If hosts.Length = 1 Then Console.Error.WriteLine("cannot listen on port " & port & ": " & ex.Message) : Return 1
            End Try
        Next
        Console.WriteLine("listening on http://localhost:" & port & "/")
        Console.Out.Flush()

        ' Serves until the process is killed.
        Do
            Try
                ThreadPool.QueueUserWorkItem(AddressOf Handle, listener.GetContext())
            Catch ex As Exception
                Console.Error.WriteLine("accept failed: " & ex.Message)
            End Try
        Loop
    End Function

    Private Sub Handle(ByVal state As Object)
        Dim ctx As HttpListenerContext = state
        Try
            Dim req As HttpListenerRequest = ctx.Request
            Dim action As String = req.Headers("SOAPAction")
            If req.HttpMethod = "POST" AndAlso action IsNot Nothing Then
                HandleSoap(ctx, action.Trim().Trim(""""c))
            ElseIf req.HttpMethod = "GET" AndAlso req.RawUrl.Split("?"c)(0).TrimEnd("/"c).EndsWith("/maps/geo", StringComparison.OrdinalIgnoreCase) Then
                HandleGeo(ctx)
            Else
                Reply(ctx, 200, "text/plain; charset=utf-8", "BelbeVan stub server")
            End If
        Catch ex As Exception
            Console.Error.WriteLine("request failed: " & ex.Message)
            Try
                Reply(ctx, 500, "text/plain; charset=utf-8", "stub server error: " & ex.Message)
            Catch
            End Try
        End Try
        Try
            ctx.Response.Close()
        Catch
        End Try
    End Sub

    Private Sub Reply(ByVal ctx As HttpListenerContext, ByVal status As Integer, ByVal contentType As String, ByVal text As String)
        Dim data() As Byte = Utf8.GetBytes(text)
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = contentType
        ctx.Response.ContentLength64 = data.Length
        ctx.Response.OutputStream.Write(data, 0, data.Length)
    End Sub

    ' Writes the declaration, then what body writes; open elements are closed on Dispose.
    Private Function BuildXml(ByVal declaration As String, ByVal body As Action(Of XmlWriter)) As String
        Dim sb As New StringBuilder(declaration)
        Using w As XmlWriter = XmlWriter.Create(sb, New XmlWriterSettings With {.OmitXmlDeclaration = True})
            body(w)
        End Using
        Return sb.ToString()
    End Function

    ' ---- SOAP 1.1, document/literal wrapped ----

    Private Sub HandleSoap(ByVal ctx As HttpListenerContext, ByVal action As String)
        If Not action.StartsWith(TempUri, StringComparison.Ordinal) Then SoapReply(ctx, "Unknown SOAPAction: " & action, Nothing) : Return
        Dim op As String = action.Substring(TempUri.Length)

        Dim doc As New XmlDocument With {.XmlResolver = Nothing}
        Try
            Using reader As XmlReader = XmlReader.Create(ctx.Request.InputStream, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing})
                doc.Load(reader)
            End Using
        Catch ex As XmlException
            SoapReply(ctx, "Bad request: " & ex.Message, Nothing) : Return
        End Try
        Dim ns As New XmlNamespaceManager(doc.NameTable)
        ns.AddNamespace("s", SoapNs)
        Dim wrapper As XmlElement = doc.SelectSingleNode("/s:Envelope/s:Body/*[1]", ns)
        If wrapper Is Nothing OrElse wrapper.LocalName <> op OrElse wrapper.NamespaceURI <> TempUri Then
            SoapReply(ctx, "Body does not hold a " & op & " element in " & TempUri, Nothing) : Return
        End If
        ' Parameters by element name; a missing one (a Nothing argument) reads as "".
        Dim p As New Dictionary(Of String, String)
        For Each child As XmlNode In wrapper.ChildNodes
            If child.NodeType = XmlNodeType.Element Then p(child.LocalName) = child.InnerText
        Next
        Dim arg = Function(name As String) If(p.ContainsKey(name), p(name), "")

        Dim result As String
        Dim outParams As New Dictionary(Of String, String)
        Select Case op
            Case "Jaldetia_CheckUpdates"
                result = CheckUpdates(arg("strSoftware"), arg("strVersion"))
            Case "SendMessage"
                result = SaveMessage(arg("_email"), arg("_fullname"), arg("_subject"), arg("_body"), arg("_body1"), arg("_body2"))
            Case "VerPack", "Jaldetia_DeActivateSoftware", "Jaldetia_CanLicenseBeActivated"
                result = Refusal
            Case "Jaldetia_ActivateSoftware", "SendOrder"
                result = "false"
            Case "RegisterPackage"
                result = "false"
                ' CellValue goes back as sent; left out when it was not sent.
                If p.ContainsKey("CellValue") Then outParams("CellValue") = p("CellValue")
            Case Else
                SoapReply(ctx, "Unknown operation: " & op, Nothing) : Return
        End Select

        SoapReply(ctx, Nothing,
            Sub(w)
                w.WriteStartElement(op & "Response", TempUri)
                w.WriteElementString(op & "Result", TempUri, result)
                For Each kv As KeyValuePair(Of String, String) In outParams
                    w.WriteElementString(kv.Key, TempUri, kv.Value)
                Next
            End Sub)
    End Sub

    ' A fault (HTTP 500) when fault is set, otherwise a 200 with what body writes.
    Private Sub SoapReply(ByVal ctx As HttpListenerContext, ByVal fault As String, ByVal body As Action(Of XmlWriter))
        Dim text As String = BuildXml("<?xml version=""1.0"" encoding=""utf-8""?>",
            Sub(w)
                w.WriteStartElement("soap", "Envelope", SoapNs)
                w.WriteStartElement("soap", "Body", SoapNs)
                If fault Is Nothing Then body(w) : Return
                w.WriteStartElement("soap", "Fault", SoapNs)
                w.WriteElementString("faultcode", "soap:Client")
                w.WriteElementString("faultstring", fault)
            End Sub)
        Reply(ctx, If(fault Is Nothing, 200, 500), "text/xml; charset=utf-8", text)
    End Sub

    ' ---- Operations ----

    ' Rows of a "|"-separated file beside the exe; blank lines and "#" comments are skipped.
    Private Function ReadRows(ByVal fileName As String) As List(Of String())
        Dim rows As New List(Of String())
        For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, fileName))
            If line.Trim() <> "" AndAlso Not line.TrimStart().StartsWith("#") Then rows.Add(line.Split("|"c))
        Next
        Return rows
    End Function

    Private Function CheckUpdates(ByVal software As String, ByVal version As String) As String
        For Each row As String() In ReadRows("updates.txt")
            If row.Length < 3 OrElse Not row(0).Trim().Equals(software.Trim(), StringComparison.OrdinalIgnoreCase) Then Continue For
            If CompareVersions(row(1), version) > 0 Then Return "OK|" & row(1).Trim() & "|" & row(2).Trim()
            Return "NA"
        Next
        Return "Unknown software: " & software
    End Function

    ' Part by part as numbers ("2.10" > "2.9"); a missing or non-numeric part counts as 0.
    Private Function CompareVersions(ByVal a As String, ByVal b As String) As Integer
        Dim pa() As String = a.Trim().Split("."c), pb() As String = b.Trim().Split("."c)
        For i As Integer = 0 To Math.Max(pa.Length, pb.Length) - 1
            Dim c As Integer = VersionPart(pa, i).CompareTo(VersionPart(pb, i))
            If c <> 0 Then Return c
        Next
        Return 0
    End Function

    Private Function VersionPart(ByVal parts() As String, ByVal i As Integer) As Long
        If i >= parts.Length Then Return 0
        Dim n As Long = 0
        Long.TryParse(New String(parts(i).Trim().TakeWhile(AddressOf Char.IsDigit).ToArray()), NumberStyles.None, CultureInfo.InvariantCulture, n)
        Return n
    End Function

    ' One line per message in messages.txt: UTC time|email|fullname|subject|body|body1|body2.
    ' "%", "|", CR and LF inside fields are percent-encoded (Uri.UnescapeDataString reverses it).
    Private Function SaveMessage(ByVal ParamArray fields() As String) As String
        Dim line As String = DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ssZ", CultureInfo.InvariantCulture)
        For Each f As String In fields
            line &= "|" & f.Replace("%", "%25").Replace("|", "%7C").Replace(vbCr, "%0D").Replace(vbLf, "%0A")
        Next
        SyncLock fileLock
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "messages.txt"), line & vbLf, Utf8)
        End SyncLock
        Return "Message received: " & fields(2)
    End Function

    ' ---- Geocoder: GET .../maps/geo?q='<address>'&output=xml&key=...; status 200 or 602 ----

    Private Sub HandleGeo(ByVal ctx As HttpListenerContext)
        Dim address As String = ""
        Dim raw As String = ctx.Request.RawUrl
        For Each pair As String In raw.Substring(raw.IndexOf("?"c) + 1).Split("&"c)
            If pair.StartsWith("q=", StringComparison.OrdinalIgnoreCase) Then
                address = Uri.UnescapeDataString(pair.Substring(2).Replace("+", " ")).Trim()
                If address.StartsWith("'") Then address = address.Substring(1)
                If address.EndsWith("'") Then address = address.Substring(0, address.Length - 1)
                address = address.Trim()
            End If
        Next

        Dim found As String() = ReadRows("places.txt").FirstOrDefault(Function(r) r.Length >= 3 AndAlso r(0).Trim().Equals(address, StringComparison.OrdinalIgnoreCase))
        Dim text As String = BuildXml("<?xml version=""1.0"" encoding=""UTF-8""?>",
            Sub(w)
                w.WriteStartElement("kml", KmlNs)
                w.WriteStartElement("Response", KmlNs)
                w.WriteElementString("name", KmlNs, address)
                w.WriteStartElement("Status", KmlNs)
                w.WriteElementString("code", KmlNs, If(found Is Nothing, "602", "200"))
                w.WriteEndElement()
                If found Is Nothing Then Return
                Dim lon As Double = Double.Parse(found(1), NumberStyles.Float, CultureInfo.InvariantCulture)
                Dim lat As Double = Double.Parse(found(2), NumberStyles.Float, CultureInfo.InvariantCulture)
                w.WriteStartElement("Placemark", KmlNs)
                w.WriteElementString("address", KmlNs, found(0).Trim())
                w.WriteStartElement("Point", KmlNs)
                w.WriteElementString("coordinates", KmlNs, lon.ToString(CultureInfo.InvariantCulture) & "," & lat.ToString(CultureInfo.InvariantCulture) & ",0")
            End Sub)
        Reply(ctx, 200, "text/xml; charset=UTF-8", text)
    End Sub

End Module
