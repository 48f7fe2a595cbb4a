' Models a proxy list as a count plus a list of Datum entries, each carrying a nested Support
' record. A raw JToken slot sits beside the typed fields.
Imports Newtonsoft.Json.Linq
Namespace JSON
Public Class JSONpubProxy
	Public Property JSON As JToken
	Public Property data As List(Of Datum)
	Public Property count As Integer

End Class

Public Class Datum
	Public Property ipPort As String
	Public Property ip As String
	Public Property port As String
	Public Property country As String
	Public Property last_checked As String
	Public Property proxy_level As String
	Public Property type As String
	Public Property speed As String
	Public Property support As Support
End Class

Public Class Support
	''' <summary>
	''' Support flags are Integers rather than Booleans, so callers test each capability by
	''' comparing numbers.
	''' </summary>
	Public Property https As Integer
	Public Property _get As Integer
	Public Property post As Integer
	Public Property cookies As Integer
	Public Property referer As Integer
	Public Property user_agent As Integer
	Public Property google As Integer
End Class
End Namespace
