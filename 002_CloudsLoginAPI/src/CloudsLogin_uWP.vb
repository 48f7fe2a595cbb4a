' Counts every stored login row, across all clouds and notes, over a connection the caller opens
' and passes in.
Imports Newtonsoft.Json
Imports SQLiteEasy

Partial Public Class CL
    Public Class uWP

        Public Class SQLDatabase
            Public Shared Async Function GetTableTotalCount(db As SQLiteAsyncConnection) As Task(Of Integer)
                Dim i As Integer = Await db.Table(Of Enums.CloudsLoginTB).CountAsync()
                Return i
            End Function
        End Class
    End Class
End Class
