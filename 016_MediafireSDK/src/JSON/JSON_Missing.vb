Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON

    ''' <summary>One folder as listings and folder/get_info give it.</summary>
    Public Class JSON_FolderMetadata
        Public Property folderkey As String
        Public Property name As String
        Public Property description As String
        Public Property created As String
        Public Property privacy As FMutilities.PrivacyEnum
        Public Property file_count As String
        Public Property folder_count As String
        Public Property revision As String
        Public Property parent_folderkey As String
        Public Property permissions As JSON_FolderPermissions
    End Class

    Public Class JSON_FolderPermissions
        Public Property value As String
        Public Property explicit As String
        Public Property read As String
        Public Property write As String
    End Class

    Public Class JSON_ListFolder
        Public Property JSON As JToken
        Public Property response As JSON_ListFolder_Response
    End Class

    Public Class JSON_ListFolder_Response
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorCode As Integer
        <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _Status As FMutilities.StatusJSONEnum
        Public Property folder_content As JSON_FolderContent
    End Class

    ''' <summary>One chunk of a folder's files or folders.</summary>
    Public Class JSON_FolderContent
        Public Property chunk_size As String
        Public Property content_type As FMutilities.FilesFoldersEnum
        Public Property chunk_number As String
        Public Property folderkey As String
        Public Property files As List(Of JSON_FileMetadata)
        Public Property folders As List(Of JSON_FolderMetadata)
        Public Property more_chunks As String
    End Class

    Public Class JSON_SpaceQuota
        Public Property JSON As JToken
        Public Property response As JSON_SpaceQuota_Response
    End Class

    Public Class JSON_UserInfo
        Public Property JSON As JToken
        Public Property response As JSON_UserInfo_Response
    End Class

    Public Class JSON_UserInfo_Response
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorCode As Integer
        <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _Status As FMutilities.StatusJSONEnum
        Public Property user_info As JSON_User
    End Class

    Public Class JSON_User
        Public Property email As String
        Public Property first_name As String
        Public Property last_name As String
        Public Property display_name As String
        Public Property created As String
        Public Property used_storage_size As String
        Public Property storage_limit As String
        Public Property validated As String
        Public Property premium As String
    End Class

    Public Class JSON_GetSessionToken
        Public Property JSON As JToken
        Public Property response As JSON_GetSessionToken_Response
    End Class

    Public Class JSON_GetSessionToken_Response
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorCode As Integer
        <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _Status As FMutilities.StatusJSONEnum
        Public Property session_token As String
        Public Property secret_key As String
        Public Property time As String
    End Class

    Public Class JSON_GetActionToken
        Public Property JSON As JToken
        Public Property response As JSON_GetActionToken_Response
    End Class

    Public Class JSON_GetActionToken_Response
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorCode As Integer
        <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _Status As FMutilities.StatusJSONEnum
        Public Property action_token As String
    End Class

    Public Class JSON_RevokeActionToken
        Public Property JSON As JToken
        Public Property response As JSON_NoResponse_Response
    End Class

    ''' <summary>A file name looked for in a folder's chunk; Exists tells whether the chunk holds it.</summary>
    Public Class JSON_CheckIfFileExist_Response
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorCode As Integer
        <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _Status As FMutilities.StatusJSONEnum
        Public Property folder_content As JSON_FolderContent
        <JsonIgnore>
        Public Property FileNameToCheck As String
        <JsonIgnore>
        Public ReadOnly Property Exists As Boolean
            Get
                Return folder_content?.files IsNot Nothing AndAlso folder_content.files.Any(Function(f) String.Equals(f.name, FileNameToCheck, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class JSON_CheckIfFolderExist
        Public Property JSON As JToken
        Public Property response As JSON_CheckIfFolderExist_Response
    End Class

    Public Class JSON_CheckIfFolderExist_Response
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorCode As Integer
        <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _Status As FMutilities.StatusJSONEnum
        Public Property folder_content As JSON_FolderContent
        <JsonIgnore>
        Public Property FolderNameToCheck As String
        <JsonIgnore>
        Public ReadOnly Property Exists As Boolean
            Get
                Return folder_content?.folders IsNot Nothing AndAlso folder_content.folders.Any(Function(f) String.Equals(f.name, FolderNameToCheck, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class
End Namespace
