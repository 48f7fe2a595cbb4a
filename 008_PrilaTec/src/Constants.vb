' Paths are relative to the client's base address (APIbase, which ends with "/", e.g. https://host/api/v4/).

''' <summary>
''' Header names and paths of the share calls.
''' </summary>
Public NotInheritable Class Constants
    Public Const HTTPHeaderItem_AuthToken As String = "X-Sds-Auth-Token"
    Public Const HTTPHeader_UserAgent_Value As String = "PrilaTec"
    Public Const PUBLIC_SHARE_PER_SHAREID_URL As String = "shares/downloads/{0}"
End Class

''' <summary>
''' Header names and paths of the account calls.
''' </summary>
Public NotInheritable Class APIHelper
    Public Const APPLICATION_JSON As String = "application/json"
    Public Const X_SDS_AUTH_TOKEN As String = "X-Sds-Auth-Token"
    Public Const USER_AGENT As String = "PrilaTec"
    Public Const TEST As String = "user/ping"
    Public Const PARENTS As String = "nodes/{0}/parents"
    Public Const KEYPAIR As String = "user/account/keypair"
End Class

Friend NotInheritable Class GlobalVariables
    Public Const mediatypejson As String = "application/json"
    Public Const authorization As String = "X-Sds-Auth-Token"
    Public Const useragent As String = "PrilaTec"
End Class

Friend NotInheritable Class ApiRoutes
    Public Const APIbase_nodes As String = "nodes"
End Class

Friend NotInheritable Class CONST_V4
    Public Const apiNodeSingle_Copy As String = "nodes/{0}/move_to"
    Public Const apiTrash As String = "nodes/{0}/deleted_nodes"
End Class

Partial Public Class DClient
    Private Const acceptHeader As String = "application/json"
    Private Const _USS As String = "PrilaTec"
    Friend Const UserAgent As String = "PrilaTec"
    Private Const APIendpoint_DownloadRoomMetadata As String = "nodes/rooms/{0}"
    Private Const apiEditFile As String = "nodes/files/{0}"
    Private Const apiCreateUpload As String = "nodes/rooms"
    Private Const apiEditRoom As String = "nodes/rooms/{0}"
    Private Const apiDeleteRoom As String = "nodes/rooms/{0}"
    Friend Const Move_FileUrlPath As String = "nodes/{0}/move_to"
    Private Const BrowseV4 As String = "nodes"
    Private Const ContentTypeJsonNew As String = "application/json"
    Private Const OffsetPara As String = "offset"
    Private Const limitPara As String = "limit"
    Private Const sortPara As String = "sort"
    Private Const filterPara As String = "filter"
    Private Const extensionFilterPara As String = "filter"
    Private Const parentIdPara As String = "parent_id"
    Private Const depthLevelPara As String = "depth_level"
    Private Const rangePara As String = "range"
    Private Const ValueSeparator As String = ":"
    Private Const OpenEndValue As String = ""
    Private Const AllNodeTypes As String = "room:folder:file"
    Private Const DefaultSort As String = "name:asc"
    Private Const ExtensionFilterPrefix As String = "fileType:eq:"
End Class

Namespace My.Resources
    Friend Module Resources
        Friend Const applicationjson As String = "application/json"
        Friend Const XSDSApikey As String = "X-Sds-Auth-Token"
        Friend Const SoftwareID As String = "PrilaTec"
        Friend Const copyFilesMBFolder As String = "nodes/{0}/copy"
    End Module
End Namespace
