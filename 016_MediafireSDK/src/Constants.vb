' The names the calls send and the methods they reach, held under the names the part's files use.

''' <summary>Parameter names and method paths of the folder, search and copy calls.</summary>
Friend NotInheritable Class C
    Public Const authToken As String = "session_token"
    Public Const responseFormat As String = "response_format"
    Public Const folder_key As String = "folder_key"
    Public Const folder_key_src As String = "folder_key_src"
    Public Const folder_key_dst As String = "folder_key_dst"
    Public Const parent_key As String = "parent_key"
    Public Const foldername As String = "foldername"
    Public Const hidden As String = "hidden"
    Public Const fast_search As String = "fast_search"
    Public Const query As String = "search_text"
    Public Const search_all As String = "search_all"
    Public Const recent_changes As String = "details"
    Public Const recursive As String = "recursive"
    Public Const chunk_number As String = "chunk"
    Public Const chunk_size As String = "chunk_size"
End Class

Friend NotInheritable Class M
    Public Const FolderMetadata As String = "folder/get_info.php"
    Public Const CreateFolder As String = "folder/create.php"
    Public Const CopyFolder As String = "folder/copy.php"
    Public Const SearchInFolder As String = "folder/search.php"
End Class

''' <summary>Values the calls send.</summary>
Friend NotInheritable Class r
    Public Const JSON As String = "json"
    Public Const yes As String = "yes"
    Public Const no As String = "no"
    Public Const all As String = "all"
End Class

Friend NotInheritable Class MStrings
    Public Const SessionToken As String = "session_token"
    Public Const Response As String = "response_format"
    Public Const JSON As String = "json"
    Public Const FolderKey As String = "folder_key"
    Public Const ContentType As String = "content_type"
    Public Const Filter As String = "filter"
    Public Const OrderBy As String = "order_by"
    Public Const OrderDirection As String = "order_direction"
    Public Const ChunkSize As String = "chunk_size"
    Public Const Chunk As String = "chunk"
    Public Const SSL_Request As String = "details"
    Public Const Max_response_SSL As String = "full"
    Public Const Methods_Browsing As String = "folder/get_content.php"
End Class

Friend NotInheritable Class MediaFireParameters
    Public Const SessionToken As String = "session_token"
    Public Const ResponseFormat As String = "response_format"
    Public Const UseSSL As String = "secure"
    Public Const FileName As String = "search_text"
    Public Const Async As String = "async"
    Public Const ResponseDetailLevel As String = "details"
    Public Const ContentType As String = "content_type"
    Public Const FolderKey As String = "folder_key"
    Public Const ChunkNumber As String = "chunk"
    Public Const DeviceId As String = "device_id"
    Public Const NumberOfResults As String = "chunk_size"
    Public Const IncludeMetadata As String = "include_metadata"
End Class

''' <summary>The reply format: an Optional default of the listing and info calls.</summary>
Friend NotInheritable Class ResponseFormatType
    Public Const JSON As String = "json"
End Class

''' <summary>Parameter names and method paths of the trash, restore and purge calls.</summary>
Public Module C_FMTypes
    Public Const Param_Session_Token As String = "session_token"
    Public Const url_common_response_format As String = "response_format"
    Public Const url_json As String = "json"
    Public Const Param_FolderKey As String = "folder_key"
    Public Const Param_DestinationPath As String = "path"
    Public Const Param_keys As String = "folder_key_src"
    Public Const Param_DestinationFolderKey As String = "folder_key_dst"
    Public Const Param_ActionOnDuplicate As String = "action_on_duplicate"
    Public Const Param_FilterTypes As String = "content_type"
    Public Const ParamChunk_number As String = "chunk"
    Public Const ParamDetails_OrCount As String = "details"
    Public Const ParamYes As String = "yes"
    Public Const ParamNo As String = "no"
    ''' <summary>False asks the trash listing for its details rather than the counts alone.</summary>
    Public Const ParamWant_details As Boolean = False
    Public Const url_folder_restore As String = "folder/restore.php"
    Public Const url_folder_move As String = "folder/move.php"
    Public Const url_folder_trash As String = "folder/delete.php"
    Public Const url_folder_purge As String = "folder/purge.php"
    Public Const url_user_get_files As String = "folder/get_trash.php"

    Public Enum FilterTypes
        files
        folders
    End Enum
End Module

Namespace Enums
    Public Enum Privacy
        [public]
        [private]
    End Enum
End Namespace

Public Enum ActionOnDuplicateTypes
    skip
    keep
    replace
End Enum

''' <summary>The kinds of action token the service issues.</summary>
Public Enum ActionTokenType
    image
    upload
End Enum

''' <summary>The calls an action token is asked for.</summary>
Public Enum APICalls
    GetActionToken
    RevokeActionToken
End Enum

Public Enum APIServersEnum
    www
End Enum

''' <summary>The filters a search takes beside its text; the calls send none of them yet.</summary>
Public Class SearchFiltersAgg
End Class
