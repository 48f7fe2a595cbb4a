' Loads pages from a history database into a list box for a date range the user picks with radio
' buttons, and hands the chosen page back to the caller. The filter button turns the selected
' option into a start and end date and passes them to Get_AllBritetroFromHistoryDB. That method
' has a new BritetroPage fill the list. When an item is selected, right-clicking shows a context
' menu, and its Edit entry stores the item in ThePage and closes the form with OK.
Imports System.Net.Mail

Imports RenneLin
Imports RenneLin.Classes
Imports RenneLin.FB
Imports RenneLin.TW
Imports RenneLin.Progress
Imports RenneLin.TextBox
Imports RenneLin.RichTextBox
Imports RenneLin.Pictures
Imports RenneLin.Panel
Imports RenneLin.Paths
Imports RenneLin.Shapes
Imports RenneLin.Shapes.Ellipse
Imports RenneLin.Shapes.Path
Imports RenneLin.Calendar
Imports RenneLin.Extensions

Public Class _EditBritetro

    ''' <summary>
    ''' Holds the page picked through Edit, so the caller should read it only after the form returns
    ''' OK.
    ''' </summary>
    Property ThePage As BritetroPage

    ''' <summary>The history reader of the last filter; set when a filter first runs.</summary>
    Private CBdirectory As BritetroPage

    Private Async Sub B_filter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_filter.Click

        Dim startD As Date = Nothing
        Dim endD As Date = Nothing

        If RB_Yesterday.Checked Then
            startD = Date.Today.AddDays(-1.0)
            endD = Date.Today
        ElseIf RB_LastWeek.Checked Then
            ' Sunday (0) becomes 7. On a Wednesday, dw is 3, so the range runs from the previous
            ' Sunday to the coming Sunday. On a Sunday it runs from the Sunday before up to today.
            Dim dw = CInt(Date.Now.DayOfWeek)
            If dw = 0 Then dw = 7
            startD = Date.Today.AddDays(-dw)
            endD = Date.Today.AddDays(7 - dw)
        ElseIf RB_LastMonth.Checked Then
            ' Spans the whole previous month and the current one. On March 15 this gives Feb 1 to
            ' Mar 31.
            startD = New Date(Date.Today.AddMonths(-1).Year, Date.Today.AddMonths(-1).Month, 1)
            endD = New Date(Date.Now.Year, Date.Now.Month, Date.DaysInMonth(Date.Now.Year, Date.Now.Month))
        ElseIf RB_LastSixMonths.Checked Then
            ' Covers six calendar months including the current one. In March this gives Oct 1 to
            ' Mar 31.
            startD = New Date(Date.Today.AddMonths(-5).Year, Date.Today.AddMonths(-5).Month, 1)
            endD = New Date(Date.Now.Year, Date.Now.Month, Date.DaysInMonth(Date.Now.Year, Date.Now.Month))
        ElseIf RB_Specified.Checked Then
            startD = T_Old.Value
            endD = T_New.Value
        Else
            ' With no option chosen, the range runs from 2001-01-01 to the end of the current
            ' month.
            startD = New Date(2001, 1, 1)
            endD = New Date(Date.Now.Year, Date.Now.Month, Date.DaysInMonth(Date.Now.Year, Date.Now.Month))
        End If

        Await Get_AllBritetroFromHistoryDB(startD, endD)

    End Sub

    Public Async Function Get_AllBritetroFromHistoryDB(ByVal From_OldDate As Date, ByVal To_NewDate As Date) As Task

        ' Old results are cleared only when a filter has already run; the first run adds to
        ' whatever the list holds.
        If Not (CBdirectory Is Nothing) Then
            LB_BritetroPages.Items.Clear()
        End If

        CBdirectory = New BritetroPage

        Await CBdirectory.Selecthtputs_DB(LB_BritetroPages, From_OldDate, To_NewDate)

    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub LB_BritetroPages_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LB_BritetroPages.MouseDown

        ' The menu opens only when the list has a selected item for Edit to act on.
        If LB_BritetroPages.Items.Count <= 0 Then Return

        If LB_BritetroPages.SelectedItems.Count <= 0 Then Return

        If e.Button = Windows.Forms.MouseButtons.Right Then

            LB_BritetroPages.ContextMenuStrip = ColoredContextMenuStrip1

            ColoredContextMenuStrip1.Show()

        End If

    End Sub

    Private Sub EditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditToolStripMenuItem.Click

        ' Throws unless the list items are BritetroPage objects.
        Dim britetroP As BritetroPage = DirectCast(LB_BritetroPages.SelectedItem, BritetroPage)

        ThePage = britetroP

        ' When the form is shown modally, setting DialogResult closes it.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
End Class
