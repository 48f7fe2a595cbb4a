Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK.JSON
    ''' <summary>
    ''' A page of resources. CreateZip answers in this type too: its archive fields (url,
    ''' secure_url, resource_count) are read from JSON.
    ''' </summary>
    Public Class JSON_ListAllFiles
        Property JSON As JToken
        ''' <summary>
        ''' Reply field next_cursor; pass it back as MoreCursor for the next page.
        ''' </summary>
        <JsonProperty("next_cursor", NullValueHandling:=NullValueHandling.Ignore)>
        Property MoreCursor As String
        <JsonProperty("resources", NullValueHandling:=NullValueHandling.Ignore)>
        Property resources As New List(Of JSON_FileMetadata)
    End Class
End Namespace
