' Holds a proxy-lookup answer: country code and name, plus an isProxy value kept as text.
Imports Newtonsoft.Json.Linq
Namespace JSON
Public Class JSONip2proxy
	Public Property JSON As JToken
	Public Property response As String
	Public Property countryCode As String
	Public Property countryName As String
	Public Property isProxy As String
End Class
End Namespace
