' Sends two REST calls for DClient against ConnectionSettings.APIbase: one deletes a file under a
' node with a PUT that carries an ancestry body, the other fetches a page of root listings with a
' GET and query parameters. Both calls force TLS 1.2 and build a new HttpClient with the auth
' token, accept type, user agent, connection close and no timeout. Each reads the whole body as a
' string, then either returns a result holding the parsed JSON or throws an exception built from
' the error message and the numeric status code.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports System.Threading
Imports PrilaTec.JSON
Imports PrilaTec.Support
Imports Newtonsoft.Json
Partial Public Class DClient
    Implements IClient


    ''' <summary>
    ''' Only 204 No Content counts as success. Any other status, including 200, is read as an error
    ''' body and throws, so no result with Success False is ever returned.
    ''' </summary>
    Public Async Function DeleteFileAsync(_nodeId As Long, _fileId As Long, _parentId As Long) As System.Threading.Tasks.Task(Of JSON_DeleteFile)
        ' This sets the process-wide ServicePointManager protocol, so it affects every later
        ' connection, not just this request.
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Using client = New HttpClient
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(StringPool.ReadString(1043)))
            client.DefaultRequestHeaders.Add(StringPool.ReadString(1076), ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(StringPool.ReadString(1109))
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With an infinite timeout, a stalled server holds the call until the connection
            ' itself drops.
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim responsestring As String

            Dim request1 = New HttpRequestMessage
            request1.Method = HttpMethod.Put
            ' The node path is appended to APIbase by plain string concatenation, so no separator
            ' is inserted between them.
            request1.RequestUri = New Uri(ConnectionSettings.APIbase + String.Format(StringPool.ReadString(1942), _nodeId))
            ' The body holds a single ancestry entry pairing the file with its parent, sent as a
            ' PUT on the node.
            Dim putFile As New putBaseFile
            putFile.ancestry = New List(Of nodeAnchestry)
            Dim tmp As New nodeAnchestry
            tmp.fileID = _fileId
            tmp.parentID = _parentId
            putFile.ancestry.Add(tmp)
            Dim disk As String = JsonConvert.SerializeObject(putFile)
            Dim body As New StringContent(disk, Encoding.UTF8, StringPool.ReadString(1043))

            request1.Content = body


            Dim response = Await client.SendAsync(request1).ConfigureAwait(False)
            Using content = response.Content
                ' The body is read before the status check so that an error payload is available
                ' for the exception.
                responsestring = Await content.ReadAsStringAsync()
                If response.StatusCode = HttpStatusCode.NoContent Then
                    Dim tmp1 As New JSON_DeleteFile
                    tmp1.Success = True
                    Return tmp1
                Else
                    Dim tmp2 As JSON_DeleteFile = JsonConvert.DeserializeObject(Of JSON_DeleteFile)(responsestring)
                    ' Only _ErrorMessage reaches the exception; the JSON and Success values set
                    ' here are discarded.
                    With tmp2
                        .JSON = Newtonsoft.Json.Linq.JToken.Parse(responsestring)
                        .Success = False
                    End With
                    ' The status is passed as its numeric text; for example, 404 becomes "404".
                    Throw ExceptionCls.CreateException(tmp2._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using
    End Function

    Public Async Function ListRoot(Offset As Integer, Max As Integer, Search As String, Filter As FilterParameter, ParentId As Long, DepthLevel As Integer, RangeFrom As Nullable(Of Integer), RangeTo As Nullable(Of Integer)) As Task(Of JSON_ListRoot) Implements IClient.ListRoot
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ' Every key is added even when its value is Nothing, so how empty values appear in the URL
        ' depends on AsQueryString.
        Dim qparams As New Dictionary(Of String, String)

        qparams.Add(StringPool.ReadString(1641), CStr(Max))
        qparams.Add(StringPool.ReadString(1987), Search)
        qparams.Add(StringPool.ReadString(1618), CStr(Offset))
        qparams.Add(StringPool.ReadString(1685), Filter?.Expression)
        qparams.Add(StringPool.ReadString(1723), CStr(ParentId))
        qparams.Add(StringPool.ReadString(1734), CStr(DepthLevel))
        ' The range value exists only when RangeFrom has a value. For example, 10 and 20 give
        ' "10", the pooled separator, then "20". A missing RangeTo is replaced by a pooled
        ' fallback string.
        qparams.Add(StringPool.ReadString(1747), If(RangeFrom.HasValue, RangeFrom.ToString() & StringPool.ReadString(228) & If(RangeTo.HasValue, RangeTo.ToString(), StringPool.ReadString(1756)), Nothing))

        Using client = New HttpClient
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(StringPool.ReadString(1043)))
            client.DefaultRequestHeaders.Add(StringPool.ReadString(1076), ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(StringPool.ReadString(1109))
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim responsestring As String

            Dim request1 = New HttpRequestMessage
            request1.Method = HttpMethod.Get

            request1.RequestUri = New Uri(ConnectionSettings.APIbase + StringPool.ReadString(2014) + DrAutilities.AsQueryString(qparams))


            Dim response = Await client.SendAsync(request1).ConfigureAwait(False)
            Using content = response.Content
                responsestring = Await content.ReadAsStringAsync()
                ' Unknown JSON members are ignored, so extra server fields do not break
                ' deserialization of success or error bodies.
                Dim tmp As New Newtonsoft.Json.JsonSerializerSettings
                tmp.MissingMemberHandling = MissingMemberHandling.Ignore
                Dim tmp2 As JSON_ListRoot = JsonConvert.DeserializeObject(Of JSON_ListRoot)(responsestring, tmp)
                ' Only 200 returns a result; every other status throws with the message taken from
                ' the same deserialized object.
                If response.StatusCode = HttpStatusCode.OK Then
                    tmp2.JSON = Newtonsoft.Json.Linq.JToken.Parse(responsestring)
                    Return tmp2
                Else

                    Throw ExceptionCls.CreateException(tmp2._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using
    End Function


End Class
