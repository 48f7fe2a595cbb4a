' Fetches or deletes one public share by its ID over the REST API. Each call builds its own
' HttpClient with JSON accept, auth-token and user-agent headers, and it has no timeout. Both
' methods build the same URL from ConnectionSettings.APIbase plus the share-ID format string. Both
' turn a failed status into an exception from ExceptionCls.CreateException that carries the
' server's error message.
Imports System.Net.Http

Partial Public Class DClient
    Implements IClient

    Async Function GetShareAsync(_ID As String) As Task(Of JSON.JSON_SharesItem)
        ' Sets the process-wide ServicePointManager protocol to TLS 1.2 before every request, so
        ' it affects all connections in the process, not only this client.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        Using http_client As New HttpClient()

            With http_client.DefaultRequestHeaders
                .Accept.Add(New System.Net.Http.Headers.MediaTypeWithQualityHeaderValue("application/json")) 'ACCEPT header
                .Add(Constants.HTTPHeaderItem_AuthToken, ConnectionSettings.authToken)
                .UserAgent.ParseAdd(Constants.HTTPHeader_UserAgent_Value)
                ' Asks the server to close the connection after the response, since the client is
                ' disposed right after this one call.
                .ConnectionClose = True
            End With
            ' With an infinite timeout, the await ends only when the server answers or the
            ' connection fails.
            http_client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            'adding SHARE ID to the end of URL
            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Get
            ' String.Format inserts _ID into the share URL template, and the result is appended to
            ' APIbase.
            request.RequestUri = New Uri(ConnectionSettings.APIbase & String.Format(Constants.PUBLIC_SHARE_PER_SHAREID_URL, _ID))

            Dim response As HttpResponseMessage = Await http_client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                Dim strContent As String = Await content.ReadAsStringAsync()
                ' Deserializing before the status check lets the failure branch read _ErrorMessage
                ' from the same body.
                Dim result As JSON.JSON_SharesItem = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_SharesItem)(strContent)

                If response.IsSuccessStatusCode Then
                    ' On success the raw body is also kept as a parsed JToken in result.JSON.
                    result.JSON = Newtonsoft.Json.Linq.JToken.Parse(strContent)
                    Return result
                Else 'failure
                    Throw ExceptionCls.CreateException(result._ErrorMessage, response.StatusCode)
                End If
            End Using
        End Using
    End Function

    Async Function DeleteShareAsync(_ID As String) As Task(Of JSON.JSON_DeleteFile)
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        Using http_client As New HttpClient()

            With http_client.DefaultRequestHeaders
                .Accept.Add(New System.Net.Http.Headers.MediaTypeWithQualityHeaderValue("application/json")) 'ACCEPT header
                .Add(Constants.HTTPHeaderItem_AuthToken, ConnectionSettings.authToken)
                .UserAgent.ParseAdd(Constants.HTTPHeader_UserAgent_Value)
                .ConnectionClose = True
            End With
            http_client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            'adding SHARE ID to the end of URL
            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Delete
            request.RequestUri = New Uri(ConnectionSettings.APIbase & String.Format(Constants.PUBLIC_SHARE_PER_SHAREID_URL, _ID))

            Dim response As HttpResponseMessage = Await http_client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                Dim strContent As String = Await content.ReadAsStringAsync()

                ' Only 204 No Content counts as success, so a 200 with a body goes to the failure
                ' branch and throws.
                If response.StatusCode = Net.HttpStatusCode.NoContent Then 'respcode 204
                    Dim result As New JSON.JSON_DeleteFile()
                    result.Success = True
                    Return result
                Else 'failure
                    ' On any other status the body is expected to hold error JSON, whose
                    ' _ErrorMessage becomes the exception message.
                    Dim result_failure As JSON.JSON_DeleteFile = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_DeleteFile)(strContent)
                    result_failure.JSON = Newtonsoft.Json.Linq.JToken.Parse(strContent)
                    result_failure.Success = False

                    Throw ExceptionCls.CreateException(result_failure._ErrorMessage, response.StatusCode)
                End If
            End Using
        End Using
    End Function

End Class
