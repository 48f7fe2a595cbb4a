' Stand-in for the file hosts that 006's file uploader posts to (FileBin_Cls, GoFile_Cls, ... AnonFiles_Cls):
' each upload endpoint stores the posted file and answers the host's reply page or JSON, shaped so that
' the class's own test and regex find the link; the link serves the stored file back. 2giga's /label/<id>
' and fileconvoy's /filesender.php?uuid=<id> links lead to the stored file. A post without a file gets
' the host's refusal (a reply without the marker the class looks for).
Namespace Services.FileHosts
    Public Class FileHostsService
        Implements IService

        ' 2giga labels and fileconvoy uuids issued so far, each to its stored file's link.
        Private Shared ReadOnly Issued As New Dictionary(Of String, String)
        Private Shared ReadOnly Gate As New Object

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"filebin.net", "upload.gofile.io", "gofile.io", "www.wetransfer.com", "www.zippyshare.com", "www.upload.ee",
                        "www.2giga.link", "v2.fileconvoy.com", "www.file-dropper.com", "file.io", "www.file-mail.com",
                        "www.send-file.com", "api.anonfiles.com", "anonfiles.com"}
            End Get
        End Property

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            If req.Method = "GET" Then Return Follow(req)
            If req.Method <> "POST" Then Return Nothing
            Dim posted As StubFile = req.Files.FirstOrDefault()
            Select Case req.Host & req.Path
                Case "filebin.net/upload.php"
                    If posted Is Nothing Then Return Html("<p>No file was uploaded.</p>", 400)
                    ' FileBin_Cls adds the anchor's text to https://filebin.net/.
                    Dim pathPart = StoredPath(Keep("filebin.net", posted))
                    Return Html("<p>Uploaded: <a href=""https://filebin.net/" & pathPart & """>" & pathPart & "</a></p>")
                Case "upload.gofile.io/upload"
                    If posted Is Nothing Then Return StubResponse.Json(New JObject From {{"status", "error-noFile"}, {"data", New JObject}}, 400)
                    Dim link = Keep("gofile.io", posted)
                    Return StubResponse.Json(New JObject From {{"status", "ok"}, {"data", New JObject From {
                        {"linkPage", link}, {"downloadPage", link}, {"fileName", posted.FileName}, {"size", posted.Data.Length}}}})
                Case "www.wetransfer.com/upload.php"
                    If posted Is Nothing Then Return StubResponse.Json(New JObject From {{"error", "no file"}}, 400)
                    ' WeTransfer_Cls adds url_tinify to https://www.wetransfer.com/.
                    Return StubResponse.Json(New JObject From {{"url_tinify", StoredPath(Keep("www.wetransfer.com", posted))}, {"size", posted.Data.Length}})
                Case "www.zippyshare.com/upload.php"
                    If posted Is Nothing Then Return Html("<p>No file selected.</p>", 400)
                    Dim link = Keep("www.zippyshare.com", posted, "http")
                    Return Html("<form><input type=""file"" name=""file[]""/></form><input type=""text"" placeholder='" & link & "'/>")
                Case "www.upload.ee/ubup.php"
                    If posted Is Nothing Then Return StubResponse.Json(New JObject From {{"success", False}}, 400)
                    Return StubResponse.Text("{""success"":true,""html"":""<div><textarea>" & Keep("www.upload.ee", posted) & "</textarea></div>""}", "application/json; charset=utf-8")
                Case "www.2giga.link/upload.php"
                    If posted Is Nothing Then Return Html("<p>No file selected.</p>", 400)
                    ' 2giga_Cls builds http://www.2giga.link/label/<id> from the label.
                    Dim label = Issue(Keep("www.2giga.link", posted, "http"))
                    Return Html("<form><input type=""file"" name=""file[]""/></form><p><small id='size_label'"">" & label & "</small></p>")
                Case "v2.fileconvoy.com/uploads/"
                    If posted Is Nothing OrElse posted.FieldName <> "filename[]" Then Return Html("<p>Please choose a file.</p>", 400)
                    Dim uuid = Issue(Keep("v2.fileconvoy.com", posted))
                    Return Html("<form action=""/filesender.php?filesender_url=1""><input type=""hidden"" name=""data"" value='a:1:{s:4:""uuid"";s:49:""" & uuid & "</form>")
                Case "www.file-dropper.com/upload"
                    If posted Is Nothing Then Return Html("<p>No file selected.</p>", 400)
                    ' FileDropper_Cls adds the href to http://www.file-dropper.com.
                    Dim pathPart = "/" & StoredPath(Keep("www.file-dropper.com", posted, "http"))
                    Return Html("<form><input type=""file"" name=""file[]""/></form><a id='#downloadlink'>]href=""" & pathPart & """>download</a>")
                Case "file.io/"
                    If posted Is Nothing Then Return StubResponse.Json(New JObject From {{"success", False}, {"status", 400}, {"message", "Please provide a file"}}, 400)
                    Dim link = Keep("file.io", posted)
                    Return StubResponse.Json(New JObject From {{"success", True}, {"status", 200}, {"key", link.Split("/"c)(4)},
                        {"name", posted.FileName}, {"link", link}, {"private", False}, {"size", posted.Data.Length}})
                Case "www.file-mail.com/upload/uploadfile"
                    If posted Is Nothing Then Return Html("<p>No file selected.</p>", 400)
                    Return Html("<form><input type=""file"" name=""file[]""/></form><input type='text' value='url;" & Keep("www.file-mail.com", posted) & "'/>")
                Case "www.send-file.com/upload.php"
                    If posted Is Nothing Then Return Html("<p>No file selected.</p>", 400)
                    Return Html("<form><input type=""file"" name=""file[]""/></form><span id='ftp_label'>]href=""" & Keep("www.send-file.com", posted, "http") & """</span>")
                Case "api.anonfiles.com/upload"
                    If posted Is Nothing Then Return StubResponse.Json(New JObject From {{"status", False}, {"error", New JObject From {{"message", "No file chosen."}, {"type", "ERROR_FILE_NOT_PROVIDED"}, {"code", 10}}}}, 400)
                    Dim link = Keep("anonfiles.com", posted)
                    Return StubResponse.Json(New JObject From {{"status", True}, {"data", New JObject From {{"file", New JObject From {
                        {"url", New JObject From {{"full", link}, {"short", link}}}, {"metadata", New JObject From {{"name", posted.FileName}, {"size", New JObject From {{"bytes", posted.Data.Length}}}}}}}}}})
            End Select
            Return Nothing
        End Function

        ''' <summary>A 2giga label or fileconvoy uuid leads to its stored file.</summary>
        Private Function Follow(req As StubRequest) As StubResponse
            Dim id As String = Nothing
            If req.Host = "www.2giga.link" AndAlso req.Path.StartsWith("/label/") Then id = req.Path.Substring("/label/".Length)
            If req.Host = "v2.fileconvoy.com" AndAlso req.Path = "/filesender.php" Then id = req.Query("uuid")
            If id Is Nothing Then Return Nothing
            Dim link As String = Nothing
            SyncLock Gate
                If Not Issued.TryGetValue(id, link) Then Return StubResponse.Text("<p>File not found.</p>", "text/html; charset=utf-8", 404)
            End SyncLock
            Return StubResponse.Redirect(link, 302)
        End Function

        Private Shared Function Keep(host As String, posted As StubFile, Optional scheme As String = "https") As String
            Return Store.Save(host, posted.FileName, posted.Data, scheme)
        End Function

        ''' <summary>The link's path without its leading slash: _files/id/name.</summary>
        Private Shared Function StoredPath(link As String) As String
            Return New Uri(link).AbsolutePath.TrimStart("/"c)
        End Function

        Private Shared Function Issue(link As String) As String
            Dim id = Store.NewId()
            SyncLock Gate
                Issued(id) = link
            End SyncLock
            Return id
        End Function

        Private Shared Function Html(body As String, Optional status As Integer = 200) As StubResponse
            Return StubResponse.Text("<html><body>" & body & "</body></html>", "text/html; charset=utf-8", status)
        End Function
    End Class
End Namespace
