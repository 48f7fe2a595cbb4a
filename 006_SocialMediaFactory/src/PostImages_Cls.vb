Public Class PostImages_Cls

    ''' <summary>
    ''' Posts the row's image as field "file" to the host's JSON upload and reads the link from url; the link goes to the row's output cell.
    ''' </summary>
    Public Shared Async Function Upload_PostImages(ByVal MyRow As DataGridViewRow) As Task
        Dim Result As String = Await StartIMGUploadCls.PostRowImage(MyRow, "https://postimages.org/json/rr", "file")
        Dim url As String = System.Text.RegularExpressions.Regex.Match(Result, "(?<=""url"":"").*?(?="")").ToString
        StartIMGUploadCls.Finished(MyRow, url, Result)
    End Function

End Class
