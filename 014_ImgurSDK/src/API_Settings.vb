Namespace API_Settings
    ''' <summary>
    ''' The service's public API: the address of an anonymous image upload and how the client id is sent.
    ''' </summary>
    Public Class ImgurApi
        Public Const UploadAddress As String = "https://api.imgur.com/3/image"
        ''' <summary>An anonymous call carries "Client-ID {id}" as its Authorization value.</summary>
        Public Const ClientIdScheme As String = "Client-ID"
    End Class
End Namespace
