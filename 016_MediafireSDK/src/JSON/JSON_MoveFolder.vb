' Models the folder-move reply. Its response holds only the shared message, error and result
' fields plus the asynchronous flag, which is kept as unparsed text.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_MoveFolder
    Property JSON As Newtonsoft.Json.Linq.JToken
    Property response As JSON_MoveFolder_Response
End Class

Public Class JSON_MoveFolder_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorMessage As String
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Property _Status As FMutilities.StatusJSONEnum
    Property asynchronous As String
End Class
End Namespace
