Public Class SafeFieryMe_Cls

    ''' <summary>
    ''' Posts the row's image as field "files[]" to the host's upload API and reads the link from the first file's url; the link goes to the row's output cell.
    ''' </summary>
    Public Shared Async Function Upload_SafeFieryMe(ByVal MyRow As DataGridViewRow) As Task
        Dim Result As String = Await StartIMGUploadCls.PostRowImage(MyRow, "https://safe.fiery.me/api/upload", "files[]")
        Dim url As String = System.Text.RegularExpressions.Regex.Match(Result, "(?<=""url"":"").*?(?="")").ToString
        StartIMGUploadCls.Finished(MyRow, url, Result)
    End Function

End Class
