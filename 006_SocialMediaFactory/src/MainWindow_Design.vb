' Serves the shortened-links tab and the saving of tab state. The date-range buttons store a range
' and refill the grid from the SQLite history table with ShortUrl rows inserted within it. The
' copy command puts the original links of the selected rows on the clipboard. The save and load
' pair writes and reads twelve values, one per line, in one fixed order.
Imports System.IO
Imports SQLiteEasy

Partial Public Class MainWindow

#Region "ShortenUrls Link"

    ''' <summary>
    ''' Shows the settings form modally at the screen's top-left corner with its seventh tab (index
    ''' 6) selected.
    ''' </summary>
    Private Sub ShortenerLink_Settings_Click(sender As Object, e As EventArgs)

        _SettingsDesign.StartPosition = FormStartPosition.Manual
        _SettingsDesign.Location = New Point(0, 0)
        _SettingsDesign.ImageTabControl1.SelectTab(6)
        _SettingsDesign.ShowDialog()

    End Sub

    ''' <summary>
    ''' Copies the OldLink cell of every selected row, one per line, and shows a notification; the
    ''' loading panel is visible only while the text is built.
    ''' </summary>
    Private Sub ShortenerLinks_CopySelectedLink_Click(sender As Object, e As EventArgs)

        Dim SelectedRows As IEnumerable(Of DataGridViewRow) = ShortenerLinks_DGV.SelectedRows.Cast(Of DataGridViewRow)
        ' Returns before the panel is shown, so with no selection nothing changes and the
        ' clipboard is not touched.
        If SelectedRows.Count = 0 Then Return

        LoadingPanel_SLink.Visible = True

        Dim AllChangedText As New Text.StringBuilder

        For Each row As DataGridViewRow In SelectedRows
            Dim OldText As String = CStr(row.Cells(ShortenerLinks_DGV_OldLink.Name).Value)
            AllChangedText.AppendLine(OldText)
        Next

        ' With at least one row the text holds at least a line break, even when every cell is
        ' empty.
        Clipboard.SetText(AllChangedText.ToString)
        ShortenerLinks_FormMessage1.ShowNotification(_MainNotifier)

        LoadingPanel_SLink.Visible = False
    End Sub

    ''' <summary>
    ''' Each button gives a range that ends at 23:59:59 today: today alone, the last 7 days (today
    ''' minus 6), or the last 30 days (today minus 29). Any other sender leaves both dates at the
    ''' default DateTime.
    ''' </summary>
    Private Sub RefreshShortenUrlsHistory(ByVal Sender As Object, ByVal e As EventArgs)

        Dim btn As Win8Buttons.Win8Button = CType(Sender, Win8Buttons.Win8Button)

        Dim StartDate As New DateTime
        Dim EndDate As New DateTime

        If btn Is Tab_ShortenLink_Last7Days_Btn Then
            StartDate = Date.Today.AddDays(-6)
            EndDate = Date.Today.AddDays(1).AddSeconds(-1)
        ElseIf btn Is Tab_ShortenLinkToday_Btn Then
            StartDate = Date.Today
            EndDate = Date.Today.AddDays(1).AddSeconds(-1)
        ElseIf btn Is Tab_ShortenLink_Last30Days_Btn Then
            StartDate = Date.Today.AddDays(-29)
            EndDate = Date.Today.AddDays(1).AddSeconds(-1)
        End If

        ' Stores the range in _StartDate and _EndDate before the grid is refilled for it.
        SetTimer(StartDate, EndDate)

        DisplayShortenLinksHistory(StartDate, EndDate)
    End Sub

    Private Sub SetTimer(start As DateTime, [end] As DateTime)
        _StartDate = start
        _EndDate = [end]
    End Sub

    ''' <summary>
    ''' Clears and refills the grid between BeginInit and EndInit; EndInit runs after the Try,
    ''' whether the query succeeded or threw.
    ''' </summary>
    Private Async Sub DisplayShortenLinksHistory(ByVal StartDate As DateTime, ByVal EndDate As DateTime)

        DirectCast(ShortenerLinks_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        ShortenerLinks_DGV.Rows.Clear()
        Try
            Using MyConnection As New SQLiteEasy.SQLiteConnection(TheHistory.DatabasePath(), True)

                ' The placeholders take the output type, start and end in that order; BETWEEN
                ' includes both ends, which is why the end is one second before midnight.
                Dim getResult = MyConnection.Query(Of TheHistory)("SELECT * FROM TheHistory WHERE OutputType = ? AND InsertedDate BETWEEN ? AND ?",
                    TheHistory.Output_Type.ShortUrl, StartDate, EndDate)

                For Each itm In getResult
                    ' Rows with an empty Input or Output are left out of the grid.
                    If String.IsNullOrEmpty(itm.Input) OrElse String.IsNullOrEmpty(itm.Output) Then Continue For
                    ShortenerLinks_DGV.AddRow(CreateRowData(itm.Input, itm.Output, itm.ShortenServices, itm.InsertedDate, Nothing, Nothing))
                Next

                AddHandler ShortenerLinks_DGV.ColumnHeaderMouseClick, AddressOf ColumnSort

            End Using
        Catch ex As Exception
        End Try
        DirectCast(ShortenerLinks_DGV, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

#Region "Save/Load Tab History"

    ''' <summary>
    ''' Writes twelve lines; Form_Load_LoadHistory reads them back by position, so both must change
    ''' together and in the same order.
    ''' </summary>
    Public Sub Form_Load_SaveHistory(ByVal Stream As StreamWriter)
        Stream.WriteLine(_UserSelectedLinksCheckBox.Name)
        Stream.WriteLine(_selectedfolder)
        Stream.WriteLine(Facebook_AccountPage_TL._TimeLImeURL)
        Stream.WriteLine(Twitter_AccountProfile_TL.CurrentProfileUrl)
        Stream.WriteLine(FriendFollowingList1_UserAccountProfileName.TagName)
        Stream.WriteLine(FriendFollowerList1_UserAccountProfileName.TagName)
        Stream.WriteLine(Instagram_AccountProfile_TL.CurrentProfileName)
        Stream.WriteLine(GoogleDrive_BrowserForm.CurrentPath)
        Stream.WriteLine(CloudsFilesList1.CurrentPath)
        Stream.WriteLine(Tab_FavoriteLinks_Form.ExternalLinks_FoldersList.CurrentPath)
        Stream.WriteLine(Settings_SelectedFolder)
        Stream.WriteLine(SupportedTab_Design.Timer_yheman_helper)

    End Sub

    Private WithEvents _UserSelectedLinksCheckBox As CheckBox

    ''' <summary>
    ''' Reads the lines in the order Form_Load_SaveHistory writes them; ReadLine gives Nothing once
    ''' the stream ends.
    ''' </summary>
    Public Async Sub Form_Load_LoadHistory(ByVal Stream As StreamReader)

        ' The first line is a control name searched for recursively in ShortenerLinksOptionPanel;
        ' no match makes (0) throw, and a control that is not a CheckBox makes CType throw.
        _UserSelectedLinksCheckBox = CType(ShortenerLinksOptionPanel.Controls.Find(Stream.ReadLine, True)(0), CheckBox)

        _selectedfolder = Stream.ReadLine()
        Facebook_AccountPage_TL._TimeLImeURL = Stream.ReadLine
        Twitter_AccountProfile_TL.CurrentProfileUrl = Stream.ReadLine()
        FriendFollowingList1_UserAccountProfileName.TagName = Stream.ReadLine()
        FriendFollowerList1_UserAccountProfileName.TagName = Stream.ReadLine()
        Instagram_AccountProfile_TL.CurrentProfileName = Stream.ReadLine()
        ' The eighth line, written from GoogleDrive_BrowserForm.CurrentPath, is given back through
        ' SetPath.
        SetPath = Stream.ReadLine
        CloudsFilesList1.CurrentPath = Stream.ReadLine
        Tab_FavoriteLinks_Form.ExternalLinks_FoldersList.CurrentPath = Stream.ReadLine()
        Settings_SelectedFolder = Stream.ReadLine()
        ' The last line must be an integer, and text that is not a number makes CInt throw.
        SupportedTab_Design.Timer_yheman_helper = CInt(Stream.ReadLine())

    End Sub

#End Region

End Class
