' Plain property holders for one proxy record and its pair of link strings, with a raw JToken slot
' beside the typed fields. The classes carry no logic, so filling and reading them is left to
' callers. Capability flags are Boolean, while timings, speed and uptime stay as strings.
Imports Newtonsoft.Json.Linq
Namespace JSON
Public Class JSONgetProxyList
	Public Property JSON As JToken
	Public Property _links As _Links
	Public Property ip As String
	Public Property port As Integer
	Public Property protocol As String
	Public Property anonymity As String
	Public Property lastTested As String
	Public Property allowsRefererHeader As Boolean
	Public Property allowsUserAgentHeader As Boolean
	Public Property allowsCustomHeaders As Boolean
	Public Property allowsCookies As Boolean
	Public Property allowsPost As Boolean
	Public Property allowsHttps As Boolean
	Public Property country As String
	Public Property connectTime As String
	Public Property downloadSpeed As String
	Public Property secondsToFirstByte As String
	Public Property uptime As String
End Class

Public Class _Links
	Public Property _self As String
	Public Property _parent As String
End Class
End Namespace
