' Holds the server's reply to an upload-link request, filled by Newtonsoft.Json: the shared status
' and error fields plus the upload id, token and URL.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
    Public Class JSON_GetUploadLink

        <JsonProperty("code", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _STATUSCODE As Integer


        <JsonProperty("debugInfo", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _MESSAGE As String

        <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ERRORCODE As Object

        Public Property JSON As JToken

        ''' <summary>
        ''' These three bind by name; JSON keys are matched case-insensitively, and an absent key
        ''' leaves the property Nothing.
        ''' </summary>
        Public Property uploadId As String
        Public Property token As String
        Public Property uploadUrl As String

    End Class

End Namespace
