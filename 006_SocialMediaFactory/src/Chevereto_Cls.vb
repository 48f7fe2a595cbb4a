''' <summary>
''' The hosts that run the same image hosting software, and so share one upload: the row's server
''' cell picks the host.
''' </summary>
Public Class Chevereto_Cls

    Private Shared ReadOnly HostOf As New Dictionary(Of Enums.ImagesUploadServersEnum, String) From {
        {Enums.ImagesUploadServersEnum.PictureNew, "picturenew.com"},
        {Enums.ImagesUploadServersEnum.VIP_Images, "vipimages.net"},
        {Enums.ImagesUploadServersEnum.FastPic, "fastpic.org"},
        {Enums.ImagesUploadServersEnum.ImageCurl, "imagecurl.com"},
        {Enums.ImagesUploadServersEnum.TurboImage, "turboimagehost.com"},
        {Enums.ImagesUploadServersEnum.FileSave, "filesave.me"},
        {Enums.ImagesUploadServersEnum.LoadFreeImage, "loadfreeimage.com"},
        {Enums.ImagesUploadServersEnum.LinkPic, "linkpic.me"},
        {Enums.ImagesUploadServersEnum.StupidChan, "stupidchan.com"}}

    ''' <summary>
    ''' Posts the row's image as field "source" (type file, action upload) to the host's JSON upload
    ''' and reads the image's "url"; the link goes to the row's output cell.
    ''' </summary>
    Public Shared Async Function Upload_Chevereto(ByVal MyRow As DataGridViewRow) As Task
        Dim Server = CType([Enum].Parse(GetType(Enums.ImagesUploadServersEnum), CStr(MyRow.Cells("Col_servers").Value)), Enums.ImagesUploadServersEnum)
        Dim Fields As New Dictionary(Of String, String) From {{"type", "file"}, {"action", "upload"}}
        Dim Result As String = Await StartIMGUploadCls.PostRowImage(MyRow, "https://" & HostOf(Server) & "/json", "source", Fields)
        Dim url As String = System.Text.RegularExpressions.Regex.Match(Result, "(?<=""url"":"").*?(?="")").ToString
        StartIMGUploadCls.Finished(MyRow, url, Result)
    End Function

End Class
