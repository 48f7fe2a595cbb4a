' Holds a page of search results: the matching file metadata, a total count and a cursor for
' fetching more.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK.JSON
    Public Class JSON_Search
        Property JSON As JToken
        <JsonProperty("next_cursor", NullValueHandling:=NullValueHandling.Ignore)>
        Property MoreCursor As String
        Property time As Long
        Property total_count As Integer
        Property resources As List(Of JSON_FileMetadata)
    End Class
End Namespace
