Imports System.Net
Imports System.Runtime.CompilerServices
Imports System.Text

Public Class IMSutilities

    ''' <summary>
    ''' Sort order of the user's tags.
    ''' </summary>
    Public Enum Sort
        asc
        desc
    End Enum

    ''' <summary>
    ''' creates a query String out of a given Dictionary of parameters mapped to their values; pairs
    ''' without a value are left out.
    ''' </summary>
    Public Shared Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        If Not parameters.Any() Then
            Return String.Empty
        Else
            Dim builder As New StringBuilder("?")
            Dim separator As String = String.Empty
            For Each pair In parameters.Where(Function(p) Not String.IsNullOrEmpty(p.Value))
                builder.AppendFormat("{0}{1}={2}", separator, WebUtility.UrlEncode(pair.Key), WebUtility.UrlEncode(pair.Value.ToString()))
                separator = "&"
            Next
            Return builder.ToString()
        End If
    End Function

End Class

Friend Module QueryStringExtension

    ''' <summary>
    ''' QueryParams.AsQueryString: IMSutilities.AsQueryString of the dictionary.
    ''' </summary>
    <Extension>
    Friend Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        Return IMSutilities.AsQueryString(parameters)
    End Function

End Module
