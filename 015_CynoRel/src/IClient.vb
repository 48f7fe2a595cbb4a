Imports CynoRel.JSONyandex

''' <summary>The disk operations YClient offers, as its Implements clauses name them.</summary>
Public Interface IClient
    Function FilesandFolders(path As String, limit As Integer, offset As Integer, preview_crop As Boolean, preview_size As String, Optional sort As ListSort? = Nothing, Optional fields As Fields? = Nothing) As Task(Of JSONFilesandFolders)
    Function AllFiles(limit As Integer, offset As String, sort As ListSort, media_type As List(Of String), preview_crop As Boolean, preview_size As String, fields As Fields) As Task(Of JSONAllFiles)
    Function mvResource(source As String, destination As String, name As String, overwrite As Boolean, fields As Fields) As Task(Of JSONLink)
    Function cpResource(oldName As String, copyName As String) As Task(Of JSONLink)
    Function deleteFile(_name As String, fields As Fields) As Task(Of JSONLink)
    Function NewFolder(folder As String) As Task(Of JSONLink)
    Function Exists(folder As String, Optional throwExcept As Boolean = True) As Task(Of Boolean)
    Function DownloadFile(tar As String, dest As String, Optional preserveName As Boolean = True, Optional OverwriteMode As Boolean = False, Optional DeleteTarget As Boolean = False) As Task
    Function DownloadFolder(tar As String, dest As String, Optional preserveName As Boolean = True, Optional OverwriteMode As Boolean = False, Optional DeleteTarget As Boolean = False) As Task
    Function Move(tar As String, dest As String, Optional overwrite As Boolean = True) As Task(Of JSONLink)
    Function PublishResource(resourceAdress As String) As Task(Of JSONLink)
    Function DeleteResource(resourceAdress As String) As Task
    Function CreateUploadLink(filePath As String, Optional overWriteOnExists As Boolean = True) As Task(Of JSONLink)
    Function DelAsync(FullPath As String, Type As DELType) As Task(Of JSONLink)
    Function DelForceAsync(FullPath As String, Type As DELType) As Task(Of JSONLink)
    Function MoveAsync(FullPath As String, NewFullPath As String) As Task(Of JSONLink)
    Function PutMakeDir(FullPath As String) As Task(Of JSONLink)
    Function Upload(LocalFilePath As String, FullPath As String, Optional Overwrite As Boolean = False) As Task(Of JSONLink)
    Function DownloadFromYandexPublic(ByVal URL As String, ByVal path2save As String, Public_Key As String, Optional password As String = Nothing) As Task(Of Boolean)
    Function GetDiskInfo() As Task(Of IJSON_VARS)
    Function GetFolderList(ByVal sort As SortType, Optional ByVal preview_size As String = Nothing, Optional ByVal fields As String = Nothing, Optional ByVal media_type As String = Nothing, Optional ByVal offset As Int32? = Nothing) As Task(Of JSON_Embedded)
    Function GetFolderMetdaData(path As String, Optional sort As String = Nothing, Optional preview_size As String = Nothing, Optional preview_crop As Boolean = Nothing, Optional limit As Int32? = Nothing, Optional fields As String = Nothing, Optional media_type As String = Nothing) As Task(Of JSONFilesandFolders)
    Function GetLinktoUpload(path As String, Optional ByVal overwrite As String = Nothing) As Task(Of JSONLink)
End Interface
