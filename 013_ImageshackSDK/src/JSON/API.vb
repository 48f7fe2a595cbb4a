Imports ImageshackSDK.JSON
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Namespace JSON
Public Class JSON_UpdateAlbum_Result
    Public Property id As String
    Public Property title As String
    Public Property description As String
    ''' <summary>
    ''' A JSON number outside the Int32 range makes Newtonsoft throw rather than wrap.
    ''' </summary>
    Public Property creation_date As Integer
    ''' <summary>
    ''' Bound only by the key name _public, because no attribute maps another key onto it.
    ''' </summary>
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

Public Class JSON_UpdateMultipleAlbums
    ''' <summary>
    ''' No code in these classes fills this slot, so it stays Nothing unless the response has a key
    ''' named JSON or a caller sets it.
    ''' </summary>
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property result As JSON_UpdateMultipleAlbums_Result
End Class

Public Class JSON_UpdateMultipleAlbums_Result
    Public Property passed As Integer
    Public Property failed As Integer
    Public Property total As Integer
End Class

Public Class JSON_GetImageMetadata
    Public Property JSON As JToken
    Public Property success As Boolean
    ''' <summary>
    ''' Maps the result payload onto TheImg, so a single image record lands here instead of a
    ''' property named result.
    ''' </summary>
    <JsonProperty("result")>
    Public Property TheImg As JSON_Image
End Class

Public Class JSON_UploadImage
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property result As JSON_UploadImage_Result
End Class

Public Class JSON_UploadImage_Result
    Public Property max_filesize As Integer
    Public Property space_limit As Integer
    Public Property space_used As Integer
    Public Property space_left As Integer
    Public Property passed As Integer
    Public Property failed As Integer
    Public Property total As Integer
    ''' <summary>
    ''' Filled from a JSON array, so the list keeps the order of the response.
    ''' </summary>
    Public Property images As List(Of JSON_Image)
End Class

Public Class JSON_CreateUser
    Public Property JSON As JToken
    Public Property success As Boolean
    ''' <summary>
    ''' Result is a plain Boolean here, so the payload must be a JSON value convertible to Boolean,
    ''' not an object.
    ''' </summary>
    Public Property result As Boolean
End Class

Public Class JSON_GetMultipleImages
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property result As JSON_GetMultipleImages_Result
End Class

Public Class JSON_GetMultipleImages_Result
    Public Property passed As Integer
    Public Property failed As Integer
    Public Property total As Integer
    ''' <summary>
    ''' Images arrive as a JSON object rather than an array. Each property name becomes a dictionary
    ''' key, and its value becomes a JSON_Image.
    ''' </summary>
    <JsonProperty(PropertyName:="images")>
    Public Property images As Dictionary(Of String, JSON_Image)

End Class

Public Class JSON_GetUser
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property result As JSON_GetUser_Result
End Class

Public Class JSON_GetUser_Result
    Public Property is_owner As Boolean
    Public Property cache_version As Integer
    Public Property userid As Integer
    Public Property email As String
    Public Property username As String
    Public Property description As String
    Public Property creation_date As Integer
    Public Property location As String
    Public Property gender As String
    Public Property first_name As String
    Public Property last_name As String
    Public Property avatar As JSON_GetUser_Avatar
    Public Property watermark As JSON_GetUser_Watermark
    Public Property membership As String
    Public Property is_following As Boolean
    Public Property following_allowed As Boolean
    Public Property featured_photographer As Boolean
    ''' <summary>
    ''' Elements are typed Object, so nested objects are stored as JToken values and callers must
    ''' inspect them.
    ''' </summary>
    Public Property sites As List(Of Object)
    Public Property latest_images As List(Of JSON_GetUser_LatestImages)

End Class

''' <summary>
''' Avatar record nested in the user result, bound key by key like the other models.
''' </summary>
Public Class JSON_GetUser_Avatar
    Public Property id As String
    Public Property filename As String
    Public Property server As Integer
    Public Property cropped As Boolean
    Public Property x_pos As Integer
    Public Property y_pos As Integer
    Public Property x_length As Integer
    Public Property y_length As Integer
End Class

End Namespace
