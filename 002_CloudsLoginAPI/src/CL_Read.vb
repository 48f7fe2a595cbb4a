' Counts all rows of the login table over a connection the caller supplies.
Imports Newtonsoft.Json
Imports SQLiteEasy

Partial Public Class CL
    Class Read
        Public Shared Async Function GetTableTotalCount(db As SQLiteAsyncConnection) As Task(Of Integer)
            Dim i As Integer = Await db.Table(Of Enums.CloudsLoginTB).CountAsync()
            Return i
        End Function
    End Class
End Class
