Imports CalneLinNotifications
Imports SQLiteEasy

Partial Public Class InsertToHistory

    ''' <summary>
    ''' Inserts one row into the history table of SMFdb.db3 (made with its table when missing); the
    ''' main window's history lists the ShortUrl rows. False, with a message, when the insert fails.
    ''' </summary>
    Public Shared Async Function InsertToHistoryDB(Type As TheHistory.Output_Type, _Input As String, _Output As String, _Size As String) As Task(Of Boolean)
        Try
            Dim InsertH As New TheHistory

            With InsertH
                .OutputType = Type
                .InsertedDate = Date.Now
                .Input = _Input
                .Output = _Output
                .Size = _Size
            End With

            Dim conn = New SQLiteAsyncConnection(TheHistory.DatabasePath(), True)
            Await conn.InsertAsync(InsertH)
            Await conn.CloseAsync()
            Return True
        Catch exsql As SQLiteException
            MsgBox(exsql.Message)
            Return False
        End Try
    End Function


End Class
