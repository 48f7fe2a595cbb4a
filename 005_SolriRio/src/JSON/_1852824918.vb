' Holds one address-lookup record: network, provider, location with Single-precision coordinates,
' proxy type, and a last-seen time in both readable and Unix form, all as strings.
Namespace JSON
Public Class _1852824918
	Public Property asn As String
	Public Property provider As String
	Public Property country As String
	Public Property city As String
	Public Property latitude As Single
	Public Property longitude As Single
	Public Property isocode As String
	Public Property proxy As String
	Public Property type As String
	Public Property lastseenhuman As String
	Public Property lastseenunix As String
End Class
End Namespace
