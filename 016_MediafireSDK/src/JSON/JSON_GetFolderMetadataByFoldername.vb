Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_GetFolderMetadataByFoldername
    Public Property JSON As Newtonsoft.Json.Linq.JToken
    Public Property response As JSON_GetFolderMetadataByFoldername_Response

    'Convience method to get just the folder meta data for the folder we were looking for
    ReadOnly Property FolderMetaData As JSON_FolderMetadata
        Get
            ' The name match ignores case and returns Nothing when no folder matches, or the first
            ' match when several differ only by case. ResultsList, FolderNameToGet and each name
            ' must be non-null, or this throws.
            Return response.ResultsList.Where(Function(p) p.name.ToLower.Equals(response.FolderNameToGet.ToLower)).FirstOrDefault
        End Get
    End Property

End Class

Public Class JSON_GetFolderMetadataByFoldername_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String
    ''' <summary>
    ''' A null or missing error is skipped, so this keeps its default of 0.
    ''' </summary>
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _Status As FMutilities.StatusJSONEnum

    <JsonProperty("results", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ResultsList As List(Of JSON_FolderMetadata)
    'value used to to return only what the user requested. which is the first folder in metadata
    Public Property FolderNameToGet As String

End Class
End Namespace
