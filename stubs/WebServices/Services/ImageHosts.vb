' Stand-in for the image hosts that 006's image uploader posts to (TinyPic_Cls, VGY_Cls, Chevereto_Cls and
' their siblings): each host's upload stores the posted image and answers the way that host does, so that the
' class's own regex finds the link: an HTML page holding the direct link, a JSON reply ("url", "image",
' "files[].url" or the image's "url") or the link as plain text. A request without the host's file field,
' or whose file is no image (PNG, JPEG, GIF, BMP, WEBP), gets that host's error reply.
Namespace Services.ImageHosts
    Public Class ImageHostsService
        Implements IService

        ''' <summary>How a host answers an upload.</summary>
        Private Enum Reply
            ''' <summary>An HTML page with the direct link in it.</summary>
            Page
            ''' <summary>JSON {"status":"OK","url":link}.</summary>
            Url
            ''' <summary>JSON {"success":true,"files":[{"url":link}]}.</summary>
            Files
            ''' <summary>JSON {"status_code":200,"image":{"url":link}}.</summary>
            Image
            ''' <summary>JSON {"error":false,"url":page,"image":link}.</summary>
            Vgy
            ''' <summary>The link as plain text.</summary>
            Text
        End Enum

        Private Class Host
            Public Path As String
            Public Field As String
            Public Kind As Reply
        End Class

        Private Shared ReadOnly Table As New Dictionary(Of String, Host)(StringComparer.OrdinalIgnoreCase) From {
            {"tinypic.com", New Host With {.Path = "/upload.php", .Field = "the_file", .Kind = Reply.Page}},
            {"postimages.org", New Host With {.Path = "/json/rr", .Field = "file", .Kind = Reply.Url}},
            {"funkyimg.com", New Host With {.Path = "/upload/", .Field = "images", .Kind = Reply.Page}},
            {"safe.fiery.me", New Host With {.Path = "/api/upload", .Field = "files[]", .Kind = Reply.Files}},
            {"vgy.me", New Host With {.Path = "/upload", .Field = "file", .Kind = Reply.Vgy}},
            {"imgsafe.org", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"picijo.com", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"imgbb.com", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"pasteboard.co", New Host With {.Path = "/upload", .Field = "file", .Kind = Reply.Url}},
            {"geekpic.net", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"picabox.ru", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"savephoto.ru", New Host With {.Path = "/upload", .Field = "file", .Kind = Reply.Page}},
            {"ifotki.info", New Host With {.Path = "/upload.php", .Field = "file", .Kind = Reply.Page}},
            {"imageban.ru", New Host With {.Path = "/up", .Field = "Filedata", .Kind = Reply.Page}},
            {"picimage.ru", New Host With {.Path = "/upload", .Field = "image", .Kind = Reply.Page}},
            {"picplus.ru", New Host With {.Path = "/upload.php", .Field = "image", .Kind = Reply.Page}},
            {"putre.eu", New Host With {.Path = "/upload", .Field = "file", .Kind = Reply.Url}},
            {"www.noelshack.com", New Host With {.Path = "/api.php", .Field = "fichier", .Kind = Reply.Text}},
            {"jupload.ru", New Host With {.Path = "/upload", .Field = "file", .Kind = Reply.Page}},
            {"www.casimages.com", New Host With {.Path = "/upload_ano_multi.php", .Field = "Filedata", .Kind = Reply.Page}},
            {"www.zupimages.net", New Host With {.Path = "/up.php", .Field = "files[]", .Kind = Reply.Page}},
            {"picturenew.com", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"vipimages.net", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"fastpic.org", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"imagecurl.com", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"turboimagehost.com", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"filesave.me", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"loadfreeimage.com", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"linkpic.me", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}},
            {"stupidchan.com", New Host With {.Path = "/json", .Field = "source", .Kind = Reply.Image}}}

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return Table.Keys.ToArray()
            End Get
        End Property

        ''' <summary>The image type of the bytes by their first bytes ("png", "jpg", ...), or Nothing.</summary>
        Private Shared Function ImageType(data As Byte()) As String
            If data Is Nothing OrElse data.Length < 12 Then Return Nothing
            If data(0) = &H89 AndAlso data(1) = &H50 AndAlso data(2) = &H4E AndAlso data(3) = &H47 Then Return "png"
            If data(0) = &HFF AndAlso data(1) = &HD8 AndAlso data(2) = &HFF Then Return "jpg"
            If data(0) = &H47 AndAlso data(1) = &H49 AndAlso data(2) = &H46 Then Return "gif"
            If data(0) = &H42 AndAlso data(1) = &H4D Then Return "bmp"
            If Encoding.ASCII.GetString(data, 0, 4) = "RIFF" AndAlso Encoding.ASCII.GetString(data, 8, 4) = "WEBP" Then Return "webp"
            Return Nothing
        End Function

        Private Shared Function Fail(kind As Reply, message As String) As StubResponse
            Select Case kind
                Case Reply.Page
                    Return StubResponse.Text("<html><body><p class=""error"">" & Net.WebUtility.HtmlEncode(message) & "</p></body></html>", "text/html; charset=utf-8", 400)
                Case Reply.Url
                    Return StubResponse.Json(New JObject From {{"status", "error"}, {"error", message}}, 400)
                Case Reply.Files
                    Return StubResponse.Json(New JObject From {{"success", False}, {"description", message}}, 400)
                Case Reply.Image
                    Return StubResponse.Json(New JObject From {{"status_code", 400}, {"error", New JObject From {{"message", message}, {"code", 310}}}, {"status_txt", "Bad Request"}}, 400)
                Case Reply.Vgy
                    Return StubResponse.Json(New JObject From {{"error", True}, {"messages", New JObject From {{"File", message}}}}, 400)
                Case Else
                    Return StubResponse.Text(message, status:=400)
            End Select
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim h As Host = Nothing
            If Not Table.TryGetValue(req.Host, h) OrElse req.Method <> "POST" OrElse req.Path <> h.Path Then Return Nothing
            Dim file = req.Files.FirstOrDefault(Function(f) f.FieldName = h.Field)
            If file Is Nothing OrElse file.Data Is Nothing OrElse file.Data.Length = 0 Then Return Fail(h.Kind, "No file was sent as " & h.Field)
            Dim type = ImageType(file.Data)
            If type Is Nothing Then Return Fail(h.Kind, "The file is not an image")

            Dim name = IO.Path.GetFileNameWithoutExtension(If(file.FileName, "image"))
            If String.IsNullOrEmpty(name) Then name = "image"
            Dim link = Store.Save(req.Host, name & "." & type, file.Data)
            Select Case h.Kind
                Case Reply.Page
                    Return StubResponse.Text("<html><body><h1>Uploaded</h1><p>Direct link:</p><input type=""text"" readonly value=""" & link & """></body></html>", "text/html; charset=utf-8")
                Case Reply.Url
                    Return StubResponse.Json(New JObject From {{"status", "OK"}, {"url", link}})
                Case Reply.Files
                    Return StubResponse.Json(New JObject From {{"success", True}, {"files", New JArray From {New JObject From {{"name", IO.Path.GetFileName(New Uri(link).AbsolutePath)}, {"size", file.Data.Length}, {"url", link}}}}})
                Case Reply.Image
                    Return StubResponse.Json(New JObject From {{"status_code", 200}, {"success", New JObject From {{"message", "image uploaded"}, {"code", 200}}},
                                                               {"image", New JObject From {{"name", name}, {"extension", type}, {"size", file.Data.Length}, {"url", link}}}, {"status_txt", "OK"}})
                Case Reply.Vgy
                    Dim id = IO.Path.GetFileName(IO.Path.GetDirectoryName(New Uri(link).AbsolutePath))
                    Return StubResponse.Json(New JObject From {{"error", False}, {"size", file.Data.Length}, {"filename", id}, {"ext", type},
                                                               {"url", link}, {"image", link}, {"delete", "https://vgy.me/delete/" & id}})
                Case Else
                    Return StubResponse.Text(link)
            End Select
        End Function
    End Class
End Namespace
