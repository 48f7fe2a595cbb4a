Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK.JSON
    Public Class JSON_PingCloudinary
        Property JSON As JToken
        Property status As String
    End Class
End Namespace
