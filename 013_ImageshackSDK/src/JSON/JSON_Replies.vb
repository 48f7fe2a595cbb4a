Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON

    ''' <summary>
    ''' The service's error: the whole reply {"success":false,"error":{...}} (read through .error) and the
    ''' error object itself {"error_code":..,"error_message":..,"error_type":..} (JSON_Authentication._error).
    ''' </summary>
    Public Class JSON_error
        Public Property success As Boolean
        Public Property [error] As JSON_error
        Public Property error_code As Integer
        Public Property error_message As String
        Public Property error_type As String
    End Class

    Public Class JSON_Avatar
        Public Property id As String
        Public Property filename As String
        Public Property server As Integer
        Public Property cropped As Boolean
    End Class

    Public Class JSON_GetUser_Watermark
        Public Property id As String
        Public Property filename As String
    End Class

    Public Class JSON_GetUser_LatestImages
        Public Property id As String
        Public Property filename As String
        Public Property server As Integer
    End Class

    Public Class JSON_ListAllAlbums
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property process_time As Integer
        Public Property result As JSON_GetMultipleAlbums_Result
    End Class

    Public Class JSON_ListAllImages
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property process_time As Integer
        Public Property result As JSON_ListAllImages_Result
    End Class

    Public Class JSON_ListAllImages_Result
        Public Property limit As Integer
        Public Property offset As Integer
        Public Property total As Integer
        Public Property images As List(Of JSON_Image)
    End Class

    Public Class JSON_ListMyImages
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_ListAllImages_Result
    End Class

    Public Class JSON_GetUserUsage
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_GetUserUsage_Result
    End Class

    Public Class JSON_GetUserUsage_Result
        Public Property space_used As Long
        Public Property space_limit As Long
        Public Property images_count As Integer
        Public Property albums_count As Integer
    End Class

    Public Class JSON_GetUserTags
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_GetUserTags_Result
    End Class

    Public Class JSON_GetUserTags_Result
        Public Property limit As Integer
        Public Property offset As Integer
        Public Property total As Integer
        Public Property tags As List(Of JSON_UserTag)
    End Class

    Public Class JSON_UserTag
        Public Property tag As String
        Public Property total As Integer
    End Class

    Public Class JSON_CreateAlbum
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_Album
    End Class

    Public Class JSON_EditAlbum
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_UpdateAlbum_Result
    End Class

    Public Class JSON_AddImageToAlbum
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_UpdateAlbum_Result
    End Class

    Public Class JSON_MoveImagesToAlbum
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_UpdateAlbum_Result
    End Class

    Public Class JSON_DeleteAlbum
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As Boolean
    End Class

    Public Class JSON_DeleteImagesFromAlbum
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_DeleteImagesFromAlbum_Result
    End Class

    Public Class JSON_TagImage
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_Image
    End Class

    Public Class JSON_TagImages
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_UpdateMultipleAlbums_Result
    End Class

    Public Class JSON_DeleteUser
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As Boolean
    End Class

    Public Class JSON_AddImageToAccountFromURL
        Public Property JSON As JToken
        Public Property success As Boolean
        Public Property result As JSON_UploadImage_Result
    End Class

End Namespace
