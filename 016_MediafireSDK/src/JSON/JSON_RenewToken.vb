' Holds a token-renewal reply both as the raw JSON token and as a typed response, which carries
' the shared message, error and result fields plus the new session token.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_RenewToken
    Public Property JSON As Newtonsoft.Json.Linq.JToken
    Public Property response As JSON_RenewToken_Response
End Class

Public Class JSON_RenewToken_Response
    ''' <summary>
    ''' NullValueHandling.Ignore means a JSON null leaves the property at its default, so _ErrorCode
    ''' stays 0.
    ''' </summary>
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _Status As FMutilities.StatusJSONEnum
    Public Property session_token As String

End Class

End Namespace
