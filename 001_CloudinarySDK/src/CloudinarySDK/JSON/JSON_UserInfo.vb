Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK.JSON
    ''' <summary>
    ''' The account's usage report.
    ''' </summary>
    Public Class JSON_UserInfo
        Property JSON As JToken
        Property plan As String
        Property last_updated As String
        Property resources As Integer
        Property derived_resources As Integer
        Property objects As JSON_Usage
        Property storage As JSON_Usage
    End Class

    Public Class JSON_Usage
        Property usage As Long
    End Class
End Namespace
