' Stand-in for the image host's public API that 014_ImgurSDK calls: an anonymous upload (POST /3/image or
' /3/upload with "Authorization: Client-ID {id}") stores the image and answers its data with a link on
' i.imgur.com that serves it back. A missing client id, or a body that is no PNG, JPEG or GIF, gets the
' service's error reply (data.error, success false, status).
Namespace Services.Imgur
    Public Class ImgurService
        Implements IService

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"api.imgur.com", "i.imgur.com"}
            End Get
        End Property

        Private Shared Function Fail(req As StubRequest, message As String, status As Integer) As StubResponse
            Return StubResponse.Json(New JObject From {{"data", New JObject From {{"error", message}, {"request", req.Path}, {"method", req.Method}}}, {"success", False}, {"status", status}}, status)
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            If req.Host <> "api.imgur.com" OrElse req.Method <> "POST" OrElse (req.Path <> "/3/image" AndAlso req.Path <> "/3/upload") Then Return Nothing
            Dim auth = If(req.Headers("Authorization"), "").Trim()
            Dim bearer = auth.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase) AndAlso Store.IsToken(auth.Substring(7).Trim())
            Dim clientId = If(auth.StartsWith("Client-ID ", StringComparison.OrdinalIgnoreCase), auth.Substring(10).Trim(), "")
            If clientId = "" AndAlso Not bearer Then Return Fail(req, "Authentication required", 401)

            Dim file = req.Files.FirstOrDefault(Function(f) f.FieldName = "image")
            Dim data As Byte() = If(file Is Nothing, Nothing, file.Data)
            If data Is Nothing AndAlso req.Form("image") IsNot Nothing Then
                Try
                    data = Convert.FromBase64String(req.Form("image"))
                Catch ex As FormatException
                End Try
            End If
            If data Is Nothing OrElse data.Length = 0 Then Return Fail(req, "No image data was sent to the upload api", 400)

            Dim type As String = Nothing, ext As String = Nothing, width = 0, height = 0
            If data.Length > 24 AndAlso data(0) = &H89 AndAlso data(1) = &H50 AndAlso data(2) = &H4E AndAlso data(3) = &H47 Then
                type = "image/png" : ext = ".png"
                width = (CInt(data(16)) << 24) Or (CInt(data(17)) << 16) Or (CInt(data(18)) << 8) Or data(19)
                height = (CInt(data(20)) << 24) Or (CInt(data(21)) << 16) Or (CInt(data(22)) << 8) Or data(23)
            ElseIf data.Length > 10 AndAlso data(0) = &H47 AndAlso data(1) = &H49 AndAlso data(2) = &H46 Then
                type = "image/gif" : ext = ".gif"
                width = data(6) Or (CInt(data(7)) << 8)
                height = data(8) Or (CInt(data(9)) << 8)
            ElseIf data.Length > 3 AndAlso data(0) = &HFF AndAlso data(1) = &HD8 AndAlso data(2) = &HFF Then
                type = "image/jpeg" : ext = ".jpg"
            End If
            If type Is Nothing Then Return Fail(req, "File type invalid (1)", 400)

            Dim id = Store.NewId()
            Dim link = Store.Save("i.imgur.com", id & ext, data)
            Return StubResponse.Json(New JObject From {
                {"data", New JObject From {
                    {"id", id}, {"title", req.Form("title")}, {"description", req.Form("description")}, {"datetime", CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalSeconds)},
                    {"type", type}, {"animated", False}, {"width", width}, {"height", height}, {"size", data.Length}, {"views", 0},
                    {"deletehash", Guid.NewGuid().ToString("N").Substring(0, 15)}, {"name", If(req.Form("name"), "")}, {"link", link}}},
                {"success", True}, {"status", 200}})
        End Function
    End Class
End Namespace
