' Declares the asynchronous operations a paste client offers, each returning a Task of a typed
' JSON result or a plain Task. Uploads and downloads accept an optional progress reporter, proxy
' settings and cancellation token; the account, listing, deletion and syntax calls take none of
' these.
Imports System.Threading
Imports PasteeeSDK.JSON

Public Interface IClient
    ''' <summary>
    ''' TheFileType decides how txt is read: PClient treats it as a path, a MemoryStream or text.
    ''' </summary>
    Function SubmitNewPaste(ByVal txt As Object, ByVal TheFileType As PClient.SentType, ByVal FileName As String,
                            Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing,
                            Optional ByVal _proxi As ProxyConfig = Nothing,
                            Optional token As CancellationToken = Nothing) As Task(Of JSON_SubmitNewPaste)
    Function UserInfo() As Task(Of JSON_UserInfo)
    ''' <summary>
    ''' With the defaults, a caller gets the first page of 25 items.
    ''' </summary>
    Function ListPastes(Optional ByVal PageNumber As Integer = 1, Optional ByVal ItemsPerPage As Integer = 25) As Task(Of JSON_ListPastes)
    Function DownloadPasteAsStream(ByVal PasteID As String,
                                   Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing,
                                   Optional ByVal _proxi As ProxyConfig = Nothing,
                                   Optional ByVal TimeOut As Integer = 60,
                                   Optional token As CancellationToken = Nothing) As Task(Of System.IO.Stream)
    Function DownloadPaste(ByVal PasteID As String, ByVal FileSaveDir As String, ByVal FileName As String,
                           Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing,
                           Optional ByVal _proxi As ProxyConfig = Nothing,
                           Optional ByVal TimeOut As Integer = 60,
                           Optional token As CancellationToken = Nothing) As Task
    Function DeletePaste(ByVal PasteID As String) As Task(Of JSON_DeletePaste)
    Function GetSyntaxesList() As Task(Of JSON_GetSyntaxesList)
End Interface
