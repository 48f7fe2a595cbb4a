Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace UpthereSDK.JSON
Public Class JSON_Rename
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String 'error
    Public Property JSON As JToken

    Public Property name As String
End Class
End Namespace
