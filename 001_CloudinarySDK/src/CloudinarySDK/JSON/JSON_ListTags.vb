Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK.JSON
    Public Class JSON_ListTags
        Property JSON As JToken
        <JsonProperty("next_cursor", NullValueHandling:=NullValueHandling.Ignore)>
        Property MoreCursor As String
        Property tags As List(Of String)
    End Class
End Namespace
