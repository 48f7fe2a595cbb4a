' Runs a search and returns the matches typed as JSON_ListFolder, using the same request shape as
' the folder listing. SearchText is added to the query alongside the shared authToken, the content
' type, and the key and chunk pair matching that type. The parameters are posted in the URL to
' APIbase plus QueryForListFolders. The body is deserialized with unknown members ignored. HTTP
' 200 returns it with the raw JSON attached, and other statuses throw the server's message with
' the status code. Every call creates and disposes its own HttpClient.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http

Partial Public Class MClient
    Implements IClient

#Region "Search"

    ''' <summary>
    ''' Search
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Always use JSON, I don't wanna take care of the XML
    ''' </remarks>
    Public Async Function Search(SearchText As String,
                                 Optional ContentType As FMutilities.FilesFoldersEnum = FMutilities.FilesFoldersEnum.files,
                                 Optional FilesFolderKey As UInt32? = Nothing,
                                 Optional FilesChunkNumber As UInt32? = Nothing,
                                 Optional FoldersFolderKey As UInt32? = Nothing,
                                 Optional FoldersChunkNumber As UInt32? = Nothing,
                                 Optional DeviceID As Object = "*",
                                 Optional _NumberOfResultPerPage As UInt32 = 100,
                                 Optional ResponseFormat As String = ResponseFormatType.JSON,
                                 Optional IncludeMetadata As Boolean = False
                                 ) As Task(Of JSON.JSON_ListFolder)

        Dim tmpF As Dictionary(Of String, String) = New Dictionary(Of String, String)()

        tmpF.Add(MediaFireParameters.SessionToken, authToken)
        tmpF.Add(MediaFireParameters.ResponseFormat, ResponseFormatType.JSON)
        tmpF.Add(MediaFireParameters.Async, SearchText)
        tmpF.Add(MediaFireParameters.ContentType, ContentType.ToString())

        ' Folder key and chunk come from the Files pair when searching files and from the Folders
        ' pair when searching folders; other enum values add neither.
        If ContentType = FMutilities.FilesFoldersEnum.files Then
            tmpF.Add(MediaFireParameters.FolderKey, If(FilesFolderKey Is Nothing, Nothing, FilesFolderKey.ToString()))
            tmpF.Add(MediaFireParameters.ChunkNumber, If(FilesChunkNumber Is Nothing, Nothing, FilesChunkNumber.ToString()))
        ElseIf ContentType = FMutilities.FilesFoldersEnum.folders Then
            tmpF.Add(MediaFireParameters.FolderKey, If(FoldersFolderKey Is Nothing, Nothing, FoldersFolderKey.ToString()))
            tmpF.Add(MediaFireParameters.ChunkNumber, If(FoldersChunkNumber Is Nothing, Nothing, FoldersChunkNumber.ToString()))
        End If

        tmpF.Add(MediaFireParameters.DeviceId, DeviceID)
        ' The page size is converted implicitly, so the default UInt32 100 is sent as "100".
        tmpF.Add(MediaFireParameters.NumberOfResults, _NumberOfResultPerPage)
        tmpF.Add(MediaFireParameters.IncludeMetadata, "1")

        Using tmpAPICl As HttpClient = New HttpClient()
            Dim rm As New HttpRequestMessage

            rm.RequestUri = New Uri(APIbase & QueryForListFolders & tmpF.AsQueryString())
            rm.Method = HttpMethod.Post

            ' ConfigureAwait(False) lets the rest of the method continue without returning to the
            ' caller's synchronization context.
            Using hrm As HttpResponseMessage = Await tmpAPICl.SendAsync(rm, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using Content As HttpContent = hrm.Content

                    Dim ParsedResult As String
                    ParsedResult = Await Content.ReadAsStringAsync


                    Dim tmpJSON = ParsedResult
                    Dim JSON As MediafireSDK.JSON.JSON_ListFolder

                    Dim jss As JsonSerializerSettings = New JsonSerializerSettings()

                    jss.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore

                    ' Deserialization precedes the status check so a failing response can still
                    ' provide _ErrorMessage.
                    JSON = JsonConvert.DeserializeObject(Of MediafireSDK.JSON.JSON_ListFolder)(tmpJSON, jss)

                    If hrm.StatusCode = Net.HttpStatusCode.OK Then
                        ' The parsed token tree is kept so that fields not modeled by
                        ' JSON_ListFolder stay reachable.
                        JSON.JSON = JToken.Parse(ParsedResult)
                        Return JSON
                    Else
                        Throw ExceptionCls.CreateException(JSON.response._ErrorMessage, hrm.StatusCode)
                    End If
                End Using
            End Using
        End Using

    End Function

#End Region

End Class
