Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_GetFileMetadataByFilename
    Public Property JSON As Newtonsoft.Json.Linq.JToken
    Public Property response As JSON_GetFileMetadataByFilename_Response

    'Convience method to get just the file meta data for the file we were looking for
    ReadOnly Property FileMetaData As JSON_FileMetadata
        Get
            ' The name match ignores case and returns Nothing when no entry matches, or the first
            ' match when several do. ResultsList, FileNameToGet and each name must be non-null, or
            ' this throws.
            Return response.ResultsList.Where(Function(p) p.name.ToLower.Equals(response.FileNameToGet.ToLower)).FirstOrDefault
        End Get
    End Property

End Class

Public Class JSON_GetFileMetadataByFilename_Response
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
    Public Property ResultsList As List(Of JSON_FileMetadata)
    'value used to to return only what the user requested. which is the first file in metadata
    Public Property FileNameToGet As String

End Class
End Namespace
