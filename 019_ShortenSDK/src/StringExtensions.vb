Imports System.Runtime.CompilerServices

Friend Module StringExtensions

    ''' <summary>The string itself, or String.Empty when it is Nothing or empty.</summary>
    <Extension>
    Public Function IfNullOrEmptyThanDefault(ByVal value As String) As String
        Return If(String.IsNullOrEmpty(value), String.Empty, value)
    End Function

End Module
