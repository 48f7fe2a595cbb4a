Imports System.Net
Imports System.Text

Public Class DBXutilities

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

''' <summary>
''' What a path argument names: a path, a file id ("id:...") or a revision ("rev:...").
''' </summary>
Public Enum PathType
    path
    id
    rev
End Enum

Public Class Files
    ''' <summary>
    ''' What an ItemPath argument names: a path, a file id or a revision id.
    ''' </summary>
    Public Enum ItemPath_is
        Path
        ID
        RevisionID
    End Enum
End Class
