' Part of the DClient class, these methods call a REST API to list a room's nodes and to delete
' nodes. Each request method forces TLS 1.2, builds its own HttpClient carrying the auth token,
' with connection close and no timeout, and reads the response body as a string. A success status
' returns a typed result, and any other status throws an exception built from the parsed error
' message and the numeric status code. ListRoot needs ListRooms when no room id is given, and
' DeleteRoom and DeleteNode both hand off to DeleteFile.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Net.Http.Formatting
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrilaTec.JSON


Partial Public Class DClient
    Implements IClient


    ''' <summary>
    ''' Fixed version string, exposed read-only through Version.
    ''' </summary>
    Private _Version As String = "1.2.0.0"
    Public ReadOnly Property Version As String
        Get
            Return _Version
        End Get
    End Property

    Public Async Function ListRoot(roomId As String, filter As NodeFilter, offset As Integer, limit As Integer, sort As DrAutilities.SortEnum?, order As DrAutilities.OrderEnum?) As Task(Of JSON_ListRoot)
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        ' With a null or empty roomId, ListRooms is asked for one room sorted by name descending,
        ' and that room's id is used.
        roomId = CStr(If(String.IsNullOrEmpty(roomId), (Await ListRooms(1, 0, DrAutilities.SortEnum.name, DrAutilities.OrderEnum.desc)).RoomsList(0).id, roomId))
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("", roomId)
        parameters.Add("", CStr(False))
        parameters.Add("", filter?.Query)
        parameters.Add("", CStr(offset))
        parameters.Add("", CStr(limit))
        ' Sets the sort parameter only when a sort is given: the sort name, a fixed separator,
        ' then the order name if present. An order without a sort is dropped.
        parameters.Add("", If(sort.HasValue, sort.ToString() & "" & If(order.HasValue, order.ToString(), ""), Nothing))
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(""))
            client.DefaultRequestHeaders.Add("", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("")
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With an infinite timeout, the call waits until the server answers or the connection
            ' fails.
            client.Timeout = Threading.Timeout.InfiniteTimeSpan
            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(APIbase & "" & DrAutilities.AsQueryString(parameters))
            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim json As String = Await responseContent.ReadAsStringAsync()
                Dim settings As New JsonSerializerSettings()
                settings.MissingMemberHandling = MissingMemberHandling.Ignore
                ' The body is deserialized before the status check so that an error body's message
                ' can be used. Unknown members are ignored.
                Dim result As JSON_ListRoot = JsonConvert.DeserializeObject(Of JSON_ListRoot)(json, settings)
                If response.StatusCode = HttpStatusCode.OK Then
                    ' Keeps the raw parsed JSON on the result along with the typed fields.
                    result.JSON = JToken.Parse(json)
                    Return result
                End If
                ' Every status other than 200 throws, with the code as digits, for example 404
                ' gives "404".
                Throw ExceptionCls.CreateException(result._ErrorMessage, CStr(CInt(response.StatusCode)))
            End Using
        End Using
    End Function

    Public Async Function DeleteRoom(roomId As Integer) As Task(Of JSON_DeleteFile)
        ' Passes the room id to DeleteFile and returns its result unchanged.
        Dim result As JSON_DeleteFile = Await DeleteFile(roomId)
        Return result
    End Function

    Public Async Function DeleteNode(nodeId As Integer) As Task(Of JSON_DeleteFile)
        ' Passes the node id to DeleteFile and returns its result unchanged.
        Dim result As JSON_DeleteFile = Await DeleteFile(nodeId)
        Return result
    End Function

    Public Async Function DeleteFile(fileIds As List(Of Integer)) As Task(Of JSON_DeleteFile)
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(""))
            client.DefaultRequestHeaders.Add("", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Threading.Timeout.InfiniteTimeSpan
            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Delete
            request.RequestUri = New Uri(APIbase & "")
            ' The ids to delete travel in the request body's G property, not in the URL.
            Dim body As DeleteNodesBody = New DeleteNodesBody With {.G = fileIds}
            Dim content As New StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, "")
            request.Content = content
            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim json As String = Await responseContent.ReadAsStringAsync()
                ' Only 204 No Content counts as success, and the body is then not parsed.
                If response.StatusCode = HttpStatusCode.NoContent Then
                    Dim result As JSON_DeleteFile = New JSON_DeleteFile With {.Success = True}
                    Return result
                End If
                ' For any other status, the body is parsed as an error result. It only supplies
                ' the message for the exception and is never returned.
                Dim errorResult As JSON_DeleteFile = JsonConvert.DeserializeObject(Of JSON_DeleteFile)(json)
                errorResult.JSON = JToken.Parse(json)
                errorResult.Success = False
                Throw ExceptionCls.CreateException(errorResult._ErrorMessage, CStr(CInt(response.StatusCode)))
            End Using
        End Using
    End Function
End Class
