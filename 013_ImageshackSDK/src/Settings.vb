''' <summary>
''' Paths of the user calls, relative to HClient.APIbase, and the proxy address format.
''' </summary>
Public Module Settings
    Public Const Albums As String = "user/{0}/albums"
    Public Const Images As String = "user/{0}/images"
    Public Const UserTags As String = "user/{0}/tags"
    Public Const Usage As String = "user/{0}/usage"
    Public Const S_PROXI As String = "{0}:{1}"
End Module
