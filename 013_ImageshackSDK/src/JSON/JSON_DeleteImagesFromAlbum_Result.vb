' A property-only class with the same members as the single-album result in GetAlbum.vb. It holds
' album details, paging values, an owner object and a list of images.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_DeleteImagesFromAlbum_Result
    Public Property id As String
    Public Property title As String
    Public Property description As String
    ''' <summary>
    ''' Declared as Integer, so it can only hold values in the 32-bit signed range.
    ''' </summary>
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
    Public Property images As List(Of JSON_Image)
End Class
End Namespace
