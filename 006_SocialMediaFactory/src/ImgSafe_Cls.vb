Public Class ImgSafe_Cls

    ''' <summary>
    ''' Posts the row's image as field "source" to the host's JSON upload (type file, action upload) and reads the image's url; the link goes to the row's output cell.
    ''' </summary>
    Public Shared Async Function Upload_ImgSafe(ByVal MyRow As DataGridViewRow) As Task
        Dim Fields As New Dictionary(Of String, String) From {{"type", "file"}, {"action", "upload"}}
        Dim Result As String = Await StartIMGUploadCls.PostRowImage(MyRow, "https://imgsafe.org/json", "source", Fields)
        Dim url As String = System.Text.RegularExpressions.Regex.Match(Result, "(?<=""url"":"").*?(?="")").ToString
        StartIMGUploadCls.Finished(MyRow, url, Result)
    End Function

End Class
