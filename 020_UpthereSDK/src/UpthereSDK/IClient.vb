Imports System.Net.Http
Imports System.Threading
Imports UpthereSDK.JSON

Namespace UpthereSDK
''' <summary>
''' Every operation returns a Task and must be awaited. Only the transfer operations (Download,
''' DownloadFileAsStream, Upload, Thumbnail) take a progress reporter, proxy and cancellation token.
''' List, Search, Rename, Delete, DirectLink and UserInfo cannot be cancelled through this contract.
''' Optional values are bound at the call site from the declaration the caller compiles against.
''' Calls made through IClient get the defaults declared here, such as TimeOut 60, even if an
''' implementing class declares others. A CancellationToken left as Nothing is
''' CancellationToken.None and never signals. List and Search return the same List(Of JSON_List), so
''' results from both can be handled by the same code. Any change to a member here must be made in
''' every implementing class.
''' </summary>
Public Interface IClient


    ''' <summary>
    ''' THIS METHOD CANNOT THROW
    ''' Fetches user info about the currently logged in user, as if you have used /api/account/userinfo
    ''' </summary>
    ''' <param name="UserID">Set to blank if you want user info about the currently logged in user, or specify a username if you want public information about a specific user.</param>
    ''' <returns>JSON_UserInfo</returns>
    ''' <remarks></remarks>
    Function UserInfo(UserID As String) As Task(Of JSON_UserInfo)

    ''' <summary>
    ''' Lists Files and Folders inside current folder
    ''' </summary>
    ''' <param name="Limit">Maximum number of results to display</param>
    ''' <param name="filter">Filter to select display type, Refer online documentation for more details https://developer.upthere.com/api-reference/dir/listtypes</param>
    ''' <param name="SortBy">CreateTime= By time  Filename=By name, alphabetically</param>
    ''' <param name="AZ">Sort order: True=ascending  False=descending</param>
    ''' <returns>Returns a list of directories and objects</returns>
    ''' <remarks>Refer online documentation for more details https://developer.upthere.com/api-reference/dir/list</remarks>
    Function List(Limit As Integer, filter As UClient.FileTypeFilterEnum, SortBy As UClient.SortByEnum, AZ As Boolean) As Task(Of List(Of JSON_List))

    ''' <summary>
    ''' To Create Direct link to files or folder bocked by accesscontrol
    ''' </summary>
    ''' <param name="FileID">File_ID of the file objectf or folder object</param>
    ''' <param name="BranchID">Branch_ID of the file or folder object</param>
    ''' <param name="DirectID">Direct link ID parameter of the file or folder object can be created using Docs Service  http://developer.upthere.com/api-reference/docs/create_direct then this parameter can vbe set which will be appended to DirectLink</param>
    ''' <param name="wid">Width of Image hi-thumb</param>
    ''' <param name="hig">Height of Image hi-thumb</param>
    ''' <returns>The access control response includes the canonical URL for the target object</returns>
    ''' <remarks>All parameter are optional and if DirectID is not provided DirectLink will be generated with with File_ID and Branch_ID in the URL  Refer online documentation for more details https://developer.upthere.com/api-reference/access_control/link </remarks>
    Function DirectLink(FileID As String, BranchID As String, DirectID As String, Optional wid As String = Nothing, Optional hig As String = Nothing) As Task(Of JSON_CreateDirectLink)

    ''' <summary>
    ''' Renames a Folder or File in the current branch
    ''' </summary>
    ''' <param name="FileID">File_ID of the file objectf or folder object</param>
    ''' <param name="BranchID">Branch_ID of the file or folder object</param>
    ''' <param name="NewName">The new name of the File object(s)</param>
    ''' <returns>On success, the new name is returned</returns>
    ''' <remarks> Refer online documentation for more details https://developer.upthere.com/api-reference/dir/rename </remarks>
    Function Rename(FileID As String, BranchID As String, NewName As String) As Task(Of JSON_Rename)

    ''' <summary>
    ''' Deletes a File (goes to UserTrash) or Folder from the current branch
    ''' </summary>
    ''' <param name="FileID">File_ID of the file objectf or folder object</param>
    ''' <param name="BranchID">Branch_ID of the file or folder object</param>
    ''' <returns>Name of the object(s) deleted are listed </returns>
    ''' <remarks> Refer online documentation for more details https://developer.upthere.com/api-reference/dir/delete </remarks>
    Function Delete(FileID As String, BranchID As String) As Task(Of JSON_Delete)

    ''' <summary>
    ''' To Download any file (irrespective File is public/private/encrypted etc...) or Folder(TarFile will be Downloaded) 
    ''' </summary>
    ''' <param name="_ID">Mandatory parameter which denotes the FileID or Branch of the folder to be downloaded</param>
    ''' <param name="_DirectID">Direct link ID parameter of the file or folder object can be created using Docs Service  http://developer.upthere.com/api-reference/docs/create_direct then this parameter can vbe set which will be appended to DirectLink</param>
    ''' <param name="_ViewID">Set this parameter if you need to use Download Variant of view_id</param>
    ''' <param name="_BranchID">Mandatory parameter which denotes the FileID or Branch of the folder to be downloaded</param>
    ''' <param name="FileSaveDir">The Directory in which you wish to save the file</param>
    ''' <param name="FileName">Name by which file should be saved</param>
    ''' <param name="ReportCls">Class object of ReportStatus to report progress to the UI</param>
    ''' <param name="_proxi">Proxy parameters if Proxy is going to be used</param>
    ''' <param name="TimeOut">Default TimeOut is 60. If you set the value to Zero, this method will use the default value of 100 seconds. Timeout can be set to Integer.MaxValue to disable timeout (not recommended)</param>
    ''' <param name="token">Cancel Token</param>
    ''' <remarks></remarks>
    Function Download(_ID As String, _DirectID As String, _ViewID As String, _BranchID As String, FileSaveDir As String, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task
    
    

    ''' <summary>
    ''' BETA API!!! DO NOT USE THIS AT THIS TIME
    ''' </summary>
    ''' <param name="_FileID"></param>
    ''' <param name="_DirectID"></param>
    ''' <param name="_ViewID"></param>
    ''' <param name="_BranchID"></param>
    ''' <param name="ReportCls"></param>
    ''' <param name="_proxi"></param>
    ''' <param name="TimeOut"></param>
    ''' <param name="token"></param>
    ''' <returns></returns>
    Function DownloadFileAsStream(_FileID As String, _DirectID As String, _ViewID As String, _BranchID As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task(Of System.IO.Stream)


    ''' <summary>
    ''' Uploading File
    ''' </summary>
    ''' <param name="FileToUpload">File Path in case of local file. For handling IDataObject values are object|addressofbuffer|length while for PasswordVault value will be FileID</param>
    ''' <param name="UploadType">Type of Upload UClient.UploadTypes.Local (start with a local file) or UClient.UploadTypes.DataObject or dClient.UploadTypes.SrcFileID</param>
    ''' <param name="FileName">Name of the file to be uploaded. e.g "-",  "Filename.txt" , folder/filename.txt</param>
    ''' <param name="ReportCls">Object of class ReportStatus to report progress of Data Transfer</param>
    ''' <param name="_proxi">Proxy class to connect via Proxy Server</param>
    ''' <param name="token">CancelToken to send cancel request. You can pass </param>
    ''' <returns>Nothing</returns>
    ''' <remarks>This Routine only handles Upload of File as Whole, for uploading File as chunks refer UploadFileAsChunk</remarks>
    Function Upload(FileToUpload As Object, UploadType As UClient.UploadTypes, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_UploadLocal)

    ''' <summary>
    ''' To Thumbnail any file (irrespective File is public/private/encrypted etc...)
    ''' </summary>
    ''' <param name="PreviewUrl">The URL to access the thumbnail</param>
    ''' <param name="ReportCls">Optional: Class object of ReportStatus to report progress to the UI</param>
    ''' <param name="_proxi">Optional: Proxy parameters if Proxy is going to be used</param>
    ''' <param name="TimeOut">Optional: Default TimeOut is 60. If you set the value to Zero, this method will use the default value of 100 seconds. Timeout can be set to Integer.MaxValue to disable timeout (not recommended)</param>
    ''' <param name="token">Optional: Cancel Token</param>
    ''' <remarks></remarks>
  Function Thumbnail(PreviewUrl As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task(Of System.IO.Stream)

    ''' <summary>
    ''' Lists Files and Folders inside current folder
    ''' </summary>
    ''' <param name="SearchKeyword">Search Text. All search parameters in the UI are supported in search command.
    ''' e.g/api/search/?q=mp4+title%3Aapple&t=video - The search keyword can be for regular queries as well as search queries
    ''' </param>
    ''' <param name="Limit">Maximum number of results to display</param>
    ''' <param name="FileTypeFilter">Filter to select display type, Refer online documentation for more details https://developer.upthere.com/api-reference/dir/listtypes</param>
    ''' <param name="SortBy">CreateTime= By time  Filename=By name, alphabetically</param>
    ''' <param name="AZ"> Sort order: True=ascending  False=descending </param>
    ''' <returns>Returns a list of directories and objects</returns>
    ''' <remarks>The API will function the same as /dir/list API except for the extra parameter SEARCH KEYWORD If no keyword is specified, it will function exactly as the dir/list API. For more details: https://developer.upthere.com/api-reference/search/search</remarks>
    Function Search(SearchKeyword As String, Limit As Integer, FileTypeFilter As UClient.FileTypeFilterEnum, SortBy As UClient.SortByEnum, AZ As Boolean) As Task(Of List(Of JSON_List))

End Interface
End Namespace
