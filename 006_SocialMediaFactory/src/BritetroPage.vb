Public Class BritetroPage


    Public Property PageUrl As String
    Public Property EditingPassword As String

    ''' <summary>
    ''' List controls display each page by its address through this.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return PageUrl
    End Function

    ''' <summary>
    ''' Adds to TheList one BritetroPage for each of the service's pages in the history (TheHistory's
    ''' Webpage rows whose InsertedDate lies from From_OldDate to To_NewDate): its link, and the
    ''' editing password kept as the row's input.
    ''' </summary>
    Public Async Function Selecthtputs_DB(ByVal TheList As ListBox, ByVal From_OldDate As Date, ByVal To_NewDate As Date) As Task

        Dim MyConnection As New SQLiteAsyncConnection(TheHistory.DatabasePath(), True)

        Dim getResult = Await MyConnection.QueryAsync(Of TheHistory)("SELECT * FROM TheHistory WHERE OutputType = ? AND InsertedDate BETWEEN ? AND ?",
                                                                      TheHistory.Output_Type.Webpage, From_OldDate, To_NewDate)
        For Each item In getResult
            If item.Output.StartsWith("https://britetro.com") Then
                TheList.Items.Add(New BritetroPage With {.PageUrl = item.Output, .EditingPassword = item.Input})
            End If
        Next

        Await MyConnection.CloseAsync()

    End Function

End Class
