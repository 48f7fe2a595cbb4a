' Ge.tt (open.ge.tt, uploads on blobs.ge.tt): the calls of 011 GettSDK. A user signs in with email,
' password and API key (the first sign-in of an email sets its password); the token it gets opens the
' user's one share, where files are created, uploaded by PUT to their upload URL and listed.
Namespace Services.Gett
    Public Class GettService
        Implements IService

        Private Class GFile
            Public fileid As String
            Public filename As String
            Public sharename As String
            Public size As Long
            Public readystate As String = "remote"
            Public getUrl As String
            Public created As Long
        End Class

        Private Shared ReadOnly Gate As New Object
        Private Shared ReadOnly Passwords As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly RefreshTokens As New Dictionary(Of String, String)
        Private Shared ReadOnly ShareOf As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly Files As New Dictionary(Of String, List(Of GFile))

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"open.ge.tt", "blobs.ge.tt"}
            End Get
        End Property

        Private Shared Function Fail(status As Integer, message As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"success", False}, {"message", message},
                                                       {"body", New JObject From {{"err", message}}},
                                                       {"reason", New JObject From {{"error", message}}}}, status)
        End Function

        Private Shared Function Now_() As Long
            Return DateTimeOffset.UtcNow.ToUnixTimeSeconds()
        End Function

        Private Shared Function UserJson(email As String) As JObject
            Dim used As Long = 0
            SyncLock Gate
                Dim share As String = Nothing
                If ShareOf.TryGetValue(email, share) Then used = Files(share).Sum(Function(f) f.size)
            End SyncLock
            Return New JObject From {{"userid", "u-" & email.GetHashCode().ToString("x8")}, {"fullname", email.Split("@"c)(0)},
                                     {"email", email}, {"storage", New JObject From {{"used", used}, {"limit", 2147483647}, {"extra", 0}, {"free", 2147483647 - used}}}}
        End Function

        Private Shared Function TokenReply(email As String) As StubResponse
            Dim refresh = Store.IssueToken("gett-refresh", email)
            SyncLock Gate
                RefreshTokens(refresh) = email
            End SyncLock
            Return StubResponse.Json(New JObject From {{"accesstoken", Store.IssueToken("gett", email)}, {"refreshtoken", refresh},
                                                       {"expires", 86400}, {"user", UserJson(email)}})
        End Function

        Private Shared Function FileJson(f As GFile) As JObject
            Return JObject.FromObject(f)
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim p = req.Path.TrimEnd("/"c)
            If req.Host = "blobs.ge.tt" Then Return Upload(req)

            If req.Method = "POST" AndAlso p = "/1/users/login" Then
                Dim email = req.Field("email"), pass = req.Field("password"), key = req.Field("apikey")
                If String.IsNullOrEmpty(key) Then Return Fail(403, "missing apikey")
                If String.IsNullOrEmpty(email) OrElse String.IsNullOrEmpty(pass) Then Return Fail(403, "missing email or password")
                SyncLock Gate
                    Dim known As String = Nothing
                    If Passwords.TryGetValue(email, known) Then
                        If known <> pass Then Return Fail(403, "wrong email or password")
                    Else
                        Passwords(email) = pass
                    End If
                End SyncLock
                Return TokenReply(email)
            End If

            If req.Method = "POST" AndAlso p = "/oauth/access_token" Then
                Dim refresh = req.Field("refreshtoken")
                Dim email As String = Nothing
                SyncLock Gate
                    If refresh Is Nothing OrElse Not RefreshTokens.TryGetValue(refresh, email) Then Return Fail(403, "invalid refreshtoken")
                End SyncLock
                Return TokenReply(email)
            End If

            If req.Method <> "GET" OrElse Not p.StartsWith("/1/") Then Return Nothing
            Dim token = req.Query("accesstoken")
            If Not Store.IsToken(token) OrElse Not token.StartsWith("gett-") OrElse token.StartsWith("gett-refresh") Then Return Fail(401, "invalid accesstoken")
            Dim user = Store.TokenUser(token)

            If p = "/1/users/me" Then Return StubResponse.Json(UserJson(user))

            If p = "/1/shares/create" Then
                Dim share As String = Nothing
                SyncLock Gate
                    If Not ShareOf.TryGetValue(user, share) Then
                        share = Store.NewId()
                        ShareOf(user) = share
                        Files(share) = New List(Of GFile)
                    End If
                End SyncLock
                Return StubResponse.Json(New JObject From {{"name", share}, {"title", user & "'s share"}, {"created", Now_()}})
            End If

            Dim parts = p.Split("/"c) ' "", "1", kind, share, action
            If parts.Length <> 5 Then Return Nothing
            Dim shareName = parts(3)
            SyncLock Gate
                Dim own As String = Nothing
                If Not ShareOf.TryGetValue(user, own) OrElse own <> shareName Then Return Fail(404, "share not found")
                If parts(2) = "shares" AndAlso parts(4) = "files" Then
                    Return StubResponse.Json(New JArray(Files(shareName).Select(AddressOf FileJson)))
                End If
                If parts(2) = "files" AndAlso parts(4) = "create" Then
                    Dim name = req.Query("filename")
                    If String.IsNullOrEmpty(name) Then Return Fail(400, "missing filename")
                    Dim f As New GFile With {.fileid = Store.NewId(), .filename = name, .sharename = shareName, .created = Now_()}
                    Files(shareName).Add(f)
                    Dim j = FileJson(f)
                    j("upload") = New JObject From {{"puturl", "https://blobs.ge.tt/" & shareName & "/" & f.fileid & "?filename=" & Uri.EscapeDataString(name)},
                                                    {"posturl", "https://blobs.ge.tt/" & shareName & "/" & f.fileid}}
                    j("file_uploaded") = False
                    Return StubResponse.Json(j)
                End If
            End SyncLock
            Return Nothing
        End Function

        ''' <summary>PUT blobs.ge.tt/{share}/{fileid}: keeps the body and answers the file, uploaded.</summary>
        Private Shared Function Upload(req As StubRequest) As StubResponse
            Dim parts = req.Path.Trim("/"c).Split("/"c)
            If req.Method <> "PUT" OrElse parts.Length <> 2 Then Return Nothing
            Dim f As GFile = Nothing
            SyncLock Gate
                Dim list As List(Of GFile) = Nothing
                If Files.TryGetValue(parts(0), list) Then f = list.FirstOrDefault(Function(x) x.fileid = parts(1))
            End SyncLock
            If f Is Nothing Then Return Fail(404, "file not found")
            If f.readystate = "uploaded" Then Return Fail(409, "file already uploaded")
            f.getUrl = Store.Save("blobs.ge.tt", f.filename, req.Body)
            f.size = req.Body.Length
            f.readystate = "uploaded"
            Dim j = FileJson(f)
            j("file_uploaded") = True
            Return StubResponse.Json(j)
        End Function
    End Class
End Namespace
