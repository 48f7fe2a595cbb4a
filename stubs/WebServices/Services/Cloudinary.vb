' Stand-in for the Cloudinary Admin and Upload APIs (api.cloudinary.com/v1_1/<cloud>/...) and its delivery
' host (res.cloudinary.com). An account is created by the first call that names a cloud with basic
' authentication (api_key:api_secret); later calls must give the same pair, and signed calls (upload,
' generate_archive) must carry the signature made with that secret. Resources live in memory per cloud,
' their bytes in Store; delete keeps a backup that restore brings back.
Imports System.Security.Cryptography

Namespace Services.Cloudinary
    Public Class CloudinaryService
        Implements IService

        Private Class Resource
            Public PublicId As String
            Public ResourceType As String
            Public Type As String = "upload"
            Public Format As String
            Public Version As Long
            Public CreatedAt As String
            Public Bytes As Long
            Public Width As Integer
            Public Height As Integer
            Public Tags As New List(Of String)
            Public AccessMode As String = "public"
            Public OriginalFilename As String
            Public Link As String
            Public Deleted As Boolean
        End Class

        Private Class Account
            Public Key As String
            Public Secret As String
            Public Requests As Integer
            Public Resources As New List(Of Resource)
        End Class

        Private Shared ReadOnly Accounts As New Dictionary(Of String, Account)(StringComparer.OrdinalIgnoreCase)
        Private Shared VersionCounter As Long = 1700000000

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"api.cloudinary.com", "res.cloudinary.com"}
            End Get
        End Property

        Private Shared Function Fail(status As Integer, message As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"error", New JObject From {{"message", message}}}}, status)
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim seg = req.Path.Trim("/"c).Split("/"c)
            If req.Host = "res.cloudinary.com" Then Return Deliver(req, seg)
            If seg.Length < 3 OrElse seg(0) <> "v1_1" Then Return Nothing
            Dim cloud = seg(1)
            Dim rest = seg.Skip(2).ToArray()

            ' Basic authentication: creates the account on first use, then must match it.
            Dim acc As Account = Nothing
            Accounts.TryGetValue(cloud, acc)
            Dim auth = req.Headers("Authorization")
            If auth IsNot Nothing AndAlso auth.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase) Then
                Dim pair = Encoding.UTF8.GetString(Convert.FromBase64String(auth.Substring(6).Trim()))
                Dim c = pair.IndexOf(":"c)
                Dim key = If(c < 0, pair, pair.Substring(0, c))
                Dim secret = If(c < 0, "", pair.Substring(c + 1))
                If acc Is Nothing AndAlso key.Length > 0 AndAlso secret.Length > 0 Then
                    acc = New Account With {.Key = key, .Secret = secret}
                    Accounts(cloud) = acc
                End If
                If acc Is Nothing OrElse acc.Key <> key OrElse acc.Secret <> secret Then Return Fail(401, "Invalid api_key or api_secret for cloud " & cloud)
            ElseIf Not IsSigned(rest) Then
                Return Fail(401, "Missing authentication")
            End If
            If IsSigned(rest) Then
                If acc Is Nothing OrElse req.Form("api_key") <> acc.Key Then Return Fail(401, "Unknown api_key " & req.Form("api_key"))
                Dim expected = Sign(req.Form, acc.Secret)
                If Not String.Equals(req.Form("signature"), expected, StringComparison.OrdinalIgnoreCase) Then Return Fail(401, "Invalid Signature " & req.Form("signature") & ".")
            End If
            acc.Requests += 1

            Dim live = acc.Resources.Where(Function(r) Not r.Deleted).ToList()
            Select Case True
                Case rest.Length = 1 AndAlso rest(0) = "ping" AndAlso req.Method = "GET"
                    Return StubResponse.Json(New JObject From {{"status", "ok"}})
                Case rest.Length = 1 AndAlso rest(0) = "usage" AndAlso req.Method = "GET"
                    Return StubResponse.Json(New JObject From {
                        {"plan", "Free"}, {"last_updated", DateTime.UtcNow.ToString("yyyy-MM-dd")},
                        {"requests", acc.Requests}, {"resources", live.Count}, {"derived_resources", 0},
                        {"objects", New JObject From {{"usage", live.Count}}},
                        {"storage", New JObject From {{"usage", live.Sum(Function(r) r.Bytes)}}}})
                Case rest.Length = 1 AndAlso rest(0) = "resources" AndAlso req.Method = "GET"
                    Return StubResponse.Json(New JObject From {{"resource_types", New JArray(live.Select(Function(r) r.ResourceType).Distinct().OrderBy(Function(t) t).ToArray())}})
                Case rest.Length = 2 AndAlso rest(0) = "resources" AndAlso rest(1) = "search" AndAlso req.Method = "GET"
                    Return Search(req, live)
                Case rest.Length >= 1 AndAlso rest(0) = "folders" AndAlso req.Method = "GET"
                    Return Folders(live, String.Join("/", rest.Skip(1)))
                Case rest.Length = 2 AndAlso rest(0) = "tags" AndAlso req.Method = "GET"
                    Dim prefix = If(req.Query("prefix"), "")
                    Dim tags = live.Where(Function(r) r.ResourceType = rest(1)).SelectMany(Function(r) r.Tags).Distinct().Where(Function(t) t.StartsWith(prefix)).OrderBy(Function(t) t).ToList()
                    Return StubResponse.Json(New JObject From {{"tags", New JArray(tags.ToArray())}})
                Case rest.Length = 2 AndAlso rest(1) = "upload" AndAlso req.Method = "POST"
                    Return Upload(req, acc, cloud, rest(0))
                Case rest.Length = 2 AndAlso rest(1) = "generate_archive" AndAlso req.Method = "POST"
                    Return Archive(req, live, rest(0))
                Case rest.Length >= 2 AndAlso rest(0) = "resources"
                    Return Resources(req, acc, live, rest.Skip(1).ToArray())
            End Select
            Return Nothing
        End Function

        Private Shared Function IsSigned(rest As String()) As Boolean
            Return rest.Length = 2 AndAlso (rest(1) = "upload" OrElse rest(1) = "generate_archive")
        End Function

        ''' <summary>The service's signature rule: sorted non-empty parameters, arrays joined by commas, secret appended, SHA-1.</summary>
        Private Shared Function Sign(form As NameValueCollection, secret As String) As String
            Dim skip = {"file", "api_key", "resource_type", "cloud_name", "signature"}
            Dim pairs As New SortedDictionary(Of String, String)(StringComparer.Ordinal)
            For Each k As String In form.Keys
                Dim name = If(k.EndsWith("[]"), k.Substring(0, k.Length - 2), k)
                If skip.Contains(name) OrElse String.IsNullOrEmpty(form(k)) Then Continue For
                pairs(name) = String.Join(",", form.GetValues(k))
            Next
            Using sha = SHA1.Create()
                Dim text = String.Join("&", pairs.Select(Function(p) p.Key & "=" & p.Value)) & secret
                Return String.Concat(sha.ComputeHash(Encoding.UTF8.GetBytes(text)).Select(Function(b) b.ToString("x2")))
            End Using
        End Function

        Private Shared Function Url(r As Resource, cloud As String) As String
            Return "https://res.cloudinary.com/" & cloud & "/" & r.ResourceType & "/" & r.Type & "/v" & r.Version & "/" & r.PublicId & If(String.IsNullOrEmpty(r.Format), "", "." & r.Format)
        End Function

        Private Shared Function ToJson(r As Resource, Optional withTags As Boolean = True) As JObject
            Dim cloud = Accounts.First(Function(a) a.Value.Resources.Contains(r)).Key
            Dim link = Url(r, cloud)
            Dim o As New JObject From {
                {"public_id", r.PublicId}, {"format", r.Format}, {"version", r.Version}, {"resource_type", r.ResourceType},
                {"type", r.Type}, {"created_at", r.CreatedAt}, {"bytes", r.Bytes}, {"width", r.Width}, {"height", r.Height},
                {"access_mode", r.AccessMode}, {"url", link.Replace("https://", "http://")}, {"secure_url", link},
                {"original_filename", r.OriginalFilename}}
            If withTags Then o("tags") = New JArray(r.Tags.ToArray())
            Return o
        End Function

        ''' <summary>A page of resources; the cursor is the offset of the next page.</summary>
        Private Shared Function Page(req As StubRequest, list As IEnumerable(Of Resource)) As StubResponse
            Dim ordered = If(req.Query("direction") = "desc", list.OrderByDescending(Function(r) r.Version), list.OrderBy(Function(r) r.Version)).ToList()
            Dim start = If(req.Query("next_cursor") Is Nothing, 0, CInt(req.Query("next_cursor")))
            Dim max = If(req.Query("max_results") Is Nothing, 10, CInt(req.Query("max_results")))
            If max > 500 Then Return Fail(400, "max_results should be at most 500")
            Dim take = ordered.Skip(start).Take(max).ToList()
            Dim o As New JObject From {{"resources", New JArray(take.Select(Function(r) ToJson(r, req.Query("tags") = "true")).ToArray())}}
            If start + take.Count < ordered.Count Then o("next_cursor") = (start + take.Count).ToString()
            Return StubResponse.Json(o)
        End Function

        Private Shared Function Resources(req As StubRequest, acc As Account, live As List(Of Resource), p As String()) As StubResponse
            Dim rt = p(0)
            Dim ofType = live.Where(Function(r) r.ResourceType = rt)
            Dim ids = If(req.Query.GetValues("public_ids[]"), If(req.Form.GetValues("public_ids[]"), New String() {}))
            If p.Length >= 3 AndAlso p(1) = "tags" AndAlso req.Method = "GET" Then
                Dim tag = String.Join("/", p.Skip(2))
                Return Page(req, ofType.Where(Function(r) r.Tags.Contains(tag) AndAlso (req.Query("type") Is Nothing OrElse r.Type = req.Query("type"))))
            End If
            If p.Length >= 3 AndAlso p(1) = "tags" AndAlso req.Method = "DELETE" Then
                Dim tag = String.Join("/", p.Skip(2))
                Return Delete(ofType.Where(Function(r) r.Tags.Contains(tag)).Select(Function(r) r.PublicId).ToArray(), ofType)
            End If
            If p.Length = 1 AndAlso req.Method = "GET" Then Return Page(req, ofType)
            Dim type = p(1)
            Dim typed = ofType.Where(Function(r) r.Type = type)
            If p.Length = 2 AndAlso req.Method = "GET" Then
                If ids.Length > 0 Then Return StubResponse.Json(New JObject From {{"resources", New JArray(typed.Where(Function(r) ids.Contains(r.PublicId)).Select(Function(r) ToJson(r, req.Query("tags") = "true")).ToArray())}})
                Return Page(req, typed)
            End If
            If p.Length = 2 AndAlso req.Method = "DELETE" Then
                If ids.Length = 0 Then Return Fail(400, "Missing required parameter - public_ids")
                Return Delete(ids, typed)
            End If
            If p.Length = 3 AndAlso p(2) = "restore" AndAlso req.Method = "POST" Then
                If ids.Length = 0 Then Return Fail(400, "Missing required parameter - public_ids")
                Dim o As New JObject()
                For Each id In ids
                    Dim r = acc.Resources.FirstOrDefault(Function(x) x.PublicId = id AndAlso x.ResourceType = rt AndAlso x.Type = type)
                    If r Is Nothing OrElse Not r.Deleted Then
                        o(id) = New JObject From {{"error", "no_backup"}}
                    Else
                        r.Deleted = False
                        o(id) = ToJson(r)
                    End If
                Next
                Return StubResponse.Json(o)
            End If
            If p.Length = 3 AndAlso p(2) = "update_access_mode" AndAlso req.Method = "POST" Then
                Dim mode = req.Form("access_mode")
                If mode <> "public" AndAlso mode <> "authenticated" Then Return Fail(400, "Invalid access_mode " & mode)
                Dim tag = req.Form("tag")
                If ids.Length = 0 AndAlso tag Is Nothing Then Return Fail(400, "Missing required parameter - public_ids or tag")
                Dim picked = If(tag Is Nothing, ids.Select(Function(id) typed.FirstOrDefault(Function(r) r.PublicId = id)).ToList(), typed.Where(Function(r) r.Tags.Contains(tag)).ToList())
                Dim updated As New JArray()
                Dim failed As New JArray()
                For i = 0 To picked.Count - 1
                    If picked(i) Is Nothing Then
                        failed.Add(New JObject From {{"public_id", ids(i)}, {"error", "not_found"}})
                    Else
                        picked(i).AccessMode = mode
                        updated.Add(New JObject From {{"public_id", picked(i).PublicId}, {"access_mode", mode}})
                    End If
                Next
                Return StubResponse.Json(New JObject From {{"updated", updated}, {"failed", failed}})
            End If
            If p.Length >= 3 AndAlso req.Method = "GET" Then
                Dim id = String.Join("/", p.Skip(2))
                Dim r = typed.FirstOrDefault(Function(x) x.PublicId = id)
                If r Is Nothing Then Return Fail(404, "Resource not found - " & id)
                Return StubResponse.Json(ToJson(r))
            End If
            Return Nothing
        End Function

        Private Shared Function Delete(ids As String(), pool As IEnumerable(Of Resource)) As StubResponse
            Dim deleted As New JObject()
            For Each id In ids
                Dim r = pool.FirstOrDefault(Function(x) x.PublicId = id)
                If r Is Nothing Then
                    deleted(id) = "not_found"
                Else
                    r.Deleted = True
                    deleted(id) = "deleted"
                End If
            Next
            Return StubResponse.Json(New JObject From {{"deleted", deleted}, {"partial", False}})
        End Function

        Private Shared Function Folders(live As List(Of Resource), parent As String) As StubResponse
            Dim prefix = If(parent.Length = 0, "", parent & "/")
            Dim paths = live.Where(Function(r) r.PublicId.StartsWith(prefix) AndAlso r.PublicId.IndexOf("/"c, prefix.Length) > 0) _
                            .Select(Function(r) r.PublicId.Substring(0, r.PublicId.IndexOf("/"c, prefix.Length))).Distinct().OrderBy(Function(x) x).ToList()
            If parent.Length > 0 AndAlso Not live.Any(Function(r) r.PublicId.StartsWith(prefix)) Then Return Fail(404, "Can't find folder with path " & parent)
            Return StubResponse.Json(New JObject From {{"folders", New JArray(paths.Select(Function(x) New JObject From {{"name", x.Substring(prefix.Length)}, {"path", x}}).ToArray())}})
        End Function

        ''' <summary>Expressions joined by AND: filename:x (name holds x), tags=x, public_id=x, resource_type=x, format=x.</summary>
        Private Shared Function Search(req As StubRequest, live As List(Of Resource)) As StubResponse
            Dim started = DateTime.UtcNow
            Dim expr = If(req.Query("expression"), "").Trim()
            Dim hits As IEnumerable(Of Resource) = live
            If expr.Length > 0 Then
                For Each term In System.Text.RegularExpressions.Regex.Split(expr, "\s+AND\s+", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Dim m = System.Text.RegularExpressions.Regex.Match(term.Trim(), "^(\w+)\s*([:=])\s*""?([^""]*)""?$")
                    If Not m.Success Then Return Fail(400, "Invalid search expression: " & term)
                    Dim field = m.Groups(1).Value.ToLowerInvariant()
                    Dim value = m.Groups(3).Value.TrimEnd("*"c)
                    Select Case field
                        Case "filename"
                            hits = hits.Where(Function(r) If(r.OriginalFilename, "").IndexOf(value, StringComparison.OrdinalIgnoreCase) >= 0 OrElse r.PublicId.Split("/"c).Last().IndexOf(value, StringComparison.OrdinalIgnoreCase) >= 0)
                        Case "tags", "tag"
                            hits = hits.Where(Function(r) r.Tags.Contains(value))
                        Case "public_id"
                            hits = hits.Where(Function(r) r.PublicId = value)
                        Case "resource_type"
                            hits = hits.Where(Function(r) r.ResourceType = value)
                        Case "format"
                            hits = hits.Where(Function(r) r.Format = value)
                        Case Else
                            Return Fail(400, "Unsupported search field: " & field)
                    End Select
                Next
            End If
            Dim all = hits.OrderByDescending(Function(r) r.Version).ToList()
            Dim max = If(req.Query("max_results") Is Nothing, 50, CInt(req.Query("max_results")))
            Dim start = If(req.Query("next_cursor") Is Nothing, 0, CInt(req.Query("next_cursor")))
            Dim take = all.Skip(start).Take(max).ToList()
            Dim o As New JObject From {
                {"total_count", all.Count}, {"time", CLng((DateTime.UtcNow - started).TotalMilliseconds)},
                {"resources", New JArray(take.Select(Function(r) ToJson(r, req.Query("with_field") = "tags")).ToArray())}}
            If start + take.Count < all.Count Then o("next_cursor") = (start + take.Count).ToString()
            Return StubResponse.Json(o)
        End Function

        Private Shared Function Upload(req As StubRequest, acc As Account, cloud As String, rt As String) As StubResponse
            Dim file = req.Files.FirstOrDefault(Function(f) f.FieldName = "file")
            If file Is Nothing Then Return Fail(400, "Missing required parameter - file")
            Dim ext = IO.Path.GetExtension(If(file.FileName, "")).TrimStart("."c).ToLowerInvariant()
            Dim width = 0, height = 0
            Dim isImage = False
            Try
                Using ms As New IO.MemoryStream(file.Data), img = System.Drawing.Image.FromStream(ms)
                    width = img.Width : height = img.Height : isImage = True
                End Using
            Catch ex As Exception
            End Try
            If rt = "auto" Then rt = If(isImage, "image", If({"mp4", "webm", "mov", "avi"}.Contains(ext), "video", "raw"))
            If rt = "image" AndAlso Not isImage Then Return Fail(400, "Invalid image file")
            Dim baseName = IO.Path.GetFileNameWithoutExtension(If(file.FileName, "file"))
            Dim id = req.Form("public_id")
            If String.IsNullOrEmpty(id) Then id = Store.NewId()
            If rt = "raw" AndAlso ext.Length > 0 AndAlso Not id.EndsWith("." & ext) Then id &= "." & ext
            If Not String.IsNullOrEmpty(req.Form("folder")) Then id = req.Form("folder").Trim("/"c) & "/" & id
            acc.Resources.RemoveAll(Function(x) x.PublicId = id AndAlso x.ResourceType = rt)
            VersionCounter += 1
            Dim r As New Resource With {
                .PublicId = id, .ResourceType = rt, .Format = If(rt = "raw", "", ext), .Version = VersionCounter,
                .CreatedAt = DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ssZ"), .Bytes = file.Data.Length,
                .Width = width, .Height = height, .OriginalFilename = baseName,
                .Link = Store.Save("res.cloudinary.com", If(file.FileName, "file"), file.Data)}
            If Not String.IsNullOrEmpty(req.Form("tags")) Then r.Tags.AddRange(req.Form("tags").Split(","c).Select(Function(t) t.Trim()).Where(Function(t) t.Length > 0))
            acc.Resources.Add(r)
            Return StubResponse.Json(ToJson(r))
        End Function

        Private Shared Function Archive(req As StubRequest, live As List(Of Resource), rt As String) As StubResponse
            Dim ids = req.Form.GetValues("public_ids[]")
            If ids Is Nothing OrElse ids.Length = 0 Then Return Fail(400, "Missing required parameter - public_ids")
            Dim picked = live.Where(Function(r) r.ResourceType = rt AndAlso ids.Contains(r.PublicId)).ToList()
            If picked.Count = 0 Then Return Fail(404, "No resources found for archive")
            Dim flatten = req.Form("flatten_folders") = "true"
            Dim tmp = IO.Path.Combine(IO.Path.GetTempPath(), "cld-zip-" & Store.NewId())
            Try
                Dim dir = IO.Path.Combine(tmp, "in")
                For Each r In picked
                    Dim name = If(flatten, r.PublicId.Split("/"c).Last(), r.PublicId) & If(String.IsNullOrEmpty(r.Format), "", "." & r.Format)
                    Dim target = IO.Path.Combine(dir, name.Replace("/"c, IO.Path.DirectorySeparatorChar))
                    IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
                    IO.File.WriteAllBytes(target, Store.Load(New Uri(r.Link).AbsolutePath))
                Next
                Dim zip = IO.Path.Combine(tmp, "archive.zip")
                IO.Compression.ZipFile.CreateFromDirectory(dir, zip)
                Dim data = IO.File.ReadAllBytes(zip)
                Dim link = Store.Save("res.cloudinary.com", "archive.zip", data)
                Return StubResponse.Json(New JObject From {
                    {"public_id", IO.Path.GetFileName(IO.Path.GetDirectoryName(New Uri(link).AbsolutePath)) & ".zip"},
                    {"url", link.Replace("https://", "http://")}, {"secure_url", link}, {"resource_type", "raw"}, {"type", "upload"},
                    {"bytes", data.Length}, {"resource_count", picked.Count}, {"file_count", picked.Count}})
            Finally
                If IO.Directory.Exists(tmp) Then IO.Directory.Delete(tmp, True)
            End Try
        End Function

        ''' <summary>Delivery URLs: /cloud/type/upload/v123/public_id.format; authenticated resources are refused.</summary>
        Private Shared Function Deliver(req As StubRequest, seg As String()) As StubResponse
            If req.Method <> "GET" OrElse seg.Length < 5 Then Return Nothing
            Dim acc As Account = Nothing
            If Not Accounts.TryGetValue(seg(0), acc) Then Return Nothing
            Dim wanted = "/" & String.Join("/", seg)
            Dim r = acc.Resources.FirstOrDefault(Function(x) Not x.Deleted AndAlso New Uri(Url(x, seg(0))).AbsolutePath = wanted)
            If r Is Nothing Then Return StubResponse.Text("Resource not found", status:=404)
            If r.AccessMode = "authenticated" Then Return StubResponse.Text("Unauthorized: resource needs a signed URL", status:=401)
            Dim data = Store.Load(New Uri(r.Link).AbsolutePath)
            Return StubResponse.Bytes(data, If(r.ResourceType = "image", "image/" & r.Format, "application/octet-stream"))
        End Function
    End Class
End Namespace
