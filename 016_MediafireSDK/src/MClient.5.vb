' Searches the MediaFire account for items matching a text query. SearchAsync searches the whole
' account. SearchAsyncS restricts the search to one folder and can extend it to subfolders. Both
' reject queries shorter than three characters before any network call. Each builds a parameter
' dictionary from the shared session token and its arguments, appends it as a query string to the
' search endpoint, and POSTs with a fresh HttpClient. It then returns the typed result with its
' raw JSON, or throws with the API's error message and status.
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json

Partial Public Class MClient
    Implements IClient


    Public Async Function SearchAsync(ByVal query As String, ByVal filters As SearchFiltersAgg,
                                      Optional ByVal recursive As Boolean? = Nothing,
                                      Optional ByVal showDetails As Boolean? = Nothing,
                                      Optional chunkNumber As Integer = 1,
                                      Optional chunkSize As Integer = 100) As Task(Of JSON.JSON_SearchRoot) Implements IClient.SearchAsync


        ' A query of "ab" (length 2) throws here with code 129, while "abc" passes; a null query
        ' throws when Length is read.
        If (query.Length < 3) Then Throw ExceptionCls.CreateException(E.IDKS(1307), 129)

        Dim _postOptions As New Dictionary(Of String, String)
        _postOptions.Add(C.authToken, INFO.authToken)
        _postOptions.Add(C.responseFormat, r.JSON)
        _postOptions.Add(C.query, query)
        _postOptions.Add(C.search_all, r.yes)
        ' showDetails is sent as its ToString text, "True" or "False", only when it has a value;
        ' otherwise the entry holds Nothing.
        _postOptions.Add(C.recent_changes, If(showDetails.HasValue, showDetails.ToString(), Nothing))
        ' The Integer chunk values are converted to strings to fit the dictionary, so the defaults
        ' send chunk 1 with 100 items per chunk.
        _postOptions.Add(C.chunk_number, chunkNumber)
        _postOptions.Add(C.chunk_size, chunkSize)
        _postOptions.Add(C.fast_search, r.yes)

        Dim content As HttpContent
        Dim rcontent As Task(Of String)
        Dim rstring As String
        Dim rJSON As JSON.JSON_SearchRoot
        Dim JSetings As JsonSerializerSettings
        Using mfAPI As New HttpClient
            Dim request As New HttpRequestMessage
            request.RequestUri = New Uri(INFO.APIbase & M.SearchInFolder & FMutilities.AsQueryString(_postOptions))
            request.Method = HttpMethod.Post
            ' The send task is started here and awaited below; ConfigureAwait(False) lets the
            ' continuation resume off the caller's synchronization context.
            Dim response As Task(Of HttpResponseMessage) = mfAPI.SendAsync(request, HttpCompletionOption.ResponseContentRead)
            'API CALL SUCCESS
            Using postResponse = Await response.ConfigureAwait(False)
                'API DATA
                content = postResponse.Content

                Using content

                    rcontent = content.ReadAsStringAsync()
                    rstring = Await rcontent
                    JSetings = New JsonSerializerSettings
                    JSetings.MissingMemberHandling = MissingMemberHandling.Ignore
                    ' Deserializing precedes the status check so that a failure response can still
                    ' provide its error message.
                    rJSON = JsonConvert.DeserializeObject(Of JSON.JSON_SearchRoot)(rstring, JSetings)

                    ' Only status 200 counts as success; the raw parsed token is attached for
                    ' fields the typed class does not declare.
                    If (postResponse.StatusCode = Net.HttpStatusCode.OK) Then
                        rJSON.JSON = Newtonsoft.Json.Linq.JToken.Parse(rstring)
                        Return rJSON
                    Else
                        Throw ExceptionCls.CreateException(rJSON.response._ErrorMessage, postResponse.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    Public Async Function SearchAsyncS(ByVal query As String, ByVal folderKey As String, ByVal filters As SearchFiltersAgg,
                                    Optional ByVal recursive As Boolean = False,
                                    Optional ByVal showDetails As Boolean? = Nothing,
                                    Optional chunkNumber As Integer = 1,
                                    Optional chunkSize As Integer = 100) As Task(Of JSON.JSON_SearchRoot) Implements IClient.SearchAsyncS
        'throws
        If (query.Length < 3) Then Throw ExceptionCls.CreateException(E.IDKS(1307), 129)

        Dim _postOptions As New Dictionary(Of String, String)
        _postOptions.Add(C.authToken, INFO.authToken)
        _postOptions.Add(C.responseFormat, r.JSON)
        ' Unlike SearchAsync, the search is scoped to this folder key and no search-all flag is
        ' sent.
        _postOptions.Add(C.folder_key, folderKey)
        _postOptions.Add(C.query, query)
        ' With recursive set, the recursive parameter carries the r.all value; with the default
        ' False the entry holds Nothing.
        _postOptions.Add(C.recursive, If(recursive, r.all, Nothing))
        _postOptions.Add(C.recent_changes, If(showDetails.HasValue, showDetails.ToString(), Nothing))
        _postOptions.Add(C.chunk_number, chunkNumber)
        _postOptions.Add(C.chunk_size, chunkSize)
        _postOptions.Add(C.fast_search, r.yes)

        Dim content As HttpContent
        Dim rcontent As Task(Of String)
        Dim rstring As String
        Dim rJSON As JSON.JSON_SearchRoot
        Dim JSetings As JsonSerializerSettings
        Using mfAPI As New HttpClient
            Dim request As New HttpRequestMessage
            request.RequestUri = New Uri(INFO.APIbase & M.SearchInFolder & FMutilities.AsQueryString(_postOptions))
            request.Method = HttpMethod.Post
            Dim response As Task(Of HttpResponseMessage) = mfAPI.SendAsync(request, HttpCompletionOption.ResponseContentRead)
            'API CALL SUCCESS
            Using postResponse = Await response.ConfigureAwait(False)
                'API DATA
                content = postResponse.Content

                Using content

                    rcontent = content.ReadAsStringAsync()
                    rstring = Await rcontent
                    JSetings = New JsonSerializerSettings
                    JSetings.MissingMemberHandling = MissingMemberHandling.Ignore
                    rJSON = JsonConvert.DeserializeObject(Of JSON.JSON_SearchRoot)(rstring, JSetings)

                    If (postResponse.StatusCode = Net.HttpStatusCode.OK) Then
                        rJSON.JSON = Newtonsoft.Json.Linq.JToken.Parse(rstring)
                        Return rJSON
                    Else
                        Throw ExceptionCls.CreateException(rJSON.response._ErrorMessage, postResponse.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

End Class
