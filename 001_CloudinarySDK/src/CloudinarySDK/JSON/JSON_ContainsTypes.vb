Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK.JSON
    Public Class JSON_ContainsTypes
        Property JSON As JToken
        Property resource_types As List(Of String)
    End Class
End Namespace
