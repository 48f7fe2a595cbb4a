' Maps the JSON reply for folder metadata. A wrapper holds a raw JToken and a typed response,
' whose status and error fields match the other replies and whose folder details sit in a nested
' object.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_GetFolderMetadata
    Public Property JSON As JToken
    Public Property response As JSON_GetFolderMetadata_Response
End Class

Public Class JSON_GetFolderMetadata_Response
    <JsonProperty(PropertyName:="message",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String

    <JsonProperty(PropertyName:="error",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorCode As Integer

    <JsonProperty(PropertyName:="result",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _Status As FMutilities.StatusJSONEnum

    Public Property folder_info As JSON_FolderMetadata

End Class
End Namespace
