' Two property-only classes describe the reply to replacing an album's images. The outer class
' holds a raw JToken, a success flag and a nested result, with no process time. The result repeats
' the album fields used by the other album results.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_ReplaceAlbumImages
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property result As JSON_ReplaceAlbumImages_Result
End Class

Public Class JSON_ReplaceAlbumImages_Result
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
    ''' Nothing until assigned, and the unset Boolean and Integer members above read as False and 0.
    ''' </summary>
    Public Property images As List(Of JSON_Image)
End Class
End Namespace
