' Pairs a remote-upload reply's raw JSON token with its typed response, whose shared status fields
' sit beside the returned key.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_UploadRemoteFile
    Public Property JSON As Newtonsoft.Json.Linq.JToken
    Public Property response As JSON_UploadRemoteFile_Response
End Class

Public Class JSON_UploadRemoteFile_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _Status As FMutilities.StatusJSONEnum
    ''' <summary>
    ''' The reply's upload_key is exposed as JobID, and a JSON null leaves it Nothing because nulls
    ''' are ignored.
    ''' </summary>
    <JsonProperty("upload_key", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property JobID As String

End Class


End Namespace
