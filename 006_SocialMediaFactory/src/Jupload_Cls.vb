Public Class Jupload_Cls

    ''' <summary>
    ''' Posts the row's image as field "file" to the host's upload page and reads the direct link from the page it answers; the link goes to the row's output cell.
    ''' </summary>
    Public Shared Async Function Upload_Jupload(ByVal MyRow As DataGridViewRow) As Task
        Dim Result As String = Await StartIMGUploadCls.PostRowImage(MyRow, "https://jupload.ru/upload", "file")
        Dim url As String = System.Text.RegularExpressions.Regex.Match(Result, "https?://[^\s""'<>\\]+\.(?:jpe?g|png|gif|bmp|webp)").ToString
        StartIMGUploadCls.Finished(MyRow, url, Result)
    End Function

End Class
