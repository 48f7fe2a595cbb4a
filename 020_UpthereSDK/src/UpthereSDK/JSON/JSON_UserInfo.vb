Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace UpthereSDK.JSON
Public Class JSON_UserInfo
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String 'error
    Public Property JSON As JToken

    Public Property user_id As String
    Public Property username As String
    Public Property display_name As String
    ''' <summary>
    ''' Only given for the logged-in user, like the byte counts.
    ''' </summary>
    Public Property email As String
    Public Property used_bytes As Long
    Public Property quota_bytes As Long
End Class
End Namespace
