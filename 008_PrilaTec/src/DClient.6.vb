' Lists folder contents and deletes nodes through HTTP calls against APIbase, authenticating with
' authToken in a request header. Each method builds its own HttpClient with a JSON Accept header,
' the auth header, connection close and no timeout, and then disposes it. ListFolder turns its
' arguments into a query string and deserializes the reply into JSON_ListRoot. DeleteFile sends a
' DELETE whose JSON body names one node. Any non-success status becomes an exception built by
' ExceptionCls from the parsed error message. DeleteFolder simply forwards to DeleteFile.
Imports System.Net
Imports System.Net.Http
Imports System.Threading
Imports PrilaTec.DrAutilities
Imports PrilaTec.JSON
Imports PrilaTec.Support
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class DClient
    Implements IClient

    Public Async Function ListFolder(parent_id As String, filter As NodeFilter, offset As Integer, limit As Integer,
                               sort_by As SortEnum?, order_dir As OrderEnum?) As Task(Of JSON_ListRoot) Implements IClient.ListFolder

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ' An empty or null parent_id is replaced by the id of one room, fetched with limit 1,
        ' offset 0, sorted by name descending. This needs at least one room, because RoomsList(0)
        ' is read without a check.
        parent_id = CStr(If(String.IsNullOrEmpty(parent_id), (Await ListRooms(1, 0, SortEnum.name, OrderEnum.desc)).RoomsList(0).id, parent_id))

        Dim _params As New Dictionary(Of String, String)
        _params.Add(StringPool.ReadString(1641), parent_id)
        _params.Add(StringPool.ReadString(1660), CStr(False))
        ' With no filter, the null-conditional passes Nothing as the value.
        _params.Add(StringPool.ReadString(1685), filter?.FilterString)
        _params.Add(StringPool.ReadString(1723), CStr(offset))
        _params.Add(StringPool.ReadString(1734), CStr(limit))
        ' Joins the sort name, a separator and the direction, using a fixed default text when
        ' order_dir is absent. For example, sort_by=name with no order_dir gives "name" plus the
        ' separator plus that default. Without sort_by the value is Nothing.
        _params.Add(StringPool.ReadString(1747), If(sort_by.HasValue, sort_by.ToString & StringPool.ReadString(228) & If(order_dir.HasValue, order_dir.ToString, StringPool.ReadString(1756)), Nothing))

        Using _httpClient = New HttpClient
            _httpClient.DefaultRequestHeaders.Accept.Add(New System.Net.Http.Headers.MediaTypeWithQualityHeaderValue("application/json"))
            _httpClient.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            _httpClient.DefaultRequestHeaders.UserAgent.ParseAdd("DClient")
            _httpClient.DefaultRequestHeaders.ConnectionClose = True
            ' With an infinite timeout, the call waits until the server answers or the connection
            ' fails.
            _httpClient.Timeout = Timeout.InfiniteTimeSpan

            Dim _httpRequestMessage As New HttpRequestMessage
            _httpRequestMessage.Method = HttpMethod.Get
            _httpRequestMessage.RequestUri = New Uri(APIbase & StringPool.ReadString(1765) & AsQueryString(_params))

            ' ConfigureAwait(False) lets the rest of the method continue on a thread-pool thread
            ' rather than the caller's context.
            Dim _httpResponseMessage As Net.Http.HttpResponseMessage = Await _httpClient.SendAsync(_httpRequestMessage, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using _httpContent As HttpContent = _httpResponseMessage.Content
                Dim _resp As String = Await _httpContent.ReadAsStringAsync()

                Dim _settings As New JsonSerializerSettings
                _settings.MissingMemberHandling = MissingMemberHandling.Ignore
                ' The body is deserialized before the status check so that an error reply can
                ' supply _ErrorMessage. Unknown JSON fields are ignored.
                Dim _retVal As JSON_ListRoot = JsonConvert.DeserializeObject(Of JSON_ListRoot)(_resp, _settings)

                If _httpResponseMessage.StatusCode = System.Net.HttpStatusCode.OK Then
                    ' The raw parsed JSON is attached only on a 200 reply.
                    _retVal.JSON = JToken.Parse(_resp)
                    Return _retVal
                Else
                    Throw ExceptionCls.CreateException(_retVal._ErrorMessage, _httpResponseMessage.StatusCode)
                End If

            End Using
        End Using

    End Function

    Public Async Function DeleteFile(file_id As Integer) As Task(Of JSON_DeleteFile) Implements IClient.DeleteFile
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using _httpClient = New HttpClient
            _httpClient.DefaultRequestHeaders.Accept.Add(New System.Net.Http.Headers.MediaTypeWithQualityHeaderValue("application/json"))
            _httpClient.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            _httpClient.DefaultRequestHeaders.UserAgent.ParseAdd("DClient")
            _httpClient.DefaultRequestHeaders.ConnectionClose = True
            _httpClient.Timeout = Timeout.InfiniteTimeSpan

            Dim _httpRequestMessage As New HttpRequestMessage
            _httpRequestMessage.Method = HttpMethod.Delete

            Dim uri As String = APIbase & StringPool.ReadString(1765)

            _httpRequestMessage.RequestUri = New Uri(uri)

            ' The request body carries a NodeIds list holding just file_id.
            Dim _del As New DownloadRequestBody With {.NodeIds = New List(Of Integer) From {file_id}}

            Dim _strContent = JsonConvert.SerializeObject(_del)

            Dim _reqContent As New StringContent(_strContent, System.Text.Encoding.UTF8, "application/json")

            _httpRequestMessage.Content = _reqContent

            Dim _httpResponseMessage As Net.Http.HttpResponseMessage = Await _httpClient.SendAsync(_httpRequestMessage, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using _httpContent As HttpContent = _httpResponseMessage.Content
                Dim _resp As String = Await _httpContent.ReadAsStringAsync()

                ' Only 204 No Content counts as success, and the body is not parsed on that path.
                If _httpResponseMessage.StatusCode = System.Net.HttpStatusCode.NoContent Then
                    Dim _newret As New JSON_DeleteFile
                    _newret.Success = True
                    Dim _retVal As JSON_DeleteFile = _newret
                    Return _retVal
                Else
                    ' On failure the error body is parsed and marked unsuccessful, and its message
                    ' and the HTTP status go into the thrown exception.
                    Dim _errVal As JSON_DeleteFile = JsonConvert.DeserializeObject(Of JSON_DeleteFile)(_resp)
                    _errVal.JSON = JToken.Parse(_resp)
                    _errVal.Success = False
                    Throw ExceptionCls.CreateException(_errVal._ErrorMessage, _httpResponseMessage.StatusCode)
                End If

            End Using
        End Using

    End Function

    ''' <summary>
    ''' Folders are deleted through the same node-delete request as files. This method carries no
    ''' Implements clause.
    ''' </summary>
    Public Async Function DeleteFolder(folder_id As Integer) As Task(Of JSON_DeleteFile)

        Dim HResponse As JSON_DeleteFile = Await DeleteFile(folder_id)

        Return HResponse

    End Function

End Class
