' Drives an HTML page editor form: toolbar and menu handlers feed the output of small dialogs into
' PrireLorHtmlEditor1, open and save local pages, and hand the editor's DocumentHTML to export,
' upload and image dialogs. TSL_PagePath doubles as the page's save state: the new-page handler
' sets it to the literal "unsaved", open and save handlers overwrite it with a path, and the image
' export refuses to run while it still reads "unsaved". The cloud import handler shows a picker
' dialog, then checks in turn each provider instance the picker exposes. For each one that is set,
' it downloads the chosen file to a local path, stores the outcome in Similar_sitesResult, and
' reports progress through StatusLabel and SegmentProgressBar1.
Imports PrireLorFolderBrowserAddressBar
Imports RenneLin
Imports CalneLinNotifications.Notification

Partial Public Class _HTMLUploader
    ''' <summary>
    ''' Whether the last download from a cloud saved its file.
    ''' </summary>
    Private Similar_sitesResult As Boolean
    ''' <summary>
    ''' Copies the startup form's icon and makes both the title panel and the title label drag
    ''' handles for moving the window. Double-click maximise is turned off on both handles.
    ''' </summary>
    Private Sub _HTMLUploader_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = StartupForm.Icon

        Dim _DragControl As New DragControl With {.TargetControl = P_TITLE, .MaximiseOnDoubleClick = False}
        Dim _DragControl1 As New DragControl With {.TargetControl = L_apptitle, .MaximiseOnDoubleClick = False}

    End Sub

    Private Sub B_Minimize_Click(sender As Object, e As EventArgs) Handles B_Minimize.Click
        ' The startup form is minimized together with this one, so both windows leave the screen
        ' at once.
        Me.WindowState = FormWindowState.Minimized
        StartupForm.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Keeps the editor's document title in step with the toolbar text box on every change. Any
    ''' handler that sets TST_PageTitel.Text from DocumentTitle therefore also writes that same
    ''' value back into the editor.
    ''' </summary>
    Private Sub TST_PageTitel_TextChanged(sender As Object, e As EventArgs) Handles TST_PageTitel.TextChanged
        PrireLorHtmlEditor1.DocumentTitle = TST_PageTitel.Text
    End Sub

    ''' <summary>
    ''' Each insert handler follows the same pattern. It shows a modal dialog and, only on OK,
    ''' passes the HTML string the dialog exposes through _Link to InsertHtml. Cancel leaves the
    ''' document unchanged.
    ''' </summary>
    Private Sub TSB_Hyperlink_Click(sender As Object, e As EventArgs) Handles TSB_Hyperlink.Click

        Dim _InsertLink As New _InsertLink

        If _InsertLink.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrireLorHtmlEditor1.InsertHtml(_InsertLink._Link)
        End If

    End Sub

    Private Sub TSB_Image_Click(sender As Object, e As EventArgs) Handles TSB_Image.Click
        Dim _InsertImage As New _InsertImage

        If _InsertImage.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrireLorHtmlEditor1.InsertHtml(_InsertImage._Link)
        End If
    End Sub

    Private Sub TSB_YouTubeVideo_Click(sender As Object, e As EventArgs) Handles TSB_YouTubeVideo.Click
        Dim _InsertVideo As New _InsertVideo

        If _InsertVideo.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrireLorHtmlEditor1.InsertHtml(_InsertVideo._Link)
        End If
    End Sub

    ''' <summary>
    ''' Runs the editor's own New toolbar command instead of clearing the content directly. It then
    ''' resets the path label to the "unsaved" marker that TSB_html2img_Click checks, and empties
    ''' the title box, which through the TextChanged handler also clears DocumentTitle.
    ''' </summary>
    Private Sub TSB_NewPage_Click(sender As Object, e As EventArgs) Handles TSB_NewPage.Click, NewHtmlPageToolStripMenuItem.Click
        Dim toolbarButtonEventArgs As New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.[New])
        Me.PrireLorHtmlEditor1.InvokeToolbarButtonClick(toolbarButtonEventArgs)
        TSL_PagePath.Text = "unsaved"
        TST_PageTitel.Text = String.Empty
    End Sub


    ''' <summary>
    ''' Lets the user pick an .html or .htm file, starting in My Documents. Nothing is loaded when
    ''' the helper returns Nothing or its Text is empty.
    ''' </summary>
    Private Async Sub TSB_OpenPage_Click(sender As Object, e As EventArgs) Handles TSB_OpenPage.Click, OpenLocalHtmlPageToolStripMenuItem.Click

        Dim OpenFileDialog1 As New IO.DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
        Dim OpenFileDialog2 As Core.FolderBrowserEx
        OpenFileDialog2 = ISisFunctions.DLG_Tools.ShowOpenFileDialog(OpenFileDialog1.FullName, False, False, False, "HTML Files|*.html;*.htm;", False,, "Select html page to open.")
        If OpenFileDialog2 IsNot Nothing Then
            If Not OpenFileDialog2.Text = String.Empty Then
                ' dodo already refreshes both labels when OpenFile succeeds. The two lines after
                ' it rewrite them unconditionally, so the path label shows the picked path even
                ' when dodo's load returned False.
                Await dodo(OpenFileDialog2.Text)
                TST_PageTitel.Text = PrireLorHtmlEditor1.DocumentTitle
                TSL_PagePath.Text = OpenFileDialog2.Text

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the file as UTF-8 in the editor and shows its path and title. The Boolean returned by
    ''' OpenFile is not passed back to the caller.
    ''' </summary>
    Public Async Function dodo(FileName As String) As Task

        ' OpenFile is awaited, and its Boolean decides whether the labels are refreshed. On False
        ' they keep their previous values.
        If Await PrireLorHtmlEditor1.OpenFile(FileName, System.Text.Encoding.UTF8) = True Then
            TSL_PagePath.Text = PrireLorHtmlEditor1.DocumentUrl
            TST_PageTitel.Text = PrireLorHtmlEditor1.DocumentTitle
        End If

    End Function

    Private Async Sub TSB_SavePage_Click(sender As Object, e As EventArgs) Handles TSB_SavePage.Click, SaveToolStripMenuItem.Click

        ' Whatever Save produces becomes the shown page path. The status text is set after the
        ' await, whatever Save returned.
        TSL_PagePath.Text = Await PrireLorHtmlEditor1.Save
        StatusLabel.Text = "File Saved."
    End Sub

    ''' <summary>
    ''' Configures a save dialog for HTML files with ".html" as the default extension. Only on OK is
    ''' the editor written to the chosen name and that name shown as the page path. This also lifts
    ''' the "unsaved" state that blocks image export.
    ''' </summary>
    Private Sub TSB_SaveAsPage_Click(sender As Object, e As EventArgs) Handles TSB_SaveAsPage.Click, SaveAsToolStripMenuItem.Click

        Dim saveFileDlg As New PrireLor.FileFolderDialogs.VistaSaveFileDialog()
        saveFileDlg.AddExtension = True
        saveFileDlg.DefaultExt = ".html"
        saveFileDlg.Filter = "HTML Files|*.html;*.htm;"
        saveFileDlg.SupportMultiDottedExtensions = False
        saveFileDlg.Title = "Save html file"
        saveFileDlg.ValidateNames = True
        If saveFileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not saveFileDlg Is String.Empty Then
                PrireLorHtmlEditor1.SaveAs(saveFileDlg.FileName)
                TSL_PagePath.Text = saveFileDlg.FileName
            End If
        End If

    End Sub

    Private Sub TSB_ImportFromUrl_Click(sender As Object, e As EventArgs) Handles TSB_ImportFromUrl.Click, OpenHtmlUrlToolStripMenuItem.Click
        ' The indicator starts before the URL dialog opens and stops after it closes, so it also
        ' runs while the dialog waits for input.
        ProgressIndicator1.Start()
        Dim UrlInsert As New _AddUrls
        ' Reuses the multi-line URL dialog, relabelled for a single address. Refresh repaints the
        ' group box so the new caption is drawn before the dialog is shown.
        UrlInsert.T_UrlsLines.WaterMarkText = "e.g. (http://SomeDomain.com/MyWebPage.html)"
        UrlInsert.GroupBoxWithTitle1.Text = "Single Url"
        UrlInsert.GroupBoxWithTitle1.Refresh()
        If UrlInsert.ShowDialog = DialogResult.OK Then
            If Not String.IsNullOrEmpty(UrlInsert.T_UrlsLines.Text) Then
                UrlInsert.T_UrlsLines.Lines.ToList.ForEach(Sub(lne) PrireLorHtmlEditor1.OpenFile(lne.Replace("https:", "http:"), System.Text.Encoding.UTF8))
                TST_PageTitel.Text = PrireLorHtmlEditor1.DocumentTitle
            End If
        End If
        ProgressIndicator1.Stop()

    End Sub

    ''' <summary>
    ''' Hands the editor's current HTML to the webpage export dialog. The dialog result is not acted
    ''' on here; any work happens inside the dialog.
    ''' </summary>
    Private Sub TSB_CreateWebpage_Click(sender As Object, e As EventArgs) Handles TSB_CreateWebpage.Click, ExportToWebpageToolStripMenuItem.Click
        Dim _CreateWebpage As New _CreateWebpage
        _CreateWebpage._TheStrObj = PrireLorHtmlEditor1.DocumentHTML

        If _CreateWebpage.ShowDialog = Windows.Forms.DialogResult.OK Then

        End If
    End Sub

    ''' <summary>
    ''' Passes the current HTML to the text export dialog through TheStringToBEuploaded. As above,
    ''' the result is ignored by this form.
    ''' </summary>
    Private Sub TSB_SaveAsText_Click(sender As Object, e As EventArgs) Handles TSB_SaveAsText.Click, ExportToPastebinToolStripMenuItem.Click

        Dim _SaveAsText As New _SaveAsText With {.TheStringToBEuploaded = PrireLorHtmlEditor1.DocumentHTML}

        If _SaveAsText.ShowDialog = Windows.Forms.DialogResult.OK Then

        End If
    End Sub


    ''' <summary>
    ''' Builds a pop-up list with one clickable header panel per value of CloudNameEnum and shows it
    ''' under the SaveInto button. Clicking a panel opens the cloud export dialog for the cloud
    ''' stored in that panel's Tag.
    ''' </summary>
    Private Sub TSB_SaveInto_Click(sender As Object, e As EventArgs) Handles TSB_SaveInto.Click

        Dim CloudsList As New _CloudsList
        Dim CloudsList_ As ExportToCloud_Cls.CloudNameEnum
        Dim myPoper As New FreestyleContextMenuVB.PoperContainer(CloudsList)
        With myPoper
            .DropShadowEnabled = False
            .BackColor = Color.White
            .AutoClose = True
        End With
        For Each CloudsList_ In [Enum].GetValues(GetType(ExportToCloud_Cls.CloudNameEnum)).Cast(Of ExportToCloud_Cls.CloudNameEnum)()
            Dim CloudPanel As New RenneLin.Panel.ExpandCollapsePanel
            With CloudPanel
                .BackColor = Color.White
                .BackgroundGradientColor1 = Color.White
                .BackgroundGradientColor2 = Color.White
                .BorderColor = Color.FromArgb(191, 216, 252)
                .BorderWidth = 1
                ' With Expanded and Expander both off, each panel serves as a single header row,
                ' sized 140x25, rather than a collapsible section.
                .Expanded = False
                .Expander = False
                .HeaderBackColor = Color.FromArgb(248, 250, 254)
                .HeaderHasBackColor = True
                .HeaderFont = New Font("Microsoft Sans Serif", 8.25)
                .HeaderHotIcon = My.Resources.forwardbutton_16
                .HeaderIcon = ExportToCloud_Cls.GetIcon(CloudsList_, ExportToCloud_Cls.IconSizeEnum.S16)
                .HeaderText = CloudsList_.ToString
                .HeaderTextColor = Color.FromArgb(0, 97, 213)
                .RoundCornerRadius = 9
                .RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Components
                .Cursor = Cursors.Hand
                .Size = New Size(140, 25)
                ' The click handler later reads this enum value back through the sender to choose
                ' the target cloud.
                .Tag = CloudsList_
            End With

            ' The name is the document title plus ".html", for example title "News" gives
            ' "News.html". When the title is empty, a string from RandomString10Chart(6) is used
            ' instead. It is computed once per panel while the list is built, so a title changed
            ' while the pop-up is open does not reach the name.
            Dim TheFileName As String = String.Format("{0}.html", If(PrireLorHtmlEditor1.DocumentTitle = String.Empty, ISisFunctions.GenerateRandomString.RandomString10Chart(6), PrireLorHtmlEditor1.DocumentTitle))

            ' Unlike the file name, DocumentHTML is read when the panel is clicked, so the
            ' uploaded content is the editor's state at that moment.
            AddHandler CloudPanel.Click, Async Sub(m, n)
                                             Dim AddToCloudForm As New _CloudExportFilter
                                             AddToCloudForm.TheStrObj = PrireLorHtmlEditor1.DocumentHTML
                                             AddToCloudForm.TheFileName = TheFileName
                                             AddToCloudForm.CloudName = CType(m, Control).Tag
                                             AddToCloudForm.ShowDialog()

                                         End Sub
            CloudsList.FlowLayoutPanel1.Controls.Add(CloudPanel)

        Next
        myPoper.Show(TSB_SaveInto)

    End Sub

    Private Sub TSB_html2img_Click(sender As Object, e As EventArgs) Handles TSB_html2img.Click, ExportToJpgToolStripMenuItem.Click

        ' Image export needs a page that has been given a path. The "unsaved" marker set by the
        ' new-page handler stops it with a message, and the Using block disposes the dialog once
        ' it closes.
        If TSL_PagePath.Text = "unsaved" Then
            MsgBox("Save page first.", vbCritical)
        Else
            Using _HTML2Image As New _html2imag With {.TheHTMLCodePath = PrireLorHtmlEditor1.DocumentHTML}
                If _HTML2Image.ShowDialog = Windows.Forms.DialogResult.OK Then

                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Shows the cloud picker and does nothing on cancel. On OK it checks providers in a fixed
    ''' order: DropboxInstance, GettInstance, PrireLorDAVt, ZohoDocsInstance, CloudinaryInstance,
    ''' MediafireInstance, SolnenexInstance, AllwaySyncInstance, UpthereInstance. Each set instance
    ''' runs its branch in sequence, awaited one after another, so the last branch to download
    ''' leaves its result in Similar_sitesResult.
    ''' </summary>
    Private Async Sub TSB_ImportFromCloud_Click(sender As Object, e As EventArgs) Handles TSB_ImportFromCloud.Click, ImportHtmlFromCloudToolStripMenuItem.Click


        Dim _CloudImport As New _CloudImport
        If _CloudImport.ShowDialog = Windows.Forms.DialogResult.OK Then

            ProgressIndicator1.Start()
            ' Assigning Nothing to a Boolean yields False, so every import starts as "not saved"
            ' until a branch stores a result.
            Similar_sitesResult = Nothing
            If _CloudImport.DropboxInstance IsNot Nothing Then
                If _CloudImport.DropboxInstance.IsAuthenticated = True Then


                    ' This is the only branch without a save dialog. It passes the picker's folder
                    ' contents path and FileNamePath straight to DoDownloadFile.
                    Similar_sitesResult = Await _CloudImport.DropboxInstance.DoDownloadFile(_CloudImport.flb.PathContents, _CloudImport.FileNamePath,
                       Sub(ReportClass As dropboxSDK.ReportStatus)
                           ' The callback first shows transferred/total sizes as formatted by
                           ' SetBytes. After FuncCore.Status it replaces that text with the SDK's
                           ' status text, so the label ends each report showing TextStatus.
                           StatusLabel.Text = String.Format("{0}/{1}", ISisFunctions.Bytes_To_KbMbGb.SetBytes(ReportClass.BytesTransferred), ISisFunctions.Bytes_To_KbMbGb.SetBytes(ReportClass.TotalBytes))
                           SegmentProgressBar1.Value = ReportClass.ProgressPercentage

                           ISisFunctions.FuncCore.Status(StatusLabel)
                           StatusLabel.Text = ReportClass.TextStatus
                       End Sub)

                End If
            End If


            If _CloudImport.GettInstance IsNot Nothing Then
                If _CloudImport.GettInstance.IsAuthenticated = True Then
                    ' TheSelectedFileFromTreeview is assigned to this SDK's own File model type.
                    ' The later branches do the same with their own model types.
                    Dim filesrv As GettSDK.bll.models.File = _CloudImport.TheSelectedFileFromTreeview
                    Dim _SaveFileDialog As New SaveFileDialog
                    _SaveFileDialog.FileName = _CloudImport.FileName
                    If _SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' Only the directory part of the chosen path is passed, so the name typed
                        ' in the save dialog is not handed to the download. The other SDK branches
                        ' below do the same.
                        Similar_sitesResult = Await _CloudImport.GettInstance.DownloadFileToFolder(filesrv, System.IO.Path.GetDirectoryName(_SaveFileDialog.FileName),
                       Sub(ReportClass As GettSDK.ReportStatus)
                           ' TransferredBytes and TotalBytes are converted to Long for SetBytes,
                           ' and the percentage to Integer for the bar. Unlike the Dropbox branch,
                           ' the status text goes to SegmentProgressBar1.Text rather than
                           ' StatusLabel.
                           StatusLabel.Text = String.Format("{0}/{1}", ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TransferredBytes, Long)), ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TotalBytes, Long)))
                           SegmentProgressBar1.Value = CType(ReportClass.ProgressPercentage, Integer)
                           ISisFunctions.FuncCore.Status(SegmentProgressBar1)
                           SegmentProgressBar1.Text = ReportClass.TextStatus
                       End Sub)


                    End If
                End If

            End If
            If _CloudImport IsNot Nothing Then
                ' This branch runs whenever PrireLorDAVt is set; it has no IsAuthenticated check.
                If _CloudImport.PrireLorDAVt IsNot Nothing Then
                    ' Joins the picker's WebDAV folder with the selected file name. For example,
                    ' "/docs/" and "page.html" give "/docs/page.html"; a folder without a trailing
                    ' separator gets the platform separator inserted.
                    Dim path As String = System.IO.Path.Combine(_CloudImport.flbWebDav.PathContents.ToString, _CloudImport.FileNamePath)
                    Dim _SaveFileDialog As New SaveFileDialog
                    _SaveFileDialog.FileName = _CloudImport.FileNamePath
                    If _SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' Here the full chosen path is the destination. StatusLabel is set to
                        ' "File Downloaded." after the await, whatever Download returned.
                        Similar_sitesResult = Await _CloudImport.PrireLorDAVt.Download(path, _SaveFileDialog.FileName)
                        ISisFunctions.FuncCore.Status(StatusLabel)
                        StatusLabel.Text = "File Downloaded."
                    End If
                End If

            End If
            ' The remaining branches repeat the Gett pattern: a save dialog pre-filled with
            ' FileNamePath, a download into the chosen directory, and progress shown on
            ' SegmentProgressBar1.
            If _CloudImport.ZohoDocsInstance IsNot Nothing Then
                If _CloudImport.ZohoDocsInstance.IsAuthenticated = True Then

                    Dim flilesrv As PrireLor.ZohoDocsSDK.bll.models.File = _CloudImport.TheSelectedFileFromTreeview

                    Dim _SaveFileDialog As New SaveFileDialog
                    _SaveFileDialog.FileName = _CloudImport.FileNamePath
                    If _SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Similar_sitesResult = Await _CloudImport.ZohoDocsInstance.DownloadFileToFolder(flilesrv, IO.Path.GetDirectoryName(_SaveFileDialog.FileName),
                                       Sub(ReportClass As PrireLor.ZohoDocsSDK.ReportStatus)
                                           StatusLabel.Text = String.Format("{0}/{1}", ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TransferredBytes, Long)), ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TotalBytes, Long)))
                                           SegmentProgressBar1.Value = CType(ReportClass.ProgressPercentage, Integer)
                                           ISisFunctions.FuncCore.Status(SegmentProgressBar1)
                                           SegmentProgressBar1.Text = ReportClass.TextStatus
                                       End Sub)

                    End If
                End If
            End If

            If _CloudImport.CloudinaryInstance IsNot Nothing Then
                If _CloudImport.CloudinaryInstance.IsAuthenticated = True Then


                    Dim flilesrv As CloudinarySDK.CloudinarySDK.bll.models.File = _CloudImport.TheSelectedFileFromTreeview

                    Dim _SaveFileDialog As New SaveFileDialog
                    _SaveFileDialog.FileName = _CloudImport.FileNamePath
                    If _SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Similar_sitesResult = Await _CloudImport.CloudinaryInstance.DownloadFileToFolder(flilesrv, System.IO.Path.GetDirectoryName(_SaveFileDialog.FileName),
                                       Sub(ReportClass As CloudinarySDK.ReportStatus)
                                           ' This SDK's report names the count BytesTransferred,
                                           ' as the Dropbox report does, instead of
                                           ' TransferredBytes.
                                           StatusLabel.Text = String.Format("{0}/{1}", ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.BytesTransferred, Long)), ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TotalBytes, Long)))
                                           SegmentProgressBar1.Value = CType(ReportClass.ProgressPercentage, Integer)
                                           ISisFunctions.FuncCore.Status(SegmentProgressBar1)
                                           SegmentProgressBar1.Text = ReportClass.TextStatus
                                       End Sub)
                    End If
                End If
            End If

                ' Mediafire branch. It passes its own File model and ReportStatus type but
                ' otherwise matches the Gett branch.
                If _CloudImport.MediafireInstance IsNot Nothing Then
                    If _CloudImport.MediafireInstance.IsAuthenticated = True Then

                        Dim flilesrv As MediafireSDK.bll.models.File = _CloudImport.TheSelectedFileFromTreeview

                        Dim _SaveFileDialog As New SaveFileDialog
                    _SaveFileDialog.FileName = _CloudImport.FileNamePath
                    If _SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Similar_sitesResult = Await _CloudImport.MediafireInstance.DownloadFileToFolder(flilesrv, System.IO.Path.GetDirectoryName(_SaveFileDialog.FileName),
                          Sub(ReportClass As MediafireSDK.ReportStatus)
                              StatusLabel.Text = String.Format("{0}/{1}", ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TransferredBytes, Long)), ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TotalBytes, Long)))
                              SegmentProgressBar1.Value = CType(ReportClass.ProgressPercentage, Integer)
                              ISisFunctions.FuncCore.Status(SegmentProgressBar1)
                              SegmentProgressBar1.Text = ReportClass.TextStatus
                          End Sub)
                    End If
                End If
            End If
            ' SolnenexInstance branch. Its model and report types come from PrilaTec.
            If _CloudImport.SolnenexInstance IsNot Nothing Then
                    If _CloudImport.SolnenexInstance.IsAuthenticated = True Then

                        Dim flilesrv As PrilaTec.bll.models.File = _CloudImport.TheSelectedFileFromTreeview

                        Dim _SaveFileDialog As New SaveFileDialog
                        _SaveFileDialog.FileName = _CloudImport.FileNamePath
                        If _SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Similar_sitesResult = Await _CloudImport.SolnenexInstance.DownloadFileToFolder(flilesrv, System.IO.Path.GetDirectoryName(_SaveFileDialog.FileName),
                           Sub(ReportClass As PrilaTec.ReportStatus)
                               StatusLabel.Text = String.Format("{0}/{1}", ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TransferredBytes, Long)), ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TotalBytes, Long)))
                               SegmentProgressBar1.Value = CType(ReportClass.ProgressPercentage, Integer)
                               ISisFunctions.FuncCore.Status(SegmentProgressBar1)
                               SegmentProgressBar1.Text = ReportClass.TextStatus
                           End Sub)
                        End If
                    End If
                End If

            ' AllwaySyncInstance branch, same pattern using AllwayCloudSDK types.
            If _CloudImport.AllwaySyncInstance IsNot Nothing Then
                    If _CloudImport.AllwaySyncInstance.IsAuthenticated = True Then

                        Dim flilesrv As AllwayCloudSDK.AllwayCloudSDK.bll.models.File = _CloudImport.TheSelectedFileFromTreeview

                        Dim _SaveFileDialog As New SaveFileDialog
                        _SaveFileDialog.FileName = _CloudImport.FileNamePath
                        If _SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Similar_sitesResult = Await _CloudImport.AllwaySyncInstance.DownloadFileToFolder(flilesrv, System.IO.Path.GetDirectoryName(_SaveFileDialog.FileName),
                           Sub(ReportClass As AllwayCloudSDK.ReportStatus)
                               StatusLabel.Text = String.Format("{0}/{1}", ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TransferredBytes, Long)), ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TotalBytes, Long)))
                               SegmentProgressBar1.Value = CType(ReportClass.ProgressPercentage, Integer)
                               ISisFunctions.FuncCore.Status(SegmentProgressBar1)
                               SegmentProgressBar1.Text = ReportClass.TextStatus
                           End Sub)
                        End If
                    End If
                End If

            ' UpthereInstance branch, the last checked, so its result wins whenever it downloads.
            If _CloudImport.UpthereInstance IsNot Nothing Then
                    If _CloudImport.UpthereInstance.IsAuthenticated = True Then

                        Dim flilesrv As UpthereSDK.UpthereSDK.bll.models.File = _CloudImport.TheSelectedFileFromTreeview

                        Dim _SaveFileDialog As New SaveFileDialog
                        _SaveFileDialog.FileName = _CloudImport.FileNamePath
                        If _SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Similar_sitesResult = Await _CloudImport.UpthereInstance.DownloadFileToFolder(flilesrv, System.IO.Path.GetDirectoryName(_SaveFileDialog.FileName),
                           Sub(ReportClass As UpthereSDK.ReportStatus)
                               StatusLabel.Text = String.Format("{0}/{1}", ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TransferredBytes, Long)), ISisFunctions.Bytes_To_KbMbGb.SetBytes(CType(ReportClass.TotalBytes, Long)))
                               SegmentProgressBar1.Value = CType(ReportClass.ProgressPercentage, Integer)
                               ISisFunctions.FuncCore.Status(SegmentProgressBar1)
                               SegmentProgressBar1.Text = ReportClass.TextStatus
                           End Sub)
                        End If
                    End If
                End If

            ' Stopped once, after every branch has run. A cancel at the picker skips both Start
            ' and Stop.
            ProgressIndicator1.Stop()


        End If
    End Sub
End Class
