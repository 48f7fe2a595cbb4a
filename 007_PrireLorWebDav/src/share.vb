Imports PrireLor.WebDav.PrireLor.WebDav.TheXMLclass
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json

''' <summary>
''' Holds only a shared member, so no instance is needed.
''' </summary>
Public Class DAVshare

    ''' <summary>
    ''' UPLOADING FILE FROM DISK VOLUME TO MULTIUP ONLINE STORAGE
    ''' </summary>
    ''' <param name="FileAuthPathFull">Full path to file with credentials</param>
    ''' <param name="_User">User a WebDav</param>
    ''' <param name="_Pass">Password</param>
    ''' <param name="token">Cancellation token</param>
    ''' <param name="ProGres">Report status of transfering</param>
    Public Shared Async Function ShareFile_MultiupOrg(FileAuthPathFull As String, _User As String, _Pass As String, Optional token As Threading.CancellationToken = Nothing, Optional ProGres As IProgress(Of String) = Nothing) As Task(Of JSONmultiupRemoteupload)
        ' Omitted token and ProGres pass through as a never-cancelling token and Nothing.
        Return Await API.Uid.RemoteUpload.UploadFileToMultiupOrg(FileAuthPathFull,
                                                                _User,
                                                                _Pass,
                                                                token,
                                                                ProGres)

    End Function

End Class

''' <summary>
''' The status of the response for operation on the remote file
''' </summary>
Public Class JSONmultiupRemoteupload
    ''' <summary>
    ''' Brackets let the keyword Error serve as a property name.
    ''' </summary>
    Property [Error] As String
    Property Link As String
    Property FileName As String
    Property Size As String
End Class
