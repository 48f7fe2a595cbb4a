' Declares the contract GClient implements: token renewal, an upload with optional progress
' reporting, proxy settings and a cancellation token, plus user info and file listing, all
' asynchronous.
Imports System.Threading
Public Interface IClient
    'Utility
    Function RenewToken() As Task(Of GettSDK.JSON.JSON_Get1DayToken)
    'Upload
    Function Upload(ByVal FileToUpload As Object, UploadType As GClient.UploadTypes, FileName As String, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional ByVal token As CancellationToken = Nothing) As Task(Of GettSDK.JSON.JSON_GetUploadUrl)
    'User
    Function UserInfo() As Task(Of GettSDK.JSON.JSON_UserInfo)
    Function ListFiles() As Task(Of List(Of GettSDK.JSON.JSON_ListFiles))
End Interface
