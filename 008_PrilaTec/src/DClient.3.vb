' Three async calls fetch data for a public share from the REST service: two send GET requests for
' share metadata, and one sends a POST to get a download URL. Each call builds its own HttpClient
' with a JSON Accept header, the X-SDS-Auth-Token header from Me.authToken, a user agent and
' connection close. It sends to APIbase plus a path formatted with the share ID, then reads the
' whole body as a string and deserializes it into a typed result. On success, the raw body is also
' parsed into the result's JSON property; otherwise an exception is built from the deserialized
' error message and the HTTP status.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class DClient
    Implements IClient


#Region "File Management"

    ''' <summary>
    ''' Gets file metadata from public page.
    ''' </summary>
    ''' <param name="shareID">The share KeyID.</param>
    ''' <returns>JSON Object</returns>
    Async Function GetFileMetadataFromPublicPage(shareID As String) As Task(Of JSON.JSON_FileMetadata) Implements IClient.GetFileMetadataFromPublicPage
        Dim resultjson As String
        Dim httpResponse As HttpResponseMessage
        Dim formatString As String = "/api/v4/public/shares/files/{0}"
        Dim result As JSON.JSON_FileMetadata

        ' ServicePointManager.SecurityProtocol is a static, process-wide setting, so this
        ' assignment also affects connections made elsewhere in the application, not just this
        ' request.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using httpclient As New HttpClient

            With httpclient.DefaultRequestHeaders
                .Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
                .Add("X-SDS-Auth-Token", Me.authToken)
                .UserAgent.ParseAdd("sdsclient/1.0")
                .ConnectionClose = True
            End With
            ' Replaces HttpClient's default 100-second limit, so the await waits until the server
            ' answers or the connection fails.
            httpclient.Timeout = Threading.Timeout.InfiniteTimeSpan

            Dim httpRequestMessage As New HttpRequestMessage
            httpRequestMessage.Method = HttpMethod.Get

            ' The share ID is put into the path as given; for example "abc" yields APIbase &
            ' "/api/v4/public/shares/files/abc".
            httpRequestMessage.RequestUri = New Uri(APIbase & String.Format(formatString, shareID))

            ' ResponseContentRead buffers the full body before SendAsync completes, so the string
            ' read below comes from memory.
            httpResponse = Await httpclient.SendAsync(httpRequestMessage, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using httpcontent As HttpContent = httpResponse.Content
                ' The body is read whatever the status, because error responses also carry a JSON
                ' body that holds the message used below.
                resultjson = Await httpcontent.ReadAsStringAsync

                ' Deserializing before the status check lets the same object serve as either the
                ' result or the source of the error text.
                result = JsonConvert.DeserializeObject(Of JSON.JSON_FileMetadata)(resultjson)

                If httpResponse.IsSuccessStatusCode Then
                    ' Keeps the complete parsed body so callers can reach fields that the typed
                    ' class does not map.
                    result.JSON = JToken.Parse(resultjson)
                    Return result
                End If

                ' Reached only for a non-success status; the message and status code are handed to
                ' ExceptionCls.CreateException.
                Throw ExceptionCls.CreateException(result._ErrorMessage, httpResponse.StatusCode)
            End Using

        End Using
    End Function


    ''' <summary>
    ''' Gets folder metadata from public page.
    ''' </summary>
    ''' <param name="shareID">The share KeyID.</param>
    ''' <returns>JSON Object</returns>
    Async Function GetFolderMetadataFromPublicPage(shareID As String) As Task(Of JSON.JSON_FolderMetadata) Implements IClient.GetFolderMetadataFromPublicPage
        Dim resultjson As String
        Dim httpResponse As HttpResponseMessage
        ' Uses the same path as the file metadata call; only the type the body is deserialized
        ' into differs.
        Dim formatString As String = "/api/v4/public/shares/files/{0}"
        Dim result As JSON.JSON_FolderMetadata

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using httpclient As New HttpClient

            With httpclient.DefaultRequestHeaders
                .Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
                .Add("X-SDS-Auth-Token", Me.authToken)
                .UserAgent.ParseAdd("sdsclient/1.0")
                .ConnectionClose = True
            End With
            httpclient.Timeout = Threading.Timeout.InfiniteTimeSpan

            Dim httpRequestMessage As New HttpRequestMessage
            httpRequestMessage.Method = HttpMethod.Get

            httpRequestMessage.RequestUri = New Uri(APIbase & String.Format(formatString, shareID))

            httpResponse = Await httpclient.SendAsync(httpRequestMessage, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using httpcontent As HttpContent = httpResponse.Content
                resultjson = Await httpcontent.ReadAsStringAsync

                result = JsonConvert.DeserializeObject(Of JSON.JSON_FolderMetadata)(resultjson)

                If httpResponse.IsSuccessStatusCode Then
                    result.JSON = JToken.Parse(resultjson)
                    Return result
                End If

                Throw ExceptionCls.CreateException(result._ErrorMessage, httpResponse.StatusCode)
            End Using

        End Using
    End Function


    ''' <summary>
    ''' Gets the file download URL from public page.
    ''' </summary>
    ''' <param name="shareID">The share KeyID.</param>
    ''' <returns>JSON Object</returns>
    Async Function GetFileDownloadUrl(shareID As String) As Task(Of JSON.JSON_GetFileDownloadUrl) Implements IClient.GetFileDownloadUrl
        Dim resultjson As String
        Dim httpResponse As HttpResponseMessage
        ' Adds "/download" to the share path; for example "abc" yields
        ' ".../shares/files/abc/download".
        Dim formatString As String = "/api/v4/public/shares/files/{0}/download"
        Dim result As JSON.JSON_GetFileDownloadUrl

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using httpclient As New HttpClient

            With httpclient.DefaultRequestHeaders
                .Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
                .Add("X-SDS-Auth-Token", Me.authToken)
                .UserAgent.ParseAdd("sdsclient/1.0")
                .ConnectionClose = True
            End With
            httpclient.Timeout = Threading.Timeout.InfiniteTimeSpan

            Dim httpRequestMessage As New HttpRequestMessage
            ' POST is sent with no request content; the share ID in the URI is the only input.
            httpRequestMessage.Method = HttpMethod.Post

            httpRequestMessage.RequestUri = New Uri(APIbase & String.Format(formatString, shareID))

            httpResponse = Await httpclient.SendAsync(httpRequestMessage, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using httpcontent As HttpContent = httpResponse.Content

                resultjson = Await httpcontent.ReadAsStringAsync

                ' The returned object carries the download URL data, and its raw JSON is kept the
                ' same way as in the metadata calls.
                result = JsonConvert.DeserializeObject(Of JSON.JSON_GetFileDownloadUrl)(resultjson)

                If httpResponse.IsSuccessStatusCode Then
                    result.JSON = JToken.Parse(resultjson)
                    Return result
                End If

                Throw ExceptionCls.CreateException(result._ErrorMessage, httpResponse.StatusCode)
            End Using

        End Using
    End Function

#End Region

End Class
