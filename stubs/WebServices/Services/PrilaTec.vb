' The secure file-room service of 008 PrilaTec (REST under /api/v4, X-Sds-Auth-Token header). Its base
' address comes from the user, so it answers on the host the tests give it: dataroom.prilatec.test.
' POST /auth/login {userName, password} issues a token (the first login of a name sets its password).
' Each user has his own tree of rooms, folders and files; uploads go through an upload channel
' (nodes/files/uploads, then the channel's uploadUrl, then PUT nodes/files/uploads/{id}); shares give a
' public download link. Errors answer {code, message, debugInfo, errorCode}.
Namespace Services.PrilaTec
    Public Class PrilaTecService
        Implements IService

        Private Class PNode
            Public id As Long
            Public type As String
            Public name As String
            Public parentId As Long
            Public owner As String
            Public size As Long
            Public link As String
            Public createdAt As DateTime = DateTime.UtcNow
        End Class

        Private Class PUpload
            Public id As String
            Public token As String
            Public owner As String
            Public parentId As Long
            Public name As String
            Public link As String
            Public size As Long
        End Class

        Private Class PShare
            Public id As Long
            Public nodeId As Long
            Public name As String
            Public accessKey As String
            Public owner As String
        End Class

        Private Shared ReadOnly Passwords As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly Nodes As New Dictionary(Of Long, PNode)
        Private Shared ReadOnly Uploads As New Dictionary(Of String, PUpload)
        Private Shared ReadOnly Shares As New Dictionary(Of Long, PShare)
        Private Shared NextId As Long = 1000

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"dataroom.prilatec.test"}
            End Get
        End Property

        Private Shared Function Fail(status As Integer, message As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"code", status}, {"message", message}, {"debugInfo", message}, {"errorCode", -status * 10}}, status)
        End Function

        Private Shared Function NoContent() As StubResponse
            Return New StubResponse With {.Status = 204}
        End Function

        Private Shared Function PathOf(n As PNode) As String
            Dim parts As New List(Of String)
            Dim p As PNode = Nothing
            Dim cur = n.parentId
            While cur <> 0 AndAlso Nodes.TryGetValue(cur, p)
                parts.Insert(0, p.name)
                cur = p.parentId
            End While
            Return "/" & String.Join("/", parts)
        End Function

        Private Shared Function NodeJson(n As PNode) As JObject
            Return New JObject From {{"id", n.id}, {"type", n.type}, {"name", n.name}, {"parentId", n.parentId},
                                     {"parentPath", PathOf(n)}, {"size", n.size},
                                     {"cntChildren", Nodes.Values.Where(Function(c) c.parentId = n.id).Count()},
                                     {"createdAt", n.createdAt}, {"updatedAt", n.createdAt}}
        End Function

        Private Shared Function Children(owner As String, parentId As Long) As List(Of PNode)
            Return Nodes.Values.Where(Function(c) c.owner = owner AndAlso c.parentId = parentId).OrderBy(Function(c) c.id).ToList()
        End Function

        Private Shared Function Find(owner As String, id As Long) As PNode
            Dim n As PNode = Nothing
            Return If(Nodes.TryGetValue(id, n) AndAlso n.owner = owner, n, Nothing)
        End Function

        Private Shared Function NewNode(owner As String, type As String, name As String, parentId As Long) As PNode
            NextId += 1
            Dim n As New PNode With {.id = NextId, .type = type, .name = name, .parentId = parentId, .owner = owner}
            Nodes(n.id) = n
            Return n
        End Function

        Private Shared Function Taken(owner As String, parentId As Long, name As String, Optional except As Long = 0) As Boolean
            Return Children(owner, parentId).Any(Function(c) c.id <> except AndAlso String.Equals(c.name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>A free name in the parent: "a.txt", then "a (1).txt", "a (2).txt" ...</summary>
        Private Shared Function FreeName(owner As String, parentId As Long, name As String) As String
            Dim candidate = name
            Dim i = 0
            While Taken(owner, parentId, candidate)
                i += 1
                candidate = IO.Path.GetFileNameWithoutExtension(name) & " (" & i & ")" & IO.Path.GetExtension(name)
            End While
            Return candidate
        End Function

        Private Shared Sub DeleteTree(id As Long)
            For Each c In Nodes.Values.Where(Function(x) x.parentId = id).ToList()
                DeleteTree(c.id)
            Next
            Nodes.Remove(id)
        End Sub

        Private Shared Function CopyTree(n As PNode, targetId As Long, name As String) As PNode
            Dim copy = NewNode(n.owner, n.type, name, targetId)
            copy.size = n.size
            copy.link = n.link
            For Each c In Children(n.owner, n.id)
                CopyTree(c, copy.id, c.name)
            Next
            Return copy
        End Function

        Private Shared Function IsContainer(owner As String, id As Long) As Boolean
            If id = 0 Then Return True
            Dim p = Find(owner, id)
            Return p IsNot Nothing AndAlso p.type <> "file"
        End Function

        Private Shared Function ParseId(text As String) As Long
            Dim v As Long
            Return If(Long.TryParse(text, v), v, -1)
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            ' The client joins its base address (which ends with "/") and paths that may start with "/" or
            ' repeat "/api/v4": read the path without them.
            Dim path = Text.RegularExpressions.Regex.Replace(req.Path, "/{2,}", "/")
            While path.StartsWith("/api/v4/", StringComparison.OrdinalIgnoreCase) OrElse path.Equals("/api/v4", StringComparison.OrdinalIgnoreCase)
                path = path.Substring(7)
            End While
            Dim seg = path.Trim("/"c).Split("/"c)
            Dim route = String.Join("/", seg)
            Dim body = TryCast(req.Json, JObject)

            If req.Method = "POST" AndAlso route = "auth/login" Then
                Dim user = req.Field("userName")
                If String.IsNullOrEmpty(user) Then user = req.Field("login")
                Dim password = req.Field("password")
                If String.IsNullOrEmpty(user) OrElse String.IsNullOrEmpty(password) Then Return Fail(400, "userName and password are required.")
                Dim known As String = Nothing
                If Passwords.TryGetValue(user, known) AndAlso known <> password Then Return Fail(401, "Wrong user name or password.")
                Passwords(user) = password
                Return StubResponse.Json(New JObject From {{"token", Store.IssueToken("prilatec", user)}})
            End If

            ' The upload channel's address carries its own token.
            If req.Method = "POST" AndAlso seg.Length = 2 AndAlso seg(0) = "uploads" Then
                Dim up = Uploads.Values.FirstOrDefault(Function(u) u.token = seg(1))
                If up Is Nothing Then Return Fail(404, "Upload channel not found.")
                If req.Files.Count = 0 Then Return Fail(400, "No file content in the upload.")
                up.link = Store.Save(req.Host, up.name, req.Files(0).Data)
                up.size = req.Files(0).Data.LongLength
                Return StubResponse.Json(New JObject, 201)
            End If

            ' Public share download.
            If req.Method = "POST" AndAlso seg.Length = 5 AndAlso route.StartsWith("public/shares/files/") AndAlso seg(4) = "download" Then
                Dim sh = Shares.Values.FirstOrDefault(Function(s) s.accessKey = seg(3) OrElse CStr(s.id) = seg(3))
                If sh Is Nothing Then Return Fail(404, "Share not found.")
                Dim n As PNode = Nothing
                If Not Nodes.TryGetValue(sh.nodeId, n) Then Return Fail(404, "The shared file no longer exists.")
                Return StubResponse.Json(New JObject From {{"downloadUrl", n.link}})
            End If

            Dim token = If(req.Headers("X-Sds-Auth-Token"), req.Token())
            If Not Store.IsToken(token) OrElse Not token.StartsWith("prilatec-") Then Return Fail(401, "Unauthorized: invalid or missing auth token.")
            Dim owner = Store.TokenUser(token)

            Select Case True
                Case req.Method = "GET" AndAlso route = "user/ping"
                    Return StubResponse.Text("OK")

                Case req.Method = "GET" AndAlso route = "user/account"
                    Dim rooms = Children(owner, 0)
                    Return StubResponse.Json(New JObject From {{"id", Math.Abs(owner.GetHashCode() Mod 100000)}, {"login", owner}, {"userName", owner},
                                                               {"firstName", owner}, {"lastName", ""}, {"email", owner & "@prilatec.test"},
                                                               {"homeRoomId", If(rooms.Count > 0, CType(rooms(0).id, JToken), JValue.CreateNull())}})

                Case req.Method = "GET" AndAlso route = "nodes"
                    Dim parentText = If(req.Query("parent_id"), req.Query("roomId"))
                    Dim parentId = If(String.IsNullOrEmpty(parentText), 0L, ParseId(parentText))
                    If Not IsContainer(owner, parentId) Then Return Fail(404, "Node " & parentText & " not found.")
                    Dim items = Children(owner, parentId)
                    Dim filter = req.Query("filter")
                    If Not String.IsNullOrEmpty(filter) Then
                        ' "name:cn:text" or "type:eq:file"
                        Dim f = filter.Split(":"c)
                        If f.Length >= 3 AndAlso f(0) = "name" Then items = items.Where(Function(c) c.name.IndexOf(f(2), StringComparison.OrdinalIgnoreCase) >= 0).ToList()
                        If f.Length >= 3 AndAlso f(0) = "type" Then items = items.Where(Function(c) f(2).Split(","c).Any(Function(t) t.TrimEnd("s"c) = c.type)).ToList()
                    End If
                    Dim offset = If(String.IsNullOrEmpty(req.Query("offset")), 0, CInt(req.Query("offset")))
                    Dim limit = If(String.IsNullOrEmpty(req.Query("limit")), 500, CInt(req.Query("limit")))
                    Dim page = items.Skip(offset).Take(limit).Select(Function(c) NodeJson(c))
                    Return StubResponse.Json(New JObject From {{"range", New JObject From {{"offset", offset}, {"limit", limit}, {"total", items.Count}}},
                                                               {"items", New JArray(page)}})

                Case req.Method = "POST" AndAlso (route = "nodes/rooms" OrElse route = "nodes/folders")
                    Dim isRoom = route = "nodes/rooms"
                    Dim name = req.Field("name")
                    Dim parentId = If(String.IsNullOrEmpty(req.Field("parentId")), 0L, ParseId(req.Field("parentId")))
                    If String.IsNullOrWhiteSpace(name) Then Return Fail(400, "A name is required.")
                    If Not isRoom AndAlso parentId = 0 Then Return Fail(400, "A folder needs a parent room or folder.")
                    If Not IsContainer(owner, parentId) Then Return Fail(404, "Parent node " & parentId & " not found.")
                    If Taken(owner, parentId, name) Then Return Fail(409, "A node named " & name & " already exists here.")
                    Return StubResponse.Json(NodeJson(NewNode(owner, If(isRoom, "room", "folder"), name, parentId)), 201)

                Case req.Method = "POST" AndAlso route = "nodes/files/uploads"
                    Dim name = req.Field("name")
                    Dim parentId = ParseId(req.Field("parentId"))
                    If String.IsNullOrWhiteSpace(name) Then Return Fail(400, "A file name is required.")
                    If parentId <= 0 OrElse Not IsContainer(owner, parentId) Then Return Fail(404, "Parent node " & req.Field("parentId") & " not found.")
                    Dim up As New PUpload With {.id = Store.NewId(), .token = Guid.NewGuid().ToString("N"), .owner = owner, .parentId = parentId, .name = name}
                    Uploads(up.id) = up
                    Return StubResponse.Json(New JObject From {{"uploadId", up.id}, {"token", up.token},
                                                               {"uploadUrl", "https://" & req.Host & "/api/v4/uploads/" & up.token}}, 201)

                Case req.Method = "PUT" AndAlso seg.Length = 4 AndAlso route.StartsWith("nodes/files/uploads/")
                    Dim up As PUpload = Nothing
                    If Not Uploads.TryGetValue(seg(3), up) OrElse up.owner <> owner Then Return Fail(404, "Upload channel not found.")
                    If up.link Is Nothing Then Return Fail(400, "Nothing was uploaded on this channel.")
                    Uploads.Remove(up.id)
                    Dim strategy = If(req.Field("resolutionStrategy"), "autorename")
                    Dim name = up.name
                    If Taken(owner, up.parentId, name) Then
                        If strategy = "fail" Then Return Fail(409, "A node named " & name & " already exists here.")
                        name = FreeName(owner, up.parentId, name)
                    End If
                    Dim n = NewNode(owner, "file", name, up.parentId)
                    n.size = up.size
                    n.link = up.link
                    Return StubResponse.Json(NodeJson(n), 201)

                Case req.Method = "PUT" AndAlso route = "nodes/files/delete"
                    Dim ids = If(body?("fileIds"), New JArray).Select(Function(t) CLng(t)).ToList()
                    If ids.Count = 0 Then Return Fail(400, "fileIds is empty.")
                    Dim missing = ids.Where(Function(i) Find(owner, i) Is Nothing OrElse Find(owner, i).type <> "file").ToList()
                    If missing.Count > 0 Then Return Fail(404, "File " & missing(0) & " not found.")
                    For Each i In ids
                        DeleteTree(i)
                    Next
                    Return NoContent()

                Case seg.Length = 3 AndAlso route.StartsWith("nodes/files/") AndAlso (req.Method = "PUT" OrElse req.Method = "DELETE")
                    Dim n = Find(owner, ParseId(seg(2)))
                    If n Is Nothing OrElse n.type <> "file" Then Return Fail(404, "File " & seg(2) & " not found.")
                    If req.Method = "DELETE" Then
                        DeleteTree(n.id)
                        Return NoContent()
                    End If
                    For Each f In If(body?("fields"), New JArray)
                        If CStr(f("field")) <> "name" Then Return Fail(400, "Field " & CStr(f("field")) & " can't be changed.")
                        Dim newName = CStr(f("value"))
                        If String.IsNullOrWhiteSpace(newName) Then Return Fail(400, "A name is required.")
                        If Taken(owner, n.parentId, newName, n.id) Then Return Fail(409, "A node named " & newName & " already exists here.")
                        n.name = newName
                    Next
                    Return NoContent()

                Case req.Method = "POST" AndAlso seg.Length = 3 AndAlso seg(0) = "nodes" AndAlso (seg(2) = "copy" OrElse seg(2) = "move_to")
                    Dim targetId = ParseId(seg(1))
                    If Not IsContainer(owner, targetId) OrElse targetId = 0 Then Return Fail(404, "Target node " & seg(1) & " not found.")
                    Dim items = If(body?("items"), New JArray)
                    If items.Count = 0 Then Return Fail(400, "items is empty.")
                    Dim sources As New List(Of Tuple(Of PNode, String))
                    For Each it In items
                        Dim n = Find(owner, CLng(it("id")))
                        If n Is Nothing Then Return Fail(404, "Node " & CStr(it("id")) & " not found.")
                        Dim name = If(String.IsNullOrEmpty(CStr(it("name"))), n.name, CStr(it("name")))
                        If Taken(owner, targetId, name, If(seg(2) = "move_to", n.id, 0)) Then Return Fail(409, "A node named " & name & " already exists here.")
                        sources.Add(Tuple.Create(n, name))
                    Next
                    Dim last As PNode = Nothing
                    For Each s In sources
                        If seg(2) = "copy" Then
                            last = CopyTree(s.Item1, targetId, s.Item2)
                        Else
                            s.Item1.parentId = targetId
                            s.Item1.name = s.Item2
                            last = s.Item1
                        End If
                    Next
                    Return StubResponse.Json(NodeJson(last), If(seg(2) = "copy", 201, 200))

                Case req.Method = "POST" AndAlso route = "nodes/files/downloads"
                    Dim id = ParseId(If(req.Field("G"), req.Field("nodeId")))
                    Dim n = Find(owner, id)
                    If n Is Nothing OrElse n.type <> "file" Then Return Fail(404, "File " & id & " not found.")
                    Return StubResponse.Json(New JObject From {{"downloadUrl", n.link}})

                Case req.Method = "POST" AndAlso route = "shares/downloads"
                    Dim n = Find(owner, ParseId(req.Field("nodeId")))
                    If n Is Nothing Then Return Fail(404, "Node " & req.Field("nodeId") & " not found.")
                    NextId += 1
                    Dim sh As New PShare With {.id = NextId, .nodeId = n.id, .name = If(req.Field("name"), n.name), .accessKey = Guid.NewGuid().ToString("N").Substring(0, 12), .owner = owner}
                    Shares(sh.id) = sh
                    Return StubResponse.Json(ShareJson(sh), 201)

                Case seg.Length = 3 AndAlso route.StartsWith("shares/downloads/") AndAlso (req.Method = "GET" OrElse req.Method = "DELETE")
                    Dim sh As PShare = Nothing
                    If Not Shares.TryGetValue(ParseId(seg(2)), sh) OrElse sh.owner <> owner Then Return Fail(404, "Share " & seg(2) & " not found.")
                    If req.Method = "DELETE" Then
                        Shares.Remove(sh.id)
                        Return NoContent()
                    End If
                    Return StubResponse.Json(ShareJson(sh))
            End Select
            Return Nothing
        End Function

        Private Shared Function ShareJson(sh As PShare) As JObject
            Dim n As PNode = Nothing
            Nodes.TryGetValue(sh.nodeId, n)
            Return New JObject From {{"id", sh.id}, {"name", sh.name}, {"nodeId", sh.nodeId}, {"accessKey", sh.accessKey},
                                     {"nodePath", If(n Is Nothing, "", PathOf(n) & "/" & n.name)}, {"cntDownloads", 0}}
        End Function
    End Class
End Namespace
