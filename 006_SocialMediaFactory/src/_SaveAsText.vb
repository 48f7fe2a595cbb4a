Imports System.Drawing.Imaging
Imports CalneLin_Web_Toolkit.CalneLinTheme
Imports CalneLin_Web_Toolkit.CalneLinNotifications
Imports System.Runtime.CompilerServices

Partial Public Class _SaveAsText

    ''' <summary>
    ''' The text the caller hands over; it is shown and uploaded as it is.
    ''' </summary>
    Public Property TheStringToBEuploaded As String

    Private Sub _SaveAsText_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One entry per TextBinServersEnum member, in the enum's order, so SelectedIndex is the
        ' stored setting.
        CB_TextServers.Items.AddRange([Enum].GetNames(GetType(Enums.TextBinServersEnum)))
        CB_TextServers.SelectedIndex = ReadOnlySettings.RO_Seting.TextbinServers
        T_Text.Text = TheStringToBEuploaded
        AddHandler CB_TextServers.SelectedIndexChanged, Sub() SaveTextServerSetting()
    End Sub

    Private Async Sub SaveTextServerSetting()
        ' Saves the index, not the name; list order must stay fixed.
        Await FuncCore.SaveSetting(Enums.SettingsEnum.TextbinServers, CB_TextServers.SelectedIndex)
    End Sub

    Private Async Sub B_Upload_Click(sender As Object, e As EventArgs) Handles B_Upload.Click
        T_Link.Text = Await UploadText()
    End Sub

    ''' <summary>
    ''' Uploads TheStringToBEuploaded to the chosen paste bin and answers the paste's link; Nothing
    ''' when the upload failed, with the reason in StatusLabel. Pasteee (018) is the paste bin
    ''' this program has a client for.
    ''' </summary>
    Friend Async Function UploadText() As Task(Of String)
        Status(StatusLabel)
        If String.IsNullOrEmpty(TheStringToBEuploaded) Then
            StatusLabel.Text = "Nothing to upload."
            Return Nothing
        End If
        If CB_TextServers.SelectedIndex <> Enums.TextBinServersEnum.Pasteee Then
            StatusLabel.Text = String.Format("No client for {0}: choose Pasteee.", CB_TextServers.Text)
            Return Nothing
        End If
        If String.IsNullOrEmpty(ReadOnlySettings.RO_Seting.PasteeeToken) Then
            StatusLabel.Text = "Set the Pasteee token in the options first."
            Return Nothing
        End If
        StatusLabel.Text = "Uploading..."
        B_Upload.Enabled = False
        Try
            Dim client As New PasteeeSDK.PClient(ReadOnlySettings.RO_Seting.PasteeeToken)
            Dim paste = Await client.SubmitNewPaste(TheStringToBEuploaded, PasteeeSDK.PClient.SentType.[string], Nothing)
            If paste Is Nothing OrElse String.IsNullOrEmpty(paste.link) Then
                StatusLabel.Text = "Upload failed."
                Return Nothing
            End If
            StatusLabel.Text = "Uploaded."
            Return paste.link
        Catch ex As Exception
            StatusLabel.Text = ex.Message
            Return Nothing
        Finally
            B_Upload.Enabled = True
        End Try
    End Function

End Class
