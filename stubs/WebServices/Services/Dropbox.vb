' Stand-in for the Dropbox API v2 that 009_dropboxSDK calls: www.dropbox.com (oauth2/authorize hands out a
' code by redirecting to redirect_uri; shared links /s/... serve the file back), api.dropboxapi.com
' (oauth2/token, auth/token/revoke, users/get_current_account, users/get_space_usage, files/list_folder and
' its continue, create_folder_v2, move_v2, delete_v2, sharing/create_shared_link_with_settings) and
' content.dropboxapi.com (files/upload, files/download, arguments in the Dropbox-API-Arg header).
' Each account (one per code) has its own tree; failures answer Dropbox's error_summary/error shape.
Namespace Services.Dropbox
    Public Class DropboxService
        Implements IService

        Private Class Node
            Public IsDir As Boolean
            Public Display As String
            Public Id As String
            Public Rev As String
            Public Data As Byte() = {}
            Public Modified As String = DateTime.UtcNow.ToString("yyyy-MM-ddTHH:mm:ssZ")
            Public LinkId As String
        End Class

        Private Class Account
            Public Id As String
            Public Tree As New SortedDictionary(Of String, Node)(StringComparer.Ordinal)
        End Class

        Private Shared ReadOnly Gate As New Object
        ' code -> (client_id, redirect_uri)
        Private Shared ReadOnly Codes As New Dictionary(Of String, Tuple(Of String, String))
        ' token -> account
        Private Shared ReadOnly Accounts As New Dictionary(Of String, Account)
        Private Shared ReadOnly Revoked As New HashSet(Of String)
        ' cursor -> entries still to hand out
        Private Shared ReadOnly Cursors As New Dictionary(Of String, Tuple(Of Account, List(Of JObject), Integer))
        ' link id -> (account, path)
        Private Shared ReadOnly Links As New Dictionary(Of String, Tuple(Of Account, String))

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"www.dropbox.com", "api.dropboxapi.com", "content.dropboxapi.com"}
            End Get
        End Property

        ''' <summary>Dropbox's 409 reply: "tag/inner/..." with the nested tags.</summary>
        Private Shared Function Fail(status As Integer, ParamArray tags As String()) As StubResponse
            Dim err As JObject = Nothing
            For i = tags.Length - 1 To 0 Step -1
                Dim o As New JObject From {{".tag", tags(i)}}
                If err IsNot Nothing Then o(tags(i)) = err
                err = o
            Next
            Return StubResponse.Json(New JObject From {{"error_summary", String.Join("/", tags) & "/.."}, {"error", err}}, status)
        End Function

        Private Shared Function Norm(p As String) As String
            If String.IsNullOrEmpty(p) OrElse p = "/" Then Return ""
            Return "/" & p.Trim("/"c)
        End Function

        Private Shared Function Parent(p As String) As String
            Dim i = p.LastIndexOf("/"c)
            Return If(i <= 0, "", p.Substring(0, i))
        End Function

        Private Shared Function Meta(n As Node) As JObject
            Dim o As New JObject From {{".tag", If(n.IsDir, "folder", "file")}, {"name", n.Display.Substring(n.Display.LastIndexOf("/"c) + 1)},
                                       {"id", n.Id}, {"path_lower", n.Display.ToLowerInvariant()}, {"path_display", n.Display}}
            If Not n.IsDir Then
                o("client_modified") = n.Modified
                o("server_modified") = n.Modified
                o("rev") = n.Rev
                o("size") = n.Data.Length
            End If
            Return o
        End Function

        ''' <summary>Finds a node by path or "id:..."; Nothing when missing.</summary>
        Private Shared Function Find(a As Account, p As String, ByRef key As String) As Node
            If p IsNot Nothing AndAlso p.StartsWith("id:") Then
                Dim hit = a.Tree.FirstOrDefault(Function(kv) kv.Value.Id = p)
                key = hit.Key
                Return hit.Value
            End If
            key = Norm(p).ToLowerInvariant()
            Dim n As Node = Nothing
            Return If(a.Tree.TryGetValue(key, n), n, Nothing)
        End Function

        ''' <summary>Creates the folders of a path that are missing.</summary>
        Private Shared Sub MakeParents(a As Account, display As String)
            Dim p = Parent(display)
            If p = "" OrElse a.Tree.ContainsKey(p.ToLowerInvariant()) Then Return
            MakeParents(a, p)
            a.Tree(p.ToLowerInvariant()) = New Node With {.IsDir = True, .Display = p, .Id = "id:" & Store.NewId()}
        End Sub

        ''' <summary>A free name: "a.txt" -> "a (1).txt" while taken.</summary>
        Private Shared Function FreeName(a As Account, display As String) As String
            Dim i = 0
            Dim candidate = display
            Dim ext = IO.Path.GetExtension(display)
            Dim stem = display.Substring(0, display.Length - ext.Length)
            While a.Tree.ContainsKey(candidate.ToLowerInvariant())
                i += 1
                candidate = stem & " (" & i & ")" & ext
            End While
            Return candidate
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            SyncLock Gate
                Return Answer(req)
            End SyncLock
        End Function

        Private Function Answer(req As StubRequest) As StubResponse
            If req.Host = "www.dropbox.com" Then
                If req.Path = "/oauth2/authorize" Then
                    If req.Query("response_type") <> "code" OrElse String.IsNullOrEmpty(req.Query("client_id")) Then Return StubResponse.Text("invalid request", status:=400)
                    ' Codes are mixed case, as the real ones.
                    Dim code = "Cd" & Store.NewId() & "XyZ"
                    Codes(code) = Tuple.Create(req.Query("client_id"), If(req.Query("redirect_uri"), ""))
                    If String.IsNullOrEmpty(req.Query("redirect_uri")) Then Return StubResponse.Text(code)
                    Return StubResponse.Redirect(req.Query("redirect_uri") & If(req.Query("redirect_uri").Contains("?"), "&", "?") & "code=" & Uri.EscapeDataString(code), 302)
                End If
                If req.Path.StartsWith("/s/") Then
                    Dim parts = req.Path.Split("/"c)
                    Dim link As Tuple(Of Account, String) = Nothing
                    If parts.Length < 3 OrElse Not Links.TryGetValue(parts(2), link) Then Return StubResponse.Text("not found", status:=404)
                    Dim lk As String = Nothing
                    Dim n = Find(link.Item1, link.Item2, lk)
                    If n Is Nothing Then Return StubResponse.Text("not found", status:=404)
                    Return StubResponse.Bytes(n.Data)
                End If
                Return Nothing
            End If

            If req.Host = "api.dropboxapi.com" AndAlso req.Path = "/oauth2/token" Then
                Dim code = req.Field("code")
                Dim issued As Tuple(Of String, String) = Nothing
                If req.Field("grant_type") <> "authorization_code" Then Return StubResponse.Json(New JObject From {{"error", "unsupported_grant_type"}}, 400)
                If code Is Nothing OrElse Not Codes.TryGetValue(code, issued) OrElse issued.Item1 <> req.Field("client_id") OrElse issued.Item2 <> If(req.Field("redirect_uri"), "") Then
                    Return StubResponse.Json(New JObject From {{"error", "invalid_grant"}, {"error_description", "code doesn't exist or has expired"}}, 400)
                End If
                If String.IsNullOrEmpty(req.Field("client_secret")) Then Return StubResponse.Json(New JObject From {{"error", "invalid_client"}}, 400)
                Codes.Remove(code)
                Dim acc As New Account With {.Id = "dbid:" & Store.NewId()}
                Dim token = Store.IssueToken("dropbox", acc.Id)
                Accounts(token) = acc
                Return StubResponse.Json(New JObject From {{"access_token", token}, {"token_type", "bearer"}, {"uid", acc.Id.Substring(5)}, {"account_id", acc.Id}})
            End If

            Dim bearer = req.Token()
            Dim a As Account = Nothing
            If bearer Is Nothing OrElse Revoked.Contains(bearer) OrElse Not Accounts.TryGetValue(bearer, a) Then Return Fail(401, "invalid_access_token")
            Dim arg As JObject = If(req.Headers("Dropbox-API-Arg") IsNot Nothing, JObject.Parse(req.Headers("Dropbox-API-Arg")), TryCast(req.Json, JObject))
            If arg Is Nothing Then arg = New JObject
            Dim key As String = Nothing

            Select Case req.Host & req.Path
                Case "api.dropboxapi.com/2/auth/token/revoke"
                    Revoked.Add(bearer)
                    Return StubResponse.Text("null", "application/json")

                Case "api.dropboxapi.com/2/users/get_current_account"
                    Dim nm = "User " & a.Id.Substring(5)
                    Return StubResponse.Json(New JObject From {
                        {"account_id", a.Id},
                        {"name", New JObject From {{"given_name", "User"}, {"surname", a.Id.Substring(5)}, {"familiar_name", "User"}, {"display_name", nm}, {"abbreviated_name", "U"}}},
                        {"email", a.Id.Substring(5) & "@example.com"}, {"email_verified", True}, {"disabled", False}, {"country", "US"}, {"locale", "en"},
                        {"referral_link", "https://db.tt/" & a.Id.Substring(5)}, {"is_paired", False},
                        {"account_type", New JObject From {{".tag", "basic"}}},
                        {"root_info", New JObject From {{".tag", "user"}, {"root_namespace_id", a.Id.Substring(5)}, {"home_namespace_id", a.Id.Substring(5)}}}})

                Case "api.dropboxapi.com/2/users/get_space_usage"
                    Dim used = a.Tree.Values.Sum(Function(n) CLng(n.Data.Length))
                    Return StubResponse.Json(New JObject From {{"used", used}, {"allocation", New JObject From {{".tag", "individual"}, {"allocated", 2147483648L}}}})

                Case "content.dropboxapi.com/2/files/upload"
                    Dim display = Norm(CStr(arg("path")))
                    If display = "" Then Return Fail(409, "path", "malformed_path")
                    Dim existing = Find(a, display, key)
                    If existing IsNot Nothing Then
                        If existing.IsDir OrElse Not CBool(If(arg("autorename"), False)) Then Return Fail(409, "path", "conflict", "file")
                        display = FreeName(a, display)
                    End If
                    If a.Tree.Where(Function(kv) Not kv.Value.IsDir).Any(Function(kv) display.ToLowerInvariant().StartsWith(kv.Key & "/")) Then Return Fail(409, "path", "conflict", "file")
                    MakeParents(a, display)
                    Dim n As New Node With {.Display = display, .Id = "id:" & Store.NewId(), .Rev = Store.NewId(), .Data = req.Body}
                    a.Tree(display.ToLowerInvariant()) = n
                    Return StubResponse.Json(Meta(n))

                Case "content.dropboxapi.com/2/files/download"
                    Dim n = Find(a, CStr(arg("path")), key)
                    If n Is Nothing Then Return Fail(409, "path", "not_found")
                    If n.IsDir Then Return Fail(409, "path", "not_file")
                    Dim r = StubResponse.Bytes(n.Data)
                    r.Headers("Dropbox-API-Result") = Meta(n).ToString(Newtonsoft.Json.Formatting.None)
                    Return r

                Case "api.dropboxapi.com/2/files/list_folder"
                    Dim p = CStr(arg("path"))
                    Dim folder As Node = Nothing
                    If Norm(p) <> "" Then
                        folder = Find(a, p, key)
                        If folder Is Nothing Then Return Fail(409, "path", "not_found")
                        If Not folder.IsDir Then Return Fail(409, "path", "not_folder")
                    Else
                        key = ""
                    End If
                    Dim recursive = CBool(If(arg("recursive"), False))
                    Dim entries = a.Tree.Where(Function(kv) If(recursive, kv.Key.StartsWith(key & "/"), Parent(kv.Key) = key)).Select(Function(kv) Meta(kv.Value)).ToList()
                    Dim limit = If(arg("limit") Is Nothing, 2000, CInt(arg("limit")))
                    If limit < 1 OrElse limit > 2000 Then Return StubResponse.Text("Error in call to API function ""files/list_folder"": request body: limit: value must be between 1 and 2000", status:=400)
                    Return Page(a, entries, limit)

                Case "api.dropboxapi.com/2/files/list_folder/continue"
                    Dim rest As Tuple(Of Account, List(Of JObject), Integer) = Nothing
                    Dim cur = CStr(arg("cursor"))
                    If cur Is Nothing OrElse Not Cursors.TryGetValue(cur, rest) OrElse rest.Item1 IsNot a Then
                        Return StubResponse.Text("Error in call to API function ""files/list_folder/continue"": Invalid ""cursor"" parameter", status:=400)
                    End If
                    Return Page(a, rest.Item2, rest.Item3)

                Case "api.dropboxapi.com/2/files/create_folder_v2"
                    Dim display = Norm(CStr(arg("path")))
                    If display = "" Then Return Fail(409, "path", "malformed_path")
                    If Find(a, display, key) IsNot Nothing Then
                        If Not CBool(If(arg("autorename"), False)) Then Return Fail(409, "path", "conflict", "folder")
                        display = FreeName(a, display)
                    End If
                    MakeParents(a, display)
                    Dim n As New Node With {.IsDir = True, .Display = display, .Id = "id:" & Store.NewId()}
                    a.Tree(display.ToLowerInvariant()) = n
                    Return StubResponse.Json(New JObject From {{"metadata", Meta(n)}})

                Case "api.dropboxapi.com/2/files/move_v2"
                    Dim n = Find(a, CStr(arg("from_path")), key)
                    If n Is Nothing Then Return Fail(409, "from_lookup", "not_found")
                    Dim target = Norm(CStr(arg("to_path")))
                    Dim other As String = Nothing
                    If target = "" Then Return Fail(409, "to", "malformed_path")
                    If target.ToLowerInvariant().StartsWith(key & "/") Then Return Fail(409, "duplicated_or_nested_paths")
                    If Find(a, target, other) IsNot Nothing Then
                        If Not CBool(If(arg("autorename"), False)) Then Return Fail(409, "to", "conflict", If(n.IsDir, "folder", "file"))
                        target = FreeName(a, target)
                    End If
                    MakeParents(a, target)
                    Dim oldDisplay = n.Display
                    For Each k In a.Tree.Keys.Where(Function(x) x = key OrElse x.StartsWith(key & "/")).ToList()
                        Dim moved = a.Tree(k)
                        a.Tree.Remove(k)
                        moved.Display = target & moved.Display.Substring(oldDisplay.Length)
                        a.Tree(moved.Display.ToLowerInvariant()) = moved
                    Next
                    Return StubResponse.Json(New JObject From {{"metadata", Meta(n)}})

                Case "api.dropboxapi.com/2/files/delete_v2"
                    Dim n = Find(a, CStr(arg("path")), key)
                    If n Is Nothing Then Return Fail(409, "path_lookup", "not_found")
                    For Each k In a.Tree.Keys.Where(Function(x) x = key OrElse x.StartsWith(key & "/")).ToList()
                        a.Tree.Remove(k)
                    Next
                    Return StubResponse.Json(New JObject From {{"metadata", Meta(n)}})

                Case "api.dropboxapi.com/2/sharing/create_shared_link_with_settings"
                    Dim n = Find(a, CStr(arg("path")), key)
                    If n Is Nothing Then Return Fail(409, "path", "not_found")
                    If n.LinkId IsNot Nothing Then Return Fail(409, "shared_link_already_exists")
                    n.LinkId = Store.NewId()
                    Links(n.LinkId) = Tuple.Create(a, n.Id)
                    Dim nm = n.Display.Substring(n.Display.LastIndexOf("/"c) + 1)
                    Return StubResponse.Json(New JObject From {{".tag", If(n.IsDir, "folder", "file")}, {"url", "https://www.dropbox.com/s/" & n.LinkId & "/" & Uri.EscapeDataString(nm) & "?dl=0"},
                                                               {"name", nm}, {"id", n.Id}, {"path_lower", n.Display.ToLowerInvariant()},
                                                               {"link_permissions", New JObject From {{"can_revoke", True}}}})
            End Select
            Return Nothing
        End Function

        ''' <summary>Answers up to limit entries; the rest stay behind a new cursor.</summary>
        Private Shared Function Page(a As Account, entries As List(Of JObject), limit As Integer) As StubResponse
            Dim cursor = "AAC" & Store.NewId()
            Dim rest = entries.Skip(limit).ToList()
            Cursors(cursor) = Tuple.Create(a, rest, limit)
            Return StubResponse.Json(New JObject From {{"entries", New JArray(entries.Take(limit))}, {"cursor", cursor}, {"has_more", rest.Count > 0}})
        End Function
    End Class
End Namespace
