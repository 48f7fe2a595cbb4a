' Stand-in for the paste bin that 018_PasteeeSDK calls (api.paste.ee/v1, create.paste.ee, paste.ee). A user
' key comes from POST /v1/users/authenticate and every other call needs it in X-Auth-Token. A paste is
' submitted in three steps: the share location, the content posted there (answered with a secret, a nonce
' and the content's SHA-256), and the last post that must return those; only then the paste is kept and
' listed, fetched and deleted per user.
Imports System.Security.Cryptography

Namespace Services.Pasteee
    Public Class PasteeeService
        Implements IService

        Private Class Paste
            Public Id, User, Name, Syntax, Created As String
            Public Data As Byte()
        End Class

        Private Class Share
            Public User, Secret, Nonce, Hash, Type, Name As String
            Public Data As Byte()
        End Class

        Private Shared ReadOnly Pastes As New List(Of Paste)
        Private Shared ReadOnly Shares As New Dictionary(Of String, Share)

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"api.paste.ee", "create.paste.ee", "paste.ee"}
            End Get
        End Property

        Private Shared Function Fail(status As Integer, field As String, message As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"success", False}, {"errors", New JArray(New JObject From {{"field", field}, {"message", message}})}}, status)
        End Function

        Private Shared Function HashOf(data As Byte()) As String
            Using h = SHA256.Create()
                Return BitConverter.ToString(h.ComputeHash(data)).Replace("-", "").ToLowerInvariant()
            End Using
        End Function

        Private Shared Function AsJson(p As Paste) As JObject
            Dim text = Encoding.UTF8.GetString(p.Data)
            Return New JObject From {{"id", p.Id}, {"description", p.Name}, {"views", 0}, {"created_at", p.Created},
                {"sections", New JArray(New JObject From {{"id", p.Id & "-1"}, {"syntax", p.Syntax}, {"name", p.Name}, {"contents", text}, {"size", p.Data.Length}})}}
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim path = req.Path.TrimEnd("/"c)
            If req.Host = "paste.ee" Then
                Dim shown = Pastes.FirstOrDefault(Function(p) "/p/" & p.Id = path)
                If shown Is Nothing Then Return Nothing
                Return StubResponse.Bytes(shown.Data, "text/plain; charset=utf-8")
            End If

            If req.Host = "api.paste.ee" AndAlso path = "/v1/users/authenticate" AndAlso req.Method = "POST" Then
                Dim name = req.Field("username")
                If String.IsNullOrEmpty(name) OrElse String.IsNullOrEmpty(req.Field("password")) Then Return Fail(400, "username", "The username and password fields are required.")
                Return StubResponse.Json(New JObject From {{"success", True}, {"key", Store.IssueToken("pasteee", name)}})
            End If

            Dim key = req.Token("X-Auth-Token")
            If Not Store.IsToken(key) OrElse Not key.StartsWith("pasteee-") Then Return Fail(401, "key", "Invalid API key.")
            Dim user = Store.TokenUser(key)

            If req.Host = "create.paste.ee" Then
                If path <> "/syntaxes" Then Return Nothing
                Dim list As New JArray
                Dim i = 0
                For Each s In {"text|Plain Text", "autodetect|Autodetect", "csharp|C#", "vbnet|VB.NET", "html|HTML", "json|JSON"}
                    i += 1
                    list.Add(New JObject From {{"id", i}, {"short", s.Split("|"c)(0)}, {"name", s.Split("|"c)(1)}})
                Next
                Return StubResponse.Json(New JObject From {{"success", True}, {"syntaxes", list}})
            End If

            If path = "/v1/users" AndAlso req.Method = "GET" Then
                Return StubResponse.Json(New JObject From {{"success", True}, {"id", user}, {"username", user}})
            End If

            If path = "/v1/pastes" AndAlso req.Method = "GET" Then
                Dim mine = Pastes.Where(Function(p) p.User = user).ToList()
                Dim perPage = If(req.Query("perpage") Is Nothing, 25, CInt(req.Query("perpage")))
                Dim page = If(req.Query("page") Is Nothing, 1, CInt(req.Query("page")))
                If perPage < 1 OrElse page < 1 Then Return Fail(400, If(perPage < 1, "perpage", "page"), "The value must be at least 1.")
                Dim data As New JArray(mine.Skip((page - 1) * perPage).Take(perPage).Select(Function(p) AsJson(p)))
                Return StubResponse.Json(New JObject From {{"success", True}, {"total", mine.Count}, {"per_page", perPage}, {"current_page", page},
                                                           {"last_page", Math.Max(1, CInt(Math.Ceiling(mine.Count / perPage)))}, {"data", data}})
            End If

            If path.StartsWith("/v1/pastes/") Then
                Dim id = path.Substring("/v1/pastes/".Length)
                Dim found = Pastes.FirstOrDefault(Function(p) p.Id = id AndAlso p.User = user)
                If found Is Nothing Then Return Fail(404, "id", "Paste not found.")
                Select Case req.Method
                    Case "GET" : Return StubResponse.Json(New JObject From {{"success", True}, {"paste", AsJson(found)}})
                    Case "DELETE"
                        Pastes.Remove(found)
                        Return StubResponse.Json(New JObject From {{"success", True}})
                End Select
                Return Nothing
            End If

            If path = "/v1/sharesLocationAddress" AndAlso req.Method = "POST" Then
                Dim sid = Store.NewId()
                Shares(sid) = New Share With {.User = user}
                Return StubResponse.Json(New JObject From {{"success", True}, {"shareLocation", "shares/" & sid}})
            End If

            If path.StartsWith("/v1/shares/") AndAlso req.Method = "POST" Then
                Dim sid = path.Substring("/v1/shares/".Length)
                Dim sh As Share = Nothing
                If Not Shares.TryGetValue(sid, sh) OrElse sh.User <> user Then Return Fail(404, "share", "Share location not found.")
                If sh.Secret Is Nothing Then
                    ' The content: a file part, or the body itself.
                    If req.Files.Count > 0 Then
                        sh.Data = req.Files(0).Data : sh.Name = req.Files(0).FileName : sh.Type = If(req.Files(0).ContentType, "application/octet-stream")
                    Else
                        sh.Data = req.Body : sh.Name = "paste.txt" : sh.Type = If(req.Headers("Content-Type"), "text/plain").Split(";"c)(0)
                    End If
                    If sh.Data.Length = 0 Then Return Fail(400, "content", "The paste is empty.")
                    sh.Hash = HashOf(sh.Data) : sh.Secret = Guid.NewGuid().ToString("N") : sh.Nonce = Store.NewId()
                    Return StubResponse.Json(New JObject From {{"success", True}, {"secret", sh.Secret}, {"nonce", sh.Nonce},
                                                               {"hashes", New JArray(sh.Hash)}, {"content", New JArray(New JObject From {{"type", sh.Type}})}})
                End If
                ' The last post: secret, nonce and hashes must be those answered; a text comes inside them, a file beside them.
                Dim shareJson As JObject = Nothing
                Try
                    shareJson = JObject.Parse(If(req.Form("share"), req.BodyText))
                Catch ex As Exception
                    Return Fail(400, "share", "The share is not JSON.")
                End Try
                If CStr(shareJson("Secret")) <> sh.Secret OrElse CStr(shareJson("Nonce")) <> sh.Nonce Then Return Fail(403, "secret", "The secret or nonce does not match.")
                Dim hashes = TryCast(shareJson("Hashes"), JArray)
                If hashes Is Nothing OrElse hashes.Count = 0 Then Return Fail(400, "hashes", "No hashes were sent.")
                Dim data = If(req.Files.Count > 0, req.Files(0).Data, Nothing)
                For Each h In hashes
                    If CStr(h("Hash")) <> sh.Hash Then Return Fail(400, "hashes", "The hash does not match the content.")
                    If data Is Nothing AndAlso h("Content") IsNot Nothing AndAlso h("Content").Type = JTokenType.String Then data = Encoding.UTF8.GetBytes(CStr(h("Content")))
                Next
                If data Is Nothing OrElse HashOf(data) <> sh.Hash Then Return Fail(400, "content", "The content does not match its hash.")
                Shares.Remove(sid)
                Dim p As New Paste With {.Id = Store.NewId(), .User = user, .Name = sh.Name, .Data = data, .Created = DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss"),
                                         .Syntax = If(sh.Type.StartsWith("text/"), "text", "autodetect")}
                Pastes.Add(p)
                Return StubResponse.Json(New JObject From {{"success", True}, {"id", p.Id}, {"link", "https://paste.ee/p/" & p.Id}}, 201)
            End If
            Return Nothing
        End Function
    End Class
End Namespace
