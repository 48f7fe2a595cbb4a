' Two property-only classes describe a single-album reply. The outer class holds a raw JToken, a
' success flag, a process time and a result object. The result carries the album's details, its
' paging values and its image list.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq


Namespace JSON
Public Class JSON_GetAlbum
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property process_time As Integer
    Public Property result As JSON_GetAlbum_Result
End Class

Public Class JSON_GetAlbum_Result
    Public Property id As String
    Public Property title As String
    Public Property description As String
    Public Property creation_date As Integer
    Public Property _public As Boolean
    Public Property password_protected As Boolean
    Public Property is_owner As Boolean
    Public Property is_following As Boolean
    Public Property owner As JSON_Owner
    Public Property limit As Integer
    Public Property offset As Integer
    Public Property sort As String
    Public Property order As String
    Public Property total As Integer
    Public Property special As Boolean
    ''' <summary>
    ''' Stays Nothing until assigned, so a missing list and an empty list are different states.
    ''' </summary>
    Public Property images As List(Of JSON_Image)
End Class
End Namespace
