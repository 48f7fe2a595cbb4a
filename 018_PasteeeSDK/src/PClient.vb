' Uploads pastes and hands downloads to DownOps, using one access token stored on the instance.
' SubmitNewPaste first builds the body, either a multipart file part or a UTF-8 string, on a
' WebWorks instance. A second WebWorks then posts to "sharesLocationAddress" to get a target. The
' first instance is redirected there, fetches a JSON_GetPaste carrying secret, nonce and hashes,
' and posts the content with them. A failure at any step before the final post makes the method
' return Nothing.
Imports System.IO
Imports System.Text
Imports PasteeeSDK.JSON
Imports System.IO.Compression
Imports MELLAREX.ISisFunctions.GeneralFunctions
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Net.Http.Formatting
Imports System.Threading

Partial Public Class PClient
    Implements IClient
    Public Enum SentType
        file
        memorystream
        [string]
        url
    End Enum
    ''' <summary>
    ''' The token is stored as given and sent with every request built in this class.
    ''' </summary>
    Public Sub New(ByRef accessToken As String)
        authToken = accessToken
    End Sub

    ''' <summary>
    ''' Shape of a secret, nonce and list of typed hashes.
    ''' </summary>
    Private Class Multiparts
        Public Property Secret As String
        Public Property Nonce As String
        Public Property Hashes As List(Of Sub_Hashes)
    End Class
    Private Class Sub_Hashes
        Public Property Type As String
        Public Property Hash As String
        Public Property Content As String
    End Class
    Public Property authToken As String
    ''' <summary>
    ''' Only the file, memorystream and string types add a body. Any other SentType leaves
    ''' setupContent empty and ContentString Nothing, and the empty multipart is what gets posted.
    ''' </summary>
    Public Async Function SubmitNewPaste(ByVal txt As Object, ByVal TheFileType As SentType, ByVal FileName As String, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_SubmitNewPaste) Implements IClient.SubmitNewPaste
        Dim ParseResponseGetContent As JSON_GetPaste

        Dim ContentString As String = Nothing
        Dim setupContent As New MultipartFormDataContent
        If TheFileType = SentType.[file] Then
            ' The whole file is read into memory. With txt "C:\data\a.txt" and an empty FileName,
            ' the part is named "a.txt".
            Dim contentFile1 As New ByteArrayContent(File.ReadAllBytes(txt.ToString))
            contentFile1.Headers.ContentDisposition = New ContentDispositionHeaderValue("form-data")
            contentFile1.Headers.ContentDisposition.Name = "file"
            contentFile1.Headers.ContentDisposition.FileName = If([String].IsNullOrEmpty(FileName), Path.GetFileName(txt.ToString), FileName)
            contentFile1.Headers.ContentDisposition.Size = contentFile1.Headers.ContentLength
            contentFile1.Headers.ContentDisposition.FileNameStar = contentFile1.Headers.ContentDisposition.FileName
            contentFile1.Headers.ContentType = New MediaTypeHeaderValue("binary/octet-stream")
            contentFile1.Headers.TryAddWithoutValidation("Content-Transfer-Encoding", "binary")
            setupContent.Add(contentFile1)
        ElseIf TheFileType = SentType.memorystream Then
            ' txt must really be a MemoryStream, or DirectCast throws InvalidCastException. A
            ' missing name is replaced by a random file name.
            Dim contentFile2 As New StreamContent(DirectCast(txt, MemoryStream))
            contentFile2.Headers.ContentDisposition = New ContentDispositionHeaderValue("form-data")
            contentFile2.Headers.ContentDisposition.Name = "file"
            contentFile2.Headers.ContentDisposition.FileName = If([String].IsNullOrEmpty(FileName), Path.GetRandomFileName, FileName)
            contentFile2.Headers.ContentDisposition.Size = contentFile2.Headers.ContentLength
            contentFile2.Headers.ContentDisposition.FileNameStar = contentFile2.Headers.ContentDisposition.FileName
            contentFile2.Headers.ContentType = New MediaTypeHeaderValue("binary/octet-stream")
            contentFile2.Headers.TryAddWithoutValidation("Content-Transfer-Encoding", "binary")
            setupContent.Add(contentFile2)
        ElseIf TheFileType = SentType.[string] Then
            ContentString = txt.ToString
        End If

        ' Indent off keeps the JSON compact, and null properties are left out of the serialized
        ' output.
        Dim MyMediaTypeFormatter As New JsonMediaTypeFormatter
        With MyMediaTypeFormatter
            .Indent = False
            .SerializerSettings.NullValueHandling = NullValueHandling.Ignore
        End With

        Using works As New WebWorks(MyMediaTypeFormatter)
                works.SetOperationName("submitNewPaste")
                works.SetOAuth2(authToken)
                If TheFileType = SentType.[string] Then
                    works.SetContentStringDontEncode(ContentString, Encoding.UTF8)
                Else
                    works.SetContentPostRawStream(setupContent)
                End If

                ' This timeout covers the whole exchange until the share location succeeds, after
                ' which it is lowered to 30.
                works.SetContentTimeOut(180)

                ' AndAlso stops the SetProxi read when no config is passed. Only works gets the
                ' proxy, so the works2 request goes out without it.
                If Nothing IsNot _proxi AndAlso _proxi.SetProxi Then
                    works.SetProxy(_proxi.ProxiIP, _proxi.ProxiPort)
                End If
                Dim resp As JSON_SubmitNewPaste = Nothing
                Dim resp1 As WebWorks.ResponseBody(Of JSON_GetPaste) = Nothing
                Dim resp2 As WebWorks.ResponseBody(Of JSON_SubmitNewPaste) = Nothing

                ' works2 has its own default formatter and no proxy, and is disposed before works.
                Using works2 As New WebWorks(New JsonMediaTypeFormatter)
                    works2.SetOperationName("sharesLocationAddress")
                    works2.SetOAuth2(authToken)
                    works2.SetContentHttpPost()
                    ' Progress and cancellation for this first request use the same reporter and
                    ' token as the later calls.
                    resp2 = Await works2.GetHttpResponseBodyAsync(Of JSON_SubmitNewPaste)(ReportCls, token)
                    If (resp2.IsSuccessStatusCode) Then
                        works.SetContentTimeOut(30)
                        ' The returned shareLocation becomes the operation name, so the later
                        ' requests on works go there.
                        works.SetOperationName(resp2.Body.shareLocation)
                        If TheFileType = SentType.[string] Then
                            resp1 = Await works.GetHttpResponseBodyAsyncContent(Of JSON_GetPaste)(ReportCls, token)
                            ParseResponseGetContent = resp1.Body
                            ' Exit For means only the first Content entry's Type is used. An empty
                            ' Content skips the post, and resp stays Nothing.
                            For Each su In ParseResponseGetContent.Content
                                ' No multipart is passed here, so the string already set on works
                                ' is the payload.
                                works.SetContentPostRawStream_separately(ParseResponseGetContent.Secret, ParseResponseGetContent.Nonce, su.Type, Hashes:=ParseResponseGetContent.Hashes)
                                resp = Await works.GetHttpResponseBodyAsync(Of JSON_SubmitNewPaste)(ReportCls, token)
                                Exit For
                            Next
                        Else
                            resp1 = Await works.GetHttpResponseBodyAsyncContent(Of JSON_GetPaste)(ReportCls, token)
                            ParseResponseGetContent = resp1.Body
                            For Each su In ParseResponseGetContent.Content
                                ' The same multipart built above is passed again with the fetched
                                ' secret, nonce and hashes.
                                works.SetContentPostRawStream_separately(ParseResponseGetContent.Secret, ParseResponseGetContent.Nonce, su.Type, setupContent, ParseResponseGetContent.Hashes)
                                resp = Await works.GetHttpResponseBodyAsync(Of JSON_SubmitNewPaste)(ReportCls, token)
                                Exit For
                            Next
                        End If
                    End If
                End Using

                ' Nothing is returned when sharesLocationAddress does not succeed or the fetched
                ' Content is empty.
                Return resp
        End Using
    End Function
    ''' <summary>
    ''' Adds only the stored authToken; every other argument goes to DownOps unchanged.
    ''' </summary>
    Public Async Function DownloadPasteAsStream(ByVal PasteID As String, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional ByVal TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task(Of System.IO.Stream) Implements IClient.DownloadPasteAsStream
        Return Await DownOps.DownloadPasteAsStream(authToken, PasteID, ReportCls, _proxi, TimeOut, token)
    End Function
    ''' <summary>
    ''' Writing the file is left to DownOps, which gets the directory and name as passed.
    ''' </summary>
    Public Async Function DownloadPaste(ByVal PasteID As String, ByVal FileSaveDir As String, ByVal FileName As String, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional ByVal TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task Implements IClient.DownloadPaste
        Await DownOps.DownloadPaste(authToken, PasteID, FileSaveDir, FileName, ReportCls, _proxi, TimeOut, token)
    End Function
End Class
