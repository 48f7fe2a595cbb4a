' Copies one file or folder on a remote service by posting a JSON copy request to the copy route
' of the target folder, then turns the reply into typed metadata. CopyFolder and CopyFile build
' the same request and differ only in the metadata type they deserialize, and CopyFileResult just
' awaits CopyFile. Each call creates its own HttpClient with JSON accept, authorization,
' user-agent and connection-close headers, so calls share only the instance's token and base
' address. A status other than 200 or 201 ends in an exception built from the parsed error
' message.
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Net.Http.Formatting


Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class DClient

    ''' <summary>
    ''' One entry in the copy request's item list. CopyFolder also puts a folder id here, so id is
    ''' any node to copy and name is the name the copy gets.
    ''' </summary>
    Private Class CopyFileItem
        Public id As Long
        Public name As String
    End Class
    'COPY FOLDER
    Public Async Function CopyFolder(folderId As Long, targetFolderId As Long, name As String, overwrite As Boolean?) As Task(Of JSON.JSON_FolderMetadata)
        ' Sets the process-wide protocol to TLS 1.2 before every request, which also affects every
        ' later connection made anywhere in the process.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client = New HttpClient
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(GlobalVariables.mediatypejson))
            client.DefaultRequestHeaders.Add(GlobalVariables.authorization, authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(GlobalVariables.useragent)
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With no timeout, a server that stalls leaves the awaited task pending until the
            ' connection itself fails.
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan
            Dim sendrequest = New HttpRequestMessage
            sendrequest.Method = HttpMethod.Post
            ' The route carries the target folder's id, so target 42 appends "/42/copy" to the
            ' nodes route, while the source id travels in the body.
            sendrequest.RequestUri = New Uri(APIbase & String.Format(ApiRoutes.APIbase_nodes & "/{0}/copy", targetFolderId))
            Dim sending = New CopyRequest
            sending.Items = New List(Of CopyFileItem)
            sending.Items.Add(New CopyFileItem With {.id = folderId, .name = name})
            ' A null overwrite leaves OverwriteFlag as Nothing, and True is sent as the text
            ' "True".
            sending.OverwriteFlag = overwrite?.ToString
            Dim sendrequest_json = JsonConvert.SerializeObject(sending)
            sendrequest.Content = New StringContent(sendrequest_json, Encoding.UTF8, GlobalVariables.mediatypejson)
            Dim response As HttpResponseMessage = Await (client.SendAsync(sendrequest, HttpCompletionOption.ResponseContentRead)).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                Dim voom As String = Await content.ReadAsStringAsync()
                ' The body is deserialized before the status check so that an error reply still
                ' supplies _ErrorMessage for the exception.
                Dim JSON_result As JSON.JSON_FolderMetadata = JsonConvert.DeserializeObject(Of JSON.JSON_FolderMetadata)(voom)
                If response.StatusCode = HttpStatusCode.OK OrElse response.StatusCode = HttpStatusCode.Created Then
                    ' On success, the raw reply is also kept as a JToken next to the typed fields,
                    ' so callers can read properties the metadata class does not map.
                    JSON_result.JSON = JToken.Parse(voom)
                    JSON_result.Success = True
                Else
                    Throw ExceptionCls.CreateException(JSON_result._ErrorMessage, response.StatusCode)
                End If
                Return JSON_result
            End Using
        End Using
    End Function
    'COPY FILE
    Public Async Function CopyFile(fileId As Long, targetFolderId As Long, name As String, overwrite As Boolean?) As Task(Of JSON.JSON_FileMetadata)
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client = New HttpClient
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(GlobalVariables.mediatypejson))
            client.DefaultRequestHeaders.Add(GlobalVariables.authorization, authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(GlobalVariables.useragent)
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan
            Dim sendrequest = New HttpRequestMessage
            sendrequest.Method = HttpMethod.Post
            sendrequest.RequestUri = New Uri(APIbase & String.Format(ApiRoutes.APIbase_nodes & "/{0}/copy", targetFolderId))
            Dim sending = New CopyRequest
            sending.Items = New List(Of CopyFileItem)
            sending.Items.Add(New CopyFileItem With {.id = fileId, .name = name})
            sending.OverwriteFlag = overwrite?.ToString
            Dim sendrequest_json = JsonConvert.SerializeObject(sending)
            sendrequest.Content = New StringContent(sendrequest_json, Encoding.UTF8, GlobalVariables.mediatypejson)
            Dim response As HttpResponseMessage = Await (client.SendAsync(sendrequest, HttpCompletionOption.ResponseContentRead)).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                Dim voom As String = Await content.ReadAsStringAsync()
                ' This follows the same flow as CopyFolder, except that the body is read as file
                ' metadata.
                Dim JSON_result As JSON.JSON_FileMetadata = JsonConvert.DeserializeObject(Of JSON.JSON_FileMetadata)(voom)
                If response.StatusCode = HttpStatusCode.OK OrElse response.StatusCode = HttpStatusCode.Created Then
                    JSON_result.JSON = JToken.Parse(voom)
                    JSON_result.Success = True
                Else
                    Throw ExceptionCls.CreateException(JSON_result._ErrorMessage, response.StatusCode)
                End If
                Return JSON_result
            End Using
        End Using
    End Function
    Public Async Function CopyFileResult(fileId As Long, targetFolderId As Long, name As String, overwrite As Boolean?) As Task(Of JSON.JSON_FileMetadata)
        ' Forwards straight to CopyFile, so the result and any exception are exactly the ones
        ' CopyFile produces.
        Dim copyr = Await CopyFile(fileId, targetFolderId, name, overwrite)
        Return copyr
    End Function
End Class
