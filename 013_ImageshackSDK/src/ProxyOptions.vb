Public Class ProxyOptions
    Public Property SetProxi As Boolean
    Public Property ProxiIP As String
    Public Property ProxiPort As String
End Class

''' <summary>
''' Field names of the sign-in form.
''' </summary>
Friend NotInheritable Class URLs
    Friend NotInheritable Class Other
        Friend Const UserNameOrEmail As String = "username"
        Friend Const Password As String = "password"
        Friend Const set_token As String = "set_cookies"
        Friend Const remember_me As String = "remember_me"
    End Class
End Class

''' <summary>
''' Addresses of the service.
''' </summary>
Friend NotInheritable Class Imageshack
    Friend NotInheritable Class Other
        Friend Const AuthenticationTokenURL4 As String = "https://api.imageshack.com/v2/user/login"
    End Class
End Class

''' <summary>
''' The table that JSON_Image.direct_link reads its link prefix from. Its contents are not part of this
''' source, so it decodes nothing: reading it throws NotSupportedException.
''' </summary>
Friend NotInheritable Class Code
    Friend Shared ReadOnly Property LINK_FFFF As String
        Get
            Throw New NotSupportedException("Code.LINK_FFFF holds no text in this build.")
        End Get
    End Property
End Class
