Imports Newtonsoft.Json

Namespace JSON
    Public Class JSON_UserInfo
        Public Property userid As String
        Public Property fullname As String
        Public Property email As String
        Public Property storage As JSON_GetToken_Storage
    End Class

    ''' <summary>
    ''' The user's share: its name goes in the upload and listing paths.
    ''' </summary>
    Public Class JSON_GetShareName
        Public Property name As String
        Public Property title As String
        Public Property created As Long
    End Class

    ''' <summary>
    ''' A file of a share: the reply that gives its upload URL, and the reply to the upload itself,
    ''' where file_uploaded tells whether the service kept it.
    ''' </summary>
    Public Class JSON_GetUploadUrl
        Public Property fileid As String
        Public Property filename As String
        Public Property sharename As String
        Public Property upload As JSON_Upload
        Public Property file_uploaded As Boolean
        Public Property getUrl As String
    End Class

    Public Class JSON_Upload
        Public Property puturl As String
        Public Property posturl As String
    End Class

    Public Class JSON_ListFiles
        Public Property fileid As String
        Public Property filename As String
        Public Property size As Long
        Public Property readystate As String
        Public Property getUrl As String
        Public Property created As Long
    End Class
End Namespace
