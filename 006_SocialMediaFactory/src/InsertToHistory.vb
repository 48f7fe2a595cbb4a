Partial Public Class InsertToHistory

    ''' <summary>
    ''' Always returns True, whatever arguments are passed.
    ''' </summary>
    Public Shared Async Function InsertToHistoryDB(Type As TheHistory.Output_Type, _Input As String, _Output As String, _Size As String) As Task(Of Boolean)

        Dim id As Integer = -1
        Return True

    End Function


End Class
