' Builds query-string text from a dictionary. Entries with null or empty values are dropped, keys
' and values are URL-encoded, and no separator goes before the first entry.
Imports System.Text
Imports System.Net
Imports AppCore

Public Class STNutilities

    Public Shared Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        If Not parameters.Any() Then
            Return String.Empty
        Else
            ' When every value is empty, the result is still this prefix text, not an empty
            ' string.
            Dim builder As New StringBuilder(StringTable.ReadString(120))
            Dim separator As String = String.Empty
            For Each pair In parameters.Where(Function(p) Not String.IsNullOrEmpty(p.Value))
                builder.AppendFormat(StringTable.ReadString(123), separator, WebUtility.UrlEncode(pair.Key), WebUtility.UrlEncode(pair.Value.ToString()))
                separator = StringTable.ReadString(144)
            Next
            Return builder.ToString()
        End If
    End Function

End Class
