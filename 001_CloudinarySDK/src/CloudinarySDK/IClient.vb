' Declares the asynchronous operations a Cloudinary client offers: listing, metadata lookup,
' tag-based actions, deletion and restore, access-mode changes, folders, account info, search, zip
' creation and upload. Every member returns a Task whose result is a JSON_* class or a Boolean.
' Most calls are scoped by a resource type. Listing and search calls page the same way: Limit
' defaults to 500, and MoreCursor carries on from an earlier page.
Imports System.Threading
Imports System.Threading.Tasks
Imports CloudinarySDK.JSON

Namespace CloudinarySDK
    Public Interface IClient
        ''' <summary>
        ''' Order is nullable, so callers may pass Nothing instead of the default ascending order.
        ''' </summary>
        Function ListAllFiles(resType As CdYutilities.ResourceTypeEnum, Optional type As CdYutilities.TypeEnum = CdYutilities.TypeEnum.all, Optional IncludeTags As Boolean = False, Optional IncludeContext As Boolean = False, Optional IncludeModerations As Boolean = False, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing, Optional Order As CdYutilities.OrderEnum? = CdYutilities.OrderEnum.asc) As Task(Of JSON_ListAllFiles)
        Function ContainsTypes() As Task(Of JSON_ContainsTypes)
        Function GetFileMetadata(FilePublicID As String, resType As CdYutilities.ResourceTypeEnum, Optional IncludeTags As Boolean = False, Optional IncludeContext As Boolean = False, Optional IncludeModerations As Boolean = False) As Task(Of JSON_FileMetadata)
        ''' <summary>
        ''' It takes a list of IDs but returns the JSON_ListAllFiles shape, so one result holds the
        ''' metadata of several files.
        ''' </summary>
        Function GetFilesMetadata(FilesPublicID As List(Of String), resType As CdYutilities.ResourceTypeEnum, Optional IncludeTags As Boolean = False, Optional IncludeContext As Boolean = False, Optional IncludeModerations As Boolean = False) As Task(Of JSON_ListAllFiles)
        Function ListFilesByTag(Tag As String, resType As CdYutilities.ResourceTypeEnum, Optional type As CdYutilities.TypeEnum = CdYutilities.TypeEnum.all, Optional IncludeTags As Boolean = False, Optional IncludeContext As Boolean = False, Optional IncludeModerations As Boolean = False, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing, Optional Order As CdYutilities.OrderEnum? = CdYutilities.OrderEnum.asc) As Task(Of JSON_ListAllFiles)
        Function DeleteFile(FilePublicID As String, resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of JSON_DeleteFile)
        ''' <summary>
        ''' Deleting by one ID, by a list or by tag all report through JSON_DeleteFile, and only the
        ''' tag variant takes no storage type.
        ''' </summary>
        Function DeleteMultipleFiles(FilesPublicID As List(Of String), resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of JSON_DeleteFile)
        Function DeleteFileByTag(Tag As String, resType As CdYutilities.ResourceTypeEnum) As Task(Of JSON_DeleteFile)
        ''' <summary>
        ''' Only a Boolean comes back, so these calls give no detail for each file.
        ''' </summary>
        Function RestoreDeletedFiles(FilesPublicID As List(Of String), resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of Boolean)
        Function ChangeFileAccessMode(FilesPublicID As List(Of String), AccessMode As CdYutilities.AccessModeEnum, resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of Boolean)
        Function ChangeFileAccessModeByTag(Tag As String, AccessMode As CdYutilities.AccessModeEnum, resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of Boolean)
        Function ListRootFolders() As Task(Of JSON_ListRootFolders)
        ''' <summary>
        ''' Root folders and folders under a named parent share JSON_ListRootFolders as their
        ''' result.
        ''' </summary>
        Function ListSupFolders(ParentFolderName As String) As Task(Of JSON_ListRootFolders)
        Function UserInfo() As Task(Of JSON_UserInfo)
        Function PingCloudinary() As Task(Of JSON_PingCloudinary)
        ''' <summary>
        ''' Tags are listed for each resource type and page with the same Limit and MoreCursor pair.
        ''' </summary>
        Function ListTags(resType As CdYutilities.ResourceTypeEnum, Optional StartWith As String = Nothing, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing) As Task(Of JSON_ListTags)
        Function Search(ExpressionString As String, Optional IncludeTags As Boolean = False, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing) As Task(Of JSON_Search)
        ''' <summary>
        ''' It takes a keyword rather than a full expression, but returns the same JSON_Search
        ''' shape.
        ''' </summary>
        Function SearchByName(NameKeyword As String, Optional IncludeTags As Boolean = False, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing) As Task(Of JSON_Search)
        Function CreateZip(FilesPublicID As List(Of String), resType As CdYutilities.ResourceTypeEnum, Optional NoSubfolders As Boolean = False) As Task(Of JSON_ListAllFiles)
        ''' <summary>
        ''' The progress reporter, proxy and token are optional, and the default CancellationToken
        ''' never signals cancellation.
        ''' </summary>
        Function Upload(TheImgType As CClient.Config_UploadOptions, resType As CdYutilities.ResourceTypeEnum, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_FileMetadata)
    End Interface
End Namespace
