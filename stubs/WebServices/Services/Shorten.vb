' Stand-in for the URL shorteners that 019_ShortenSDK calls (is.gd, v.gd, soo.gd, tinyurl.com, turl.ca, 2.gp,
' Teknik, bit.ly, Rebrandly, tiny.cc). Each shortening stores the long URL under a new (or the asked custom)
' code on the service's short host; GET of that short link redirects (301) to the long URL. is.gd-like
' services and 2.gp answer their error replies with status 200, the error in the JSON body.
Namespace Services.Shorten
    Public Class ShortenService
        Implements IService

        ' host|code -> long URL
        Private Shared ReadOnly Links As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"is.gd", "v.gd", "soo.gd", "tinyurl.com", "turl.ca", "2.gp", "t.ekn.io", "teknik.io", "api-ssl.bitly.com", "bit.ly", "api.rebrandly.com", "rebrand.ly", "tiny.cc"}
            End Get
        End Property

        Private Shared Function IsWebUrl(url As String) As Boolean
            Dim u As Uri = Nothing
            Return Not String.IsNullOrEmpty(url) AndAlso Uri.TryCreate(url, UriKind.Absolute, u) AndAlso (u.Scheme = "http" OrElse u.Scheme = "https")
        End Function

        ''' <summary>Stores the long URL under custom (or a new code) on host; Nothing when custom is taken.</summary>
        Private Shared Function Add(host As String, longUrl As String, Optional custom As String = Nothing) As String
            Dim code = If(String.IsNullOrEmpty(custom), Store.NewId(), custom)
            If Links.ContainsKey(host & "|" & code) Then Return Nothing
            Links(host & "|" & code) = longUrl
            Return code
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim url As String
            Select Case req.Host & req.Path.TrimEnd("/"c)
                Case "is.gd/create.php", "v.gd/create.php", "soo.gd/create.php", "tinyurl.com/api-create.php", "turl.ca/api.php"
                    url = req.Field("url")
                    If Not IsWebUrl(url) Then Return StubResponse.Json(New JObject From {{"errorcode", 1}, {"errormessage", If(String.IsNullOrEmpty(url), "Please specify a URL to shorten.", "Please specify a valid URL to shorten.")}})
                    Dim code = Add(req.Host, url, req.Field("shorturl"))
                    If code Is Nothing Then Return StubResponse.Json(New JObject From {{"errorcode", 2}, {"errormessage", "The shortened URL you picked already exists, please choose another."}})
                    Return StubResponse.Json(New JObject From {{"shorturl", "https://" & req.Host & "/" & code}})

                Case "2.gp/api/create", "2.gp/api/v1/shorten.json"
                    url = If(req.Field("longurl"), req.Field("url"))
                    If Not IsWebUrl(url) Then Return StubResponse.Json(New JObject From {{"error", New JObject From {{"code", "invalid_url"}, {"message", "The URL is not valid."}}}})
                    Dim code = Add("2.gp", url, req.Field("custom_code"))
                    If code Is Nothing Then Return StubResponse.Json(New JObject From {{"error", New JObject From {{"code", "code_taken"}, {"message", "This custom code is already in use."}}}})
                    Dim shortLink = "http://2.gp/" & code
                    Return StubResponse.Json(New JObject From {{"url", shortLink}, {"shorturl", shortLink}, {"target_host", New Uri(url).Host}, {"host", "2.gp"}, {"stat_url", shortLink & "+"}, {"expire_date", If(req.Field("expire_date"), "")}})

                Case "t.ekn.io/shorten", "teknik.io/api/v1/shorten"
                    url = req.Field("url")
                    If Not IsWebUrl(url) Then Return StubResponse.Json(New JObject From {{"error", New JObject From {{"message", "Must be a valid Url"}}}}, 400)
                    Dim code = Add("t.ekn.io", url, req.Field("custom"))
                    If code Is Nothing Then Return StubResponse.Json(New JObject From {{"error", New JObject From {{"message", "Custom url already exists"}}}}, 400)
                    Return StubResponse.Json(New JObject From {{"result", New JObject From {{"shortUrl", "https://t.ekn.io/" & code}, {"originalUrl", url}}}})

                Case "api-ssl.bitly.com/v3/shorten"
                    Dim tok = req.Field("access_token")
                    If String.IsNullOrEmpty(tok) OrElse tok = "YOUR_BITLY_ACCESS_TOKEN" Then Return StubResponse.Json(New JObject From {{"status_code", 500}, {"status_txt", "INVALID_ACCESS_TOKEN"}, {"data", Nothing}})
                    url = req.Field("longUrl")
                    If Not IsWebUrl(url) Then Return StubResponse.Json(New JObject From {{"status_code", 500}, {"status_txt", "INVALID_URI"}, {"data", Nothing}})
                    Return StubResponse.Json(New JObject From {{"status_code", 200}, {"status_txt", "OK"}, {"data", New JObject From {{"url", "https://bit.ly/" & Add("bit.ly", url)}, {"long_url", url}}}})

                Case "api.rebrandly.com/v1/links"
                    If String.IsNullOrEmpty(req.Headers("apikey")) Then Return StubResponse.Json(New JObject From {{"code", "Unauthorized"}, {"message", "Unauthorized"}}, 401)
                    url = req.Field("destination")
                    If Not IsWebUrl(url) Then Return StubResponse.Json(New JObject From {{"code", "InvalidFormat"}, {"message", "Cannot create a link to an invalid destination"}}, 403)
                    Dim code = Add("rebrand.ly", url)
                    Return StubResponse.Json(New JObject From {{"id", code}, {"slashtag", code}, {"shortUrl", "rebrand.ly/" & code}, {"destination", url}})

                Case "tiny.cc"
                    If req.Field("m") <> "shorten" Then Exit Select
                    If String.IsNullOrEmpty(req.Field("login")) OrElse String.IsNullOrEmpty(req.Field("apiKey")) Then Return StubResponse.Json(New JObject From {{"errorCode", "1203"}, {"errorMessage", "Login or apiKey is missing"}, {"statusCode", "ERROR"}}, 401)
                    url = req.Field("longUrl")
                    If Not IsWebUrl(url) Then Return StubResponse.Json(New JObject From {{"errorCode", "1215"}, {"errorMessage", "Long url is not valid"}, {"statusCode", "ERROR"}}, 400)
                    Return StubResponse.Json(New JObject From {{"errorCode", "0"}, {"errorMessage", ""}, {"statusCode", "OK"}, {"short_url", "http://tiny.cc/" & Add("tiny.cc", url)}})
            End Select

            ' A short link: redirect to the long URL it was made from.
            Dim target As String = Nothing
            If req.Method = "GET" AndAlso Links.TryGetValue(req.Host & "|" & req.Path.Trim("/"c), target) Then Return StubResponse.Redirect(target)
            Return Nothing
        End Function
    End Class
End Namespace
