' Declares the operations a client must offer: user and profile settings, rooms, folders, files,
' shares, OAuth clients, listing and deletion. Most members return a Task, usually of a JSON_
' result type, so callers await them, while UploadFile and MoveNodeEX return synchronously.
' Identifiers come as String, Integer, Long, UInt64 or Integer? depending on the member, so
' callers must convert to the type each signature expects. DeleteFile, DeleteMultipleFiles,
' RootListFiles and FoldersGetParentId are overloaded, and an implementation must provide a method
' for each signature.
Option Strict On

Imports System.IO
Imports PrilaTec.JSON

Partial Public Interface IClient

    ''' <summary>
    ''' Löschen einer Datei (asynchron)
    ''' </summary>
    ''' <param name="File">Datei-Objekt</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteFile(ByVal File As JSON_DeleteFile) As Task(Of JSON_DeleteFile)

    ''' <summary>
    ''' Löscht eine Datei (asynchron)
    ''' </summary>
    ''' <param name="File">Datei-ID</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteFile(ByVal File As String) As Task(Of JSON_DeleteFile)

    ''' <summary>
    ''' Löschen mehrerer Dateien (asynchron)
    ''' </summary>
    ''' <param name="Files">Datei-Objekte</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteMultipleFiles(ByVal Files As JSON_DeleteMultipleFiles) As Task(Of JSON_DeleteFile)

    ''' <summary>
    ''' Löschen mehrerer Dateien (asynchron)
    ''' </summary>
    ''' <param name="ParentPath">Ordnerpfad</param>
    ''' <param name="FileIDs">Liste mit Datei-IDs</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteMultipleFiles(ByVal ParentPath As String, ByVal FileIDs As List(Of String)) As Task(Of JSON_DeleteFile)

    ''' <summary>
    ''' Löschen mehrerer Dateien (asynchron)
    ''' </summary>
    ''' <param name="FolderID">Ordner-ID</param>
    ''' <param name="FileIDs">Liste mit Datei-IDs</param>
    ''' <returns>Rückgabe-Objekt mit dem Ergebnis des Löschvorgangs</returns>
    Function DeleteMultipleFiles(ByVal FolderID As Integer, ByVal FileIDs As List(Of String)) As Task(Of JSON_DeleteFile)

    Function GetUserInfo() As Task(Of JSON_UserInfo)
    ''' <summary>
    ''' Returns only a Boolean flag, not a JSON result object, and takes phone and email together in
    ''' one call.
    ''' </summary>
    Function ChangeUserInfo(phone As String, email As String) As Task(Of Boolean)
    Function DeleteUser() As Task(Of Boolean)
    ''' <summary>
    ''' Both space values are Long, so sizes beyond Integer's limit of 2,147,483,647 fit.
    ''' </summary>
    Function SetHomeRoomSettings(ByVal maxSpace As Long, ByVal quotaDefault As Long, ByVal userRestrictSpace As Boolean) As Task(Of JSON_SetHomeRoomSettings)
    ''' <summary>
    ''' Synchronous and without parameters, unlike its neighbours, so a caller blocks until it
    ''' returns and passes no file through this signature.
    ''' </summary>
    Function UploadFile() As Boolean
    ''' <summary>
    ''' Has the same parameter list and JSON_CreateNewFolder result as CreateFolder, with the parent
    ''' ID passed as a String.
    ''' </summary>
    Function FileUploadInit(ByVal name As String, ByVal parentID As String) As Task(Of JSON_CreateNewFolder)
    Function CreateFolder(ByVal name As String, ByVal parentID As String) As Task(Of JSON_CreateNewFolder)
    Function GetFileMetadataFromPublicPage(shareID As String) As Task(Of JSON_FileMetadata)
    Function GetFolderMetadataFromPublicPage(shareID As String) As Task(Of JSON_FolderMetadata)
    Function GetFileDownloadUrl(shareID As String) As Task(Of JSON_GetFileDownloadUrl)
    Function DownloadRoomMetadata(roomID As String) As Task(Of JSON_RoomMetadata)
    ''' <summary>
    ''' These three take UInt64 IDs, unlike the Integer and String IDs elsewhere; a negative Integer
    ''' cannot be converted, and under Option Strict On the conversion must be written explicitly.
    ''' </summary>
    Function deleteMultipleFilesAsync(ByVal ids As List(Of UInt64)) As Task(Of JSON_DeleteFile)
    Function deleteMultipleFoldersAsync(ByVal ids As List(Of UInt64)) As Task(Of JSON_DeleteFile)
    Function deleteMultipleAsync(ByVal nodes As List(Of Node)) As Task(Of JSON_DeleteFile)
    Function renameFolderAsync(ByVal FolderID As UInt64, ByVal Foldername As String) As Task(Of JSON_FolderMetadata)
    ''' <summary>
    ''' Takes a FolderID and returns JSON_FolderMetadata, the same result type as renameFolderAsync.
    ''' </summary>
    Function changeFileClassificationAsync(ByVal FolderID As UInt64, ByVal Classification As FileClassification) As Task(Of JSON_FolderMetadata)
    Function renameFileAsync(ByVal FileID As UInt64, ByVal Filename As String) As Task(Of JSON_FileMetadata)
    Function ListFolder(parent_id As String, filter As NodeFilter, offset As Integer, limit As Integer, sort_by As DrAutilities.SortEnum?, order_dir As DrAutilities.OrderEnum?) As Task(Of JSON_ListRoot)
    ''' <summary>
    ''' A third DeleteFile overload: with Option Strict On, DeleteFile(5) binds here and
    ''' DeleteFile("5") binds to the String overload, because no implicit conversion between the two
    ''' is allowed.
    ''' </summary>
    Function DeleteFile(file_id As Integer) As Task(Of JSON_DeleteFile)
    ''' <summary>
    ''' The range bounds are Integer? here but Long? in ListRooms, so values above Integer.MaxValue
    ''' fit only there.
    ''' </summary>
    Function ListRoot(Offset As Integer, Max As Integer, Search As String, Filter As FilterParameter, ParentId As Long, DepthLevel As Integer, RangeFrom As Nullable(Of Integer), RangeTo As Nullable(Of Integer)) As Task(Of JSON_ListRoot)
    ''' <summary>
    ''' Every parameter is optional: ListRooms() requests offset 0, limit 500, filter both, parentId
    ''' 0 and depthLevel 0, with no range.
    ''' </summary>
    Function ListRooms(Optional offset As UInt32 = 0, Optional limit As UInt32 = 500, Optional sort As String = Nothing, Optional filter As DrAutilities.FilesFoldersEnum = DrAutilities.FilesFoldersEnum.both, Optional parentId As Long = 0, Optional depthLevel As Integer = 0, Optional rangeFrom As Long? = Nothing, Optional rangeTo As Long? = Nothing) As Task(Of JSON_ListRoot)
    ''' <summary>
    ''' filesSort must be given, while foldersSort and sortDirection may be Nothing.
    ''' </summary>
    Function Browse(location As Integer, depthLevel As Integer, filesSort As QueryFilters.sort_order_filepath, foldersSort As QueryFilters.sort_order?, sortDirection As Integer?, limit As Integer, offset As Integer, Optional FilesFoldersEnum1 As DrAutilities.FilesFoldersEnum = DrAutilities.FilesFoldersEnum.both) As Task(Of JSON_ListRoot)
    ''' <summary>
    ''' Has the same shape as Browse, with filterField and filterValue inserted after depthLevel.
    ''' </summary>
    Function GetOwnUser(location As Integer, depthLevel As Integer, filterField As QueryFilters.sort_order_filepath, filterValue As Integer, foldersSort As QueryFilters.sort_order?, sortDirection As Integer?, limit As Integer, offset As Integer, Optional FilesFoldersEnum1 As DrAutilities.FilesFoldersEnum = DrAutilities.FilesFoldersEnum.both) As Task(Of JSON_ListRoot)
    Function CreateOAuthClient(name As String, defaultRedirectUri As String, description As String) As Task(Of JSON_CreateOAuthClient)
    Function GetOAuthClients_Async() As Task(Of JSON_CreateOAuthClient)
    ''' <summary>
    ''' Synchronous, and Overwrite is Boolean?, so callers can pass True, False or Nothing.
    ''' </summary>
    Function MoveNodeEX(filename As String, nodeId As Integer, targetNodeId As Integer, Overwrite As Boolean?) As JSON_FileMetadata
    ''' <summary>
    ''' The node to move is identified by a String ID and the target by an Integer.
    ''' </summary>
    Function MoveFile(node_id As String, differentStorageNodeId As Integer, newFolderName As String, Overwrite As Boolean?) As Task(Of JSON_FileMetadata)
    Function MoveFolder(SourceFolderID As Integer, ParentFolderID As Integer, FolderName As String, Optional keepMetaData As Boolean? = Nothing) As Task(Of JSON_FolderMetadata)
    Function CreateSharesAsync(nodeId As Long, name As String, password As String, expiration As String) As Task(Of JSON_SharesItem)
    Function _file_deleteAsync() As Task(Of Boolean)
    Function _action_downloadAsync(path As String) As Task(Of JSON_GetFileDownloadUrl)
    Function _get_filemetadataByPathAsync(path As String) As Task(Of JSON_FileMetadata)
    Function _get_foldermetadataAsync(path As String) As Task(Of JSON_FolderMetadata)
    Function _get_roommetadata(path As String) As Task(Of JSON_RoomMetadata)
    ''' <summary>
    ''' First of three RootListFiles overloads: a call with no arguments binds here because the
    ''' other two require an argument, and limit defaults to 500 as in ListRooms.
    ''' </summary>
    Function RootListFiles(Optional roomID As Integer? = Nothing, Optional rec As Boolean? = Nothing, Optional direction As Boolean? = Nothing, Optional parentName As String = Nothing, Optional sortDesc As Boolean? = Nothing, Optional sortBy As String = Nothing, Optional [search] As String = Nothing, Optional filter As String = Nothing, Optional offset As Integer? = Nothing, Optional limit As Integer? = 500) As Task(Of JSON_ListRoot)
    Function RootListFiles(roomLocaltion As JSON_RoomInfo) As Task(Of JSON_ListRoot)
    Function RootListFiles(connData As ConnectionData, Optional first As Boolean = False) As Task(Of JSON_ListRoot)
    ''' <summary>
    ''' Only name is required; every other room setting is optional and defaults to Nothing.
    ''' </summary>
    Function RoomsCreate(name As String, Optional parentId As Integer? = Nothing, Optional classification As Integer? = Nothing, Optional quota As Long? = Nothing, Optional recycleBinRetentionPeriod As Integer? = Nothing, Optional quotaWarningThreshold As Double? = Nothing, Optional quotaWarningFrequency As Integer? = Nothing) As Task(Of JSON_RoomInfo)
    ''' <summary>
    ''' roomId is Integer? but not Optional, so callers must still pass a value, which may be
    ''' Nothing.
    ''' </summary>
    Function RoomsGetById(roomId As Integer?) As Task(Of JSON_RoomInfo)
    Function RoomsGetPath(roomId As Integer?) As Task(Of JSON_Path)
    Function RoomsUndelete(roomId As Integer?, Optional parentId As Integer? = Nothing) As Task(Of JSON_RoomInfo)
    Function RoomsUpdate(roomId As Integer?, Optional name As String = Nothing, Optional classification As Integer? = Nothing, Optional quota As Long? = Nothing, Optional recycleBinRetentionPeriod As Integer? = Nothing, Optional quotaWarningFrequency As Integer? = Nothing, Optional quotaWarningThreshold As Double? = Nothing) As Task(Of JSON_RoomInfo)
    Function FavGetRoomsFavs() As Task(Of JSON_RoomFav)
    ''' <summary>
    ''' Returns Task(Of Object), so under Option Strict On callers must convert the result
    ''' explicitly.
    ''' </summary>
    Function PlaybackFile(fileId As Integer?, sharePassword As String) As Task(Of Object)
    Function FilesCopy(fileId As Integer?, targetId As Integer?) As Task(Of JSON_FileCopy)
    Function FilesDeleteFile(fileId As Integer?, value As Boolean) As Task(Of JSON_DeleteFile)
    ''' <summary>
    ''' Takes Integer IDs, whereas deleteMultipleFilesAsync takes UInt64 IDs and returns the same
    ''' JSON_DeleteFile result.
    ''' </summary>
    Function FilesDeleteMultipleFiles(fileIds As List(Of Integer)) As Task(Of JSON_DeleteFile)
    Function FilesDisableVersion(fileId As Integer?, version As Integer?) As Task(Of JSON_FileUpdate)
    Function FilesEnableVersion(fileId As Integer?) As Task(Of JSON_FileUpdate)
    ''' <summary>
    ''' Every parameter is optional, and resolution is typed as Object, so its type is not checked
    ''' at compile time.
    ''' </summary>
    Function FilesEnableServerSideEncryption(Optional fileId As Integer? = Nothing, Optional classification As Integer? = Nothing, Optional resolution As Object = Nothing) As Task(Of JSON_FileUpdate)
    Function FilesDisableServerSideEncryption(fileId As Integer?) As Task(Of JSON_FileUpdate)
    Function FilesRestoreVersion(fileId As Integer?, version As Integer?) As Task(Of JSON_FileUpdate)
    Function FilesUpdateContent(fileId As Integer?, fileName As String, localFile As String) As Task(Of JSON_FileUpdate)
    Function FilesUploadModify(fileId As Integer?, fileSize As Long?) As Task(Of JSON_File)
    ''' <summary>
    ''' parentId is a plain Integer here but Integer? in RoomsCreate, so a folder always needs a
    ''' parent value.
    ''' </summary>
    Function FoldersCreate(name As String, parentId As Integer, Optional classification As Integer? = Nothing) As Task(Of JSON_Folder)
    ''' <summary>
    ''' The two FoldersGetParentId overloads follow the ConnectionData and parameter-list forms of
    ''' RootListFiles, but the parameter-list form has no limit parameter.
    ''' </summary>
    Function FoldersGetParentId(connData As ConnectionData, Optional first As Boolean = False) As Task(Of JSON_ListRoot)
    Function FoldersGetParentId(parentId As Integer?, Optional rec As Boolean? = Nothing, Optional direction As Boolean? = Nothing, Optional sortDesc As Boolean? = Nothing, Optional sortBy As String = Nothing, Optional [search] As String = Nothing, Optional filter As String = Nothing, Optional offset As Integer? = Nothing) As Task(Of JSON_ListRoot)
    ''' <summary>
    ''' Changing and reading the profile both return JSON_Profile.
    ''' </summary>
    Function UserProfileChange(level As EncryptionLevel) As Task(Of JSON_Profile)
    Function UserProfileGet() As Task(Of JSON_Profile)

End Interface
