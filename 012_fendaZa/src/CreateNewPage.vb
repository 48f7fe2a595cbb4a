' Uploads a new sub-page to the server at GlobalInfo._httpFullAddress as a multipart POST and
' returns the server's JSON reply as a JSON_CreateNewPage. PUT_CreateNewPage cleans the page name
' and builds a WebRequestHandler with either the default proxy or one the caller gives. It then
' picks a branch by SentType; each branch turns TheWebPageContent into bytes, posts them to the
' same /dlt address with pg=newsubpg and deserializes the reply. Any exception, cancellation
' included, becomes a result with status "Error" instead of being thrown, so callers must check
' status.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Handlers
Imports System.Threading
Imports Newtonsoft
Partial Public Class CreateNewPage
    ''' <summary>
    ''' Chooses how PUT_CreateNewPage reads TheWebPageContent: file and Stream expect a file path,
    ''' TXT expects text, and Byte expects a byte array.
    ''' </summary>
    Public Enum SentType
        file
        TXT
        [Byte]
        Stream
    End Enum

    ''' <summary>
    ''' TheWebPageContent is typed Object, so each branch converts it at run time; content of the
    ''' wrong kind for UploadType fails inside the Try and comes back as an error result, as does
    ''' cancellation through token.
    ''' </summary>
    Public Shared Async Function PUT_CreateNewPage(TheWebPageContent As Object, UploadType As SentType, PageAddressName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional ByVal token As CancellationToken = Nothing) As Task(Of JSON.JSON_CreateNewPage)

        ' Returned unchanged, with every property Nothing, if UploadType holds a value that
        ' matches no Case.
        Dim loadPage As New JSON.JSON_CreateNewPage
        Try
            ' Trimmed and stripped of every space, so " my page " becomes "mypage"; this value is
            ' used both in the query string and in the uploaded part's file name.
            Dim TheWebPageUrlNew As String = Replace(PageAddressName.Trim, " ", "")

            ' Under Mono a WebRequestHandler without a proxy goes direct: it is given the system's
            ' default proxy, as .NET Framework uses by itself.
            Dim handler = New WebRequestHandler() With {.Proxy = WebRequest.DefaultWebProxy}

            ' The custom proxy replaces the default only when a ProxyConfig is given and SetProxi
            ' is True; ProxiIP and ProxiPort are joined with a colon and parsed as a Uri, so a
            ' result that is not a valid Uri throws and ends in the Catch.
            If _proxi IsNot Nothing Then
                If _proxi.SetProxi = True Then
                    Dim proxy As New WebProxy
                    proxy.Address = New Uri(_proxi.ProxiIP & ":" & _proxi.ProxiPort)
                    proxy.UseDefaultCredentials = True
                    handler.Proxy = proxy
                End If
            End If

            Select Case UploadType
                Case SentType.file
                    Using client = New HttpClient(handler)
                        Using progressHandler = New ProgressMessageHandler(handler)
                            ' Copies the event's numbers into the string properties of
                            ' ReportStatus; when the total size is unknown (TotalBytes is Nothing)
                            ' it is reported as 0.
                            AddHandler progressHandler.HttpSendProgress, Sub(sender, e)
                                                                             Dim TheProgres As New CreateNewPage.ReportStatus
                                                                             With TheProgres
                                                                                 .ProgressPercentage = e.ProgressPercentage
                                                                                 .BytesTransferred = e.BytesTransferred
                                                                                 .TotalBytes = CLng(If(e.TotalBytes, 0))
                                                                             End With
                                                                             ReportCls.Report(TheProgres)
                                                                         End Sub

                            ' All four branches post to this same address; they differ only in the
                            ' form field name and in how the bytes are obtained.
                            Dim Fulladdress As String = GlobalInfo._httpFullAddress & "/dlt?c=" & GlobalInfo._trxToken & "&url=" & TheWebPageUrlNew & "&pg=newsubpg"
                            Using MultiFormData As New MultipartFormDataContent

                                ' Quote characters are removed from the source path, so a path
                                ' pasted with surrounding quotes still works; the file is copied
                                ' to GlobalInfo._tmpPath under the cleaned page name plus
                                ' GlobalInfo._ConvertNoName, overwriting any earlier copy, and
                                ' that copy is what gets uploaded.
                                FileIO.FileSystem.CopyFile(Replace(TheWebPageContent.Trim, """", ""), GlobalInfo._tmpPath & TheWebPageUrlNew & GlobalInfo._ConvertNoName, True)

                                ' The copy is read fully into memory and its stream is closed
                                ' before the POST, so the request body no longer depends on the
                                ' open file.
                                Using fipLc As IO.FileStream = IO.File.OpenRead(GlobalInfo._tmpPath & TheWebPageUrlNew & GlobalInfo._ConvertNoName)
                                    Dim ConvertCntn = New ByteArrayContent(GlobalInfo.StreamToByteArray(fipLc))
                                    MultiFormData.Add(ConvertCntn, "st_lfildk", TheWebPageUrlNew & GlobalInfo._ConvertNoName)
                                End Using

                                Dim theRes = Await client.PostAsync(Fulladdress, MultiFormData, token)
                                ' ReadAsAsync deserializes the body with the default media-type
                                ' formatters whatever the status code; a body that cannot be read
                                ' as JSON throws and becomes an error result.
                                loadPage = Await theRes.Content.ReadAsAsync(Of JSON.JSON_CreateNewPage)()
                            End Using

                        End Using
                    End Using
                Case SentType.TXT
                    Using client = New HttpClient(handler)
                        Using progressHandler = New ProgressMessageHandler(handler)
                            Dim Fulladdress As String = GlobalInfo._httpFullAddress & "/dlt?c=" & GlobalInfo._trxToken & "&url=" & TheWebPageUrlNew & "&pg=newsubpg"
                            Using MultiFormData As New MultipartFormDataContent
                                ' Here TheWebPageContent is text; its trimmed form is handed to
                                ' GlobalInfo.StreamToByteArray to obtain the bytes.
                                Dim ConvertCntn = New ByteArrayContent(GlobalInfo.StreamToByteArray(TheWebPageContent.Trim))
                                MultiFormData.Add(ConvertCntn, "st_lpgntntxt", TheWebPageUrlNew & GlobalInfo._ConvertNoName)

                                Dim theRes = Await client.PostAsync(Fulladdress, MultiFormData, token)
                                loadPage = Await theRes.Content.ReadAsAsync(Of JSON.JSON_CreateNewPage)()
                            End Using
                        End Using
                    End Using
                Case SentType.Byte
                    Using client = New HttpClient(handler)
                        Using progressHandler = New ProgressMessageHandler(handler)

                            Dim Fulladdress As String = GlobalInfo._httpFullAddress & "/dlt?c=" & GlobalInfo._trxToken & "&url=" & TheWebPageUrlNew & "&pg=newsubpg"
                            Using MultiFormData As New MultipartFormDataContent
                                ' TheWebPageContent must hold a byte array here; the conversion
                                ' happens at run time, and any other type throws into the Catch.
                                Dim ConvertCntn = New ByteArrayContent(TheWebPageContent)
                                MultiFormData.Add(ConvertCntn, "st_lpgntbyte", TheWebPageUrlNew & GlobalInfo._ConvertNoName)

                                Dim theRes = Await client.PostAsync(Fulladdress, MultiFormData, token)
                                loadPage = Await theRes.Content.ReadAsAsync(Of JSON.JSON_CreateNewPage)()
                            End Using

                        End Using
                    End Using
                Case SentType.Stream
                    Using client = New HttpClient(handler)
                        Using progressHandler = New ProgressMessageHandler(handler)

                            Dim Fulladdress As String = GlobalInfo._httpFullAddress & "/dlt?c=" & GlobalInfo._trxToken & "&url=" & TheWebPageUrlNew & "&pg=newsubpg"
                            ' Unlike the file branch, the path is opened directly, with no copy to
                            ' the temporary folder and no removal of quotes.
                            Using fipLc As IO.FileStream = IO.File.OpenRead(TheWebPageContent)
                                Using MultiFormData As New MultipartFormDataContent
                                    Dim ConvertCntn = New ByteArrayContent(GlobalInfo.StreamToByteArray(fipLc))
                                    MultiFormData.Add(ConvertCntn, "st_lpgntstrm", TheWebPageUrlNew & GlobalInfo._ConvertNoName)

                                    Dim theRes = Await client.PostAsync(Fulladdress, MultiFormData, token)
                                    loadPage = Await theRes.Content.ReadAsAsync(Of JSON.JSON_CreateNewPage)()
                                End Using
                            End Using

                        End Using
                    End Using

            End Select

        Catch ex As Exception
            ' Only status, error_msg and error_type are set: error_msg holds the message and
            ' error_type the full exception text with its stack trace.
            Dim errorJson As New JSON.JSON_CreateNewPage

            errorJson.status = "Error"
            errorJson.error_msg = ex.Message
            errorJson.error_type = ex.ToString
            Return errorJson
        End Try
        Return loadPage
    End Function

    ''' <summary>
    ''' Scales a byte count by powers of 1024: 1073741824 is 1024^3 and 1048576 is 1024^2, so
    ''' 1,572,864 bytes takes the second branch and gives 1.5. Counts under 1024, negatives
    ''' included, are truncated by Fix, so 999.7 gives 999; NaN matches no branch and returns
    ''' Nothing.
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
    ''' Progress snapshot passed to IProgress.Report, with the numbers held as strings; the handler
    ''' here fills only the first three properties and leaves TextStatus and Finished at their
    ''' defaults.
    ''' </summary>
    Public Class ReportStatus
        Public Property ProgressPercentage As String
        Public Property BytesTransferred As String
        Public Property TotalBytes As String
        Public Property TextStatus As String
        Public Property Finished As Boolean
    End Class

    ''' <summary>
    ''' Nested in CreateNewPage, so it is a separate type from the ProxyConfig nested in the other
    ''' classes even though the members match.
    ''' </summary>
    Public Class ProxyConfig
        Public Property SetProxi As Boolean
        Public Property ProxiIP As String
        Public Property ProxiPort As String
    End Class

End Class
Namespace JSON
        ''' <summary>
        ''' Filled by deserializing the server's reply, matched by property name, with JSON holding
        ''' any nested value as a raw token; on failure only status, error_msg and error_type are
        ''' filled.
        ''' </summary>
        Public Class JSON_CreateNewPage
            Public Property pageurl As String
            Public Property JSON As Newtonsoft.Json.Linq.JToken
            Public Property pass As String
            Public Property status As String
            Public Property message As String
            Public Property error_msg As String
            Public Property error_type As String
        End Class
    End Namespace
