Namespace CloudinarySDK.CloudinarySDK.bll.models
    ''' <summary>
    ''' A file picked from the cloud, as the import dialog hands it to CClient.DownloadFileToFolder.
    ''' </summary>
    Public Class File
        Property PublicID As String
        ''' <summary>
        ''' The delivery URL (secure_url of the resource).
        ''' </summary>
        Property Url As String
        ''' <summary>
        ''' The name to save under; empty takes the last part of Url.
        ''' </summary>
        Property Name As String
    End Class
End Namespace
