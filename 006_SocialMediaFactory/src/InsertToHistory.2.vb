Imports CalneLinNotifications
Imports SQLiteEasy

Partial Public Class InsertToHistory
    ' This will insert to the history table in SM db
    Public Shared Async Function saveToHistory(type_ As String, input_ As String, output_ As String, size_ As String) As Task(Of Boolean)
        Try
            Dim InsertH As New TheHistory

            With InsertH
                .OutputType = type_
                ' Stored as text in a year-first, 24-hour format so rows sort by time as plain
                ' strings.
                .InsertedDate = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
                .Input = input_
                .Output = output_
                .Size = size_
            End With

            Dim conn = New SQLiteAsyncConnection(Application.StartupPath & "\Settings\SMFdb.db3", True, Nothing)
            Await conn.InsertAsync(InsertH)
            Return True
        Catch exsql As SQLiteException
            MsgBox(exsql.Message)
            Return False
        End Try
    End Function


End Class
