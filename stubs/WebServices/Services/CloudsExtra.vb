' Stand-ins for the clouds that 006's cloud export (ExportToCloud_Cls) reaches through the program's own
' AllwayCloudSDK and CalneLinSharingSDK, and the WebDAV host its cloud logins browse:
' - api.allwaycloud.com: POST /v1/token (username, password) issues a token; POST /v1/files?name=... with
'   "Authorization: Bearer <token>" stores the body and answers {"id","name","size","link"}; a token it did
'   not issue answers 401 {"error":"invalid_token","message":...}.
' - api.hostr.co: POST /user (email, password) opens an account (409 when it exists); POST /file (Basic
'   credentials, multipart "file") stores the file and answers 201 {"id","name","href","size"}; wrong
'   credentials answer 401 {"error":{"code":401,"message":...}}, a missing file 400 in the same shape.
' - rghost.net: POST /files (multipart "file", no account) answers {"id","name","href","size"} or 400.
' - dav.box.com: passed on to the apache2 mod_dav server of stubs/WebDav/start.sh (WEBDAV_SERVER, whose
'   share is /dav/ like this host's), so the program's WebDAV login browses and uploads to a real server.
Namespace Services.CloudsExtra
    Public Class AllwayCloudService
        Implements IService

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"api.allwaycloud.com"}
            End Get
        End Property

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            If req.Method <> "POST" Then Return Nothing
            Select Case req.Path
                Case "/v1/token"
                    Dim user = req.Field("username"), pass = req.Field("password")
                    If String.IsNullOrEmpty(user) OrElse String.IsNullOrEmpty(pass) Then
                        Return StubResponse.Json(New JObject From {{"error", "invalid_request"}, {"message", "username and password are required"}}, 400)
                    End If
                    Return StubResponse.Json(New JObject From {{"access_token", Store.IssueToken("allwaycloud", user)}, {"token_type", "bearer"}})
                Case "/v1/files"
                    If Not Store.IsToken(req.Token()) Then
                        Return StubResponse.Json(New JObject From {{"error", "invalid_token"}, {"message", "The access token is missing or not valid."}}, 401)
                    End If
                    Dim name = req.Query("name")
                    If String.IsNullOrEmpty(name) Then
                        Return StubResponse.Json(New JObject From {{"error", "invalid_request"}, {"message", "name is required"}}, 400)
                    End If
                    Dim link = Store.Save("api.allwaycloud.com", name, req.Body)
                    Return StubResponse.Json(New JObject From {{"id", link.Split("/"c)(4)}, {"name", name}, {"size", req.Body.Length}, {"link", link}})
            End Select
            Return Nothing
        End Function
    End Class

    Public Class HostrService
        Implements IService

        Private Shared ReadOnly Accounts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"api.hostr.co", "hostr.co"}
            End Get
        End Property

        Private Shared Function Fail(code As Integer, message As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"error", New JObject From {{"code", code}, {"message", message}}}}, code)
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            If req.Host <> "api.hostr.co" OrElse req.Method <> "POST" Then Return Nothing
            Select Case req.Path
                Case "/user"
                    Dim email = req.Field("email"), pass = req.Field("password")
                    If String.IsNullOrEmpty(email) OrElse String.IsNullOrEmpty(pass) Then Return Fail(400, "email and password are required")
                    If Accounts.ContainsKey(email) Then Return Fail(409, "An account with this email exists")
                    Accounts(email) = pass
                    Return StubResponse.Json(New JObject From {{"email", email}}, 201)
                Case "/file"
                    Dim auth = req.Headers("Authorization")
                    Dim user As String = Nothing, pass As String = Nothing
                    If auth IsNot Nothing AndAlso auth.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase) Then
                        Dim pair = Encoding.UTF8.GetString(Convert.FromBase64String(auth.Substring(6).Trim()))
                        Dim c = pair.IndexOf(":"c)
                        If c > 0 Then user = pair.Substring(0, c) : pass = pair.Substring(c + 1)
                    End If
                    Dim known As String = Nothing
                    If user Is Nothing OrElse Not Accounts.TryGetValue(user, known) OrElse known <> pass Then Return Fail(401, "Invalid login details")
                    Dim file = req.Files.FirstOrDefault(Function(f) f.FieldName = "file")
                    If file Is Nothing Then Return Fail(400, "No file was sent")
                    Dim link = Store.Save("hostr.co", file.FileName, file.Data)
                    Return StubResponse.Json(New JObject From {{"id", link.Split("/"c)(4)}, {"name", file.FileName}, {"href", link}, {"size", file.Data.Length}}, 201)
            End Select
            Return Nothing
        End Function
    End Class

    Public Class RGHostService
        Implements IService

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"rghost.net"}
            End Get
        End Property

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            If req.Method <> "POST" OrElse req.Path <> "/files" Then Return Nothing
            Dim file = req.Files.FirstOrDefault(Function(f) f.FieldName = "file")
            If file Is Nothing Then
                Return StubResponse.Json(New JObject From {{"error", New JObject From {{"code", 400}, {"message", "No file was sent"}}}}, 400)
            End If
            Dim link = Store.Save("rghost.net", file.FileName, file.Data)
            Return StubResponse.Json(New JObject From {{"id", link.Split("/"c)(4)}, {"name", file.FileName}, {"href", link}, {"size", file.Data.Length}})
        End Function
    End Class

    Public Class BoxDavService
        Implements IService

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"dav.box.com"}
            End Get
        End Property

        ''' <summary>Sends the request on to WEBDAV_SERVER with its method, headers and body, and answers its reply.</summary>
        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim server = Environment.GetEnvironmentVariable("WEBDAV_SERVER")
            If String.IsNullOrEmpty(server) Then Return Nothing
            server = server.TrimEnd("/"c)
            Dim fwd = DirectCast(WebRequest.Create(server & req.Url.PathAndQuery), HttpWebRequest)
            fwd.Proxy = Nothing
            fwd.Method = req.Method
            fwd.AllowAutoRedirect = False
            For Each k As String In req.Headers.Keys
                Dim v = req.Headers(k)
                Select Case k.ToLowerInvariant()
                    Case "host", "content-length", "connection", "expect", "transfer-encoding", "proxy-connection", "keep-alive"
                    Case "content-type" : fwd.ContentType = v
                    Case "user-agent" : fwd.UserAgent = v
                    Case "accept" : fwd.Accept = v
                    Case "destination" : fwd.Headers(k) = v.Replace(req.Url.GetLeftPart(UriPartial.Authority), server)
                    Case Else
                        Try
                            fwd.Headers(k) = v
                        Catch ex As ArgumentException
                        End Try
                End Select
            Next
            If req.Body.Length > 0 OrElse req.Method = "PUT" Then
                fwd.ContentLength = req.Body.Length
                Using s = fwd.GetRequestStream()
                    s.Write(req.Body, 0, req.Body.Length)
                End Using
            End If
            Dim resp As HttpWebResponse
            Try
                resp = DirectCast(fwd.GetResponse(), HttpWebResponse)
            Catch ex As WebException When ex.Response IsNot Nothing
                resp = DirectCast(ex.Response, HttpWebResponse)
            End Try
            Using r = resp, s = r.GetResponseStream(), ms As New MemoryStream()
                s.CopyTo(ms)
                Dim answer As New StubResponse With {.Status = CInt(resp.StatusCode), .ContentType = If(resp.ContentType, "application/octet-stream"), .Body = ms.ToArray()}
                For Each k In {"Location", "DAV", "ETag", "Last-Modified", "WWW-Authenticate"}
                    Dim v = resp.Headers(k)
                    If v IsNot Nothing Then answer.Headers(k) = If(k = "Location", v.Replace(server, req.Url.GetLeftPart(UriPartial.Authority)), v)
                Next
                Return answer
            End Using
        End Function
    End Class
End Namespace
