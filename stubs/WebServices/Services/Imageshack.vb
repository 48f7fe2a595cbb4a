' ImageShack (api.imageshack.com/v2, sign-in also on imageshack.com/auth/): the calls of 013 ImageshackSDK.
' Every call but the sign-in needs an X-API-KEY header and the auth_token the sign-in issued (the first
' sign-in of a user name sets its password; POST /v2/user registers one). Images are uploaded as multipart
' "file" and stored; albums hold the user's images; tags and usage are counted from what is stored.
' Replies are {"success":true,"process_time":1,"result":...}; errors are
' {"success":false,"error":{"error_code":..,"error_message":..,"error_type":..}}.
Namespace Services.Imageshack
    Public Class ImageshackService
        Implements IService

        Private Class IImage
            Public id As String
            Public owner As String
            Public filename As String
            Public link As String
            Public size As Long
            Public title As String
            Public tags As New List(Of String)
            Public album As String
            Public isPublic As Boolean = True
            Public created As Long
        End Class

        Private Class IAlbum
            Public id As String
            Public owner As String
            Public title As String
            Public description As String
            Public isPublic As Boolean = True
            Public created As Long
        End Class

        Private Class IUser
            Public id As Integer
            Public username As String
            Public email As String
            Public password As String
        End Class

        Private Shared ReadOnly Users As New Dictionary(Of String, IUser)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly Images As New List(Of IImage)
        Private Shared ReadOnly Albums As New List(Of IAlbum)

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"api.imageshack.com", "imageshack.com"}
            End Get
        End Property

        Private Shared Function Ok(result As JToken) As StubResponse
            Return StubResponse.Json(New JObject From {{"success", True}, {"process_time", 1}, {"result", result}})
        End Function

        Private Shared Function Fail(status As Integer, code As Integer, message As String, type As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"success", False}, {"process_time", 1},
                                                       {"error", New JObject From {{"error_code", code}, {"error_message", message}, {"error_type", type}}}}, status)
        End Function

        Private Shared Function Now_() As Long
            Return DateTimeOffset.UtcNow.ToUnixTimeSeconds()
        End Function

        Private Shared Function Flag(value As String, Optional dflt As Boolean = False) As Boolean
            If String.IsNullOrEmpty(value) Then Return dflt
            Return value.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse value = "1"
        End Function

        Private Shared Function Ids(value As String) As List(Of String)
            If String.IsNullOrEmpty(value) Then Return New List(Of String)
            Return value.Split(","c).Select(Function(s) s.Trim()).Where(Function(s) s <> "").ToList()
        End Function

        Private Shared Function Owner(u As String) As JObject
            Return New JObject From {{"username", u}, {"membership", "free"}, {"featured_photographer", False}}
        End Function

        Private Shared Function AlbumOf(id As String) As IAlbum
            Return Albums.FirstOrDefault(Function(a) a.id = id)
        End Function

        Private Shared Function ImageJson(i As IImage, Optional withAlbum As Boolean = True) As JObject
            Dim j As New JObject From {{"id", i.id}, {"server", 1}, {"bucket", 1}, {"filename", i.filename}, {"original_filename", i.filename},
                                       {"title", i.title}, {"description", ""}, {"tags", New JArray(i.tags)},
                                       {"direct_link", i.link.Substring(i.link.IndexOf("://") + 3)},
                                       {"creation_date", i.created}, {"public", i.isPublic}, {"filesize", i.size},
                                       {"is_owner", True}, {"owner", Owner(i.owner)}}
            Dim a = If(i.album Is Nothing, Nothing, AlbumOf(i.album))
            If withAlbum AndAlso a IsNot Nothing Then j("album") = New JObject From {{"id", a.id}, {"title", a.title}}
            Return j
        End Function

        Private Shared Function AlbumJson(a As IAlbum) As JObject
            Dim imgs = Images.Where(Function(i) i.album = a.id).ToList()
            Return New JObject From {{"id", a.id}, {"title", a.title}, {"description", a.description}, {"creation_date", a.created},
                                     {"public", a.isPublic}, {"password_protected", False}, {"is_owner", True}, {"is_following", False},
                                     {"owner", Owner(a.owner)}, {"limit", imgs.Count}, {"offset", 0}, {"total", imgs.Count}, {"special", False},
                                     {"images", New JArray(imgs.Select(Function(i) ImageJson(i, False)))}}
        End Function

        Private Shared Function SignIn(req As StubRequest) As StubResponse
            Dim name = req.Field("username")
            Dim password = req.Field("password")
            If String.IsNullOrEmpty(name) OrElse String.IsNullOrEmpty(password) Then Return Fail(400, 100, "username and password are required", "parameter_missing")
            Dim u As IUser = Nothing
            If Not Users.TryGetValue(name, u) Then
                u = New IUser With {.id = Users.Count + 1, .username = name, .email = If(name.Contains("@"), name, name & "@imageshack.test"), .password = password}
                Users(name) = u
            ElseIf u.password <> password Then
                Return Fail(401, 200, "Wrong username or password", "authentication_failed")
            End If
            Return Ok(New JObject From {{"auth_token", Store.IssueToken("imageshack", u.username)}, {"userid", u.id}, {"email", u.email},
                                        {"username", u.username}, {"membership", "free"}, {"new_account", False}})
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            If req.Host = "imageshack.com" Then
                Return If(req.Method = "POST" AndAlso req.Path.TrimEnd("/"c) = "/auth", SignIn(req), Nothing)
            End If
            If Not req.Path.StartsWith("/v2/") Then Return Nothing
            Dim seg = req.Path.Substring(4).Trim("/"c).Split("/"c)
            Dim route = String.Join("/", seg)
            If req.Method = "POST" AndAlso route = "user/login" Then Return SignIn(req)

            If String.IsNullOrEmpty(req.Headers("X-API-KEY")) Then Return Fail(401, 1, "An API key is required", "api_key_missing")
            If req.Method = "POST" AndAlso route = "user" Then
                Dim name = req.Field("username")
                If String.IsNullOrEmpty(name) OrElse String.IsNullOrEmpty(req.Field("password")) OrElse String.IsNullOrEmpty(req.Field("email")) Then Return Fail(400, 100, "email, username and password are required", "parameter_missing")
                If Users.ContainsKey(name) Then Return Fail(409, 101, "The username " & name & " is taken", "username_taken")
                Users(name) = New IUser With {.id = Users.Count + 1, .username = name, .email = req.Field("email"), .password = req.Field("password")}
                Return Ok(True)
            End If
            Dim token = req.Query("auth_token")
            If Not Store.IsToken(token) OrElse Not token.StartsWith("imageshack-") Then Return Fail(401, 2, "Invalid auth token", "authentication_failed")
            Dim me_ = Store.TokenUser(token)

            ' Users.
            If seg(0) = "user" AndAlso seg.Length >= 2 Then
                Dim u As IUser = Nothing
                If Not Users.TryGetValue(seg(1), u) Then Return Fail(404, 404, "User " & seg(1) & " not found", "not_found")
                Dim self = u.username.Equals(me_, StringComparison.OrdinalIgnoreCase)
                Dim mine = Images.Where(Function(i) i.owner = u.username AndAlso (self OrElse i.isPublic)).ToList()
                Dim theirAlbums = Albums.Where(Function(a) a.owner = u.username AndAlso (self OrElse a.isPublic)).ToList()
                Dim limit = If(String.IsNullOrEmpty(req.Query("limit")), 20, CInt(req.Query("limit")))
                Dim offset = If(String.IsNullOrEmpty(req.Query("offset")), 0, CInt(req.Query("offset")))
                Select Case If(seg.Length = 2, "", seg(2))
                    Case ""
                        If req.Method = "DELETE" Then
                            If Not self Then Return Fail(403, 403, "Only the owner can delete the account", "forbidden")
                            Images.RemoveAll(Function(i) i.owner = u.username)
                            Albums.RemoveAll(Function(a) a.owner = u.username)
                            Users.Remove(u.username)
                            Return Ok(True)
                        End If
                        Dim latest = mine.OrderByDescending(Function(i) i.created).ThenByDescending(Function(i) i.id).Take(If(String.IsNullOrEmpty(req.Query("image_limit")), 5, CInt(req.Query("image_limit"))))
                        Return Ok(New JObject From {{"is_owner", self}, {"userid", u.id}, {"email", If(self, u.email, "")}, {"username", u.username},
                                                    {"creation_date", 0}, {"membership", "free"},
                                                    {"latest_images", New JArray(latest.Select(Function(i) New JObject From {{"id", i.id}, {"filename", i.filename}, {"server", 1}}))}})
                    Case "images"
                        If Flag(req.Query("only_private")) Then mine = mine.Where(Function(i) Not i.isPublic).ToList()
                        If Flag(req.Query("hide_album_images")) Then mine = mine.Where(Function(i) i.album Is Nothing).ToList()
                        Return Ok(New JObject From {{"limit", limit}, {"offset", offset}, {"total", mine.Count},
                                                    {"images", New JArray(mine.Skip(offset).Take(limit).Select(Function(i) ImageJson(i)))}})
                    Case "albums"
                        If Flag(req.Query("hide_empty")) Then theirAlbums = theirAlbums.Where(Function(a) Images.Any(Function(i) i.album = a.id)).ToList()
                        Return Ok(New JObject From {{"limit", limit}, {"offset", offset}, {"total", theirAlbums.Count},
                                                    {"albums", New JArray(theirAlbums.Skip(offset).Take(limit).Select(Function(a) AlbumJson(a)))}})
                    Case "tags"
                        Dim tags = mine.SelectMany(Function(i) i.tags).GroupBy(Function(t) t).Select(Function(g) New With {.tag = g.Key, .total = g.Count()})
                        Dim starts = req.Query("starts_with")
                        If Not String.IsNullOrEmpty(starts) Then tags = tags.Where(Function(t) t.tag.StartsWith(starts))
                        tags = If(req.Query("sort") = "desc", tags.OrderByDescending(Function(t) t.tag), tags.OrderBy(Function(t) t.tag))
                        Dim all = tags.ToList()
                        Return Ok(New JObject From {{"limit", limit}, {"offset", offset}, {"total", all.Count},
                                                    {"tags", New JArray(all.Skip(offset).Take(limit).Select(Function(t) New JObject From {{"tag", t.tag}, {"total", t.total}}))}})
                    Case "usage"
                        Dim counted = If(Flag(req.Query("show_private")), mine, mine.Where(Function(i) i.isPublic).ToList())
                        Dim countedAlbums = If(Flag(req.Query("hide_empty"), True), theirAlbums.Where(Function(a) Images.Any(Function(i) i.album = a.id)).ToList(), theirAlbums)
                        Return Ok(New JObject From {{"space_used", counted.Sum(Function(i) i.size)}, {"space_limit", 2147483647L},
                                                    {"images_count", counted.Count}, {"albums_count", countedAlbums.Count}})
                End Select
                Return Nothing
            End If

            ' Images.
            If seg(0) = "images" Then
                If req.Method = "POST" AndAlso seg.Length = 1 Then
                    If req.Files.Count = 0 Then Return Fail(400, 300, "No file was uploaded", "file_missing")
                    Dim albumName = req.Query("album")
                    Dim album As IAlbum = Nothing
                    If Not String.IsNullOrEmpty(albumName) Then
                        album = Albums.FirstOrDefault(Function(a) a.owner = me_ AndAlso (a.id = albumName OrElse a.title = albumName))
                        If album Is Nothing Then
                            album = New IAlbum With {.id = "a" & Store.NewId(), .owner = me_, .title = albumName, .created = Now_()}
                            Albums.Add(album)
                        End If
                    End If
                    Dim uploaded As New List(Of IImage)
                    For Each f In req.Files
                        Dim up As New IImage With {.id = "i" & Store.NewId(), .owner = me_, .filename = f.FileName, .title = IO.Path.GetFileNameWithoutExtension(f.FileName),
                                                    .link = Store.Save(req.Host, f.FileName, f.Data), .size = f.Data.LongLength, .tags = Ids(req.Query("tags")),
                                                    .album = album?.id, .isPublic = Flag(req.Query("public"), True), .created = Now_()}
                        Images.Add(up)
                        uploaded.Add(up)
                    Next
                    Dim used = Images.Where(Function(i) i.owner = me_).Sum(Function(i) i.size)
                    Return Ok(New JObject From {{"max_filesize", 26214400}, {"space_limit", 2147483647}, {"space_used", used}, {"space_left", 2147483647 - used},
                                                {"passed", uploaded.Count}, {"failed", 0}, {"total", uploaded.Count},
                                                {"images", New JArray(uploaded.Select(Function(i) ImageJson(i)))}})
                End If
                If req.Method = "GET" AndAlso seg.Length = 1 Then
                    Dim wanted = Ids(req.Query("ids"))
                    Dim found = Images.Where(Function(i) wanted.Contains(i.id) AndAlso (i.owner = me_ OrElse i.isPublic)).ToList()
                    Dim dict As New JObject
                    For Each i In found
                        dict(i.id) = ImageJson(i)
                    Next
                    Return Ok(New JObject From {{"passed", found.Count}, {"failed", wanted.Count - found.Count}, {"total", wanted.Count}, {"images", dict}})
                End If
                If req.Method = "POST" AndAlso route = "images/tags" Then
                    Dim wanted = Ids(req.Query("ids"))
                    Dim tags = Ids(req.Query("tags"))
                    If tags.Count = 0 Then Return Fail(400, 100, "tags is required", "parameter_missing")
                    Dim found = Images.Where(Function(i) wanted.Contains(i.id) AndAlso i.owner = me_).ToList()
                    For Each i In found
                        i.tags = i.tags.Union(tags).ToList()
                    Next
                    Return Ok(New JObject From {{"passed", found.Count}, {"failed", wanted.Count - found.Count}, {"total", wanted.Count}})
                End If
                Dim img = Images.FirstOrDefault(Function(i) i.id = seg(1) AndAlso (i.owner = me_ OrElse i.isPublic))
                If img Is Nothing Then Return Fail(404, 404, "Image " & seg(1) & " not found", "not_found")
                If req.Method = "GET" AndAlso seg.Length = 2 Then Return Ok(ImageJson(img))
                If req.Method = "POST" AndAlso seg.Length = 3 AndAlso seg(2) = "tags" Then
                    If img.owner <> me_ Then Return Fail(403, 403, "Only the owner can tag the image", "forbidden")
                    Dim tags = Ids(req.Query("tags"))
                    If tags.Count = 0 Then Return Fail(400, 100, "tags is required", "parameter_missing")
                    img.tags = img.tags.Union(tags).ToList()
                    Return Ok(ImageJson(img))
                End If
                Return Nothing
            End If

            ' Albums.
            If seg(0) = "albums" Then
                If seg.Length = 1 Then
                    Select Case req.Method
                        Case "GET"
                            Dim mineA = Albums.Where(Function(a) a.owner = me_).ToList()
                            Return Ok(New JObject From {{"limit", mineA.Count}, {"offset", 0}, {"total", mineA.Count}, {"albums", New JArray(mineA.Select(Function(a) AlbumJson(a)))}})
                        Case "POST"
                            Dim title = req.Query("title")
                            If String.IsNullOrWhiteSpace(title) Then Return Fail(400, 100, "title is required", "parameter_missing")
                            Dim a As New IAlbum With {.id = "a" & Store.NewId(), .owner = me_, .title = title, .description = req.Query("description"),
                                                      .isPublic = Flag(req.Query("public"), True), .created = Now_()}
                            Albums.Add(a)
                            For Each i In Images.Where(Function(x) x.owner = me_ AndAlso Ids(req.Query("image_ids")).Contains(x.id))
                                i.album = a.id
                            Next
                            Return Ok(AlbumJson(a))
                        Case "PUT", "DELETE"
                            Dim wanted = Ids(req.Query("album_ids"))
                            Dim found = Albums.Where(Function(a) wanted.Contains(a.id) AndAlso a.owner = me_).ToList()
                            For Each a In found
                                If req.Method = "PUT" Then
                                    a.isPublic = Flag(req.Query("public"), True)
                                Else
                                    Albums.Remove(a)
                                    For Each i In Images.Where(Function(x) x.album = a.id)
                                        i.album = Nothing
                                    Next
                                End If
                            Next
                            Return Ok(New JObject From {{"passed", found.Count}, {"failed", wanted.Count - found.Count}, {"total", wanted.Count}})
                    End Select
                    Return Nothing
                End If
                Dim album = Albums.FirstOrDefault(Function(a) a.id = seg(1) AndAlso (a.owner = me_ OrElse a.isPublic))
                If album Is Nothing Then Return Fail(404, 404, "Album " & seg(1) & " not found", "not_found")
                If req.Method <> "GET" AndAlso album.owner <> me_ Then Return Fail(403, 403, "Only the owner can change the album", "forbidden")
                If seg.Length = 2 Then
                    Select Case req.Method
                        Case "GET"
                            Return Ok(AlbumJson(album))
                        Case "POST"
                            If Not String.IsNullOrEmpty(req.Query("title")) Then album.title = req.Query("title")
                            If req.Query("description") IsNot Nothing Then album.description = req.Query("description")
                            If Not String.IsNullOrEmpty(req.Query("public")) Then album.isPublic = Flag(req.Query("public"))
                            Return Ok(AlbumJson(album))
                        Case "DELETE"
                            Albums.Remove(album)
                            For Each i In Images.Where(Function(x) x.album = album.id)
                                i.album = Nothing
                            Next
                            Return Ok(True)
                    End Select
                    Return Nothing
                End If
                If seg(2) <> "images" Then Return Nothing
                Dim wantedImages = If(seg.Length = 4 AndAlso req.Method = "GET", New List(Of String) From {seg(3)}, Ids(req.Query("image_ids")))
                Dim targets = Images.Where(Function(i) i.owner = me_ AndAlso wantedImages.Contains(i.id)).ToList()
                If targets.Count < wantedImages.Count Then Return Fail(404, 404, "Image " & wantedImages.First(Function(w) Not targets.Any(Function(t) t.id = w)) & " not found", "not_found")
                Select Case req.Method
                    Case "GET", "POST"
                        For Each i In targets
                            i.album = album.id
                        Next
                    Case "PUT"
                        For Each i In Images.Where(Function(x) x.album = album.id)
                            i.album = Nothing
                        Next
                        For Each i In targets
                            i.album = album.id
                        Next
                    Case "DELETE"
                        For Each i In targets.Where(Function(x) x.album = album.id)
                            i.album = Nothing
                        Next
                End Select
                Return Ok(AlbumJson(album))
            End If
            Return Nothing
        End Function
    End Class
End Namespace
