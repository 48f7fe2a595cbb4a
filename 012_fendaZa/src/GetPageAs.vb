' Downloads the content stored under a page address from the server's /lcntnt endpoint and writes
' it to a local file. GET_PageContent sets up the handler and optional proxy the way the upload
' and delete calls do, waits for the whole response and then copies its body into FileSavePath. It
' has no Try block, so network, cancellation, proxy and file errors reach the caller as
' exceptions, unlike the other calls, which return error objects.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Handlers
Imports System.Threading
Imports System.IO
Imports Newtonsoft

Partial Public Class GetPageAs

    ''' <summary>
    ''' Returns a plain Task with no result; finishing without an exception means the file was
    ''' written.
    ''' </summary>
    Public Shared Async Function GET_PageContent(ContentAddressURL As String, FileSavePath As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional ByVal token As CancellationToken = Nothing) As Task
        ' Unlike the other calls, spaces are encoded as %20 rather than removed, so "my page.html"
        ' becomes "my%20page.html"; no other character is escaped.
        Dim TheWebPageUrlNew As String = Replace(ContentAddressURL.Trim, " ", "%20")

        ' Under Mono a WebRequestHandler without a proxy goes direct: it is given the system's
        ' default proxy, as .NET Framework uses by itself.
        Dim handler = New WebRequestHandler() With {.Proxy = WebRequest.DefaultWebProxy}

        ' The custom proxy is used only when SetProxi is True; a string that does not parse as a
        ' Uri throws straight to the caller here.
        If _proxi IsNot Nothing Then
            If _proxi.SetProxi = True Then
                Dim proxy As New WebProxy

                proxy.Address = New Uri(_proxi.ProxiIP & ":" & _proxi.ProxiPort)

                proxy.UseDefaultCredentials = True
                handler.Proxy = proxy
            End If
        End If

        Using client = New HttpClient(handler)
            Using progressHandler = New ProgressMessageHandler(handler)

                AddHandler progressHandler.HttpSendProgress, Sub(sender, e)
                                                                 Dim TheProgres As New ReportStatus

                                                                 With TheProgres
                                                                     .ProgressPercentage = e.ProgressPercentage
                                                                     .BytesTransferred = e.BytesTransferred
                                                                     ' When the total size is unknown it is reported as
                                                                     ' 0.
                                                                     .TotalBytes = CLng(If(e.TotalBytes, 0))
                                                                 End With
                                                                 ReportCls.Report(TheProgres)
                                                             End Sub

                Dim Fulladdress As String = GlobalInfo._httpFullAddress & "/lcntnt?c=" & GlobalInfo._trxToken & "&url=" & TheWebPageUrlNew
                ' GetAsync reads the whole body into memory before returning, so the target file
                ' is created only after the response has arrived; a failed request leaves any
                ' existing file untouched.
                Dim res = Await client.GetAsync(Fulladdress, token)
                ' FileMode.Create overwrites an existing file, FileShare.None keeps other handles
                ' out while writing, and the final True opens the file for asynchronous I/O to
                ' suit CopyToAsync.
                Using fs = New FileStream(FileSavePath, FileMode.Create, FileAccess.Write, FileShare.None, 8192, True)
                    Await res.Content.CopyToAsync(fs)
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same scaling as in CreateNewPage, so 2,147,483,648 bytes is at least 1073741824 and gives 2.
    ''' </summary>
    Private Shared Function FormatBytes(ByVal byteCount As Double) As String
        Dim sizeText As String = Nothing
        If byteCount >= 1073741824 Then
            sizeText = Format(byteCount / 1024 / 1024 / 1024, "") & ""
        ElseIf byteCount >= 1048576 Then
            sizeText = Format(byteCount / 1024 / 1024, "") & ""
        ElseIf byteCount >= 1024 Then
            sizeText = Format(byteCount / 1024, "") & ""
        ElseIf byteCount < 1024 Then
            sizeText = CStr(Fix(byteCount)) & ""
        End If
        Return sizeText
    End Function

    ''' <summary>
    ''' This class's own progress type; the handler here fills only ProgressPercentage,
    ''' BytesTransferred and TotalBytes, all as strings.
    ''' </summary>
    Public Class ReportStatus
        Public Property ProgressPercentage As String
        Public Property BytesTransferred As String
        Public Property TotalBytes As String
        Public Property TextStatus As String
        Public Property Finished As Boolean
    End Class

    ''' <summary>
    ''' Distinct from the ProxyConfig types of the other classes despite having the same members.
    ''' </summary>
    Public Class ProxyConfig
        Public Property SetProxi As Boolean
        Public Property ProxiIP As String
        Public Property ProxiPort As String
    End Class
End Class
