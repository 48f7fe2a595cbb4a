' Queries a remote API's nodes endpoint over HTTPS and converts the JSON reply into a
' JSON_ListRoot. Both methods follow the same path. They build a dictionary of query parameters
' and render it with DrAutilities.AsQueryString. They then send a GET through a fresh HttpClient
' carrying the token from ConnectionSettings and deserialize the body. Status 200 returns the
' result with its parsed token tree attached, and any other status throws. The two methods differ
' only in how the filter parameter is composed.
Imports System.Net
Imports System.Net.Http
Imports PrilaTec.JSON
Imports PrilaTec.Support
Imports Newtonsoft.Json.Linq

Public Class DClient
    Implements IClient

    Public Async Function Browse(location As Integer, depthLevel As Integer, filesSort As QueryFilters.sort_order_filepath, foldersSort As QueryFilters.sort_order?, sortDirection As Integer?, limit As Integer, offset As Integer, Optional FilesFoldersEnum1 As DrAutilities.FilesFoldersEnum = DrAutilities.FilesFoldersEnum.both) As Task(Of JSON_ListRoot) Implements IClient.Browse
        ' Assigns a process-wide setting, so it affects every ServicePointManager connection in
        ' the process, not only this request.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim claims As New Dictionary(Of String, String)()
        claims.Add("node_path", CStr(location))
        claims.Add("x-sds-auth-token", StringPool.ReadString(2117))
        claims.Add("type", CStr(depthLevel))
        ' The filter starts with "node_type:eq:", then either the enum value or a pooled string
        ' when both kinds are wanted, then another pooled string. The enum value goes through
        ' String.Concat as an object, so its name is appended. It ends with filesSort as an
        ' integer, so a member whose value is 2 appends "2".
        claims.Add("filter", String.Concat(String.Concat("node_type:eq:", If(FilesFoldersEnum1 <> DrAutilities.FilesFoldersEnum.both, CObj(FilesFoldersEnum1), StringPool.ReadString(231))), StringPool.ReadString(2184), CInt(filesSort)))
        claims.Add("sort", CStr(limit))
        claims.Add("limit", CStr(offset))
        ' This parameter is Nothing when foldersSort has no value. Otherwise it joins the
        ' foldersSort name, a pooled separator, and sortDirection or a pooled default.
        claims.Add("offset", If(foldersSort.HasValue, foldersSort.ToString() & StringPool.ReadString(228) & If(sortDirection.HasValue, sortDirection.ToString(), StringPool.ReadString(1756)), Nothing))
        ' Each call creates and disposes its own client. ConnectionClose also stops the connection
        ' from being reused.
        Using client As HttpClient = New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New Net.Http.Headers.MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("SOLNENEX Advanced .NET Client")
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With no timeout, the await below lasts until the server answers or the connection
            ' fails.
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan
            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(ConnectionSettings.APIbase + "/nodes" + DrAutilities.AsQueryString(claims))
            ' ConfigureAwait(False) lets the rest of the method continue without the caller's
            ' synchronization context, including the read below.
            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                Dim result As String = Await content.ReadAsStringAsync()

                Dim settings As New Newtonsoft.Json.JsonSerializerSettings
                settings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                ' The body is deserialized before the status check, so an error reply still yields
                ' _ErrorMessage. Unmapped JSON fields are ignored rather than failing.
                Dim data = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_ListRoot)(result, settings)
                ' Only exactly 200 counts as success, so any other 2xx code also takes the
                ' exception path.
                If response.StatusCode = Net.HttpStatusCode.OK Then
                    ' The raw reply is re-parsed into a JToken so callers can reach fields that
                    ' JSON_ListRoot does not map.
                    data.JSON = JToken.Parse(result)
                    Return data
                Else
                    ' The status is passed as its decimal text, so a 404 becomes "404".
                    Throw ExceptionCls.CreateException(data._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using
    End Function

    Public Async Function GetOwnUser(location As Integer, depthLevel As Integer, filterField As QueryFilters.sort_order_filepath, filterValue As Integer, foldersSort As QueryFilters.sort_order?, sortDirection As Integer?, limit As Integer, offset As Integer, Optional FilesFoldersEnum1 As DrAutilities.FilesFoldersEnum = DrAutilities.FilesFoldersEnum.both) As Task(Of JSON_ListRoot) Implements IClient.GetOwnUser
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim claims As New Dictionary(Of String, String)()
        claims.Add("node_path", CStr(location))
        claims.Add("x-sds-auth-token", StringPool.ReadString(2117))
        claims.Add("type", CStr(depthLevel))
        ' Unlike Browse, filterField is concatenated as an enum object, so its name is appended
        ' rather than its number. The same pooled separator used for sorting then precedes
        ' filterValue as a number.
        claims.Add("filter", String.Concat(String.Concat("node_type:eq:", If(FilesFoldersEnum1 <> DrAutilities.FilesFoldersEnum.both, CObj(FilesFoldersEnum1), StringPool.ReadString(231))), StringPool.ReadString(2223), filterField, StringPool.ReadString(228), filterValue))
        claims.Add("sort", CStr(limit))
        claims.Add("limit", CStr(offset))
        claims.Add("offset", If(foldersSort.HasValue, foldersSort.ToString() & StringPool.ReadString(228) & If(sortDirection.HasValue, sortDirection.ToString(), StringPool.ReadString(1756)), Nothing))
        Using client As HttpClient = New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New Net.Http.Headers.MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("SOLNENEX Advanced .NET Client")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan
            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(ConnectionSettings.APIbase + "/nodes" + DrAutilities.AsQueryString(claims))
            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
                Dim result As String = Await content.ReadAsStringAsync()

                Dim settings As New Newtonsoft.Json.JsonSerializerSettings
                settings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                Dim data = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_ListRoot)(result, settings)
                If response.StatusCode = Net.HttpStatusCode.OK Then
                    data.JSON = JToken.Parse(result)
                    Return data
                Else
                    Throw ExceptionCls.CreateException(data._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using
    End Function
End Class
