' Json.NET fills these classes from a copy-folder reply. Success compares the result message with
' the string from A.NT.J(466), and FolderID returns the result's "folderid". Success and FolderID
' need response.result to be present.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace PrireLor.ZohoDocsSDK.JSON
Public Class JSON_CopyFolder
    Public Property JSON As JToken
    Public Property response As CFOD_Response
    Public ReadOnly Property Success() As Boolean
        Get
            Return response.result.ResultMessage = A.NT.J(466)
        End Get
    End Property

    Public ReadOnly Property FolderID() As String
        Get
            Return response.result.ID
        End Get
    End Property

    Public ReadOnly Property TheError() As String
        Get
            ' Only the outer "message" is returned, with no fallback to the result message, so
            ' this is Nothing when the outer key is absent or null.
            Return response.Error
        End Get
    End Property
End Class

Public Class CFOD_Response
    Public Property result As CFOD_Result
    <JsonPropertyAttribute("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property [Error] As String
End Class
Public Class CFOD_Result
    <JsonPropertyAttribute("status", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property Status As String
    <JsonPropertyAttribute("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ResultMessage As String
    <JsonPropertyAttribute("folderid", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ID As String
End Class
End Namespace
