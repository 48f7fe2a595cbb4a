' Stand-in for the Yandex disk that 015_CynoRel calls: oauth.yandex.ru (a code from /authorize, exchanged for a
' token at /token) and cloud-api.yandex.net/v1/disk (resources: metadata and listing, folders, copy, move,
' delete, publish, upload and download links). Each token has its own disk tree; an upload link takes the
' bytes with PUT on the uploader host, a download link serves them back from the downloader host.
Namespace Services.Yandex
    Public Class YandexService
        Implements IService

        Private Class Node
            Public IsDir As Boolean
            Public Data As Byte() = {}
            Public Created As String = DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ss+00:00")
            Public PublicKey As String
        End Class

        ' token -> (path "/a/b" -> node)
        Private Shared ReadOnly Disks As New Dictionary(Of String, SortedDictionary(Of String, Node))
        ' code -> client id
        Private Shared ReadOnly Codes As New Dictionary(Of String, String)
        ' upload id -> (token, path); download id -> bytes
        Private Shared ReadOnly Uploads As New Dictionary(Of String, Tuple(Of String, String))
        Private Shared ReadOnly Downloads As New Dictionary(Of String, Byte())

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"oauth.yandex.ru", "cloud-api.yandex.net", "uploader1d.dst.yandex.net", "downloader.disk.yandex.ru"}
            End Get
        End Property

        Private Shared Function Fail(status As Integer, errorName As String, description As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"message", description}, {"description", description}, {"error", errorName}}, status)
        End Function

        Private Shared Function Norm(p As String) As String
            If p Is Nothing Then Return Nothing
            Dim c = p.IndexOf(":"c)
            If c >= 0 AndAlso (p.StartsWith("disk:") OrElse p.StartsWith("app:")) Then p = p.Substring(c + 1)
            p = "/" & p.Replace("\"c, "/"c).Trim("/"c)
            Return p
        End Function

        Private Shared Function Parent(p As String) As String
            Dim i = p.LastIndexOf("/"c)
            Return If(i <= 0, "/", p.Substring(0, i))
        End Function

        Private Shared Function Flag(v As String) As Boolean
            Return String.Equals(v, "true", StringComparison.OrdinalIgnoreCase)
        End Function

        Private Shared Function Meta(disk As SortedDictionary(Of String, Node), p As String, req As StubRequest) As JObject
            Dim n = disk(p)
            Dim o As New JObject From {{"name", If(p = "/", "disk", p.Substring(p.LastIndexOf("/"c) + 1))}, {"path", "disk:" & p},
                                       {"type", If(n.IsDir, "dir", "file")}, {"created", n.Created}, {"modified", n.Created}}
            If Not n.IsDir Then
                o("size") = n.Data.Length
                o("mime_type") = MimeOf(p)
                o("media_type") = MediaOf(p)
                Using md5 = Security.Cryptography.MD5.Create()
                    o("md5") = BitConverter.ToString(md5.ComputeHash(n.Data)).Replace("-", "").ToLowerInvariant()
                End Using
            End If
            If n.PublicKey IsNot Nothing Then
                o("public_key") = n.PublicKey
                o("public_url") = "https://yadi.sk/d/" & n.PublicKey
            End If
            If n.IsDir AndAlso req IsNot Nothing Then
                Dim limit = If(req.Query("limit") Is Nothing, 20, CInt(req.Query("limit")))
                Dim offset = If(req.Query("offset") Is Nothing, 0, CInt(req.Query("offset")))
                Dim children = Sorted(disk.Keys.Where(Function(k) k <> p AndAlso Parent(k) = p), disk, req.Query("sort"))
                o("_embedded") = New JObject From {{"path", "disk:" & p}, {"sort", If(req.Query("sort"), "")}, {"limit", limit}, {"offset", offset}, {"total", children.Count},
                                                   {"items", New JArray(children.Skip(offset).Take(limit).Select(Function(k) Meta(disk, k, Nothing)))}}
            End If
            Return o
        End Function

        Private Shared Function Sorted(keys As IEnumerable(Of String), disk As SortedDictionary(Of String, Node), sort As String) As List(Of String)
            Dim desc = sort IsNot Nothing AndAlso sort.StartsWith("-")
            Dim key = If(sort, "name").TrimStart("-"c)
            Dim list = keys.ToList()
            Select Case key
                Case "size" : list = list.OrderBy(Function(k) disk(k).Data.Length).ThenBy(Function(k) k, StringComparer.Ordinal).ToList()
                Case "created", "modified" : list = list.OrderBy(Function(k) disk(k).Created).ThenBy(Function(k) k, StringComparer.Ordinal).ToList()
                Case "path" : list = list.OrderBy(Function(k) k, StringComparer.Ordinal).ToList()
                Case Else : list = list.OrderBy(Function(k) k.Substring(k.LastIndexOf("/"c) + 1), StringComparer.Ordinal).ToList()
            End Select
            If desc Then list.Reverse()
            Return list
        End Function

        Private Shared Function MimeOf(p As String) As String
            Select Case IO.Path.GetExtension(p).ToLowerInvariant()
                Case ".txt" : Return "text/plain"
                Case ".png" : Return "image/png"
                Case ".jpg", ".jpeg" : Return "image/jpeg"
                Case ".zip" : Return "application/zip"
                Case Else : Return "application/octet-stream"
            End Select
        End Function

        Private Shared Function MediaOf(p As String) As String
            Select Case IO.Path.GetExtension(p).ToLowerInvariant()
                Case ".txt" : Return "text"
                Case ".png", ".jpg", ".jpeg", ".gif", ".bmp" : Return "image"
                Case ".mp4", ".avi", ".mkv" : Return "video"
                Case ".zip", ".rar", ".7z" : Return "compressed"
                Case Else : Return "unknown"
            End Select
        End Function

        Private Shared Function Link(href As String, Optional method As String = "GET") As JObject
            Return New JObject From {{"href", href}, {"method", method}, {"templated", False}}
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Select Case req.Host
                Case "oauth.yandex.ru" : Return OAuth(req)
                Case "uploader1d.dst.yandex.net"
                    Dim up As Tuple(Of String, String) = Nothing
                    If req.Method <> "PUT" OrElse Not Uploads.TryGetValue(req.Path.Replace("/upload-target/", ""), up) Then Return Nothing
                    Uploads.Remove(req.Path.Replace("/upload-target/", ""))
                    Dim disk = Disks(up.Item1)
                    If Not disk.ContainsKey(Parent(up.Item2)) Then Return StubResponse.Status_(409, "Conflict")
                    disk(up.Item2) = New Node With {.Data = req.Body}
                    Return StubResponse.Status_(201, "Created")
                Case "downloader.disk.yandex.ru"
                    Dim data As Byte() = Nothing
                    If Not Downloads.TryGetValue(req.Path.Replace("/disk/", ""), data) Then Return Nothing
                    Return StubResponse.Bytes(data)
            End Select

            Dim token = req.Token()
            If Not Store.IsToken(token) OrElse Not token.StartsWith("yandex-") Then Return Fail(401, "UnauthorizedError", "Unauthorized")
            If Not Disks.ContainsKey(token) Then Disks(token) = New SortedDictionary(Of String, Node)(StringComparer.Ordinal) From {{"/", New Node With {.IsDir = True}}}
            Dim d = Disks(token)
            Dim api = "https://cloud-api.yandex.net/v1/disk"
            Dim path = Norm(req.Query("path"))
            Dim from = Norm(req.Query("from"))

            Select Case req.Method & " " & req.Path.TrimEnd("/"c)
                Case "GET /v1/disk"
                    Dim used = d.Values.Sum(Function(n) CLng(n.Data.Length))
                    Return StubResponse.Json(New JObject From {{"total_space", 10737418240L}, {"used_space", used}, {"trash_size", 0}, {"user", New JObject From {{"login", Store.TokenUser(token)}}}})
                Case "GET /v1/disk/resources"
                    If path Is Nothing OrElse Not d.ContainsKey(path) Then Return Fail(404, "DiskNotFoundError", "Resource not found.")
                    Return StubResponse.Json(Meta(d, path, req))
                Case "PUT /v1/disk/resources"
                    If path Is Nothing Then Return Fail(400, "FieldValidationError", "Error validating field ""path"": This field is required.")
                    If d.ContainsKey(path) Then Return Fail(409, "DiskPathPointsToExistentDirectoryError", "Specified path """ & path & """ points to existent directory.")
                    If Not d.ContainsKey(Parent(path)) Then Return Fail(409, "DiskPathDoesntExistsError", "Specified path """ & path & """ doesn't exists.")
                    d(path) = New Node With {.IsDir = True}
                    Return StubResponse.Json(Link(api & "/resources?path=" & Uri.EscapeDataString("disk:" & path)), 201)
                Case "DELETE /v1/disk/resources"
                    If path Is Nothing OrElse path = "/" OrElse Not d.ContainsKey(path) Then Return Fail(404, "DiskNotFoundError", "Resource not found.")
                    For Each k In d.Keys.Where(Function(x) x = path OrElse x.StartsWith(path & "/")).ToList()
                        d.Remove(k)
                    Next
                    Return New StubResponse With {.Status = 204}
                Case "GET /v1/disk/resources/files"
                    Dim limit = If(req.Query("limit") Is Nothing, 20, CInt(req.Query("limit")))
                    Dim offset = If(String.IsNullOrEmpty(req.Query("offset")), 0, CInt(req.Query("offset")))
                    Dim media = If(req.Query("media_type"), "").Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                    Dim files = Sorted(d.Keys.Where(Function(k) Not d(k).IsDir AndAlso (media.Length = 0 OrElse media.Contains(MediaOf(k)))), d, req.Query("sort"))
                    Return StubResponse.Json(New JObject From {{"limit", limit}, {"offset", offset}, {"items", New JArray(files.Skip(offset).Take(limit).Select(Function(k) Meta(d, k, Nothing)))}})
                Case "POST /v1/disk/resources/move", "POST /v1/disk/resources/copy"
                    If from Is Nothing OrElse Not d.ContainsKey(from) Then Return Fail(404, "DiskNotFoundError", "Resource not found.")
                    If path Is Nothing Then Return Fail(400, "FieldValidationError", "Error validating field ""path"": This field is required.")
                    If d.ContainsKey(path) AndAlso Not Flag(req.Query("overwrite")) Then Return Fail(409, "DiskResourceAlreadyExistsError", "Resource """ & path & """ already exists.")
                    If Not d.ContainsKey(Parent(path)) Then Return Fail(409, "DiskPathDoesntExistsError", "Specified path """ & path & """ doesn't exists.")
                    Dim isMove = req.Path.EndsWith("move")
                    For Each k In d.Keys.Where(Function(x) x = from OrElse x.StartsWith(from & "/")).ToList()
                        Dim n = d(k)
                        d(path & k.Substring(from.Length)) = New Node With {.IsDir = n.IsDir, .Data = n.Data, .Created = n.Created}
                        If isMove Then d.Remove(k)
                    Next
                    Return StubResponse.Json(Link(api & "/resources?path=" & Uri.EscapeDataString("disk:" & path)), 201)
                Case "PUT /v1/disk/resources/publish"
                    If path Is Nothing OrElse Not d.ContainsKey(path) Then Return Fail(404, "DiskNotFoundError", "Resource not found.")
                    If d(path).PublicKey Is Nothing Then d(path).PublicKey = Store.NewId()
                    Return StubResponse.Json(Link(api & "/resources?path=" & Uri.EscapeDataString("disk:" & path)))
                Case "GET /v1/disk/resources/upload"
                    If path Is Nothing Then Return Fail(400, "FieldValidationError", "Error validating field ""path"": This field is required.")
                    If d.ContainsKey(path) AndAlso Not Flag(req.Query("overwrite")) Then Return Fail(409, "DiskResourceAlreadyExistsError", "Resource """ & path & """ already exists.")
                    If Not d.ContainsKey(Parent(path)) Then Return Fail(409, "DiskPathDoesntExistsError", "Specified path """ & path & """ doesn't exists.")
                    Dim id = Store.NewId()
                    Uploads(id) = Tuple.Create(token, path)
                    Dim o = Link("https://uploader1d.dst.yandex.net/upload-target/" & id, "PUT")
                    o("operation_id") = id
                    Return StubResponse.Json(o)
                Case "GET /v1/disk/resources/download"
                    If path Is Nothing OrElse Not d.ContainsKey(path) OrElse d(path).IsDir Then Return Fail(404, "DiskNotFoundError", "Resource not found.")
                    Dim id = Store.NewId()
                    Downloads(id) = d(path).Data
                    Return StubResponse.Json(Link("https://downloader.disk.yandex.ru/disk/" & id))
            End Select
            If req.Method = "GET" AndAlso req.Path.StartsWith("/v1/disk/operations/") Then Return StubResponse.Json(New JObject From {{"status", "success"}})
            Return Nothing
        End Function

        ''' <summary>/authorize answers a code on the verification page; /token exchanges it once for a token.</summary>
        Private Function OAuth(req As StubRequest) As StubResponse
            Select Case req.Path.TrimEnd("/"c)
                Case "/authorize"
                    If req.Field("response_type") <> "code" OrElse String.IsNullOrEmpty(req.Field("client_id")) Then Return StubResponse.Json(New JObject From {{"error", "invalid_request"}, {"error_description", "Invalid request"}}, 400)
                    Dim code = (1000000 + New Random().Next(8999999)).ToString()
                    Codes(code) = req.Field("client_id")
                    Return StubResponse.Redirect("https://oauth.yandex.ru/verification_code?code=" & code, 302)
                Case "/verification_code"
                    Return StubResponse.Text("Your code: " & req.Field("code"))
                Case "/token"
                    If req.Method <> "POST" Then Return Nothing
                    If req.Field("grant_type") <> "authorization_code" Then Return StubResponse.Json(New JObject From {{"error", "unsupported_grant_type"}, {"error_description", "Unsupported grant_type"}}, 400)
                    Dim client As String = Nothing
                    Dim code = req.Field("code")
                    If code Is Nothing OrElse Not Codes.TryGetValue(code, client) Then Return StubResponse.Json(New JObject From {{"error", "invalid_grant"}, {"error_description", "Code has expired"}}, 400)
                    If client <> req.Field("client_id") Then Return StubResponse.Json(New JObject From {{"error", "invalid_client"}, {"error_description", "Client not found"}}, 400)
                    Codes.Remove(code)
                    Return StubResponse.Json(New JObject From {{"token_type", "bearer"}, {"access_token", Store.IssueToken("yandex", If(req.Field("device_name"), "user"))},
                                                               {"expires_in", 31536000}, {"refresh_token", Store.IssueToken("yandexrefresh")}})
            End Select
            Return Nothing
        End Function
    End Class
End Namespace
