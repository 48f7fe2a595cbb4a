Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK.JSON
    Public Class JSON_DeleteFile
        Property JSON As JToken
        ''' <summary>
        ''' public_id to outcome: "deleted" or "not_found".
        ''' </summary>
        Property deleted As Dictionary(Of String, String)
        Property [partial] As Boolean
    End Class
End Namespace
