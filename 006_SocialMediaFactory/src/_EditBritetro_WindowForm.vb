' Fills LB_BritetroPages with history rows of the Webpage type inserted between the two dates
' whose Output starts with the britetro address. Each row becomes a BritetroPage with Output as
' its page address and Input as its editing password. The list is cleared first, so each call
' shows only the given range.
Imports System.Net.Http
Imports System.Web
Imports ISisTreeListView

Partial Public Class _EditBritetro
    Inherits System.Windows.Forms.Form

    Private Async Function DisplayBritetroPages(ByVal StartDate As DateTime, ByVal EndDate As DateTime) As Task

        LB_BritetroPages.Items.Clear()

        Dim MyConnection As New SQLiteEasy.SQLiteConnection(TheHistory.DatabasePath(), True)

        Dim getResult = MyConnection.Query(Of TheHistory)("SELECT * FROM TheHistory WHERE OutputType = ? AND InsertedDate BETWEEN ? AND ?",
                                                           TheHistory.Output_Type.Webpage, StartDate, EndDate)
        For Each item In getResult
            ' StartsWith is case-sensitive, and Output must not be Nothing here, since rows are
            ' not filtered for empty values as the shortened-links grid does.
            If item.Output.StartsWith("https://britetro.com") Then
                LB_BritetroPages.Items.Add(New BritetroPage With {.PageUrl = item.Output, .EditingPassword = item.Input})
            End If
        Next

    End Function

End Class
