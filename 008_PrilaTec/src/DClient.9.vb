' Lists nodes under a parent by calling the browse endpoint with paging, depth, range and filter
' values, and returns the result as a JSON_ListRoot. Both methods build a query dictionary, send a
' GET request with a fresh HttpClient that carries the auth token header, and deserialize the
' body. On an OK status they attach the parsed raw JSON to the result; on any other status they
' throw. ConnectionSettings.APIbase and authToken are shared state and must be set before either
' method is called.
Imports System.Net
Imports System.Net.Http
Imports PrilaTec.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http.Headers
Imports System.Threading

Partial Public Class DClient
    Implements IClient 'IDisposable

#Region "List"
    Public Async Function ListRooms(Optional offset As UInt32 = 0, Optional limit As UInt32 = 500, Optional sort As String = Nothing, Optional filter As DrAutilities.FilesFoldersEnum = DrAutilities.FilesFoldersEnum.both, Optional parentId As Long = 0, Optional depthLevel As Integer = 0, Optional rangeFrom As Long? = Nothing, Optional rangeTo As Long? = Nothing) As Task(Of JSON_ListRoot) Implements IClient.ListRooms
        ' This sets the process-wide security protocol on every call, so it affects every later
        ' connection in the process, not only this request.
        ServicePointManager.SecurityProtocol = CType(3072UI, SecurityProtocolType)
        Dim nvc = New Dictionary(Of String, String)
        nvc.Add(OffsetPara, CStr(offset))
        nvc.Add(sortPara, sort)
        nvc.Add(limitPara, limit)
        ' When filter is both, the value after "parentId:eq:" is AllNodeTypes; otherwise the
        ' filter enum value itself is appended.
        nvc.Add(filterPara, String.Concat("parentId:eq:", If(filter <> DrAutilities.FilesFoldersEnum.both, filter, AllNodeTypes)))
        nvc.Add(parentIdPara, CStr(parentId))
        nvc.Add(depthLevelPara, CStr(depthLevel))
        ' With rangeFrom = 100 and no rangeTo, the value is "100", then ValueSeparator, then
        ' OpenEndValue. Without rangeFrom the entry is Nothing, even if rangeTo is set.
        nvc.Add(rangePara, If(rangeFrom.HasValue, rangeFrom.ToString() & ValueSeparator & If(rangeTo.HasValue, rangeTo.ToString(), OpenEndValue), Nothing))

        Using client = New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(ContentTypeJsonNew))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("Mozilla/5.0 (Windows NT 6.3; WOW64; Trident/7.0; rv:11.0) like Gecko")
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With an infinite timeout, the request is never cancelled by the client. It waits
            ' until the server answers or the connection fails.
            client.Timeout = Timeout.InfiniteTimeSpan
            Dim request As HttpRequestMessage = New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(ConnectionSettings.APIbase & BrowseV4 & DrAutilities.AsQueryString(nvc))

            ' ResponseContentRead buffers the whole body before the await completes, so the read
            ' below is served from memory.
            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using streamresponse = response.Content
                Dim buffer As String = Await streamresponse.ReadAsStringAsync()
                Dim temp2 As String = buffer
                Dim setting As JsonSerializerSettings = New JsonSerializerSettings
                setting.MissingMemberHandling = MissingMemberHandling.Ignore
                ' The body is deserialized before the status check, so error responses also fill
                ' temp and their _ErrorMessage can be used. Fields not in the model are ignored.
                Dim temp = JsonConvert.DeserializeObject(Of JSON_ListRoot)(temp2, setting)

                If response.StatusCode = Net.HttpStatusCode.OK Then
                    ' On success, the body is parsed a second time into a JToken, so callers can
                    ' reach fields the model does not declare.
                    temp.JSON = JToken.Parse(temp2)
                    Return temp
                Else
                    ' Any status other than OK throws, including other 2xx codes.
                    Throw ExceptionCls.CreateException(temp._ErrorMessage, response.StatusCode)
                End If
            End Using
        End Using
    End Function

#End Region

#Region "Download"


    ''' <summary>
    ''' Unlike ListRooms, this always uses DefaultSort and filters by node type and extension
    ''' instead of by parent id. The request and response handling is the same.
    ''' </summary>
    Public Async Function ListRooms2(nodeType As DrAutilities.FilesFoldersEnum, extension As String, Optional offset As UInt32 = 0, Optional limit As UInt32 = 500, Optional parentId As Long = 0, Optional depthLevel As Integer = 0, Optional rangeFrom As Long? = Nothing, Optional rangeTo As Long? = Nothing) As Task(Of JSON_ListRoot)
        ServicePointManager.SecurityProtocol = CType(3072UI, SecurityProtocolType)

        Dim nvc = New Dictionary(Of String, String)
        nvc.Add(OffsetPara, offset)
        nvc.Add(sortPara, DefaultSort)
        nvc.Add(limitPara, limit)
        ' TrimStart strips all leading dots, so ".pdf", "..pdf" and "pdf" all give "pdf".
        ' extension must not be Nothing, since TrimStart is called on it.
        nvc.Add(extensionFilterPara, String.Concat(ExtensionFilterPrefix, nodeType, ValueSeparator, extension.TrimStart("."c)))
        nvc.Add(parentIdPara, CStr(parentId))
        nvc.Add(depthLevelPara, CStr(depthLevel))
        nvc.Add(rangePara, If(rangeFrom.HasValue, rangeFrom.ToString() & ValueSeparator & If(rangeTo.HasValue, rangeTo.ToString(), OpenEndValue), Nothing))


        Using client = New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(ContentTypeJsonNew))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("Mozilla/5.0 (Windows NT 6.3; WOW64; Trident/7.0; rv:11.0) like Gecko")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Timeout.InfiniteTimeSpan
            Dim request As HttpRequestMessage = New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(ConnectionSettings.APIbase & BrowseV4 & DrAutilities.AsQueryString(nvc))

            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using streamresponse = response.Content
                Dim buffer As String = Await streamresponse.ReadAsStringAsync()
                Dim temp2 As String = buffer
                Dim setting As JsonSerializerSettings = New JsonSerializerSettings
                setting.MissingMemberHandling = MissingMemberHandling.Ignore
                Dim temp = JsonConvert.DeserializeObject(Of JSON_ListRoot)(temp2, setting)

                If response.StatusCode = Net.HttpStatusCode.OK Then
                    temp.JSON = JToken.Parse(temp2)
                    Return temp
                Else
                    Throw ExceptionCls.CreateException(temp._ErrorMessage, response.StatusCode)
                End If
            End Using
        End Using
    End Function
#End Region

End Class
