' Stand-in for the Zoho Docs API that 022_PrireLorZohoDocsSDK calls: accounts.zoho.com (apiauthtoken/nb/create:
' an account per e-mail, its first password sticks, the reply is the AUTHTOKEN=/RESULT= text),
' apidocs.zoho.com/files/v1 (upload, content, rename, move, copy, trash, delete, revisions, folders and their
' listing, sharing, public links; the authtoken in the query) and docsapi.zoho.com/docs/file (gettags, addtag,
' removetag). docs.zoho.com/file/<link> serves a public link's file. Replies are
' {"response":{"uri":...,"result":{...}}}; failures {"message":...,"response":{"uri":...,"message":...}}.
Namespace Services.ZohoDocs
    Public Class ZohoDocsService
        Implements IService

        Private Class Doc
            Public Id As String
            Public Name As String
            Public FolderId As String = ""
            Public Trashed As Boolean
            Public Revisions As New List(Of Byte())
            Public Created As DateTime = DateTime.UtcNow
            Public Tags As New List(Of String)
            Public SharedWith As New List(Of String)
            Public LinkId As String
        End Class

        Private Class Folder
            Public Id As String
            Public Name As String
            Public ParentId As String = ""
            Public Trashed As Boolean
            Public SharedWith As New List(Of String)
        End Class

        Private Class Account
            Public Email As String
            Public Password As String
            Public Docs As New Dictionary(Of String, Doc)
            Public Folders As New Dictionary(Of String, Folder)
            Public TagIds As New Dictionary(Of String, Long)
        End Class

        Private Shared ReadOnly Gate As New Object
        Private Shared ReadOnly Accounts As New Dictionary(Of String, Account)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly Tokens As New Dictionary(Of String, Account)
        Private Shared ReadOnly Links As New Dictionary(Of String, Tuple(Of Account, String))
        Private Shared TagCounter As Long = 1000

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"accounts.zoho.com", "apidocs.zoho.com", "docsapi.zoho.com", "docs.zoho.com"}
            End Get
        End Property

        Private Shared Function Ok(uri As String, result As JObject) As StubResponse
            Return StubResponse.Json(New JObject From {{"response", New JObject From {{"uri", uri}, {"result", result}}}})
        End Function

        Private Shared Function Fail(status As Integer, uri As String, message As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"message", message}, {"response", New JObject From {{"uri", uri}, {"message", message}}}}, status)
        End Function

        Private Shared Function Detail(d As Doc) As JObject
            Dim ext = IO.Path.GetExtension(d.Name).TrimStart("."c)
            Dim stamp = CLng((d.Created - New DateTime(1970, 1, 1)).TotalMilliseconds)
            Return New JObject From {{"DOCID", d.Id}, {"DOCNAME", IO.Path.GetFileNameWithoutExtension(d.Name)}, {"FILE_EXTN", ext},
                                     {"DOCTYPE", If(ext = "txt", "writer", "other")}, {"FOLDER_ID", d.FolderId}, {"IS_TRASHED", d.Trashed.ToString().ToLowerInvariant()},
                                     {"AUTHOR_NAME", "Stand-in"}, {"CREATED_TIME", d.Created.ToString("MMM d, yyyy")}, {"LAST_MODIFIEDTIME", d.Created.ToString("MMM d, yyyy")},
                                     {"LAST_MODIFIEDTIME_IN_MILLISECONDS", stamp.ToString()}, {"SERVICE_TYPE", "upload"}, {"IS_SHARED", d.SharedWith.Count > 0}}
        End Function

        Private Shared Function Listing(a As Account, folderId As String, category As String) As JObject
            Dim files = a.Docs.Values.Where(Function(d) d.FolderId = folderId AndAlso Not d.Trashed AndAlso (category Is Nothing OrElse CStr(Detail(d)("DOCTYPE")) = category)).OrderBy(Function(d) d.Name, StringComparer.Ordinal)
            Dim folders = a.Folders.Values.Where(Function(f) f.ParentId = folderId AndAlso Not f.Trashed).OrderBy(Function(f) f.Name, StringComparer.Ordinal)
            Return New JObject From {{"FILES", New JArray(files.Select(Function(d) Detail(d)))},
                                     {"FOLDERS", New JArray(folders.Select(Function(f) New JObject From {{"FOLDER_ID", f.Id}, {"FOLDER_NAME", f.Name}, {"PARENT_FOLDER_ID", f.ParentId}}))}}
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            SyncLock Gate
                Return Answer(req)
            End SyncLock
        End Function

        Private Function Answer(req As StubRequest) As StubResponse
            If req.Host = "accounts.zoho.com" Then
                If req.Path <> "/apiauthtoken/nb/create" Then Return Nothing
                Dim email = req.Field("EMAIL_ID"), password = req.Field("PASSWORD")
                If String.IsNullOrEmpty(email) OrElse Not email.Contains("@") Then
                    Return StubResponse.Json(New JObject From {{"response", New JObject From {{"uri", req.Path}, {"error", New JObject From {{"code", "Wrong Email Address."}, {"detail", "API_INVALID_USER"}}}}}})
                End If
                Dim acc As Account = Nothing
                If Not Accounts.TryGetValue(email, acc) Then
                    acc = New Account With {.Email = email, .Password = password}
                    Accounts(email) = acc
                End If
                If acc.Password <> password Then
                    Return StubResponse.Json(New JObject From {{"response", New JObject From {{"uri", req.Path}, {"error", New JObject From {{"code", "Wrong Password."}, {"detail", "API_INVALID_PASSWORD"}}}}}})
                End If
                Dim token = Guid.NewGuid().ToString("N")
                Tokens(token) = acc
                Return StubResponse.Text("#" & vbLf & "#" & DateTime.UtcNow.ToString("ddd MMM dd HH:mm:ss 'UTC' yyyy") & vbLf & "AUTHTOKEN=" & token & vbLf & "RESULT=TRUE" & vbLf)
            End If

            If req.Host = "docs.zoho.com" Then
                Dim link As Tuple(Of Account, String) = Nothing
                If Not req.Path.StartsWith("/file/") OrElse Not Links.TryGetValue(req.Path.Substring(6), link) Then Return Nothing
                Dim ld As Doc = Nothing
                If Not link.Item1.Docs.TryGetValue(link.Item2, ld) OrElse ld.LinkId Is Nothing Then Return StubResponse.Text("This link is no longer available.", status:=404)
                Return StubResponse.Bytes(ld.Revisions.Last())
            End If

            Dim a As Account = Nothing
            Dim tok = req.Query("authtoken")
            If tok Is Nothing OrElse Not Tokens.TryGetValue(tok, a) Then Return Fail(401, req.Path, "Invalid authtoken.")

            Dim parts = req.Path.Trim("/"c).Split("/"c)
            Dim d As Doc = Nothing
            If req.Host = "docsapi.zoho.com" Then
                Select Case req.Path
                    Case "/docs/file/gettags"
                        Return Ok(req.Path, New JObject From {{"tags", New JArray(a.TagIds.OrderBy(Function(t) t.Value).Select(Function(t) New JObject From {{"tagId", t.Value}, {"tagName", t.Key}}))}})
                    Case "/docs/file/addtag", "/docs/file/removetag"
                        If req.Query("resid") Is Nothing OrElse Not a.Docs.TryGetValue(req.Query("resid"), d) Then Return Fail(404, req.Path, "No such document.")
                        Dim names = If(req.Query("tagname"), "").Split(";"c).Where(Function(n) n <> "").ToList()
                        If names.Count = 0 Then Return Fail(400, req.Path, "Tag name missing.")
                        For Each n In names
                            If req.Path.EndsWith("addtag") Then
                                If Not a.TagIds.ContainsKey(n) Then TagCounter += 1 : a.TagIds(n) = TagCounter
                                If Not d.Tags.Contains(n) Then d.Tags.Add(n)
                            Else
                                If Not d.Tags.Contains(n) Then Return Fail(404, req.Path, "Tag " & n & " is not on this document.")
                                d.Tags.Remove(n)
                            End If
                        Next
                        Dim details = New JArray(d.Tags.Select(Function(n) New JObject From {{"tagId", a.TagIds(n)}, {"tagName", n}}))
                        Return Ok(req.Path, New JObject From {{"TagDetails", New JObject From {{"tagDetails", details.ToString(Newtonsoft.Json.Formatting.None)}, {"taggedDocIds", d.Id},
                                                                                               {"message", If(req.Path.EndsWith("addtag"), "Tag added successfully", "Tag removed successfully")}, {"tags", String.Join(",", d.Tags)}}}})
                End Select
                Return Nothing
            End If

            ' apidocs.zoho.com/files/v1/...
            If parts.Length < 3 OrElse parts(0) <> "files" OrElse parts(1) <> "v1" Then Return Nothing
            Dim op = parts(2)
            Dim id = If(parts.Length > 3, parts(3), Nothing)
            Dim uri = req.Path
            Select Case op
                Case "upload"
                    Dim f = req.Files.FirstOrDefault()
                    If f Is Nothing Then Return Fail(400, uri, "No file was sent.")
                    Dim name = If(req.Form("filename"), f.FileName)
                    Dim folderId = If(req.Form("folderid"), "")
                    If folderId <> "" AndAlso Not a.Folders.ContainsKey(folderId) Then Return Fail(404, uri, "No such folder.")
                    d = a.Docs.Values.FirstOrDefault(Function(x) x.FolderId = folderId AndAlso x.Name = name AndAlso Not x.Trashed)
                    If d Is Nothing Then
                        d = New Doc With {.Id = "d" & Store.NewId(), .Name = name, .FolderId = folderId}
                        a.Docs(d.Id) = d
                    End If
                    d.Revisions.Add(f.Data)
                    Return Ok(uri, New JObject From {{"DocumentDetail", Detail(d)}, {"message", "File Uploaded Successfully"}, {"docids", d.Id}})

                Case "content"
                    If id Is Nothing OrElse Not a.Docs.TryGetValue(id, d) Then Return Fail(404, uri, "No such document.")
                    Dim version = req.Query("version")
                    If version IsNot Nothing Then
                        Dim v As Integer
                        If Not Integer.TryParse(version, v) OrElse v < 1 OrElse v > d.Revisions.Count Then Return Fail(404, uri, "No such version.")
                        Return StubResponse.Bytes(d.Revisions(v - 1))
                    End If
                    Return StubResponse.Bytes(d.Revisions.Last())

                Case "rename", "move", "copy", "trash", "delete", "revisions"
                    If id Is Nothing OrElse Not a.Docs.TryGetValue(id, d) Then Return Fail(404, uri, "No such document.")
                    Select Case op
                        Case "rename"
                            Dim newName = req.Form("filename")
                            If String.IsNullOrEmpty(newName) Then Return Fail(400, uri, "The new name is missing.")
                            d.Name = newName
                            Return Ok(uri, New JObject From {{"DocumentDetail", Detail(d)}, {"message", "File renamed successfully"}})
                        Case "move", "copy"
                            Dim target = If(req.Form("folderid"), "")
                            If target <> "" AndAlso Not a.Folders.ContainsKey(target) Then Return Fail(404, uri, "No such folder.")
                            If op = "move" Then
                                d.FolderId = target
                                Return Ok(uri, New JObject From {{"DocumentDetail", Detail(d)}, {"message", "File moved successfully"}})
                            End If
                            Dim c As New Doc With {.Id = "d" & Store.NewId(), .Name = d.Name, .FolderId = target}
                            c.Revisions.Add(d.Revisions.Last())
                            a.Docs(c.Id) = c
                            Return Ok(uri, New JObject From {{"DocumentDetail", Detail(c)}, {"message", "File copied successfully"}, {"docids", c.Id}})
                        Case "trash"
                            d.Trashed = True
                            Return Ok(uri, New JObject From {{"DocumentDetail", Detail(d)}, {"message", "File moved to trash"}})
                        Case "delete"
                            If Not d.Trashed Then Return Fail(400, uri, "Only a trashed document can be deleted.")
                            a.Docs.Remove(id)
                            Return Ok(uri, New JObject From {{"message", "File deleted successfully"}, {"docids", id}})
                        Case Else
                            Dim all = req.Form("type") <> "latest"
                            Dim revs = Enumerable.Range(1, d.Revisions.Count).Reverse().Take(If(all, d.Revisions.Count, 1))
                            Return Ok(uri, New JObject From {{"DocumentDetail", Detail(d)},
                                                             {"revisions", New JArray(revs.Select(Function(v) New JObject From {{"REVISION_ID", d.Id & "." & v}, {"VERSION", v.ToString()}, {"SIZE", d.Revisions(v - 1).Length}}))}})
                    End Select

                Case "files"
                    If parts.Length > 4 AndAlso parts(3) = "publiclink" Then Return PublicLink(a, req)
                    Dim cat = req.Query("category")
                    Return StubResponse.Json(Listing(a, "", cat))

                Case "folders"
                    Dim fo As Folder = Nothing
                    If id = "getshareddetails" Then
                        Dim target As List(Of String) = Nothing
                        If req.Query("file_id") IsNot Nothing AndAlso a.Docs.TryGetValue(req.Query("file_id"), d) Then target = d.SharedWith
                        If req.Query("folder_id") IsNot Nothing AndAlso a.Folders.TryGetValue(req.Query("folder_id"), fo) Then target = fo.SharedWith
                        If target Is Nothing Then Return Fail(404, uri, "No such item.")
                        Return Ok(uri, New JObject From {{"shareduserlist", String.Join(",", target)}, {"message", "Shared details"}})
                    End If
                    If req.Method = "GET" Then
                        Dim fid = If(req.Query("folderid"), "")
                        If fid <> "" AndAlso (Not a.Folders.TryGetValue(fid, fo) OrElse fo.Trashed) Then Return Fail(404, uri, "No such folder.")
                        Return StubResponse.Json(Listing(a, fid, Nothing))
                    End If
                    If id = "trash" Then
                        If parts.Length < 5 OrElse Not a.Folders.TryGetValue(parts(4), fo) Then Return Fail(404, uri, "No such folder.")
                        fo.Trashed = True
                        Return Ok(uri, New JObject From {{"folderid", fo.Id}, {"FOLDER_NAME", fo.Name}, {"message", "Folder moved to trash"}})
                    End If
                    If id IsNot Nothing Then
                        If Not a.Folders.TryGetValue(id, fo) Then Return Fail(404, uri, "No such folder.")
                        Dim newName = req.Form("foldername")
                        If String.IsNullOrEmpty(newName) Then Return Fail(400, uri, "The new name is missing.")
                        If a.Folders.Values.Any(Function(x) x IsNot fo AndAlso x.ParentId = fo.ParentId AndAlso x.Name = newName AndAlso Not x.Trashed) Then Return Fail(400, uri, "A folder of that name exists.")
                        fo.Name = newName
                        Return Ok(uri, New JObject From {{"folderid", fo.Id}, {"FOLDER_NAME", fo.Name}, {"message", "Folder renamed successfully"}})
                    End If
                    Dim fname = req.Form("foldername")
                    Dim parent = If(req.Form("parentid"), "")
                    If String.IsNullOrEmpty(fname) Then Return Fail(400, uri, "The folder name is missing.")
                    If parent <> "" AndAlso Not a.Folders.ContainsKey(parent) Then Return Fail(404, uri, "No such folder.")
                    If a.Folders.Values.Any(Function(x) x.ParentId = parent AndAlso x.Name = fname AndAlso Not x.Trashed) Then Return Fail(400, uri, "A folder of that name exists.")
                    fo = New Folder With {.Id = "f" & Store.NewId(), .Name = fname, .ParentId = parent}
                    a.Folders(fo.Id) = fo
                    Return Ok(uri, New JObject From {{"folderid", fo.Id}, {"FOLDER_NAME", fo.Name}, {"message", "Folder created successfully"}})

                Case "space"
                    Dim ids = If(req.Query("file_ids"), If(req.Query("folder_ids"), If(req.Query("file_id"), req.Query("folder_id"))))
                    Dim users = If(req.Query("users_list"), "").Split(","c).Where(Function(u) u <> "").ToList()
                    If ids Is Nothing OrElse users.Count = 0 Then Return Fail(400, uri, "Items and users are required.")
                    If users.Any(Function(u) Not u.Contains("@")) Then Return Fail(400, uri, "Invalid e-mail address.")
                    Dim lists As New List(Of List(Of String))
                    For Each one In ids.Split(","c)
                        Dim fo As Folder = Nothing
                        If a.Docs.TryGetValue(one, d) Then
                            lists.Add(d.SharedWith)
                        ElseIf a.Folders.TryGetValue(one, fo) Then
                            lists.Add(fo.SharedWith)
                        Else
                            Return Fail(404, uri, "No such item: " & one)
                        End If
                    Next
                    For Each l In lists
                        For Each u In users
                            If id = "share_folders" AndAlso Not l.Contains(u) Then l.Add(u)
                            If id = "unshare_folder" Then l.Remove(u)
                        Next
                    Next
                    Return Ok(uri, New JObject From {{"shareduserlist", String.Join(",", lists(0))}, {"message", If(id = "share_folders", "Shared successfully", "Unshared successfully")}})
            End Select
            Return Nothing
        End Function

        Private Shared Function PublicLink(a As Account, req As StubRequest) As StubResponse
            Dim d As Doc = Nothing
            Dim id = req.Query("file_id")
            If id Is Nothing OrElse Not a.Docs.TryGetValue(id, d) Then Return Fail(404, req.Path, "No such document.")
            Select Case req.Query("action")
                Case "get_publiclink", "enable_publiclink"
                    If d.LinkId Is Nothing Then
                        d.LinkId = Store.NewId()
                        Links(d.LinkId) = Tuple.Create(a, d.Id)
                    End If
                    Return Ok(req.Path, New JObject From {{"permaLink", "https://docs.zoho.com/file/" & d.LinkId}, {"message", "Public link"}})
                Case "disable_publiclink"
                    If d.LinkId Is Nothing Then Return Fail(400, req.Path, "The document has no public link.")
                    d.LinkId = Nothing
                    Return Ok(req.Path, New JObject From {{"message", "Public link disabled"}})
            End Select
            Return Fail(400, req.Path, "Unknown action.")
        End Function
    End Class
End Namespace
