Imports System.Threading
Imports MediafireSDK.JSON

''' <summary>The MediaFire operations MClient offers, as its Implements clauses name them.</summary>
Public Interface IClient
    Property APIbase As String
    Function GetStorageQuotaAsync() As Task(Of JSON.JSON_SpaceQuota)
    Function GetUserSettingsAsync() As Task(Of JSON.JSON_UserSettings)
    Function FolderMetadataS(Optional folderKey As String = Nothing) As Task(Of JSON.JSON_GetFolderMetadata)
    Function FolderMetadata(Optional folderKey As String = Nothing) As Task(Of JSON.JSON_GetFolderMetadata)
    Function SearchAsync(ByVal query As String, ByVal filters As SearchFiltersAgg, Optional ByVal recursive As Boolean? = Nothing, Optional ByVal showDetails As Boolean? = Nothing, Optional chunkNumber As Integer = 1, Optional chunkSize As Integer = 100) As Task(Of JSON.JSON_SearchRoot)
    Function SearchAsyncS(ByVal query As String, ByVal folderKey As String, ByVal filters As SearchFiltersAgg, Optional ByVal recursive As Boolean = False, Optional ByVal showDetails As Boolean? = Nothing, Optional chunkNumber As Integer = 1, Optional chunkSize As Integer = 100) As Task(Of JSON.JSON_SearchRoot)
    Function CopyFolder(ByVal keys As IEnumerable(Of String), ByVal parent As String) As Task(Of JSON.JSON_CopyFolder)
    Function MoveFolder(ByVal keys As IEnumerable(Of String), ByVal parent As String) As Task(Of JSON.JSON_MoveFolder)
    Function MoveFolder(ByVal keys As String, ByVal parent As String) As Task(Of JSON.JSON_MoveFolder)
    Function MoveFolder(ByVal keys() As String, ByVal parent As String) As Task(Of JSON.JSON_MoveFolder)
    Function DeleteFolder(ByVal key As String) As Task(Of JSON.JSON_MoveFolder)
    Function DeleteFolder(ByVal keys() As String) As Task(Of JSON.JSON_MoveFolder)
    Function Folder_Move(folderKey As String, target_ParentKey As String) As Task(Of JSON.JSON_MoveFolder)
    Function File_Copy(quickKey As String, target_ParentQuickKey As String) As Task(Of JSON_CopyFile)
    Function File_CopyMultiple(quickKeys As IEnumerable(Of String), target_ParentQuickKey As String) As Task(Of JSON_CopyFile)
    Function AddTag(uri As String, tagName As List(Of String)) As Task(Of JSON_NoResponse)
    Function TrashFiles(uri As List(Of String)) As Task(Of JSON_NoResponse)
    Function TrashFile(uri As String) As Task(Of JSON_NoResponse)
    Function DeleteFiles(uri As List(Of String)) As Task(Of JSON_NoResponse)
    Function DeleteFile(uri As String) As Task(Of JSON_NoResponse)
    Function GetFolderMetadata(folderKey As String) As Task(Of JSON_GetFolderMetadata)
    Function GetFileMetadata(fileKey As String) As Task(Of JSON_GetFileMetadata)
    Function GetFileMetadata_Multi(fileKeys As IEnumerable(Of String)) As Task(Of JSON_GetFileMetadata)
    Function GetFileLinks(fileKey As String, Optional sourceSpecific As Byte? = Nothing) As Task(Of JSON_GetFileLinks)
    Function GetFileLinks_Multi(fileKeys As IEnumerable(Of String), Optional sourceSpecific As Byte? = Nothing) As Task(Of JSON_GetFileLinks)
    Function Trash_ListFilesAsync(ByVal ct As Threading.CancellationToken, chunk_number As Integer) As Task(Of JSON_ListRecycleBin)
    Function GetAPIServer() As APIServersEnum
    Function RenewSession(RenewInterval As Integer, CancelToken As CancellationToken) As Task(Of Boolean)
    Function GET_Action_Token(ActionSet As ActionTokenType) As Task(Of JSON.JSON_GetActionToken)
    Function Revoke_Action_Token(Actiontoken As String) As Task(Of JSON.JSON_RevokeActionToken)
    Function GetQuota() As Task(Of JSON.JSON_SpaceQuota)
    Function GetUserInfo() As Task(Of JSON.JSON_UserInfo)
    Function GetUserSettings() As Task(Of JSON.JSON_UserSettings)
    Function GetPublicFilesInFolderAsync(FolderKey As String, ContentType As FMutilities.FoldersOrFilesEnum, Optional OrderBy As FMutilities.OrderByEnum? = Nothing, Optional OrderDirection As FMutilities.OrderDirectionEnum? = Nothing, Optional Chunk As Integer = 1, Optional ChunkSize As Integer = 10) As Task(Of JSON.JSON_ListFolder)
    Function GetPrivateFilesInFolderAsync(FolderKey As String, ContentType As FMutilities.FoldersOrFilesEnum, Optional OrderBy As FMutilities.OrderByEnum? = Nothing, Optional OrderDirection As FMutilities.OrderDirectionEnum? = Nothing, Optional Chunk As Integer = 1, Optional ChunkSize As Integer = 10) As Task(Of JSON.JSON_ListFolder)
End Interface
