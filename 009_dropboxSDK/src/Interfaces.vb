Imports System.IO
Imports System.Threading

''' <summary>
''' The listing of folders.
''' </summary>
Public Interface IList
    Function ListFolderContents(Path As String, recursive As Boolean) As Task(Of JSON.JSON_ListAllFiles)
    Function ListFolderContentsProgress(Path As String, Recursive As Boolean,
                                        Optional IncludeMediaInfo As Boolean = False,
                                        Optional IncludeDeleted As Boolean = False,
                                        Optional IncludeHasExplicitSharedMembers As Boolean = False,
                                        Optional IncludeMountedFolders As Boolean = False,
                                        Optional limit As Object = Nothing) As Task(Of JSON.JSON_ListFolderResult)
    Function ListFolderContinue(Cursor As String) As Task(Of JSON.JSON_ListFolderResult)
    Function ListFolderGetLatestCursor(folder As String, recursive As Boolean,
                   Optional includeDeleted As Boolean = False, Optional IncludeMediaInfo As Boolean = False, Optional IncludeHasExplicitSharedMembers As Boolean = False, Optional IncludeMountedFolders As Boolean = False, Optional limit As Integer? = Nothing) As Task(Of JSON.JSON_ListFolderResult)
    Function ListFolder_GetLatestCursor_LatestModified(ItemPath As String,
                                                        Optional PathType As Files.ItemPath_is = Files.ItemPath_is.Path,
                                                        Optional recursive As Boolean = False,
                                                        Optional IncludeMediaInfo As Boolean = False,
                                                        Optional IncludeDeleted As Boolean = False,
                                                        Optional IncludeHasExplicitSharedMembers As Boolean = False,
                                                        Optional IncludeMounted As Boolean = False,
                                                        Optional limit As Object = Nothing) As Task(Of JSON.JSON_LatestUploadedOrModifiedIntoFolder)
End Interface

''' <summary>
''' Links that anyone holding them can open.
''' </summary>
Public Interface IPublicUrls
    Function CreateSharedLink(Path As String) As Task(Of JSON.JSON_SharedLink)
End Interface

''' <summary>
''' Sharing items with other users.
''' </summary>
Public Interface ISharing
End Interface

''' <summary>
''' Uploading and downloading files.
''' </summary>
Public Interface IFile
    Function Upload(FileToUpload As Stream, DestinationPath As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON.JSON_FileMetadata)
    Function Download(Path As String, Optional token As CancellationToken = Nothing) As Task(Of Stream)
End Interface

''' <summary>
''' Creating, moving and deleting folders.
''' </summary>
Public Interface IFolder
    Function CreateFolder(Path As String, Optional autorename As Boolean = False) As Task(Of JSON.JSON_Metadata)
    Function Move(FromPath As String, ToPath As String, Optional autorename As Boolean = False) As Task(Of JSON.JSON_Metadata)
    Function Delete(Path As String) As Task(Of JSON.JSON_Metadata)
End Interface
