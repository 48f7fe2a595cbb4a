' Holds the parsed result of a local upload: the identifiers of the stored document, its view,
' branch and revision.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace UpthereSDK.JSON
Public Class JSON_UploadLocal

    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String 'error
    Public Property JSON As JToken

    Public Property doc_id As String

    Public Property doc_locator As String

    Public Property view_id As String
    Public Property view_locator As String

    Public Property branch_id As String

    Public Property rev_id As String

    ''' <summary>
    ''' Maps the JSON key "md", and a null value there is skipped rather than assigned.
    ''' </summary>
    <JsonProperty("md", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Metadata As JSON_FileMetadata
End Class
End Namespace
