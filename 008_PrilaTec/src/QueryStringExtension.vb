Imports System.Runtime.CompilerServices

Friend Module QueryStringExtension

    ''' <summary>
    ''' par.AsQueryString: the query string of a Dictionary of parameters (DrAutilities.AsQueryString).
    ''' </summary>
    <Extension>
    Friend Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        Return DrAutilities.AsQueryString(parameters)
    End Function

End Module
