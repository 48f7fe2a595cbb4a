Public Class Putre_Cls

    ''' <summary>
    ''' Posts the row's image as field "file" to the host's upload and reads the link from url; the link goes to the row's output cell.
    ''' </summary>
    Public Shared Async Function Upload_Putre(ByVal MyRow As DataGridViewRow) As Task
        Dim Result As String = Await StartIMGUploadCls.PostRowImage(MyRow, "https://putre.eu/upload", "file")
        Dim url As String = System.Text.RegularExpressions.Regex.Match(Result, "(?<=""url"":"").*?(?="")").ToString
        StartIMGUploadCls.Finished(MyRow, url, Result)
    End Function

End Class
