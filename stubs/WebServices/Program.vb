' STAND-IN, NOT THE REAL SERVICES. This console program is the small working replacement for every web
' service the program's jobs call, since no machine here reaches the internet. It listens on 127.0.0.1 as an
' HTTP proxy: a plain http request arrives with its full URL; an https one arrives as CONNECT host:443, which
' it answers and then speaks TLS with a certificate made by openssl for every host its handlers serve, signed
' by a CA made beside it (trusted for Mono with `cert-sync --user ca.crt`, see start.sh). Each request goes to
' the handler (Services/*.vb, found by reflection) that names its host; handlers compute every answer from
' the request. Files that Store.Save kept are served back under /_files/ on any host.
' Usage: WebServices.exe --port N --data DIR
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading

Public Module Program
    Private ReadOnly Services As New Dictionary(Of String, IService)(StringComparer.OrdinalIgnoreCase)
    Private Certificate As X509Certificate2
    Private LogPath As String
    Private ReadOnly Gate As New Object

    Public Function Main(args As String()) As Integer
        Dim port = 18080
        For i = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
            If args(i) = "--data" Then Store.Root = IO.Path.GetFullPath(args(i + 1))
        Next
        IO.Directory.CreateDirectory(Store.Root)
        LogPath = IO.Path.Combine(Store.Root, "log.txt")
        For Each t In GetType(Program).Assembly.GetTypes()
            If GetType(IService).IsAssignableFrom(t) AndAlso Not t.IsInterface AndAlso Not t.IsAbstract Then
                Dim s = DirectCast(Activator.CreateInstance(t), IService)
                For Each h In s.Hosts
                    Services(h) = s
                Next
            End If
        Next
        Certificate = MakeCertificate(Services.Keys.OrderBy(Function(h) h).ToList())
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        ' A port whose earlier connections still wait to close is taken all the same.
        listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        listener.Start()
        Log("listening on 127.0.0.1:" & port & " for " & Services.Count & " hosts")
        Console.WriteLine("ready " & port)
        Do
            Dim client = listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Function

    Private Sub Log(line As String)
        SyncLock Gate
            IO.File.AppendAllText(LogPath, DateTime.Now.ToString("HH:mm:ss ") & line & Environment.NewLine)
        End SyncLock
    End Sub

    ''' <summary>One leaf certificate for all served hosts, signed by the CA in the data folder's parent (made once).</summary>
    Private Function MakeCertificate(hosts As List(Of String)) As X509Certificate2
        Dim caDir = IO.Path.GetDirectoryName(Store.Root.TrimEnd(IO.Path.DirectorySeparatorChar))
        Dim ca = IO.Path.Combine(caDir, "ca")
        Dim pfx = IO.Path.Combine(Store.Root, "server.pfx")
        Dim hostsFile = IO.Path.Combine(Store.Root, "hosts.txt")
        Dim want = String.Join(",", hosts)
        If Not IO.File.Exists(pfx) OrElse Not IO.File.Exists(hostsFile) OrElse IO.File.ReadAllText(hostsFile) <> want Then
            If Not IO.File.Exists(ca & ".crt") Then
                OpenSsl("req -x509 -newkey rsa:2048 -nodes -days 3650 -subj ""/CN=WebServices stand-in CA " & Guid.NewGuid().ToString("N") & """ -keyout """ & ca & ".key"" -out """ & ca & ".crt""")
            End If
            Dim leaf = IO.Path.Combine(Store.Root, "server")
            Dim ext = leaf & ".ext"
            IO.File.WriteAllText(ext, "subjectAltName=" & String.Join(",", hosts.Concat({"localhost"}).Select(Function(h) "DNS:" & h)) & ",IP:127.0.0.1" & vbLf &
                                      "basicConstraints=CA:FALSE" & vbLf & "keyUsage=digitalSignature,keyEncipherment" & vbLf & "extendedKeyUsage=serverAuth" & vbLf)
            OpenSsl("req -newkey rsa:2048 -nodes -subj ""/CN=stand-in"" -keyout """ & leaf & ".key"" -out """ & leaf & ".csr""")
            OpenSsl("x509 -req -in """ & leaf & ".csr"" -CA """ & ca & ".crt"" -CAkey """ & ca & ".key"" -CAcreateserial -days 825 -sha256 -extfile """ & ext & """ -out """ & leaf & ".crt""")
            OpenSsl("pkcs12 -export -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1 -passout pass:standin -inkey """ & leaf & ".key"" -in """ & leaf & ".crt"" -certfile """ & ca & ".crt"" -out """ & pfx & """")
            IO.File.WriteAllText(hostsFile, want)
        End If
        Return New X509Certificate2(pfx, "standin", X509KeyStorageFlags.Exportable)
    End Function

    Private Sub OpenSsl(arguments As String)
        Dim p = Process.Start(New ProcessStartInfo("openssl", arguments) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        p.StandardError.ReadToEnd()
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New Exception("openssl " & arguments & " failed")
    End Sub

    Private Sub Serve(client As TcpClient)
        Try
            Using client
                Dim stream As IO.Stream = client.GetStream()
                Dim head = ReadHead(stream)
                If head Is Nothing Then Return
                Dim first = head(0).Split(" "c)
                If first(0) = "CONNECT" Then
                    Dim host = first(1).Split(":"c)(0)
                    WriteAscii(stream, "HTTP/1.1 200 Connection established" & vbCrLf & vbCrLf)
                    Dim ssl As New SslStream(stream, False)
                    ssl.AuthenticateAsServer(Certificate, False, Security.Authentication.SslProtocols.Tls12 Or Security.Authentication.SslProtocols.Tls11 Or Security.Authentication.SslProtocols.Tls, False)
                    Do
                        Dim inner = ReadHead(ssl)
                        If inner Is Nothing Then Exit Do
                        If Not Answer(ssl, inner, "https", host) Then Exit Do
                    Loop
                    ssl.Dispose()
                Else
                    Do
                        If Not Answer(stream, head, "http", Nothing) Then Exit Do
                        head = ReadHead(stream)
                    Loop While head IsNot Nothing
                End If
            End Using
        Catch ex As Exception
            Log("connection error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>Reads one request's head lines, or Nothing at the end of the stream.</summary>
    Private Function ReadHead(stream As IO.Stream) As List(Of String)
        Dim lines As New List(Of String)
        Dim sb As New StringBuilder()
        Do
            Dim b = stream.ReadByte()
            If b < 0 Then Return Nothing
            If b = 10 Then
                Dim line = sb.ToString().TrimEnd(ChrW(13))
                sb.Clear()
                If line.Length = 0 Then
                    If lines.Count = 0 Then Continue Do
                    Return lines
                End If
                lines.Add(line)
            Else
                sb.Append(ChrW(b))
            End If
        Loop
    End Function

    Private Sub WriteAscii(stream As IO.Stream, text As String)
        Dim b = Encoding.ASCII.GetBytes(text)
        stream.Write(b, 0, b.Length)
        stream.Flush()
    End Sub

    ''' <summary>Reads the body of one request, hands it to its service and writes the answer. False closes the connection.</summary>
    Private Function Answer(stream As IO.Stream, head As List(Of String), scheme As String, tunnelHost As String) As Boolean
        Dim first = head(0).Split(" "c)
        Dim req As New StubRequest With {.Method = first(0).ToUpperInvariant()}
        For Each h In head.Skip(1)
            Dim c = h.IndexOf(":"c)
            If c > 0 Then req.Headers.Add(h.Substring(0, c).Trim(), h.Substring(c + 1).Trim())
        Next
        Dim target = first(1)
        If target.StartsWith("/") Then target = scheme & "://" & If(tunnelHost, req.Headers("Host")) & target
        req.Url = New Uri(target)
        If String.Equals(req.Headers("Expect"), "100-continue", StringComparison.OrdinalIgnoreCase) Then WriteAscii(stream, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
        req.Body = ReadBody(stream, req.Headers)
        ParseFields(req)

        Dim res As StubResponse = Nothing
        Try
            Dim data = If(req.Method = "GET", Store.Load(req.Path), Nothing)
            If data IsNot Nothing Then
                res = StubResponse.Bytes(data, MimeOf(req.Path))
            Else
                Dim service As IService = Nothing
                If Services.TryGetValue(req.Host, service) Then
                    SyncLock service
                        res = service.Handle(req)
                    End SyncLock
                End If
            End If
        Catch ex As Exception
            Log("handler error for " & req.Method & " " & req.Url.ToString() & ": " & ex.ToString())
            res = StubResponse.Text("stand-in handler error: " & ex.Message, status:=500)
        End Try
        If res Is Nothing Then
            res = StubResponse.Text("no stand-in for " & req.Method & " " & req.Url.ToString(), status:=404)
            Log("404 " & req.Method & " " & req.Url.ToString())
        Else
            Log(res.Status & " " & req.Method & " " & req.Url.ToString())
        End If
        Dim sb As New StringBuilder()
        sb.Append("HTTP/1.1 " & res.Status & " " & Reason(res.Status) & vbCrLf)
        sb.Append("Content-Type: " & res.ContentType & vbCrLf)
        sb.Append("Content-Length: " & res.Body.Length & vbCrLf)
        For Each k As String In res.Headers.Keys
            sb.Append(k & ": " & res.Headers(k) & vbCrLf)
        Next
        sb.Append("Connection: close" & vbCrLf & vbCrLf)
        WriteAscii(stream, sb.ToString())
        If req.Method <> "HEAD" Then stream.Write(res.Body, 0, res.Body.Length)
        stream.Flush()
        Return False
    End Function

    Private Function ReadBody(stream As IO.Stream, headers As NameValueCollection) As Byte()
        Dim ms As New IO.MemoryStream()
        If String.Equals(headers("Transfer-Encoding"), "chunked", StringComparison.OrdinalIgnoreCase) Then
            Do
                Dim sizeLine = ReadLine(stream)
                Dim size = Convert.ToInt32(sizeLine.Split(";"c)(0).Trim(), 16)
                If size = 0 Then
                    ReadLine(stream)
                    Exit Do
                End If
                Copy(stream, ms, size)
                ReadLine(stream)
            Loop
        ElseIf headers("Content-Length") IsNot Nothing Then
            Copy(stream, ms, CLng(headers("Content-Length")))
        End If
        Return ms.ToArray()
    End Function

    Private Function ReadLine(stream As IO.Stream) As String
        Dim sb As New StringBuilder()
        Do
            Dim b = stream.ReadByte()
            If b < 0 OrElse b = 10 Then Return sb.ToString().TrimEnd(ChrW(13))
            sb.Append(ChrW(b))
        Loop
    End Function

    Private Sub Copy(source As IO.Stream, target As IO.Stream, count As Long)
        Dim buf(65535) As Byte
        Do While count > 0
            Dim n = source.Read(buf, 0, CInt(Math.Min(buf.Length, count)))
            If n <= 0 Then Exit Do
            target.Write(buf, 0, n)
            count -= n
        Loop
    End Sub

    Private Sub ParseFields(req As StubRequest)
        req.Query = Web.HttpUtility.ParseQueryString(req.Url.Query)
        Dim type = If(req.Headers("Content-Type"), "")
        If type.StartsWith("application/x-www-form-urlencoded", StringComparison.OrdinalIgnoreCase) Then
            req.Form = Web.HttpUtility.ParseQueryString(req.BodyText)
        ElseIf type.StartsWith("multipart/", StringComparison.OrdinalIgnoreCase) Then
            Dim boundary = type.Split(";"c).Select(Function(p) p.Trim()).First(Function(p) p.StartsWith("boundary=", StringComparison.OrdinalIgnoreCase)).Substring(9).Trim(""""c)
            ParseMultipart(req, boundary)
        End If
    End Sub

    Private Sub ParseMultipart(req As StubRequest, boundary As String)
        ' Latin-1 keeps one char per byte, so positions in the text are positions in the body.
        Dim latin = Encoding.GetEncoding(28591)
        Dim text = latin.GetString(req.Body)
        Dim marker = "--" & boundary
        Dim pos = text.IndexOf(marker, StringComparison.Ordinal)
        Do While pos >= 0
            Dim start = pos + marker.Length
            If text.Length >= start + 2 AndAlso text.Substring(start, 2) = "--" Then Exit Do
            Dim nextPos = text.IndexOf(marker, start, StringComparison.Ordinal)
            If nextPos < 0 Then Exit Do
            Dim part = text.Substring(start, nextPos - start).TrimStart(ChrW(13), ChrW(10))
            Dim split = part.IndexOf(vbCrLf & vbCrLf, StringComparison.Ordinal)
            If split >= 0 Then
                Dim partHead = part.Substring(0, split)
                Dim content = part.Substring(split + 4)
                If content.EndsWith(vbCrLf) Then content = content.Substring(0, content.Length - 2)
                Dim disposition = partHead.Split({vbCrLf}, StringSplitOptions.None).FirstOrDefault(Function(l) l.StartsWith("Content-Disposition", StringComparison.OrdinalIgnoreCase))
                Dim contentType = partHead.Split({vbCrLf}, StringSplitOptions.None).FirstOrDefault(Function(l) l.StartsWith("Content-Type", StringComparison.OrdinalIgnoreCase))
                Dim name = Attr(disposition, "name")
                Dim fileName = Attr(disposition, "filename")
                If fileName IsNot Nothing Then
                    req.Files.Add(New StubFile With {.FieldName = name, .FileName = fileName, .ContentType = If(contentType Is Nothing, Nothing, contentType.Substring(contentType.IndexOf(":"c) + 1).Trim()), .Data = latin.GetBytes(content)})
                Else
                    req.Form.Add(name, Encoding.UTF8.GetString(latin.GetBytes(content)))
                End If
            End If
            pos = nextPos
        Loop
    End Sub

    Private Function Attr(disposition As String, key As String) As String
        If disposition Is Nothing Then Return Nothing
        For Each p In disposition.Split(";"c).Select(Function(x) x.Trim())
            If p.StartsWith(key & "=", StringComparison.OrdinalIgnoreCase) Then Return p.Substring(key.Length + 1).Trim(""""c)
        Next
        Return Nothing
    End Function

    Private Function MimeOf(path As String) As String
        Select Case IO.Path.GetExtension(path).ToLowerInvariant()
            Case ".png" : Return "image/png"
            Case ".jpg", ".jpeg" : Return "image/jpeg"
            Case ".gif" : Return "image/gif"
            Case ".html", ".htm" : Return "text/html; charset=utf-8"
            Case ".txt" : Return "text/plain; charset=utf-8"
            Case ".pdf" : Return "application/pdf"
            Case Else : Return "application/octet-stream"
        End Select
    End Function

    Private Function Reason(status As Integer) As String
        Select Case status
            Case 200 : Return "OK"
            Case 201 : Return "Created"
            Case 204 : Return "No Content"
            Case 301 : Return "Moved Permanently"
            Case 302 : Return "Found"
            Case 400 : Return "Bad Request"
            Case 401 : Return "Unauthorized"
            Case 403 : Return "Forbidden"
            Case 404 : Return "Not Found"
            Case 409 : Return "Conflict"
            Case Else : Return "Status"
        End Select
    End Function
End Module
