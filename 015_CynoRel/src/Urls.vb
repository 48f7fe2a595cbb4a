Namespace Urls
    ''' <summary>The OAuth address and the names of the token request's parameters.</summary>
    Public Module URN
        Public Const TOKEN As String = "https://oauth.yandex.ru/token"
        Public Const grant_type As String = "grant_type"
        Public Const authorization_code As String = "authorization_code"
        Public Const code As String = "code"
        Public Const device_id As String = "device_id"
        Public Const device_name As String = "device_name"
        Public Const client_id As String = "client_id"
    End Module
End Namespace

''' <summary>The application's registration with the OAuth service; ID is its client id.</summary>
Public Class SettingsYaReg
    Public Shared Property ID As String
End Class
