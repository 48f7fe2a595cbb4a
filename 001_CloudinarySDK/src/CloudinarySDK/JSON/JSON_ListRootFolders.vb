Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK.JSON
    Public Class JSON_ListRootFolders
        Property JSON As JToken
        Property folders As List(Of JSON_Folder)
    End Class

    Public Class JSON_Folder
        Property name As String
        Property path As String
    End Class
End Namespace
