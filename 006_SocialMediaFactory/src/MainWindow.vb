Imports System.IO

''' <summary>
''' The main window's code half: the tab history is loaded when the window opens and saved when it
''' closes, in a file under the program's Settings folder.
''' </summary>
Partial Public Class MainWindow

    Private _StartDate As DateTime
    Private _EndDate As DateTime
    Private _selectedfolder As String
    Private Settings_SelectedFolder As String
    Private ReadOnly _MainNotifier As String = "Copied to the clipboard"

    Private ReadOnly Facebook_AccountPage_TL As New FacebookAccountPage
    Private ReadOnly Twitter_AccountProfile_TL As New TwitterAccountProfile
    Private ReadOnly Instagram_AccountProfile_TL As New InstagramAccountProfile
    Private ReadOnly FriendFollowingList1_UserAccountProfileName As New AccountProfileName
    Private ReadOnly FriendFollowerList1_UserAccountProfileName As New AccountProfileName
    Private ReadOnly GoogleDrive_BrowserForm As New FolderBrowser
    Private ReadOnly CloudsFilesList1 As New FolderBrowser
    Private ReadOnly Tab_FavoriteLinks_Form As New FavoriteLinks
    Private ReadOnly SupportedTab_Design As New SupportedTab

    ''' <summary>The tab history file, beside the other settings.</summary>
    Public Shared ReadOnly Property TabHistoryPath As String
        Get
            Return Path.Combine(Application.StartupPath, "Settings", "TabHistory.txt")
        End Get
    End Property

    ''' <summary>The settings screen, opened on its shortener page.</summary>
    Private ReadOnly Property _SettingsDesign As _Opations
        Get
            Return My.Forms._Opations
        End Get
    End Property

    Private WriteOnly Property SetPath As String
        Set(value As String)
            GoogleDrive_BrowserForm.CurrentPath = value
        End Set
    End Property

    Private Async Sub MainWindow_Load(sender As Object, e As EventArgs) Handles Me.Load
        TheHistory.DatabasePath()
        If File.Exists(TabHistoryPath) Then
            Using reader As New StreamReader(TabHistoryPath)
                Form_Load_LoadHistory(reader)
            End Using
        End If
        ' The cloud exports and imports read the latest stored logins from LLGN.
        ReadOnlySettings.LLGN = Await ReadOnlySettings.CLoginAPI.CheckForLastLogins()
    End Sub

    Private Sub MainWindow_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Using writer As New StreamWriter(TabHistoryPath)
            Form_Load_SaveHistory(writer)
        End Using
    End Sub

    Private Sub ImageUploaderMenu_Click(sender As Object, e As EventArgs) Handles ImageUploaderMenu.Click
        Call New _ImageUploader().Show()
    End Sub

    Private Sub FileUploaderMenu_Click(sender As Object, e As EventArgs) Handles FileUploaderMenu.Click
        Call New _FileUploader().Show()
    End Sub

    Private Sub HTMLUploaderMenu_Click(sender As Object, e As EventArgs) Handles HTMLUploaderMenu.Click
        Using screen As New _HTMLUploader()
            screen.ShowDialog()
        End Using
    End Sub

    Private Sub CloudsLoginsMenu_Click(sender As Object, e As EventArgs) Handles CloudsLoginsMenu.Click
        Call New _CloudsLogins().Show()
    End Sub

    Private Sub EditBritetroMenu_Click(sender As Object, e As EventArgs) Handles EditBritetroMenu.Click
        Using screen As New _EditBritetro()
            screen.ShowDialog()
        End Using
    End Sub

    Private Sub PhotoEditorMenu_Click(sender As Object, e As EventArgs) Handles PhotoEditorMenu.Click
        Call New _PhotoEditor().Show()
    End Sub

    Private Sub ZipRarExplorerMenu_Click(sender As Object, e As EventArgs) Handles ZipRarExplorerMenu.Click
        Call New _ZipRarExplorer().Show()
    End Sub

    Private Sub ShareMenu_Click(sender As Object, e As EventArgs) Handles ShareMenu.Click
        Call New _Share().Show()
    End Sub

    Private Sub InsertWordMenu_Click(sender As Object, e As EventArgs) Handles InsertWordMenu.Click
        Call New _InsertWord().Show()
    End Sub

    Private Sub Html2PDFMenu_Click(sender As Object, e As EventArgs) Handles Html2PDFMenu.Click
        Using screen As New _html2PDF()
            screen.ShowDialog()
        End Using
    End Sub

    Private Sub Html2pdfConverterMenu_Click(sender As Object, e As EventArgs) Handles Html2pdfConverterMenu.Click
        Using screen As New html2pdf()
            screen.ShowDialog()
        End Using
    End Sub

    Private Sub SmallFunkMenu_Click(sender As Object, e As EventArgs) Handles SmallFunkMenu.Click
        Using screen As New SmallFunk()
            screen.ShowDialog()
        End Using
    End Sub

    Private Sub PublishMenu_Click(sender As Object, e As EventArgs) Handles PublishMenu.Click
        Using screen As New _Publish()
            screen.ShowDialog()
        End Using
    End Sub

    Private Sub OpationsMenu_Click(sender As Object, e As EventArgs) Handles OpationsMenu.Click
        Using screen As New _Opations()
            screen.ShowDialog()
        End Using
    End Sub

    Private Sub ShortenerLinksOption_CheckedChanged(sender As Object, e As EventArgs)
        If DirectCast(sender, CheckBox).Checked Then _UserSelectedLinksCheckBox = DirectCast(sender, CheckBox)
    End Sub

    Private Function CreateRowData(input As String, output As String, services As String, insertedDate As Date, image As Object, tag As Object) As Object()
        Return {input, output, services, insertedDate}
    End Function

    Private Sub ColumnSort(sender As Object, e As DataGridViewCellMouseEventArgs)
        ShortenerLinks_DGV.Sort(ShortenerLinks_DGV.Columns(e.ColumnIndex), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Class FacebookAccountPage
        Public Property _TimeLImeURL As String
    End Class

    Private Class TwitterAccountProfile
        Public Property CurrentProfileUrl As String
    End Class

    Private Class InstagramAccountProfile
        Public Property CurrentProfileName As String
    End Class

    Private Class AccountProfileName
        Public Property TagName As String
    End Class

    Private Class FolderBrowser
        Public Property CurrentPath As String
    End Class

    Private Class FavoriteLinks
        Public ReadOnly Property ExternalLinks_FoldersList As New FolderBrowser
    End Class

    Private Class SupportedTab
        Public Property Timer_yheman_helper As Integer
    End Class

End Class

''' <summary>The shortened-links grid: one row for each history entry.</summary>
Public Class ShortenerLinksGrid
    Inherits DataGridView

    Public Sub AddRow(rowData As Object())
        Rows.Add(rowData)
    End Sub

End Class

''' <summary>A line of text that shows a notification for three seconds.</summary>
Public Class FormMessage
    Inherits Label

    Private WithEvents HideTimer As New Timer With {.Interval = 3000}

    Public Sub ShowNotification(message As String)
        Text = message
        Visible = True
        HideTimer.Start()
    End Sub

    Private Sub HideTimer_Tick(sender As Object, e As EventArgs) Handles HideTimer.Tick
        HideTimer.Stop()
        Visible = False
    End Sub

End Class
