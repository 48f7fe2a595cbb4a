' Stand-in for the MediaFire API 1.5 that 016_MediafireSDK calls (www.mediafire.com/api/1.5/...). A session
' token comes from user/get_session_token (an e-mail and password make the account on first use); each
' account has its own folders and files: create, list, search, info and links, copy, move, trash, restore,
' purge, and upload/simple with upload/poll_upload. Direct download links are served from
' download.mediafire.com. Repeated slashes in a path are read as one, as web servers do.
Imports System.Security.Cryptography

Namespace Services.Mediafire
    Public Class MediafireService
        Implements IService

        Private Class Item
            Public Key, Name, Parent, Created As String
            Public IsFolder, Trashed As Boolean
            Public Privacy As String = "public"
            Public Data As Byte() = {}
        End Class

        Private Class Account
            Public Email, Password As String
            Public ReadOnly Items As New Dictionary(Of String, Item)
            Public ReadOnly Uploads As New Dictionary(Of String, JObject)
        End Class

        Private Shared ReadOnly Accounts As New Dictionary(Of String, Account)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly ActionTokens As New HashSet(Of String)
        Private Shared ReadOnly Rnd As New Random()
        Private Const Root As String = "myfiles"

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"www.mediafire.com", "download.mediafire.com"}
            End Get
        End Property

        Private Shared Function NewKey(length As Integer) As String
            Const chars = "abcdefghijklmnopqrstuvwxyz0123456789"
            Return New String(Enumerable.Range(0, length).Select(Function(i) chars(Rnd.Next(chars.Length))).ToArray())
        End Function

        Private Shared Function Reply(action As String, body As JObject) As StubResponse
            body("action") = action
            body("result") = "Success"
            body("current_api_version") = "1.5"
            Return StubResponse.Json(New JObject From {{"response", body}})
        End Function

        Private Shared Function Fail(action As String, status As Integer, code As Integer, message As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"response", New JObject From {{"action", action}, {"message", message}, {"error", code}, {"result", "Error"}, {"current_api_version", "1.5"}}}}, status)
        End Function

        Private Shared Function HashOf(data As Byte()) As String
            Using sha = SHA256.Create()
                Return String.Concat(sha.ComputeHash(data).Select(Function(b) b.ToString("x2")))
            End Using
        End Function

        Private Shared Function FileType(name As String) As String
            Select Case IO.Path.GetExtension(name).ToLowerInvariant()
                Case ".png", ".jpg", ".jpeg", ".gif", ".bmp" : Return "image"
                Case ".txt", ".doc", ".docx", ".pdf", ".rtf" : Return "document"
                Case ".zip", ".rar", ".7z" : Return "archive"
                Case ".mp4", ".avi", ".mkv" : Return "video"
                Case ".mp3", ".wav" : Return "audio"
                Case Else : Return "data"
            End Select
        End Function

        Private Shared Function Live(a As Account) As IEnumerable(Of Item)
            Return a.Items.Values.Where(Function(i) Not i.Trashed)
        End Function

        Private Shared Function Children(a As Account, key As String, folders As Boolean) As List(Of Item)
            Return Live(a).Where(Function(i) i.Parent = key AndAlso i.IsFolder = folders).OrderBy(Function(i) i.Name, StringComparer.Ordinal).ToList()
        End Function

        Private Shared Function FileJson(i As Item) As JObject
            Return New JObject From {{"quickkey", i.Key}, {"hash", HashOf(i.Data)}, {"filename", i.Name}, {"description", ""}, {"size", i.Data.Length.ToString()},
                                     {"privacy", i.Privacy}, {"created", i.Created}, {"password_protected", "no"}, {"mimetype", "application/octet-stream"},
                                     {"filetype", FileType(i.Name)}, {"view", "0"}, {"downloads", "0"}, {"views", "0"}, {"parent_folderkey", i.Parent},
                                     {"permissions", New JObject From {{"value", "0"}, {"explicit", "0"}, {"read", "1"}, {"write", "1"}}},
                                     {"links", New JObject From {{"normal_download", "https://www.mediafire.com/file/" & i.Key & "/" & Uri.EscapeDataString(i.Name) & "/file"}}}}
        End Function

        Private Shared Function FolderJson(a As Account, i As Item) As JObject
            Return New JObject From {{"folderkey", i.Key}, {"name", i.Name}, {"description", ""}, {"created", i.Created}, {"privacy", i.Privacy},
                                     {"file_count", Children(a, i.Key, False).Count.ToString()}, {"folder_count", Children(a, i.Key, True).Count.ToString()},
                                     {"revision", "1"}, {"parent_folderkey", If(i.Parent, "")},
                                     {"permissions", New JObject From {{"value", "0"}, {"explicit", "0"}, {"read", "1"}, {"write", "1"}}}}
        End Function

        Private Shared Function FolderKey(req As StubRequest, ParamArray names As String()) As String
            For Each n In names
                Dim v = req.Field(n)
                If Not String.IsNullOrEmpty(v) Then Return v
            Next
            Return Root
        End Function

        Private Shared Function Keys(value As String) As String()
            Return If(value, "").Split({","c}, StringSplitOptions.RemoveEmptyEntries)
        End Function

        Private Shared Function IsFolder(a As Account, key As String) As Boolean
            Dim i As Item = Nothing
            Return a.Items.TryGetValue(key, i) AndAlso i.IsFolder AndAlso Not i.Trashed
        End Function

        ''' <summary>The folder a path of folder names ("/a/b", "" for the root) leads to, or Nothing.</summary>
        Private Shared Function FolderByPath(a As Account, path As String) As String
            Dim key = Root
            For Each part In If(path, "").Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim nextOne = Children(a, key, True).FirstOrDefault(Function(f) String.Equals(f.Name, part, StringComparison.OrdinalIgnoreCase))
                If nextOne Is Nothing Then Return Nothing
                key = nextOne.Key
            Next
            Return key
        End Function

        Private Shared Function Below(a As Account, key As String) As List(Of Item)
            Dim list As New List(Of Item)
            For Each child In Live(a).Where(Function(i) i.Parent = key).ToList()
                list.Add(child)
                If child.IsFolder Then list.AddRange(Below(a, child.Key))
            Next
            Return list
        End Function

        Private Shared Function CopyFolder(a As Account, source As Item, parent As String) As Item
            Dim copy As New Item With {.Key = NewKey(13), .Name = source.Name, .Parent = parent, .IsFolder = True, .Created = DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss"), .Privacy = source.Privacy}
            a.Items(copy.Key) = copy
            For Each child In Live(a).Where(Function(i) i.Parent = source.Key).ToList()
                If child.IsFolder Then
                    CopyFolder(a, child, copy.Key)
                Else
                    Dim f As New Item With {.Key = NewKey(15), .Name = child.Name, .Parent = copy.Key, .Data = child.Data, .Created = copy.Created, .Privacy = child.Privacy}
                    a.Items(f.Key) = f
                End If
            Next
            Return copy
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            If req.Host = "download.mediafire.com" Then
                Dim parts = req.Path.Trim("/"c).Split("/"c)
                If parts.Length < 2 Then Return Nothing
                For Each acc In Accounts.Values
                    Dim f As Item = Nothing
                    If acc.Items.TryGetValue(parts(1), f) AndAlso Not f.IsFolder Then Return StubResponse.Bytes(f.Data)
                Next
                Return Nothing
            End If

            Dim path = Text.RegularExpressions.Regex.Replace(req.Path, "/{2,}", "/")
            If Not path.StartsWith("/api/1.5/") Then Return Nothing
            Dim action = path.Substring("/api/1.5/".Length).Replace(".php", "")

            If action = "user/get_session_token" Then
                Dim email = req.Field("email"), password = req.Field("password")
                If String.IsNullOrEmpty(email) OrElse String.IsNullOrEmpty(password) OrElse String.IsNullOrEmpty(req.Field("application_id")) Then Return Fail(action, 400, 107, "The Credentials you entered are invalid")
                Dim known As Account = Nothing
                If Accounts.TryGetValue(email, known) Then
                    If known.Password <> password Then Return Fail(action, 400, 107, "The Credentials you entered are invalid")
                Else
                    known = New Account With {.Email = email, .Password = password}
                    known.Items(Root) = New Item With {.Key = Root, .Name = "myfiles", .IsFolder = True, .Created = DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss")}
                    Accounts(email) = known
                End If
                Return Reply(action, New JObject From {{"session_token", Store.IssueToken("mediafire", email)}, {"secret_key", NewKey(10)}, {"time", DateTimeOffset.UtcNow.ToUnixTimeSeconds().ToString()}})
            End If

            Dim token = req.Field("session_token")
            If Not Store.IsToken(token) OrElse Not token.StartsWith("mediafire-") Then Return Fail(action, 403, 105, "The supplied Session Token is expired or invalid")
            Dim a = Accounts(Store.TokenUser(token))
            Dim now = DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss")

            Select Case action
                Case "user/session/renew_token", "user/renew_session_token"
                    Return Reply(action, New JObject From {{"session_token", Store.IssueToken("mediafire", a.Email)}})
                Case "user/get_info"
                    Return Reply(action, New JObject From {{"user_info", New JObject From {{"email", a.Email}, {"display_name", a.Email.Split("@"c)(0)}, {"first_name", a.Email.Split("@"c)(0)},
                        {"last_name", ""}, {"created", now}, {"used_storage_size", a.Items.Values.Sum(Function(i) CLng(i.Data.Length)).ToString()}, {"storage_limit", "10737418240"}, {"validated", "yes"}, {"premium", "no"}}}})
                Case "user/get_settings"
                    Return Reply(action, New JObject From {{"settings", New JObject From {{"validated", "yes"}, {"instant_uploads_enabled", "no"},
                        {"used_storage_size", a.Items.Values.Sum(Function(i) CLng(i.Data.Length)).ToString()}, {"storage_limit", "10737418240"}, {"storage_limit_exceeded", "no"},
                        {"previous_file_versions", "0"}, {"default_share_link_status", "enabled"}}}})
                Case "user/get_quota", "user/get_storage_quota"
                    Dim used = a.Items.Values.Sum(Function(i) CLng(i.Data.Length))
                    Return Reply(action, New JObject From {{"storage_base", "10737418240"}, {"storage_bonus", "0"}, {"storage_limit", "10737418240"}, {"storage_used", used.ToString()},
                                                           {"bandwidth_limit", "0"}, {"bandwidth_used", "0"}})
                Case "user/get_action_token"
                    Dim type = req.Field("type")
                    If type <> "image" AndAlso type <> "upload" Then Return Fail(action, 400, 108, "The type of action token is invalid")
                    Dim t = NewKey(40)
                    ActionTokens.Add(t)
                    Return Reply(action, New JObject From {{"action_token", t}})
                Case "user/revoke_action_token"
                    Dim t = If(req.Field("action_token"), req.Field("token"))
                    If t Is Nothing OrElse Not ActionTokens.Remove(t) Then Return Fail(action, 400, 108, "The action token is invalid")
                    Return Reply(action, New JObject)

                Case "folder/create"
                    Dim parent = FolderKey(req, "parent_key")
                    Dim name = req.Field("foldername")
                    If Not IsFolder(a, parent) Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                    If String.IsNullOrWhiteSpace(name) Then Return Fail(action, 400, 114, "Invalid folder name")
                    Dim f As New Item With {.Key = NewKey(13), .Name = name, .Parent = parent, .IsFolder = True, .Created = now, .Privacy = If(req.Field("hidden") = "yes", "private", "public")}
                    a.Items(f.Key) = f
                    Return Reply(action, New JObject From {{"folder_key", f.Key}, {"parent_folderkey", parent}, {"name", name}, {"privacy", f.Privacy}, {"upload_key", f.Key}})
                Case "folder/get_info"
                    Dim key = FolderKey(req, "folder_key")
                    If Not IsFolder(a, key) Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                    Return Reply(action, New JObject From {{"folder_info", FolderJson(a, a.Items(key))}})
                Case "folder/get_content"
                    Dim key = FolderKey(req, "folder_key")
                    If Not IsFolder(a, key) Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                    Dim folders = req.Field("content_type") = "folders"
                    Dim list = Children(a, key, folders)
                    Dim filter = If(req.Field("filter"), "").ToLowerInvariant()
                    If filter = "public" OrElse filter = "private" Then
                        list = list.Where(Function(i) i.Privacy = filter).ToList()
                    ElseIf filter <> "" AndAlso Not folders Then
                        list = list.Where(Function(i) FileType(i.Name) = filter).ToList()
                    End If
                    Select Case req.Field("order_by")
                        Case "created" : list = list.OrderBy(Function(i) i.Created).ToList()
                        Case "size" : list = list.OrderBy(Function(i) i.Data.Length).ToList()
                    End Select
                    If req.Field("order_direction") = "desc" Then list.Reverse()
                    Dim size = If(String.IsNullOrEmpty(req.Field("chunk_size")), 100, CInt(req.Field("chunk_size")))
                    Dim chunk = If(String.IsNullOrEmpty(req.Field("chunk")), 1, CInt(req.Field("chunk")))
                    If size < 1 OrElse chunk < 1 Then Return Fail(action, 400, 129, "The chunk and chunk_size must be at least 1")
                    Dim page = list.Skip((chunk - 1) * size).Take(size).ToList()
                    Dim content As New JObject From {{"chunk_size", size.ToString()}, {"content_type", If(folders, "folders", "files")}, {"chunk_number", chunk.ToString()},
                                                     {"folderkey", key}, {"more_chunks", If(list.Count > chunk * size, "yes", "no")}}
                    content(If(folders, "folders", "files")) = New JArray(page.Select(Function(i) If(folders, FolderJson(a, i), FileJson(i))))
                    Return Reply(action, New JObject From {{"folder_content", content}})
                Case "folder/get_chunk"
                    Dim key = FolderByPath(a, req.Field("path"))
                    If key Is Nothing Then Return Fail(action, 404, 112, "Unknown or Invalid Folder path")
                    Dim all = If(req.Field("query_depth") = "-1", Below(a, key), Live(a).Where(Function(i) i.Parent = key).ToList())
                    Return Reply(action, New JObject From {{"folder_content", New JObject From {{"folderkey", key},
                        {"folders", New JArray(all.Where(Function(i) i.IsFolder).Select(Function(i) FolderJson(a, i)))},
                        {"files", New JArray(all.Where(Function(i) Not i.IsFolder).Select(Function(i) FileJson(i)))}}}})
                Case "folder/search"
                    Dim text = req.Field("search_text")
                    If String.IsNullOrEmpty(text) Then Return Fail(action, 400, 129, "The search text is missing")
                    Dim scope = If(String.IsNullOrEmpty(req.Field("folder_key")), Live(a).Where(Function(i) i.Key <> Root).ToList(), Below(a, req.Field("folder_key")))
                    Dim found = scope.Where(Function(i) i.Name.IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0).OrderBy(Function(i) i.Name, StringComparer.Ordinal).ToList()
                    Dim results As New JArray
                    For Each i In found
                        Dim o = If(i.IsFolder, FolderJson(a, i), FileJson(i))
                        o("type") = If(i.IsFolder, "folder", "file")
                        o("parent_name") = a.Items(i.Parent).Name
                        results.Add(o)
                    Next
                    Return Reply(action, New JObject From {{"search_version", "1"}, {"results_count", found.Count.ToString()}, {"results", results}})
                Case "folder/copy"
                    Dim src As Item = Nothing
                    If Not a.Items.TryGetValue(If(req.Field("folder_key_src"), ""), src) OrElse Not src.IsFolder OrElse src.Trashed OrElse src.Key = Root Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                    Dim dst = FolderKey(req, "folder_key_dst")
                    If Not IsFolder(a, dst) Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                    Return Reply(action, New JObject From {{"new_folderkey", CopyFolder(a, src, dst).Key}, {"asynchronous", "no"}})
                Case "folder/move"
                    Dim srcKeys = Keys(If(req.Field("folder_key_src"), req.Field("folder_key")))
                    Dim dst = FolderKey(req, "folder_key_dst", "target_folder_key")
                    If srcKeys.Length = 0 OrElse Not srcKeys.All(Function(k) IsFolder(a, k) AndAlso k <> Root) OrElse Not IsFolder(a, dst) Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                    For Each k In srcKeys
                        If k = dst OrElse Below(a, k).Any(Function(i) i.Key = dst) Then Return Fail(action, 400, 140, "A folder cannot be moved into itself")
                    Next
                    For Each k In srcKeys
                        a.Items(k).Parent = dst
                    Next
                    Return Reply(action, New JObject From {{"asynchronous", "no"}})
                Case "folder/delete"
                    Dim srcKeys = Keys(If(req.Field("folder_key"), req.Field("folder_key_src")))
                    If srcKeys.Length = 0 OrElse Not srcKeys.All(Function(k) IsFolder(a, k) AndAlso k <> Root) Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                    For Each k In srcKeys
                        a.Items(k).Trashed = True
                    Next
                    Return Reply(action, New JObject From {{"asynchronous", "no"}})
                Case "folder/restore"
                    Dim f As Item = Nothing
                    If Not a.Items.TryGetValue(If(req.Field("folder_key"), ""), f) OrElse Not f.IsFolder OrElse Not f.Trashed Then Return Fail(action, 404, 112, "The folder is not in the trash")
                    If Not String.IsNullOrEmpty(req.Field("path")) Then
                        Dim dst = FolderByPath(a, req.Field("path"))
                        If dst Is Nothing Then Return Fail(action, 404, 112, "Unknown or Invalid Folder path")
                        f.Parent = dst
                    End If
                    f.Trashed = False
                    Return Reply(action, New JObject)
                Case "folder/purge"
                    Dim purge = If(String.IsNullOrEmpty(req.Field("folder_key")), a.Items.Values.Where(Function(i) i.Trashed).Select(Function(i) i.Key).ToList(), Keys(req.Field("folder_key")).ToList())
                    For Each k In purge
                        If a.Items.ContainsKey(k) AndAlso k <> Root Then
                            For Each i In Below(a, k)
                                a.Items.Remove(i.Key)
                            Next
                            a.Items.Remove(k)
                        End If
                    Next
                    Return Reply(action, New JObject From {{"purged_folderkeys", New JArray(purge)}})
                Case "folder/get_trash"
                    Dim folders = req.Field("content_type") = "folders"
                    Dim trashed = a.Items.Values.Where(Function(i) i.Trashed AndAlso i.IsFolder = folders).OrderBy(Function(i) i.Name, StringComparer.Ordinal).ToList()
                    Dim o As New JObject From {{"name", "Trash"}, {"folder_count", a.Items.Values.Where(Function(i) i.Trashed AndAlso i.IsFolder).Count().ToString()},
                                               {"file_count", a.Items.Values.Where(Function(i) i.Trashed AndAlso Not i.IsFolder).Count().ToString()}, {"chunk_size", "100"},
                                               {"content_type", If(folders, "folders", "files")}, {"chunk_number", If(req.Field("chunk"), "1")}, {"more_chunks", "no"}, {"revision", "1"}}
                    o(If(folders, "folders", "files")) = New JArray(trashed.Select(Function(i) If(folders, FolderJson(a, i), FileJson(i))))
                    Return Reply(action, o)

                Case "file/get_info", "file/get_links", "file/copy", "file/move", "file/delete", "file/purge"
                    Dim qks = Keys(req.Field("quick_key"))
                    Dim files As New List(Of Item)
                    For Each k In qks
                        Dim f As Item = Nothing
                        If Not a.Items.TryGetValue(k, f) OrElse f.IsFolder OrElse (f.Trashed AndAlso action <> "file/purge") Then Return Fail(action, 404, 110, "Unknown or Invalid QuickKey")
                        files.Add(f)
                    Next
                    If files.Count = 0 Then Return Fail(action, 404, 110, "Unknown or Invalid QuickKey")
                    Select Case action
                        Case "file/get_info"
                            If files.Count = 1 Then Return Reply(action, New JObject From {{"file_info", FileJson(files(0))}})
                            Return Reply(action, New JObject From {{"file_infos", New JArray(files.Select(Function(f) FileJson(f)))}})
                        Case "file/get_links"
                            Return Reply(action, New JObject From {{"links", New JArray(files.Select(Function(f) New JObject From {
                                {"quickkey", f.Key}, {"view", "https://www.mediafire.com/view/" & f.Key & "/" & Uri.EscapeDataString(f.Name)},
                                {"normal_download", "https://www.mediafire.com/file/" & f.Key & "/" & Uri.EscapeDataString(f.Name) & "/file"},
                                {"direct_download", "https://download.mediafire.com/" & NewKey(12) & "/" & f.Key & "/" & Uri.EscapeDataString(f.Name)},
                                {"one_time", New JObject From {{"download", "https://download.mediafire.com/" & NewKey(12) & "/" & f.Key & "/" & Uri.EscapeDataString(f.Name)}}}}))}})
                        Case "file/copy"
                            Dim dst = FolderKey(req, "folder_key")
                            If Not IsFolder(a, dst) Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                            Dim made As New JArray
                            For Each f In files
                                Dim c As New Item With {.Key = NewKey(15), .Name = f.Name, .Parent = dst, .Data = f.Data, .Created = now, .Privacy = f.Privacy}
                                a.Items(c.Key) = c
                                made.Add(c.Key)
                            Next
                            Return Reply(action, New JObject From {{"asynchronous", "no"}, {"new_quickkeys", made}, {"skipped_count", "0"}, {"other_count", "0"}})
                        Case "file/move"
                            Dim dst = FolderKey(req, "folder_key")
                            If Not IsFolder(a, dst) Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                            files.ForEach(Sub(f) f.Parent = dst)
                            Return Reply(action, New JObject From {{"asynchronous", "no"}})
                        Case "file/delete"
                            files.ForEach(Sub(f) f.Trashed = True)
                            Return Reply(action, New JObject From {{"asynchronous", "no"}})
                        Case Else
                            files.ForEach(Sub(f) a.Items.Remove(f.Key))
                            Return Reply(action, New JObject From {{"asynchronous", "no"}})
                    End Select

                Case "upload/simple"
                    Dim name = req.Headers("x-filename")
                    If String.IsNullOrEmpty(name) Then Return Fail(action, 400, 107, "The file name is missing")
                    Dim parent = FolderKey(req, "folder_key")
                    If Not IsFolder(a, parent) Then Return Fail(action, 404, 112, "Unknown or Invalid FolderKey")
                    Dim key = NewKey(11)
                    Dim poll As New JObject From {{"result", "0"}, {"status", "99"}, {"description", "No more requests for this key"}, {"fileerror", ""}}
                    If req.Headers("x-filesize") <> req.Body.Length.ToString() Then
                        poll("fileerror") = "3"
                    ElseIf Not String.Equals(req.Headers("x-filehash"), HashOf(req.Body), StringComparison.OrdinalIgnoreCase) Then
                        poll("fileerror") = "13"
                    Else
                        Dim finalName = name
                        Dim n = 0
                        Do While Children(a, parent, False).Any(Function(i) i.Name = finalName)
                            n += 1
                            finalName = IO.Path.GetFileNameWithoutExtension(name) & "(" & n & ")" & IO.Path.GetExtension(name)
                        Loop
                        Dim f As New Item With {.Key = NewKey(15), .Name = finalName, .Parent = parent, .Data = req.Body, .Created = now}
                        a.Items(f.Key) = f
                        poll("quickkey") = f.Key
                        poll("filename") = f.Name
                        poll("size") = f.Data.Length.ToString()
                    End If
                    a.Uploads(key) = poll
                    Return Reply(action, New JObject From {{"doupload", New JObject From {{"result", "0"}, {"key", key}}}})
                Case "upload/poll_upload"
                    Dim poll As JObject = Nothing
                    If Not a.Uploads.TryGetValue(If(req.Field("key"), ""), poll) Then Return Fail(action, 404, 129, "Unknown upload key")
                    Return Reply(action, New JObject From {{"doupload", poll}})
            End Select
            Return Nothing
        End Function
    End Class
End Namespace
