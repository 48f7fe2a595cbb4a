Public Class rOyutilities

    Public Shared Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        If Not parameters.Any() Then
            Return String.Empty
        End If

        Dim sb = New Text.StringBuilder(256)
        Dim prefix As String = String.Empty
        ' Entries whose value is Nothing or empty are left out, key included.
        For Each param As KeyValuePair(Of String, String) In parameters.Where(Function(E) Not String.IsNullOrEmpty(E.Value))
            sb.AppendFormat("{0}{1}={2}", prefix, Net.WebUtility.UrlEncode(param.Key), Net.WebUtility.UrlEncode(param.Value.ToString()))
            prefix = "&"
        Next
        Return sb.ToString()
    End Function

End Class
