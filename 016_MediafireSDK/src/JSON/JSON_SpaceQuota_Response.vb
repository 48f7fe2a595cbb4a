' Maps a space-quota reply for Newtonsoft.Json. The shared message, error and result fields are
' renamed through attributes, while the storage, bandwidth, one-time key and streaming figures
' bind by their own names.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_SpaceQuota_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _Status As FMutilities.StatusJSONEnum
    ''' <summary>
    ''' These figures stay as String, so callers must parse any count or size themselves before
    ''' comparing it.
    ''' </summary>
    Public Property storage_base As String
    Public Property storage_bonus As String
    Public Property storage_limit As String
    Public Property storage_used As String
    Public Property bandwidth_limit As String
    Public Property bandwidth_used As String
    Public Property one_time_keys_limit As String
    Public Property one_time_keys_today As String
    Public Property streaming_bandwidth_limit As String
    Public Property streaming_bandwidth_today As String

End Class


End Namespace
