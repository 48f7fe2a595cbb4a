Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Handlers
Imports System.Net.Http.Headers
Imports System.Threading
Imports ImageshackSDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports A

Partial Public Class Get_Token
    Private Async Function Get_Token(ClientCredentials As Boolean, AuthorizationCode As Boolean, ClientID As String, ClientSecret As String, ct As CancellationToken) As Task(Of JSON_Authentication)
        Dim content As HttpContent = Nothing

        Dim postJSON As Dictionary(Of String, String)
        Dim postData As FormUrlEncodedContent
        Dim final_token As String
        Dim client As HttpClient
        Dim pm As ProgressMessageHandler
        Dim responseJSON As JSON_Authentication
        Dim requestMessage As HttpRequestMessage

        postJSON = New Dictionary(Of String, String) From {
            {FN.L(1209), ClientID},
            {FN.L(1192), ClientSecret}
        }

        ' postJsonAuth points at the same dictionary instance as postJSON, so the Adds below
        ' extend both. With both flags true, both entries are added. With neither, only the two
        ' client fields are sent.
        Dim postJsonAuth As Dictionary(Of String, String)
        postJsonAuth = postJSON

        If ClientCredentials = True Then
            postJsonAuth.Add(FN.L(1640), FN.L(795))
        End If
        If AuthorizationCode = True Then
            postJsonAuth.Add(FN.L(1663), FN.L(795))
        End If
        postData = New FormUrlEncodedContent(postJsonAuth)


        Dim localTimeout As HttpClientHandler = Nothing

        Try

            Dim handler = New HttpClientHandler
            ' Request bodies are buffered up to 1 MB (1048576 bytes).
            handler.MaxRequestContentBufferSize = 1048576 ' 1 MB
            localTimeout = handler
            ' UseProxy is set only in this branch, so the handler's default proxy setting stays
            ' when SetProxi is false.
            If SetProxi = True Then
                localTimeout.Proxy = New WebProxy(String.Format(FN.L(234), ProxiIP, ProxiPort))
                localTimeout.UseProxy = SetProxi
            End If

            pm = New ProgressMessageHandler(localTimeout)

            client = New HttpClient(pm)

            client.DefaultRequestHeaders.UserAgent.ParseAdd(FN.L(546))
            client.DefaultRequestHeaders.Accept.Clear()
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With no client timeout, ct is the only way to stop a request that hangs.
            client.Timeout = Timeout.InfiniteTimeSpan

            requestMessage = New HttpRequestMessage

            requestMessage.Method = HttpMethod.Post
            requestMessage.RequestUri = New Uri(FN.L(1686))
            requestMessage.Content = postData

            ' ResponseContentRead completes only once the whole body is buffered.
            Dim response = Await client.SendAsync(requestMessage, HttpCompletionOption.ResponseContentRead, ct).ConfigureAwait(False)


            Using response
                content = response.Content

                Using content
                    Dim getJSON As String = Await content.ReadAsStringAsync

                    final_token = getJSON

                    ' On success the body is parsed twice: into the typed object and into a JToken
                    ' kept in its JSON property.
                    responseJSON = JsonConvert.DeserializeObject(Of JSON_Authentication)(final_token)
                    If responseJSON.success = True Then
                        responseJSON.JSON = JToken.Parse(final_token)

                        Return responseJSON
                    Else
                        Dim ErrorJSON As JSON_error
                        ErrorJSON = JsonConvert.DeserializeObject(Of JSON_error)(final_token)

                        ' The numeric error_code is passed as text through CStr.
                        Throw ExceptionCls.CreateException(ErrorJSON.error.error_message, CStr(ErrorJSON.error.error_code))
                    End If
                End Using

            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function
End Class
