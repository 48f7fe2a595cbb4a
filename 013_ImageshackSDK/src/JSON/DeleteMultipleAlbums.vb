' Plain property classes describe the reply to a bulk album deletion: an outer object with a raw
' JToken, a success flag and a process time, plus a nested object holding counts.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_DeleteMultipleAlbums
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property process_time As Integer
    ''' <summary>
    ''' Stays Nothing until assigned, so check it before reading the counts.
    ''' </summary>
    Public Property result As JSON_DeleteMultipleAlbums_Result
End Class

Public Class JSON_DeleteMultipleAlbums_Result
    Public Property passed As Integer
    Public Property failed As Integer
    Public Property total As Integer
End Class
End Namespace
