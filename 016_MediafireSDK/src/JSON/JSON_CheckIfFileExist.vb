' Pairs a reply's raw JSON token with its typed response.
Namespace JSON
Public Class JSON_CheckIfFileExist
    Public Property JSON As Newtonsoft.Json.Linq.JToken
    Public Property response As JSON_CheckIfFileExist_Response
End Class


End Namespace
