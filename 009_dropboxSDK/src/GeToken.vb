''' <summary>
''' Trades an OAuth2 authorization code for a Dropbox token. It posts the code, app key, secret and
''' redirect URI to the Dropbox token endpoint, then turns the JSON reply into a JSON_TokenFromCode
''' that also carries the raw parsed JSON.
''' </summary>
Public Class GeToken

    Public Shared Async Function from_code(code As String, appKey As String, appSecret As String, redirectUri As String, Optional cancellationToken As System.Threading.CancellationToken = Nothing) As Task(Of JSON.JSON_TokenFromCode)
        Dim method As String = "https://api.dropboxapi.com/oauth2/token"
        Dim dict As New Dictionary(Of String, String) From {
        {"code", code},
        {"grant_type", "authorization_code"},
        {"client_id", appKey},
        {"client_secret", appSecret},
        {"redirect_uri", redirectUri}
    }

        Using client As New System.Net.Http.HttpClient()
            Dim request As New System.Net.Http.HttpRequestMessage()
            ' The parameter dictionary is turned into a query string appended to the endpoint, so
            ' the credentials travel in the URL rather than in a request body.
            request.RequestUri = New Uri(String.Concat(method, DBXutilities.AsQueryString(dict)))
            request.Method = System.Net.Http.HttpMethod.Post
            ' ResponseContentRead buffers the whole body before returning, and the cancellation
            ' token covers only this send.
            Using response = Await client.SendAsync(request, System.Net.Http.HttpCompletionOption.ResponseContentRead, cancellationToken).ConfigureAwait(False)
                ' A non-2xx status throws HttpRequestException here, before any parsing.
                response.EnsureSuccessStatusCode()
                If Not response.IsSuccessStatusCode Then
                    Throw ExceptionCls.CreateException(String.Format("Error calling method. Response: {0}", response.StatusCode), CStr(CInt(response.StatusCode)))
                End If
                Using content = response.Content
                    Dim result = Await content.ReadAsStringAsync()
                    Dim jsonText = result
                    Dim JSON_object = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_TokenFromCode)(jsonText)
                    With JSON_object
                        ' Keeps the full parsed reply, so fields that the typed class does not map
                        ' are still reachable.
                        .JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonText)
                    End With
                    Return JSON_object
                End Using
            End Using

        End Using

    End Function


End Class
