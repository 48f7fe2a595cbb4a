' Models the file-metadata reply. The wrapper's response holds the message, error and result
' fields alongside a single file_info object in JSON_FileMetadata form.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_GetFileMetadata
    Property JSON As Newtonsoft.Json.Linq.JToken
    Property response As JSON_JSON_GetFileMetadata_Response
End Class

Public Class JSON_JSON_GetFileMetadata_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorMessage As String
    ''' <summary>
    ''' An absent or null error key leaves this at zero.
    ''' </summary>
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Property _Status As FMutilities.StatusJSONEnum
    Property file_info As JSON_FileMetadata
End Class
End Namespace
