Imports Newtonsoft.Json

' Request bodies the client sends.

Public Class UserInfoUpdateRequest
    Public Property convertUsersToContacts As Boolean?
End Class

Public Class HomeRoomSettingsPayload
    <JsonProperty("maxSpace")> Public Property _maxSpace As Long
    <JsonProperty("quotaDefault")> Public Property _quotaDefault As Long
    <JsonProperty("userRestrictSpace")> Public Property _userRestrictSpace As Boolean
End Class

Public Class DeleteNodesBody
    <JsonProperty("nodeIds")> Public Property G As List(Of Integer)
End Class

Public Class DownloadRequestBody
    <JsonProperty(NullValueHandling:=NullValueHandling.Ignore)> Public Property file_id As String
    <JsonProperty(NullValueHandling:=NullValueHandling.Ignore)> Public Property nodeIds As IEnumerable
End Class

Public Class RenameFolderOptions
    Public Property name As String
End Class

Public Class ChangeFileClassificationOptions
    Public Property classification As String
End Class

Public Class CreateFolderRequest
    Public Property name As String
    Public Property parentId As String
End Class

Public Class CreateFileUploadRequest
    Public Property parentId As String
    Public Property name As String
End Class

Public Class CompleteFileUploadRequest
    Public Property resolutionStrategy As String
End Class

Public Class CreateRoomOptions
    Public Property parentId As Integer
    Public Property name As String
    Public Property inheritPermissions As Boolean
    Public Property classification As List(Of Integer)
    Public Property recycleBinEnabled As Boolean
    Public Property cascadeAccess As Boolean
    Public Property houseRules As String
    Public Property adminIds As List(Of Integer)
    Public Property mediaExpiration As Integer
    Public Property quotaBytes As Long
End Class

Public Class EditRoomOptions
    <JsonProperty(NullValueHandling:=NullValueHandling.Ignore)> Public Property name As String
    <JsonProperty(NullValueHandling:=NullValueHandling.Ignore)> Public Property quotaBytes As Long?
End Class

Public Class DeleteSharesOptions
    Public Property deleteShareIds As List(Of Integer)
End Class

Public Class OAuthClientRequest
    Public Property name As String
    Public Property allowedRedirectUris As List(Of String)
    Public Property accessTokenValidityPeriod As Integer
    Public Property refreshTokenValidityPeriod As Integer
    Public Property grantTypes As List(Of String)
End Class

Public Class MoveFileItem
    Public Property id As Long
    Public Property name As String
End Class

Public Class MoveRequest
    <JsonProperty("items")> Public Property Items As List(Of MoveFileItem)
    <JsonProperty("overwrite", NullValueHandling:=NullValueHandling.Ignore)> Public Property OverwriteFlag As String
End Class

Public Class ShareCreateRequest
    <JsonProperty("nodeId")> Public Property NodeId As Long
    <JsonProperty("name")> Public Property Name As String
    <JsonProperty("password", NullValueHandling:=NullValueHandling.Ignore)> Public Property Password As String
    <JsonProperty("expiration", NullValueHandling:=NullValueHandling.Ignore)> Public Property Expiration As String
End Class

''' <summary>The body of a single file delete.</summary>
Public Class VZ
    <JsonProperty("deletePermanently")> Public Property G As Boolean
End Class

''' <summary>The body of a file update: a list of field/value pairs.</summary>
Public Class QZ
    <JsonProperty("fields")> Public Property G As List(Of JZ)
End Class

Public Class JZ
    <JsonProperty("field")> Public Property T As String
    <JsonProperty("value")> Public Property X As String
End Class

Public Class putBaseFile
    Public Property ancestry As List(Of nodeAnchestry)
End Class

Public Class nodeAnchestry
    Public Property fileID As Long
    Public Property parentID As Long
End Class

Partial Public Class DClient

    Private Class CopyRequest
        <JsonProperty("items")> Public Property Items As List(Of CopyFileItem)
        <JsonProperty("overwrite", NullValueHandling:=NullValueHandling.Ignore)> Public Property OverwriteFlag As String
    End Class

End Class
