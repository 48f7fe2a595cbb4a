' Two async methods send a POST or a DELETE to the same node-specific path, built from
' ConnectionSettings.APIbase and a pooled format string filled with nodeID. Each call uses its own
' short-lived HttpClient with an accept header, the auth token from ConnectionSettings.authToken,
' a user agent and a closed connection. Each method treats exactly one status code as success and
' turns any other code into an exception from ExceptionCls that carries the server's error message
' and the numeric status.
Imports System.Net.Http
Imports System.Threading
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports PrilaTec.JSON
Imports PrilaTec.Support

'' Main PrilaTec Class for communication with REST API
Partial Public Class DClient
    Implements IClient

    Public Async Function CreateNodeAsync(nodeID As Long) As Task(Of JSON_FileFolderRoomMetadata)
        ' This sets the protocol process-wide through ServicePointManager, so it affects every
        ' later connection, not just this request.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(StringPool.ReadString(1043)))
            client.DefaultRequestHeaders.Add(StringPool.ReadString(1076), ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(StringPool.ReadString(1109))
            client.DefaultRequestHeaders.ConnectionClose = True
            ' No timeout and no cancellation token are used, so the returned task stays pending
            ' for as long as the server holds the request.
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Post
            request.RequestUri = New Uri(ConnectionSettings.APIbase & String.Format(StringPool.ReadString(2736), nodeID))

            ' ResponseContentRead buffers the whole body before returning, and
            ' ConfigureAwait(False) lets the rest of the method continue off the caller's context.
            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                Dim responseText As String = Await content.ReadAsStringAsync()
                ' The body is deserialized before the status check, so on failure this same object
                ' supplies _ErrorMessage.
                Dim result As JSON_FileFolderRoomMetadata = JsonConvert.DeserializeObject(Of JSON_FileFolderRoomMetadata)(responseText)
                If response.StatusCode = HttpStatusCode.Created Then
                    result.JSON = JToken.Parse(responseText)
                    Return result
                End If
                ' The status goes through CInt and then CStr, so a 404 response is passed as the
                ' string "404".
                Throw ExceptionCls.CreateException(result._ErrorMessage, CStr(CInt(response.StatusCode)))
            End Using
        End Using
    End Function

    Public Async Function DeleteNodeAsync(nodeID As Long) As Task(Of JSON_DeleteFile)
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(StringPool.ReadString(1043)))
            client.DefaultRequestHeaders.Add(StringPool.ReadString(1076), ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(StringPool.ReadString(1109))
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Delete
            request.RequestUri = New Uri(ConnectionSettings.APIbase & String.Format(StringPool.ReadString(2736), nodeID))

            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                Dim responseText As String = Await content.ReadAsStringAsync()
                Dim result As JSON_DeleteFile
                ' Only 204 counts as success, so a 200 response falls through to the error path;
                ' on success the body is not parsed.
                If response.StatusCode = HttpStatusCode.NoContent Then
                    result = New JSON_DeleteFile With {.Success = True}
                    Return result
                End If
                ' On any non-204 response, the body is parsed twice, once into the typed object
                ' and once as a raw token.
                Dim errorResult As JSON_DeleteFile = JsonConvert.DeserializeObject(Of JSON_DeleteFile)(responseText)
                errorResult.JSON = JToken.Parse(responseText)
                errorResult.Success = False
                Throw ExceptionCls.CreateException(errorResult._ErrorMessage, CStr(CInt(response.StatusCode)))
            End Using
        End Using
    End Function

End Class
