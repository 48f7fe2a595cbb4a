' Models one chunk of the recycle-bin listing: outcome fields, counts and chunk position, a
' content type, and the matching folder or file list.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_ListRecycleBin
    Property JSON As Newtonsoft.Json.Linq.JToken
    Property response As JSON_ListRecycleBin_Response
End Class

Public Class JSON_ListRecycleBin_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorMessage As String
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Property _Status As FMutilities.StatusJSONEnum
    Property name As String
    ''' <summary>
    ''' The counts, chunk_size and chunk_number are kept as strings, so callers must convert them
    ''' before doing arithmetic.
    ''' </summary>
    Property folder_count As String
    Property file_count As String
    Property chunk_size As String
    <JsonProperty("content_type", NullValueHandling:=NullValueHandling.Ignore)>
    Property FilesOrFolders As FMutilities.FilesFoldersEnum

    Property chunk_number As String
    ''' <summary>
    ''' Each list stays Nothing when its key is absent or null, so check both before use.
    ''' </summary>
    <JsonProperty("folders", NullValueHandling:=NullValueHandling.Ignore)>
    Property FoldersList As List(Of JSON_FolderMetadata)
    <JsonProperty("files", NullValueHandling:=NullValueHandling.Ignore)>
    Property FilesList As List(Of JSON_FileMetadata)

    Property more_chunks As String
    Property asynchronous As String
    Property revision As String
End Class
End Namespace
