' Stand-in for the Upthere API (upthere.io/api/...: account login and userinfo, dir/list, dir/rename,
' dir/delete, access_control/link, search) and its file host (files.upthere.io/files/v1/...: upload,
' download, views, thumbnail), plus the link shapes upthere.io/download and upthere.io/viewimage.
' account/login registers a user at its first login and issues a session token that the other calls
' take as a bearer token; a wrong password or token gets {"error": "..."}. Files and folders live in
' memory per user, their bytes in Store.
Namespace Services.Upthere
    Public Class UpthereService
        Implements IService

        Private Class Obj
            Public DocId As String
            Public BranchId As String
            Public ViewId As String
            Public Name As String
            Public Parent As String
            Public IsDir As Boolean
            Public Link As String
            Public Size As Long
            Public Mime As String
            Public Created As DateTime
            Public Seq As Long
            Public Owner As User
            Public ReadOnly Property FullPath As String
                Get
                    Return If(Parent = "/", "", Parent) & "/" & Name
                End Get
            End Property
        End Class

        Private Class User
            Public Id As String
            Public Name As String
            Public Password As String
            Public Objects As New List(Of Obj)
        End Class

        Private Shared ReadOnly Users As New Dictionary(Of String, User)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly Views As New Dictionary(Of String, Obj)
        Private Shared Seq As Long
        Private Const Quota As Long = 5L * 1024 * 1024 * 1024

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"upthere.io", "files.upthere.io"}
            End Get
        End Property

        Private Shared Function Fail(status As Integer, message As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"error", message}}, status)
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim path = req.Path.TrimEnd("/"c)
            If req.Host = "upthere.io" AndAlso path = "/api/account/login" AndAlso req.Method = "POST" Then Return Login(req)
            If req.Host = "upthere.io" AndAlso path = "/download" AndAlso req.Method = "GET" Then Return ByView(req, False)
            If req.Host = "upthere.io" AndAlso path = "/viewimage" AndAlso req.Method = "GET" Then Return ByView(req, True)
            If req.Host = "files.upthere.io" AndAlso path.StartsWith("/files/v1/views/") AndAlso req.Method = "GET" Then
                Dim seg = path.Split("/"c) ' "", files, v1, views, {view}, branches, {doc}
                Dim o As Obj = Nothing
                If seg.Length <> 7 OrElse Not Views.TryGetValue(seg(4), o) OrElse o.DocId <> seg(6) Then Return Fail(404, "view not found")
                Return Content(o)
            End If

            Dim name = Store.TokenUser(req.Token())
            Dim me_ As User = Nothing
            If name Is Nothing OrElse Not Users.TryGetValue(name, me_) Then Return Fail(401, "invalid or expired session token")

            If req.Host = "upthere.io" Then
                Select Case path
                    Case "/api/account/userinfo"
                        Return UserInfo(req, me_)
                    Case "/api/dir/list"
                        Dim folder = Normalize(req.Query("path"))
                        If Not FolderExists(me_, folder) Then Return Fail(404, "folder not found: " & folder)
                        Return Listing(req, me_.Objects.Where(Function(o) o.Parent = folder), req.Query("type"))
                    Case "/api/search"
                        Dim terms = If(req.Query("q"), "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(t) If(t.StartsWith("title:"), t.Substring(6), t)).ToList()
                        Return Listing(req, me_.Objects.Where(Function(o) terms.All(Function(t) o.Name.IndexOf(t, StringComparison.OrdinalIgnoreCase) >= 0)), req.Query("t"))
                    Case "/api/access_control/link"
                        If req.Method <> "POST" Then Return Nothing
                        Dim o = Find(me_, req)
                        If o Is Nothing Then Return Fail(404, "object not found")
                        If o.ViewId Is Nothing Then
                            o.ViewId = Store.NewId()
                            Views(o.ViewId) = o
                        End If
                        Return StubResponse.Json(New JObject From {{"view_id", o.ViewId}, {"doc_branches", New JArray(New JObject From {{"doc_id", o.DocId}, {"branch_id", o.BranchId}})}})
                    Case "/api/dir/rename"
                        If req.Method <> "POST" Then Return Nothing
                        Dim o = Find(me_, req)
                        If o Is Nothing Then Return Fail(404, "object not found")
                        Dim newName = req.Field("name")
                        If String.IsNullOrWhiteSpace(newName) OrElse newName.Contains("/") Then Return Fail(400, "invalid name")
                        If me_.Objects.Any(Function(x) x IsNot o AndAlso x.Parent = o.Parent AndAlso x.Name = newName) Then Return Fail(409, "an object named " & newName & " already exists")
                        Dim oldPath = o.FullPath
                        o.Name = newName
                        For Each child In me_.Objects.Where(Function(x) x.Parent = oldPath OrElse x.Parent.StartsWith(oldPath & "/"))
                            child.Parent = o.FullPath & child.Parent.Substring(oldPath.Length)
                        Next
                        Return StubResponse.Json(New JObject From {{"name", newName}})
                    Case "/api/dir/delete"
                        If req.Method <> "POST" Then Return Nothing
                        Dim o = Find(me_, req)
                        If o Is Nothing Then Return Fail(404, "object not found")
                        Dim gone = me_.Objects.Where(Function(x) x Is o OrElse x.Parent = o.FullPath OrElse x.Parent.StartsWith(o.FullPath & "/")).ToList()
                        For Each x In gone
                            me_.Objects.Remove(x)
                            If x.ViewId IsNot Nothing Then Views.Remove(x.ViewId)
                        Next
                        Return StubResponse.Json(New JObject From {{"deleted", New JArray(gone.Select(Function(x) x.Name).ToArray())}})
                End Select
                Return Nothing
            End If

            Select Case path
                Case "/files/v1/upload"
                    If req.Method <> "POST" Then Return Nothing
                    Return Upload(req, me_)
                Case "/files/v1/download"
                    Dim o = me_.Objects.FirstOrDefault(Function(x) x.DocId = req.Query("doc") AndAlso (req.Query("branch") Is Nothing OrElse x.BranchId = req.Query("branch")))
                    If o Is Nothing Then Return Fail(404, "object not found")
                    If o.IsDir Then Return Fail(400, "a folder has no content to download")
                    Return Content(o)
                Case "/files/v1/thumbnail"
                    Dim o = me_.Objects.FirstOrDefault(Function(x) x.DocId = req.Query("doc"))
                    If o Is Nothing Then Return Fail(404, "object not found")
                    Dim size = If(req.Query("size") Is Nothing, 128, CInt(req.Query("size")))
                    Dim thumb = Scale(o, size, size)
                    If thumb Is Nothing Then Return Fail(404, "no preview for " & o.Name)
                    Return StubResponse.Bytes(thumb, "image/png")
            End Select
            Return Nothing
        End Function

        Private Shared Function Login(req As StubRequest) As StubResponse
            Dim name = req.Field("username")
            Dim password = req.Field("password")
            If String.IsNullOrEmpty(name) OrElse String.IsNullOrEmpty(password) Then Return Fail(400, "username and password are required")
            Dim u As User = Nothing
            If Not Users.TryGetValue(name, u) Then
                u = New User With {.Id = Store.NewId(), .Name = name, .Password = password}
                Users(name) = u
            End If
            If u.Password <> password Then Return Fail(401, "wrong username or password")
            Return StubResponse.Json(New JObject From {{"token", Store.IssueToken("upthere", name)}, {"user_id", u.Id}})
        End Function

        Private Shared Function UserInfo(req As StubRequest, me_ As User) As StubResponse
            Dim wanted = req.Query("user")
            If String.IsNullOrEmpty(wanted) Then
                Return StubResponse.Json(New JObject From {
                    {"user_id", me_.Id}, {"username", me_.Name}, {"display_name", me_.Name}, {"email", me_.Name & "@upthere.io"},
                    {"used_bytes", me_.Objects.Sum(Function(o) o.Size)}, {"quota_bytes", Quota}})
            End If
            Dim other As User = Nothing
            If Not Users.TryGetValue(wanted, other) Then Return Fail(404, "user not found: " & wanted)
            Return StubResponse.Json(New JObject From {{"user_id", other.Id}, {"username", other.Name}, {"display_name", other.Name}})
        End Function

        Private Shared Function Normalize(p As String) As String
            Dim s = "/" & If(p, "").Replace("\"c, "/"c).Trim("/"c)
            Return s
        End Function

        Private Shared Function FolderExists(u As User, folder As String) As Boolean
            Return folder = "/" OrElse u.Objects.Any(Function(o) o.IsDir AndAlso o.FullPath = folder)
        End Function

        Private Shared Function Find(u As User, req As StubRequest) As Obj
            Dim doc = req.Field("doc_id")
            Dim branch = req.Field("branch_id")
            Return u.Objects.FirstOrDefault(Function(o) o.DocId = doc AndAlso (branch Is Nothing OrElse o.BranchId = branch))
        End Function

        Private Shared Function Kind(o As Obj) As String
            If o.IsDir Then Return "folder"
            Dim major = o.Mime.Split("/"c)(0)
            If major = "image" OrElse major = "video" OrElse major = "audio" Then Return major
            Return "document"
        End Function

        Private Shared Function Listing(req As StubRequest, items As IEnumerable(Of Obj), type As String) As StubResponse
            If Not String.IsNullOrEmpty(type) Then items = items.Where(Function(o) Kind(o) = type)
            Dim sorted = If(req.Query("sort") = "filename", items.OrderBy(Function(o) o.Name, StringComparer.OrdinalIgnoreCase).ToList(), items.OrderBy(Function(o) o.Seq).ToList())
            If req.Query("order") = "desc" Then sorted.Reverse()
            Dim limit = If(req.Query("limit") Is Nothing, 100, CInt(req.Query("limit")))
            If limit < 1 Then Return Fail(400, "limit must be at least 1")
            Return StubResponse.Json(New JObject From {{"objects", New JArray(sorted.Take(limit).Select(AddressOf ToJson).ToArray())}})
        End Function

        Private Shared Function ToJson(o As Obj) As JObject
            Return New JObject From {
                {"doc_id", o.DocId}, {"branch_id", o.BranchId}, {"view_id", o.ViewId}, {"name", o.Name}, {"path", o.FullPath},
                {"type", If(o.IsDir, "dir", "file")}, {"size", o.Size}, {"mime_type", o.Mime}, {"create_time", o.Created.ToString("yyyy-MM-ddTHH:mm:ssZ")},
                {"preview_url", If(Kind(o) = "image", "https://files.upthere.io/files/v1/thumbnail?doc=" & o.DocId & "&branch=" & o.BranchId & "&size=128", Nothing)}}
        End Function

        Private Shared Function MimeOf(name As String) As String
            Select Case IO.Path.GetExtension(name).ToLowerInvariant()
                Case ".png" : Return "image/png"
                Case ".jpg", ".jpeg" : Return "image/jpeg"
                Case ".gif" : Return "image/gif"
                Case ".bmp" : Return "image/bmp"
                Case ".mp4" : Return "video/mp4"
                Case ".mp3" : Return "audio/mpeg"
                Case ".txt" : Return "text/plain"
                Case ".html", ".htm" : Return "text/html"
                Case ".pdf" : Return "application/pdf"
                Case Else : Return "application/octet-stream"
            End Select
        End Function

        Private Shared Function NewObj(u As User, name As String, parent As String, isDir As Boolean) As Obj
            Seq += 1
            Dim o As New Obj With {.DocId = Store.NewId(), .BranchId = "b" & Store.NewId(), .Name = name, .Parent = parent, .IsDir = isDir,
                                   .Mime = If(isDir, "inode/directory", MimeOf(name)), .Created = DateTime.UtcNow, .Seq = Seq, .Owner = u}
            u.Objects.Add(o)
            Return o
        End Function

        Private Shared Function Upload(req As StubRequest, u As User) As StubResponse
            Dim full = Normalize(Normalize(req.Query("path")) & "/" & req.Query("name"))
            If full = "/" OrElse String.IsNullOrEmpty(req.Query("name")) Then Return Fail(400, "a file name is required")
            Dim data As Byte()
            Dim file = req.Files.FirstOrDefault(Function(f) f.FieldName = "file")
            If file IsNot Nothing Then
                data = file.Data
            ElseIf req.Form("src_doc_id") IsNot Nothing Then
                Dim src = u.Objects.FirstOrDefault(Function(x) x.DocId = req.Form("src_doc_id") AndAlso Not x.IsDir)
                If src Is Nothing Then Return Fail(404, "source file not found")
                data = Store.Load(New Uri(src.Link).AbsolutePath)
            Else
                Return Fail(400, "no file in the request")
            End If
            ' Folders on the way are made as needed.
            Dim parent = "/"
            Dim parts = full.Trim("/"c).Split("/"c)
            For Each dirName In parts.Take(parts.Length - 1)
                Dim p = parent
                Dim d = u.Objects.FirstOrDefault(Function(x) x.IsDir AndAlso x.Parent = p AndAlso x.Name = dirName)
                If d Is Nothing Then d = NewObj(u, dirName, p, True)
                parent = d.FullPath
            Next
            Dim fileName = parts.Last()
            Dim pp = parent
            If u.Objects.Any(Function(x) x.Parent = pp AndAlso x.Name = fileName) Then Return Fail(409, "an object named " & fileName & " already exists")
            Dim o = NewObj(u, fileName, parent, False)
            o.Size = data.Length
            o.Link = Store.Save("files.upthere.io", fileName, data)
            Return StubResponse.Json(New JObject From {
                {"doc_id", o.DocId}, {"doc_locator", "doc:" & o.DocId}, {"view_id", o.ViewId}, {"view_locator", Nothing},
                {"branch_id", o.BranchId}, {"rev_id", "r" & o.Seq},
                {"md", New JObject From {{"name", o.Name}, {"path", o.FullPath}, {"size", o.Size}, {"mime_type", o.Mime}, {"create_time", o.Created.ToString("yyyy-MM-ddTHH:mm:ssZ")}}}})
        End Function

        Private Shared Function Content(o As Obj) As StubResponse
            Return StubResponse.Bytes(Store.Load(New Uri(o.Link).AbsolutePath), o.Mime)
        End Function

        ''' <summary>upthere.io/download and /viewimage: the view must belong to the doc and branch named.</summary>
        Private Shared Function ByView(req As StubRequest, image As Boolean) As StubResponse
            Dim o As Obj = Nothing
            If req.Query("view") Is Nothing OrElse Not Views.TryGetValue(req.Query("view"), o) OrElse o.DocId <> req.Query("doc") OrElse o.BranchId <> req.Query("branch") Then Return Fail(404, "link not found")
            If Not image Then Return Content(o)
            Dim w = If(String.IsNullOrEmpty(req.Query("ret_w")), 0, CInt(req.Query("ret_w")))
            Dim h = If(String.IsNullOrEmpty(req.Query("ret_h")), 0, CInt(req.Query("ret_h")))
            If w = 0 AndAlso h = 0 Then Return Content(o)
            Dim scaled = Scale(o, If(w = 0, Integer.MaxValue, w), If(h = 0, Integer.MaxValue, h))
            If scaled Is Nothing Then Return Fail(400, "not an image")
            Return StubResponse.Bytes(scaled, "image/png")
        End Function

        ''' <summary>The image fitted into maxW x maxH, as PNG; Nothing when the file is no image.</summary>
        Private Shared Function Scale(o As Obj, maxW As Integer, maxH As Integer) As Byte()
            If o.IsDir Then Return Nothing
            Try
                Using ms As New IO.MemoryStream(Store.Load(New Uri(o.Link).AbsolutePath)), img = System.Drawing.Image.FromStream(ms)
                    Dim f = Math.Min(1.0, Math.Min(maxW / img.Width, maxH / img.Height))
                    Using bmp As New System.Drawing.Bitmap(img, Math.Max(1, CInt(img.Width * f)), Math.Max(1, CInt(img.Height * f))), outMs As New IO.MemoryStream()
                        bmp.Save(outMs, System.Drawing.Imaging.ImageFormat.Png)
                        Return outMs.ToArray()
                    End Using
                End Using
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function
    End Class
End Namespace
