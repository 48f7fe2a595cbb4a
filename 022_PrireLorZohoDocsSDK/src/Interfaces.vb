Imports System.Threading
Imports PrireLor.ZohoDocsSDK.JSON

Namespace PrireLor.ZohoDocsSDK
    Public Interface IFile
        Function RenameFile(ByVal SourceFileID As String, ByVal NewFileName As String) As Task(Of JSON.JSON_RenameFile)
        Function MoveFile(ByVal SourceFileID As String, ByVal DestinationFolderID As String) As Task(Of JSON.JSON_MoveFile)
        Function TrashFile(ByVal SourceFileID As String) As Task(Of JSON.JSON_TrashFile)
        Function MoveMultipleFiles(ByVal SourceFilesIDs As List(Of String), ByVal DestinationFolderID As String) As Task(Of JSON.JSON_MoveMultipleFiles)
        Function CopyFile(ByVal SourceFileID As String, ByVal DestinationFolderID As String) As Task(Of JSON.JSON_CopyFile)
        Function CopyMultipleFiles(ByVal SourceFilesIDs As List(Of String), ByVal DestinationFolderID As String) As Task(Of JSON.JSON_CopyMultipleFiles)
        Function DownloadFile(ByVal FileID As String, ByVal FileSaveDir As String, ByVal FileName As String, Optional ByVal DestinationFileVersion As String = Nothing, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional ByVal TimeOut As Integer = 60, Optional ByVal token As Threading.CancellationToken = Nothing) As Task
        Function DownloadFileAsStream(ByVal FileID As String, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional ByVal TimeOut As Integer = 60, Optional ByVal token As Threading.CancellationToken = Nothing) As Task(Of IO.Stream)
        Function UploadLocal(ByVal FileToUpload As Object, ByVal FileName As String, ByVal UploadType As File.UploadTypes, Optional ByVal DestinationFolderID As String = Nothing, Optional ByVal DestinationWorkspaceID As String = Nothing, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional ByVal token As Threading.CancellationToken = Nothing) As Task(Of JSON.JSON_UploadLocal)
        Function DeleteFile(ByVal SourceFileID As String) As Task(Of JSON.JSON_DeleteFile)
        Function FileRevisionDetails(ByVal FileID As String, ByVal RevisionType As ZhOutilities.RevisionType) As Task(Of JSON.JSON_FileRevisionDetails)
        Function Rename(OwnerName As String, FolderName As String, FileName As String, NewName As String) As Task(Of JSON.JSON_RenameFile)
        Function Move(OwnerName As String, FolderName As String, FileName As String, DestinationOwnerName As String, DestinationFolderName As String) As Task(Of JSON.JSON_MoveFile)
        Function Trash(OwnerName As String, FileName As String, FolderName As String) As Task(Of JSON.JSON_TrashFile)
        Function MoveMultipleFiles(OwnerName As String, FolderName As String, FileNames As List(Of String), DestinationOwnerName As String, DestinationFolderName As String) As Task(Of JSON.JSON_MoveMultipleFiles)
        Function Copy(OwnerName As String, FolderName As String, FileName As String, DestinationOwnerName As String, DestinationFolderName As String) As Task(Of JSON.JSON_CopyFile)
        Function CopyMultipleFiles(OwnerName As String, FolderName As String, FileNames As List(Of String), DestinationOwnerName As String, DestinationFolderName As String) As Task(Of JSON.JSON_CopyMultipleFiles)
        Function AddMention(OwnerName As String, FileName As String, MentionName As String) As Task
        Function RemoveMention(OwnerName As String, FileName As String, MentionName As String) As Task
        Function Delete(OwnerName As String, FolderName As String, FileName As String) As Task(Of JSON.JSON_DeleteFile)
        Function FileRevisionDetails(OwnerName As String, FileName As String, RevisionID As FileRevisionOptions) As Task(Of JSON.JSON_FileRevisionDetails)
    End Interface

    Public Interface IFolder
        Function CreateNewFolder(ByVal FolderName As String, Optional ByVal DestinationFolderID As String = Nothing) As Task(Of JSON.JSON_CreateNewFolder)
        Function RenameFolder(ByVal FolderID As String, ByVal NewFolderName As String) As Task(Of JSON.JSON_RenameFolder)
        Function TrashFolder(ByVal FolderID As String) As Task(Of JSON.JSON_TrashFolder)
        Function MoveFolder(ByVal FolderID As String, ByVal ParentFolderID As String, ByVal DestinationFolderID As String) As Task(Of JSON.JSON_MoveFolder)
        Function CopyFolder(ByVal FolderID As String, ByVal DestinationFolderID As String) As Task(Of JSON.JSON_CopyFolder)
        Function DeleteFolder(ByVal FolderID As String) As Task(Of JSON.JSON_DeleteFolder)
    End Interface

    Public Interface ISharing
        Function ShareFolders(FolderIDs As List(Of String), ShareWithEmails As List(Of String), Permission As ZhOutilities.SPermission, Optional notify As Boolean = False, Optional Message As String = Nothing) As Task(Of JSON_ShareFolders)
        Function UnShareFolder(FolderID As String, ShareWithEmails As List(Of String)) As Task(Of JSON_UnShareFolder)
        Function PublicFolder(FolderID As String, Permission As ZhOutilities.PPermission, Optional Password As String = Nothing, Optional ExpireDate As String = Nothing) As Task(Of JSON_PublicFileFolder)
        Function UnPublicFolder(FolderID As String) As Task(Of JSON_PublicFileFolder)
        Function SharedFolderDetails(FolderID As String) As Task(Of JSON_SharedDetails)
        Function ShareFiles(FileIDs As List(Of String), ShareWithEmails As List(Of String), Permission As ZhOutilities.SPermission, Optional notify As Boolean = False, Optional Message As String = Nothing) As Task(Of JSON_ShareFiles)
        Function UnShareFile(FileID As String, ShareWithEmails As List(Of String)) As Task(Of JSON_UnShareFile)
        Function PublicFile(FileID As String, Permission As ZhOutilities.PPermission, Optional Password As String = Nothing, Optional ExpireDate As String = Nothing) As Task(Of JSON_PublicFileFolder)
        Function UnPublicFile(FileID As String) As Task(Of JSON_PublicFileFolder)
        Function SharedFileDetails(FileID As String) As Task(Of JSON_SharedDetails)
        Function ListPublicLink(PublicLink As String) As Task(Of JSON_ListPublicLink)
        Function DownloadPublicFile(FilePublicUrl As String, FileSaveDir As String, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task
        Function ShareFolders(users_list As IEnumerable(Of String), folder_ids As IEnumerable(Of String), role_info As Enums.Sharing_RolesInfo, Optional ByVal access_success_url As Object = Nothing, Optional ByVal access_failure_url As String = Nothing) As Task(Of JSON.JSON_ShareFolders)
        Function UnShareFolder(folder_id As String, users_list As IEnumerable(Of String)) As Task(Of JSON.JSON_UnShareFolder)
        Function GetGeneralPublicLink(Optional ByVal folder_id As String = Nothing, Optional ByVal parent_id As String = Nothing, Optional ByVal role_info As Enums.Sharing_RolesInfo = Nothing, Optional ByVal external_link_password As String = Nothing) As Task(Of JSON.JSON_PublicFileFolder)
        Function EnableGeneralPublicLink(Optional ByVal folder_id As String = Nothing) As Task(Of JSON.JSON_PublicFileFolder)
        Function DisableGeneralPublicLink(Optional ByVal file_id As String = Nothing, Optional ByVal folder_id As String = Nothing) As Task(Of JSON.JSON_PublicFileFolder)
        Function GetSharedDetails(folder_id As String) As Task(Of JSON.JSON_SharedDetails)
        Function ShareFiles(users_list As IEnumerable(Of String), file_ids As IEnumerable(Of String), role_info As Enums.Sharing_RolesInfo, Optional ByVal access_success_url As Object = Nothing, Optional ByVal access_failure_url As String = Nothing) As Task(Of JSON.JSON_ShareFiles)
        Function UnShareFile(file_id As String, users_list As IEnumerable(Of String)) As Task(Of JSON.JSON_UnShareFile)
        Function GetGeneralPublicLinkForSharedWithMeFile(Optional ByVal file_id As String = Nothing, Optional ByVal parent_id As String = Nothing, Optional ByVal role_info As Enums.Sharing_RolesInfo = Nothing, Optional ByVal external_link_password As String = Nothing) As Task(Of JSON.JSON_PublicFileFolder)
        Function EnableGeneralPublicLinkForSharedWithMeFile(Optional ByVal file_id As String = Nothing) As Task(Of JSON.JSON_PublicFileFolder)
        Function GetSharedDetailsForFile(file_id As String) As Task(Of JSON.JSON_SharedDetails)
        Function DisableGeneralPublicLinkForSharedWithMeFile(Optional ByVal file_id As String = Nothing, Optional ByVal folder_id As String = Nothing) As Task(Of JSON.JSON_PublicFileFolder)
    End Interface

    Public Interface ITags
        Function AddFileMultipleTags(FileID As String, TagsNames As List(Of String)) As Task(Of JSON_AddFileTag)
        Function RemoveFileTag(FileID As String, TagsNames As List(Of String)) As Task(Of JSON_RemoveFileTag)
        Function ListTags() As Task(Of JSON_ListTags)
        Function AddFileTag(ResourceId As String, TagName As String) As Task(Of JSON_AddFileTag)
        Function AddFileTag(ResourceId As String, TagName As String()) As Task(Of JSON_AddFileTag)
        Function RemoveFileTag(ResourceId As String, TagName As String()) As Task(Of JSON_RemoveFileTag)
    End Interface

    Public Interface IListing
        Function List(Category As ZhOutilities.Category, mime_type As String, current_version_id As String) As Task(Of JSON_FilesMetadata)
        Function List(query As String) As Task(Of JSON_FoldersMetadata)
        Function List(folder_id As ID) As Task(Of JSON_FilesFoldersMetadata)
        Function Recent(Recently_Accessed_Files As String) As Task(Of JSON_FilesFoldersMetadata)
        Function [Shared](Shared_With_Me As String) As Task(Of JSON_FilesFoldersMetadata)
    End Interface

End Namespace
