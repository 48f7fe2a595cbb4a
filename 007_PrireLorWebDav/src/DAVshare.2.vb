Partial Public Class DAVshare

    Private _Progress As IProgress(Of String)

    ''' <summary>
    ''' Hands the line to the progress receiver given to the share, if any.
    ''' </summary>
    Private Sub Report(Text As String)
        _Progress?.Report(Text)
    End Sub

    Public Class API
        Public Class Uid
            ''' <summary>
            ''' multiup.org's remote upload: it fetches the file from its address.
            ''' </summary>
            Public Class RemoteUpload
                Public Shared Async Function UploadFileToMultiupOrg(FileAuthPathFull As String, _User As String, _Pass As String, token As Threading.CancellationToken, ProGres As IProgress(Of String)) As Task(Of JSONmultiupRemoteupload)
                    token.ThrowIfCancellationRequested()
                    Dim share As New DAVshare With {._Progress = ProGres}
                    Return Await share.uploadFiletoLink(_User, _Pass, FileAuthPathFull)
                End Function
            End Class
        End Class
    End Class

End Class
