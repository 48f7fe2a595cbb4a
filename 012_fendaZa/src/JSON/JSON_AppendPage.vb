' Carries an append reply, with its fields mapped by Newtonsoft.Json and the whole parsed reply
' kept as a JToken.
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_AppendPage
    Public Property JSON As JToken
    Public Property status As String
    Public Property message As String
    Public Property error_msg As String
    Public Property error_type As String

End Class
End Namespace
