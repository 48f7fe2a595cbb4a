' Wraps two calls to the server's OAuth client endpoint: one registers a new client by POSTing a
' JSON body, and the other GETs the client list. Both build a fresh HttpClient carrying the auth
' token from ConnectionSettings and read the whole response as text. They deserialize it into
' JSON_CreateOAuthClient, then either return it with the raw parsed JSON attached or throw through
' ExceptionCls using the body's error message and the HTTP status.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrilaTec.JSON

Partial Public Class DClient
    Implements IClient
    Public Async Function CreateOAuthClient(name As String, defaultRedirectUri As String, description As String) As Task(Of JSON.JSON_CreateOAuthClient) Implements IClient.CreateOAuthClient
        Dim response As HttpResponseMessage
        ' This is a process-wide setting, so it also applies to every later connection the
        ' application opens.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            ' Pass json as string as content for post method of httpclient 
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("Mozilla/4.0 (Compatible; Windows NT 5.1; MSIE 6.0) (compatible; MSIE 6.0; Windows NT 5.1; .NET CLR 1.0.3705;)")
            ' Asks the server to close the connection after each response, so no connection is
            ' reused between calls.
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With no timeout, a stalled request waits until the server answers or the connection
            ' fails.
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Post
            request.RequestUri = New Uri(ConnectionSettings.APIbase & "oauth/clients")

            ' Only the given redirect URI is allowed and the single grant type is
            ' authorization_code. Access and refresh tokens get the same validity period.
            Dim postdata = New OAuthClientRequest With {
                .name = name,
                .allowedRedirectUris = New List(Of String) From {defaultRedirectUri},
                .accessTokenValidityPeriod = 31557600,
                .refreshTokenValidityPeriod = 31557600,
                .grantTypes = New List(Of String) From {DrAutilities.GrantTypesEnum.authorization_code.ToString}
            }

            Dim serPostData = JsonConvert.SerializeObject(postdata)
            request.Content = New StringContent(serPostData, Encoding.UTF8, "application/json")
            response = Await client.SendAsync(request,
                HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                ' Read the string.
                Dim rstring As String = Await content.ReadAsStringAsync
                ' The body is deserialized before the status check so that, on failure, the same
                ' object supplies _ErrorMessage for the exception.
                Dim rdata = JsonConvert.DeserializeObject(Of JSON_CreateOAuthClient)(rstring)
                If response.IsSuccessStatusCode Then
                    ' Keeps the full parsed response alongside the typed fields so callers can
                    ' reach values the typed class does not map.
                    rdata.JSON = JToken.Parse(rstring)
                    Return rdata
                Else
                    Throw ExceptionCls.CreateException(rdata._ErrorMessage, response.StatusCode)
                End If
            End Using
        End Using
    End Function
    Public Async Function GetOAuthClients_Async() As Task(Of JSON.JSON_CreateOAuthClient) Implements IClient.GetOAuthClients_Async
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("Mozilla/4.0 (Compatible; Windows NT 5.1; MSIE 6.0) (compatible; MSIE 6.0; Windows NT 5.1; .NET CLR 1.0.3705;)")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(ConnectionSettings.APIbase & "oauth/clients")

            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                ' Read the string.
                Dim rstring As String = Await content.ReadAsStringAsync
                Dim rdata = JsonConvert.DeserializeObject(Of JSON_CreateOAuthClient)(rstring)
                ' Only status 200 counts as success here, whereas CreateOAuthClient accepts any
                ' 2xx code.
                If response.StatusCode = HttpStatusCode.OK Then
                    rdata.JSON = JToken.Parse(rstring)
                    Return rdata
                Else
                    ' Any other status throws, using the message parsed from the error body.
                    Throw ExceptionCls.CreateException(rdata._ErrorMessage, CInt(response.StatusCode))
                End If
            End Using
        End Using
    End Function
End Class
