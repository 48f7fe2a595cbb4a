' Models replies that carry only an outcome. Newtonsoft fills the message, error and result fields
' from those JSON key names and leaves null values at their defaults.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_NoResponse
    Property JSON As Newtonsoft.Json.Linq.JToken
    Property response As JSON_NoResponse_Response
End Class

Public Class JSON_NoResponse_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorMessage As String
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Property _Status As FMutilities.StatusJSONEnum
End Class
End Namespace
