' An outer reply class wraps a nested result. The result carries the paging values (limit, offset
' and total) and the list of albums for one page.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_GetMultipleAlbums
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property process_time As Integer
    Public Property result As JSON_GetMultipleAlbums_Result
End Class

Public Class JSON_GetMultipleAlbums_Result
    Public Property limit As Integer
    Public Property offset As Integer
    Public Property total As Integer
    ''' <summary>
    ''' Nothing until assigned, so check it before iterating.
    ''' </summary>
    Public Property albums As List(Of JSON_Album)
End Class
End Namespace
