Namespace UpthereSDK.UpthereSDK.bll.models
    ''' <summary>
    ''' A file picked from the cloud, as the import dialog hands it to UClient.DownloadFileToFolder.
    ''' </summary>
    Public Class File
        Public Property FileID As String
        Public Property BranchID As String
        Public Property ViewID As String
        Public Property DirectID As String
        Public Property Name As String
    End Class
End Namespace
