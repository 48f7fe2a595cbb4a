' An outer reply class with a raw JToken, a success flag and a nested result, but no process-time
' field.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_UpdateAlbum
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property result As JSON_UpdateAlbum_Result
End Class
End Namespace
