Imports Newtonsoft.Json.Linq

Namespace PrireLor.ZohoDocsSDK
    ''' <summary>
    ''' The reply of the files list: the files and folders of the root folder.
    ''' </summary>
    Public Class JSON_FilesMetadata
        Public Property JSON As JToken
        Public Property FILES As List(Of JSON2.JSON_ListAllFiles_FILE)
        Public Property FOLDERS As List(Of JSON_FolderEntry)
    End Class

    ''' <summary>
    ''' The folders a query found, one name a line.
    ''' </summary>
    Public Class JSON_FoldersMetadata
        Public Property JSON As JToken
    End Class

    ''' <summary>
    ''' The reply of a folder's listing: its files and folders.
    ''' </summary>
    Public Class JSON_FilesFoldersMetadata
        Public Property JSON As JToken
        Public Property FILES As List(Of JSON2.JSON_ListAllFiles_FILE)
        Public Property FOLDERS As List(Of JSON_FolderEntry)
    End Class

    Public Class JSON_FolderEntry
        Public Property FOLDER_ID As String
        Public Property FOLDER_NAME As String
        Public Property PARENT_FOLDER_ID As String
    End Class
End Namespace
