' Wraps three calls to a remote JSON API whose address starts with APIbase, authenticating each
' with the authToken field. Each method builds its own HttpClient with the same headers and
' settings, sends one request and disposes everything before returning. TestVersion reports only
' whether the token is rejected. GetParents turns the response into a typed object. Post_KeyPair
' succeeds only on an empty 204 reply.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Partial Public Class DClient
    Implements IClient

    ''' <summary>
    ''' Only a 401 status yields False; every other status, server errors included, yields True,
    ''' while network failures propagate as exceptions.
    ''' </summary>
    Async Function TestVersion() As Task(Of Boolean)

        ' Ensure latest TLS version is being used
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Using client As New HttpClient()

            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(APIHelper.APPLICATION_JSON))
            client.DefaultRequestHeaders.Add(APIHelper.X_SDS_AUTH_TOKEN, authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(APIHelper.USER_AGENT)

            ' ConnectionClose means no connection is reused between calls, and the infinite
            ' timeout lets a request wait until the server answers or the connection fails.
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Threading.Timeout.InfiniteTimeSpan

            Dim request = New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(APIbase & APIHelper.TEST)

            ' ResponseContentRead buffers the whole body before returning, although only the
            ' status code is inspected here.
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                If response.StatusCode = HttpStatusCode.Unauthorized Then
                    Return False
                End If
            End Using
        End Using
        Return True

    End Function


    Async Function GetParents(xparent As Integer) As Task(Of JSON.JSON_GetParents)

        ' Ensure latest TLS version is being used
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Using client As New HttpClient()

            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(APIHelper.APPLICATION_JSON))
            client.DefaultRequestHeaders.Add(APIHelper.X_SDS_AUTH_TOKEN, authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(APIHelper.USER_AGENT)

            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Threading.Timeout.InfiniteTimeSpan

            Dim request = New HttpRequestMessage()
            request.Method = HttpMethod.Get
            ' String.Format puts xparent into the PARENTS path template; for example, a "{0}"
            ' placeholder and xparent 5 put 5 into the URI.
            request.RequestUri = New Uri(APIbase & String.Format(APIHelper.PARENTS, xparent))

            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim content = response.Content
                Using content
                    ' The body is read and deserialized before the status check, so error replies
                    ' are parsed too and can supply _ErrorMessage for the exception below.
                    Dim jsonStr As String = Await content.ReadAsStringAsync
                    Dim JSON_GetParents As JSON.JSON_GetParents = JsonConvert.DeserializeObject(Of JSON.JSON_GetParents)(jsonStr)

                    If response.StatusCode = HttpStatusCode.OK Then 'Success
                        'Parse JSON after successful 'Get'
                        JSON_GetParents.JSON = JToken.Parse(jsonStr)
                        Return JSON_GetParents
                    End If
                    ' Any status other than 200, including other 2xx codes, ends in an exception
                    ' rather than a return value.
                    Throw ExceptionCls.CreateException(JSON_GetParents._ErrorMessage, response.StatusCode)
                End Using
            End Using

        End Using

    End Function

    Async Function Post_KeyPair(xData As JSON.JSON_PostKeyPair) As Task(Of Boolean)

        ' Ensure latest TLS version is being used
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Using client As New HttpClient()

            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(APIHelper.APPLICATION_JSON))
            client.DefaultRequestHeaders.Add(APIHelper.X_SDS_AUTH_TOKEN, authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(APIHelper.USER_AGENT)

            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Threading.Timeout.InfiniteTimeSpan

            Dim request = New HttpRequestMessage()
            request.Method = HttpMethod.Post
            request.RequestUri = New Uri(APIbase & APIHelper.KEYPAIR)

            ' ResponseHeadersRead returns as soon as headers arrive, since only the status code
            ' decides the result.
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseHeadersRead).ConfigureAwait(False)

                ' Only 204 counts as success; any other status, even 200, throws.
                Select Case response.StatusCode
                    Case HttpStatusCode.NoContent
                        Return True
                    Case Else
                        Throw ExceptionCls.CreateException(response.StatusCode, response.StatusCode)
                End Select
            End Using

        End Using

    End Function

End Class
