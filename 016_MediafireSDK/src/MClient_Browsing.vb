Imports System.Net
Imports System.Net.Http
Imports MediafireSDK.FMutilities
Imports MediafireSDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class MClient : Implements IClient

    ''' <summary>
    ''' Gets the folder specified by `FolderKey` and returns a paginated list of public files from it.
    ''' </summary>
    ''' <param name="FolderKey">Folder you need.</param>
    ''' <param name="ContentType">Kind of content to list.</param>
    ''' <param name="OrderBy">Optional sort field.</param>
    ''' <param name="OrderDirection">Optional sort direction.</param>
    ''' <param name="Chunk">Number being the specific set of files (`pagination`) you want. For the first 1000 files you want, this would be `1`, for the next 1000 files you want, this would be `2` etc..</param>
    ''' <param name="ChunkSize">Amount of files to list per chunk `1` is the minimum, `1000` is the maximum</param>
    Public Async Function GetPublicFilesInFolderAsync(FolderKey As String, ContentType As FMutilities.FoldersOrFilesEnum, Optional OrderBy As FMutilities.OrderByEnum? = Nothing, Optional OrderDirection As FMutilities.OrderDirectionEnum? = Nothing, Optional Chunk As Integer = 1, Optional ChunkSize As Integer = 10) As Task(Of JSON.JSON_ListFolder) Implements IClient.GetPublicFilesInFolderAsync
        ' Each key is added once; Dictionary.Add throws if a key is added twice, so a new
        ' parameter needs a new key.
        Dim Options As New Dictionary(Of String, String)
        Options.Add(MStrings.SessionToken, authToken)
        Options.Add(MStrings.Response, MStrings.JSON)
        Options.Add(MStrings.FolderKey, FolderKey)
        Options.Add(MStrings.ContentType, ContentType.ToString)
        ' This filter value is the only difference from GetPrivateFilesInFolderAsync.
        Options.Add(MStrings.Filter, FMutilities.FilesFilterEnum.[Public].ToString)
        Options.Add(MStrings.OrderBy, OrderBy?.ToString)
        ' Both sort options become Nothing when unset, otherwise the enum member name.
        Options.Add(MStrings.OrderDirection, If(OrderDirection.HasValue, OrderDirection.ToString, Nothing))
        ' Chunk and ChunkSize go out as decimal text exactly as given, e.g. 25 becomes "25".
        Options.Add(MStrings.ChunkSize, CStr(ChunkSize))
        Options.Add(MStrings.Chunk, CStr(Chunk))
        Options.Add(MStrings.SSL_Request, MStrings.Max_response_SSL)

        Dim resp As HttpResponseMessage
        Dim content As HttpContent
        Dim jsonText As String
        Dim ListFolder As JSON_ListFolder

        Using client = New HttpClient
            Dim request = New HttpRequestMessage
            request.RequestUri = New Uri(APIbase & MStrings.Methods_Browsing & AsQueryString(Options))
            request.Method = HttpMethod.Get

            ' ResponseContentRead buffers the whole body before this returns, so the reads below
            ' don't wait on the network.
            resp = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using resp
                content = resp.Content
                Using content
                    jsonText = Await content.ReadAsStringAsync()
                    Dim settings As New JsonSerializerSettings()
                    ' Fields the service adds beyond JSON_ListFolder are skipped instead of
                    ' failing deserialization.
                    settings.MissingMemberHandling = MissingMemberHandling.Ignore
                    ' The body is parsed before the status check so an error response's message is
                    ' available for the exception.
                    ListFolder = JsonConvert.DeserializeObject(Of JSON_ListFolder)(jsonText, settings)

                    If resp.StatusCode = HttpStatusCode.OK Then
                        ' The raw token is kept alongside the typed fields so callers can read
                        ' members JSON_ListFolder doesn't map.
                        ListFolder.JSON = JToken.Parse(jsonText)
                        Return ListFolder
                    End If

                    ' Any status other than 200, including other 2xx codes, raises; the code goes
                    ' as its number, e.g. 404 becomes "404".
                    Throw ExceptionCls.CreateException(ListFolder.response._ErrorMessage, CStr(CInt(resp.StatusCode)))
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Gets the folder specified by `FolderKey` and returns a paginated list of private files from it.
    ''' </summary>
    ''' <param name="FolderKey">Folder you need.</param>
    ''' <param name="ContentType">Kind of content to list.</param>
    ''' <param name="OrderBy">Optional sort field.</param>
    ''' <param name="OrderDirection">Optional sort direction.</param>
    ''' <param name="Chunk">Number being the specific set of files (`pagination`) you want. For the first 1000 files you want, this would be `1`, for the next 1000 files you want, this would be `2` etc..</param>
    ''' <param name="ChunkSize">Amount of files to list per chunk `1` is the minimum, `1000` is the maximum</param>
    Public Async Function GetPrivateFilesInFolderAsync(FolderKey As String, ContentType As FMutilities.FoldersOrFilesEnum, Optional OrderBy As FMutilities.OrderByEnum? = Nothing, Optional OrderDirection As FMutilities.OrderDirectionEnum? = Nothing, Optional Chunk As Integer = 1, Optional ChunkSize As Integer = 10) As Task(Of JSON.JSON_ListFolder) Implements IClient.GetPrivateFilesInFolderAsync
        Dim Options As New Dictionary(Of String, String)
        Options.Add(MStrings.SessionToken, authToken)
        Options.Add(MStrings.Response, MStrings.JSON)
        Options.Add(MStrings.FolderKey, FolderKey)
        Options.Add(MStrings.ContentType, ContentType.ToString)
        ' Same request and handling as GetPublicFilesInFolderAsync; only this filter value
        ' differs.
        Options.Add(MStrings.Filter, FMutilities.FilesFilterEnum.[Private].ToString)
        Options.Add(MStrings.OrderBy, OrderBy?.ToString)
        Options.Add(MStrings.OrderDirection, If(OrderDirection.HasValue, OrderDirection.ToString, Nothing))
        Options.Add(MStrings.ChunkSize, CStr(ChunkSize))
        Options.Add(MStrings.Chunk, CStr(Chunk))
        Options.Add(MStrings.SSL_Request, MStrings.Max_response_SSL)

        Dim resp As HttpResponseMessage
        Dim content As HttpContent
        Dim jsonText As String
        Dim ListFolder As JSON_ListFolder

        Using client = New HttpClient
            Dim request = New HttpRequestMessage
            request.RequestUri = New Uri(APIbase & MStrings.Methods_Browsing & AsQueryString(Options))
            request.Method = HttpMethod.Get

            resp = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using resp
                content = resp.Content
                Using content
                    jsonText = Await content.ReadAsStringAsync()
                    Dim settings As New JsonSerializerSettings()
                    settings.MissingMemberHandling = MissingMemberHandling.Ignore
                    ListFolder = JsonConvert.DeserializeObject(Of JSON_ListFolder)(jsonText, settings)

                    If resp.StatusCode = HttpStatusCode.OK Then
                        ListFolder.JSON = JToken.Parse(jsonText)
                        Return ListFolder
                    End If

                    ' Any status other than 200 raises with the service's error message and
                    ' numeric status text.
                    Throw ExceptionCls.CreateException(ListFolder.response._ErrorMessage, CStr(CInt(resp.StatusCode)))
                End Using
            End Using
        End Using
    End Function

End Class
