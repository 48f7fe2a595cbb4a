' Deserializes a user-settings reply into nested types. The wrapper keeps the raw token and the
' typed response, the response holds the shared status fields and a settings object, and that
' object nests the download-page choices.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_UserSettings
    Public Property JSON As Newtonsoft.Json.Linq.JToken
    Public Property response As JSON_UserSettings_Response

End Class

Public Class JSON_UserSettings_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _Status As FMutilities.StatusJSONEnum
    Public Property settings As Settings

End Class

''' <summary>
''' Every flag and size here binds by property name and stays a string, so none is turned into a
''' boolean or number.
''' </summary>
Public Class Settings
    Public Property validated As String
    Public Property instant_uploads_enabled As String
    Public Property show_download_page As Show_Download_Page
    Public Property used_storage_size As String
    Public Property storage_limit As String
    Public Property storage_limit_exceeded As String
    Public Property previous_file_versions As String
    Public Property default_share_link_status As String
End Class

''' <summary>
''' Filled from the show_download_page object nested inside settings, again as plain strings.
''' </summary>
Public Class Show_Download_Page
    Public Property me_from_me As String
    Public Property me_from_others As String
    Public Property others_from_me As String

End Class

End Namespace
