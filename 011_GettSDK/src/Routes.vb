''' <summary>
''' The full URL of the token endpoint that GetToken.Get1DayToken posts to.
''' </summary>
Public Class Routes
    Public Const getTokenUrl As String = "https://open.ge.tt/1/users/login"
End Class

Namespace NewSDK
    ''' <summary>
    ''' The paths GClient puts after APIbase. [SHORTNAME] is the share name, [FILENAME] the name of the
    ''' file to upload; GClient fills both in.
    ''' </summary>
    Public Class APIpath
        Public Const userinfo As String = "/1/users/me"
        Public Const shares As String = "/1/shares/create"
        Public Const getUrl As String = "/1/files/[SHORTNAME]/create?filename=[FILENAME]"
        Public Const Filelist As String = "/1/shares/[SHORTNAME]/files"
    End Class
End Namespace
