' Models the file-links reply. The wrapper's response carries the message, error and result
' outcome fields, plus a list of link entries. Each entry may also hold a nested pair of one-time
' download and view links.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_GetFileLinks
    Property JSON As Newtonsoft.Json.Linq.JToken
    Property response As JSON_GetFileLinks_Response
End Class

Public Class JSON_GetFileLinks_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorMessage As String
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Property _Status As FMutilities.StatusJSONEnum
    ''' <summary>
    ''' Stays Nothing when the reply has no links key, so check it before iterating.
    ''' </summary>
    Property links As List(Of JSON_GetFileLinks_Link)

End Class

Public Class JSON_GetFileLinks_Link
    Property quickkey As String
    Property view As String
    Property edit_error_message As String

    Property normal_download As String
    Property direct_download As String
    Property one_time As One_Time

End Class

Public Class One_Time
    Property download As String
    Property view As String
End Class
End Namespace
