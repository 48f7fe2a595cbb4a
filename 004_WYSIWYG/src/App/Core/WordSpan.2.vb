Namespace App.Core
Partial Friend Structure WordSpan
    ''' <summary>
    ''' True when value is one of items.
    ''' </summary>
    Private Shared Function smethod_1(ByVal value As String, ByVal items As String()) As Boolean
        Return Array.IndexOf(items, value) <> -1
    End Function
End Structure
End Namespace
