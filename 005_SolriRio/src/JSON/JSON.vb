' Plain property classes that hold proxy-service replies. JSONgimmeProxy nests JSONWebsites and
' JSONOtherprotocols for its sub-objects, and JSON_ProxyListDownload keeps an address both
' combined and split into ip and port.
Namespace JSON
Public Class JSON_ProxyListDownload
    Public Property IP_AND_PORT As String
    Public Property ip As String
    Public Property port As String
End Class

Public Class JSONgimmeProxy
    Public Property JSON As Newtonsoft.Json.Linq.JToken
    Public Property supportsHttps As Boolean
    Public Property protocol As String
    Public Property ip As String
    Public Property port As String
    Public Property _get As Boolean
    Public Property post As Boolean
    Public Property cookies As Boolean
    Public Property referer As Boolean
    Public Property useragent As Boolean
    Public Property anonymityLevel As Integer
    Public Property websites As JSONWebsites
    Public Property country As String
    Public Property tsChecked As Integer
    Public Property curl As String
    Public Property ipPort As String
    ''' <summary>
    ''' Square brackets let the reserved word Type serve as the property name, so a "type" key can
    ''' map onto it.
    ''' </summary>
    Public Property [type] As String
    Public Property speed As Single
    Public Property otherProtocols As JSONOtherprotocols
End Class

Public Class JSONWebsites
    Public Property example As Boolean
    Public Property google As Boolean
    Public Property amazon As Boolean
    Public Property yelp As Boolean
    Public Property google_maps As Boolean
End Class

''' <summary>
''' With no members, this class gives otherProtocols an object type but keeps none of that object's
''' fields.
''' </summary>
Public Class JSONOtherprotocols
End Class

Public Class JSONproxyCheck
    Public Property JSON As Newtonsoft.Json.Linq.JToken
    Public Property status As String
    Public Property node As String
    Public Property _1852824918 As _1852824918
    Public Property querytime As String
End Class

End Namespace
