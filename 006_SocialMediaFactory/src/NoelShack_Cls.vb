Public Class NoelShack_Cls

    ''' <summary>
    ''' Posts the row's image as field "fichier" to the host's API, which answers the link as plain text; the link goes to the row's output cell.
    ''' </summary>
    Public Shared Async Function Upload_NoelShack(ByVal MyRow As DataGridViewRow) As Task
        Dim Result As String = Await StartIMGUploadCls.PostRowImage(MyRow, "https://www.noelshack.com/api.php", "fichier")
        Dim url As String = If(Result.Trim.StartsWith("http"), Result.Trim, String.Empty)
        StartIMGUploadCls.Finished(MyRow, url, Result)
    End Function

End Class
