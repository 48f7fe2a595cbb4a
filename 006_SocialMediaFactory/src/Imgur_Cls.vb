''' <summary>
''' The image host whose SDK is 014: an anonymous upload with the client id of the settings.
''' </summary>
Public Class Imgur_Cls

    ''' <summary>
    ''' Uploads the row's image through 014's Upload with the ImgurClientID setting. The reply's link
    ''' goes to the row's output cell; an error reply (a missing or refused client id) leaves the
    ''' service's message in the status cell.
    ''' </summary>
    Public Shared Async Function Upload_Imgur(ByVal MyRow As DataGridViewRow) As Task
        Dim ImgRow As DataGridViewImgUpRow = CType(MyRow, DataGridViewImgUpRow)
        MyRow.Cells("Col_status").Value = "Uploading"
        Dim ImageBytes As Byte() = Await StartIMGUploadCls.GetRowImageBytes(MyRow)
        Dim Progress As New Progress(Of ImgurSDK.ReportStatus)(
            Sub(r)
                MyRow.Cells("Col_percentage").Value = CInt(Val(r.ProgressPercentage))
                MyRow.Cells("Col_progress").Value = CInt(Val(r.ProgressPercentage)) & "%"
            End Sub)
        Dim Proxy As New ImgurSDK.ProxyConfig With {
            .SetProxi = ReadOnlySettings.RO_Seting.ProxyUse,
            .ProxiIP = ReadOnlySettings.RO_Seting.ProxyIP,
            .ProxiPort = ReadOnlySettings.RO_Seting.ProxyPort}
        Dim Reply = Await ImgurSDK.Upload.UploadImage(ImageBytes, ImgurSDK.Enumerators.UploadType.Byte, IO.Path.GetFileName(ImgRow._ImageName),
                                                      ReadOnlySettings.RO_Seting.ImgurClientID, ReportCls:=Progress, _proxi:=Proxy, token:=ImgRow._Token)
        If Reply.success AndAlso Reply.data IsNot Nothing Then
            StartIMGUploadCls.Finished(MyRow, Reply.data.link, String.Empty)
        Else
            StartIMGUploadCls.Failed(MyRow, If(Reply.data Is Nothing, "status " & Reply.status, Reply.data.error))
        End If
    End Function

End Class
