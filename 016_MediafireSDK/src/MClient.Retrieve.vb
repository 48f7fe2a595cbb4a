' Lists the files or folders of a MediaFire folder and returns the result as JSON_ListFolder.
' Query parameters are assembled from the shared authToken, the content type, and the key and
' chunk that match that type. They are then posted in the URL to APIbase plus QueryForListFolders
' with no body. The response is deserialized with unknown members ignored. On HTTP 200 the raw
' JSON tree is attached and returned; otherwise the server's error message is thrown with the HTTP
' status. Each call uses its own short-lived HttpClient.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http

Partial Public Class MClient
    Implements IClient


#Region "Retrieve data"

#Region "Files and folders"


    ''' <summary>
    ''' Gets a list of Folders, Files  Or both that reside in a Parent Folder.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Always use JSON, I don't wanna take care of the XML
    ''' </remarks>
    Public Async Function ListFolder(Optional ContentType As FMutilities.FilesFoldersEnum = FMutilities.FilesFoldersEnum.files,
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
        ' The enum member name itself becomes the value, e.g. files gives "files".
        tmpF.Add(MediaFireParameters.ContentType, ContentType.ToString())

        ' Only the key and chunk pair for the chosen type is sent, so FoldersFolderKey is ignored
        ' when listing files and vice versa; any other enum value sends neither. A Nothing
        ' argument is stored as a Nothing value.
        If ContentType = FMutilities.FilesFoldersEnum.files Then
            tmpF.Add(MediaFireParameters.FolderKey, If(FilesFolderKey Is Nothing, Nothing, FilesFolderKey.ToString()))
            tmpF.Add(MediaFireParameters.ChunkNumber, If(FilesChunkNumber Is Nothing, Nothing, FilesChunkNumber.ToString()))
        ElseIf ContentType = FMutilities.FilesFoldersEnum.folders Then
            tmpF.Add(MediaFireParameters.FolderKey, If(FoldersFolderKey Is Nothing, Nothing, FoldersFolderKey.ToString()))
            tmpF.Add(MediaFireParameters.ChunkNumber, If(FoldersChunkNumber Is Nothing, Nothing, FoldersChunkNumber.ToString()))
        End If

        tmpF.Add(MediaFireParameters.DeviceId, DeviceID)
        ' The UInt32 page size is converted to text implicitly, so the default becomes "100".
        tmpF.Add(MediaFireParameters.NumberOfResults, _NumberOfResultPerPage)
        tmpF.Add(MediaFireParameters.IncludeMetadata, "1")

        Using tmpAPICl As HttpClient = New HttpClient()
            Dim rm As New HttpRequestMessage

            rm.RequestUri = New Uri(APIbase & QueryForListFolders & tmpF.AsQueryString())
            rm.Method = HttpMethod.Post

            Using hrm As HttpResponseMessage = Await tmpAPICl.SendAsync(rm, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using Content As HttpContent = hrm.Content

                    Dim ParsedResult As String
                    ParsedResult = Await Content.ReadAsStringAsync


                    Dim tmpJSON = ParsedResult
                    Dim JSON As MediafireSDK.JSON.JSON_ListFolder

                    Dim jss As JsonSerializerSettings = New JsonSerializerSettings()

                    ' JSON properties with no matching member are skipped instead of raising, so
                    ' extra server fields do not break deserialization.
                    jss.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore

                    JSON = JsonConvert.DeserializeObject(Of MediafireSDK.JSON.JSON_ListFolder)(tmpJSON, jss)

                    If hrm.StatusCode = Net.HttpStatusCode.OK Then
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

#End Region

End Class
