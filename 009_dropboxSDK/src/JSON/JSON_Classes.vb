Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON

    ''' <summary>
    ''' The reply of oauth2/token.
    ''' </summary>
    Public Class JSON_TokenFromCode
        Public Property JSON As JToken
        Public Property access_token As String
        Public Property token_type As String
        Public Property account_id As String
        Public Property uid As String
        Public Property scope As String
    End Class

    ''' <summary>
    ''' The reply of users/get_space_usage.
    ''' </summary>
    Public Class JSON_SpaceUsage
        Public Property JSON As JToken
        Public Property used As Long
        Public Property allocation As JSON_SpaceAllocation
    End Class

    Public Class JSON_SpaceAllocation
        <JsonProperty(".tag")>
        Public Property tag As String
        Public Property allocated As Long
    End Class

    ''' <summary>
    ''' One entry of a listing, or the metadata of a file or folder: tag is "file", "folder" or "deleted".
    ''' </summary>
    Public Class JSON_Metadata
        <JsonProperty(".tag")>
        Public Property tag As String
        Public Property name As String
        Public Property id As String
        Public Property path_lower As String
        Public Property path_display As String
        Public Property client_modified As String
        Public Property server_modified As String
        Public Property rev As String
        Public Property size As Long
        Public Property content_hash As String
    End Class

    ''' <summary>
    ''' The reply of files/upload.
    ''' </summary>
    Public Class JSON_FileMetadata
        Inherits JSON_Metadata
        Public Property JSON As JToken
    End Class

    ''' <summary>
    ''' The replies of create_folder_v2, move_v2 and delete_v2: the metadata of the item.
    ''' </summary>
    Public Class JSON_MetadataResult
        Public Property metadata As JSON_Metadata
    End Class

    ''' <summary>
    ''' The reply of files/list_folder and files/list_folder/continue.
    ''' </summary>
    Public Class JSON_ListFolderResult
        Public Property JSON As JToken
        Public Property entries As List(Of JSON_Metadata)
        Public Property cursor As String
        Public Property has_more As Boolean
    End Class

    Public Class JSON_ListAllFiles
        Inherits JSON_ListFolderResult
    End Class

    ''' <summary>
    ''' The reply of files/list_folder/get_latest_cursor.
    ''' </summary>
    Public Class JSON_LatestUploadedOrModifiedIntoFolder
        Public Property JSON As JToken
        Public Property cursor As String
    End Class

    Public Class JSON_ListAllFiles_ERRORS
        Public Property error_summary As String
        Public Property [error] As JSON_ErrorTag
    End Class

    Public Class JSON_ErrorTag
        <JsonProperty(".tag")>
        Public Property tag As String
    End Class

    ''' <summary>
    ''' The reply of sharing/create_shared_link_with_settings.
    ''' </summary>
    Public Class JSON_SharedLink
        <JsonProperty(".tag")>
        Public Property tag As String
        Public Property url As String
        Public Property name As String
        Public Property id As String
        Public Property path_lower As String
    End Class

End Namespace

''' <summary>
''' A failing reply that names error_summary: the summary and the tag of its error.
''' </summary>
Public Class JSON_ERRORS
    Public Property error_summary As String
    <JsonProperty("error")>
    Public Property ErrorReason As JSON_ErrorReason
End Class

Public Class JSON_ErrorReason
    <JsonProperty(".tag")>
    Public Property Reason As String
End Class
