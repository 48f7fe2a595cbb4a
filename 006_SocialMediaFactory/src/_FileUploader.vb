' Keeps a grid of files queued for upload, where each row is a DataGridViewFileUpRow built either
' from a local path or from bytes (archive entries and cloud imports), and is given the host list
' from read-only settings. Files come in by drag and drop, file and folder dialogs, archives and a
' cloud import dialog. Uploads go through UploadFileRow, either from a row's start cell or from
' Start All, which awaits rows one after another. Cancelling uses each row's
' CancellationTokenSource together with the shared StartFILEUploadCls.ForcEcancel flag. The side
' buttons act on DataGridView1.CurrentCell's row; CellClick enables them and clearing the list
' disables them.
Imports SocialMedia_Factory.FuncCore
Imports System.IO
Imports System.Drawing.Imaging
Imports PrireLor.FileFolderDialogs
Imports ISisFunctions
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports Notifications
Public Class _FileUploader

    ''' <summary>
    ''' Prepares the borderless window: the icon is copied from StartupForm, the title panel and
    ''' title label drag the window, the checkboxes take their stored settings, and the speed meter
    ''' starts when enabled.
    ''' </summary>
    Private Sub _FileUploader_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = StartupForm.Icon
        ' Each DragControl gets one target control and has maximise-on-double-click turned off;
        ' only these locals refer to them here.
        Dim n As New DragControl With {
             .TargetControl = P_TITLE,
             .MaximiseOnDoubleClick = False
        }
        Dim x As New DragControl With {
       .TargetControl = L_apptitle,
       .MaximiseOnDoubleClick = False
        }
        ' Every row added by this form is given Me.CB_GetFileSize.Checked at the moment it is
        ' added, so toggling the box later does not change rows already in the grid.
        CB_GetFileSize.Checked = ReadOnlySettings.RO_Seting.ShowImageSize
        CB_Shorten.Checked = ReadOnlySettings.RO_Seting.ShortenEnabled
        CB_CompressBeforeUpload.Checked = ReadOnlySettings.RO_Seting.FileCompressBeforeUpload
        ' Mono makes the form's BindingContext when a server list is first opened; the grid then
        ' rebinds and moves to its first cell, which ends that edit. It is made here instead.
        Me.BindingContext = New BindingContext()

        ' Create a Progress<T> object:
        Dim progressHandler = New Progress(Of SpeedReportStatus) _
      (Sub(ReportClass) Me.L_SpeedMeter.Text = ReportClass.Both)
        ' Pass the Progress<T> object into our Async method:
        If ReadOnlySettings.RO_Seting.SpeedMeterEnabled = True Then
            ' A Progress(Of T) made on the UI thread posts its reports back to that thread, so the
            ' lambda can set L_SpeedMeter.Text directly. FormClosing stops the meter only under
            ' the same SpeedMeterEnabled test, so start and stop stay paired while the setting is
            ' unchanged.
            FuncCore.MonitorSpeedMeter(True, progressHandler)
        End If
    End Sub

    Private Async Sub _FileUploader_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Uploads still running are cancelled, and the speed meter started in Load is stopped.
        StartFILEUploadCls.ForcEcancel = True
        ' This loop treats every grid row as a DataGridViewFileUpRow; this form's handlers only
        ' ever add rows of that type.
        For Each FileRow As DataGridViewFileUpRow In DataGridView1.Rows
            FileRow.cts.Cancel()
        Next
        If ReadOnlySettings.RO_Seting.SpeedMeterEnabled = True Then
            ' Nothing is passed as the progress handler when stopping, because no further reports
            ' are wanted.
            FuncCore.MonitorSpeedMeter(False, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Close raises FormClosing, which cancels the rows before the form goes away.
    ''' </summary>
    Private Async Sub Button_close_Click(sender As Object, e As EventArgs) Handles Button_close.Click
        Me.Close()
    End Sub

    Private Sub B_Minimize_Click(sender As Object, e As EventArgs) Handles B_Minimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' d is False for header cells, where RowIndex or ColumnIndex is -1.
        Dim d As Boolean = If(e.RowIndex = -1 OrElse e.ColumnIndex = -1, False, True)
        Dim SnderObj As DataGridView = TryCast(sender, DataGridView)
        ' BeginEdit(True) creates the editing control, and for a combo-box column that control is
        ' a ComboBox. The list is dropped open only after that, so a single click is enough to
        ' pick a host.
        If TypeOf SnderObj.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn AndAlso d Then
            SnderObj.BeginEdit(True)
            CType(SnderObj.EditingControl, ComboBox).DroppedDown = True
        End If
    End Sub
    Private Sub DataGridView1_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseMove

        ' Columns(i).Index is i itself, so this tests the position of the hovered column: columns
        ' 8 and 9 show a hand and every other column restores the default cursor.
        If DataGridView1.Columns(e.ColumnIndex).Index = 8 OrElse DataGridView1.Columns(e.ColumnIndex).Index = 9 Then
            DataGridView1.Cursor = Cursors.Hand
        Else
            DataGridView1.Cursor = Cursors.Default
        End If

    End Sub
    Private Sub DataGridView1_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave

        ' The cursor is reset when the pointer leaves a cell, so the hand does not linger after
        ' the pointer leaves the grid.
        DataGridView1.Cursor = Cursors.Default
    End Sub

    Private Sub B_AddMenu_Click(sender As Object, e As EventArgs) Handles B_AddMenu.Click
        ' The menu opens under the button, with its left edge 16 pixels in from the button's right
        ' edge. For example, a 100x24 button places it at (84, 24) in button coordinates.
        AddMenu1.Show(B_AddMenu, New Point(B_AddMenu.Width - 16, B_AddMenu.Height))
    End Sub

    Private Async Sub CB_Shorten_Click(sender As Object, e As EventArgs) Handles CB_Shorten.Click

    End Sub
    Private Sub DataGridView1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragOver
        ' Only shell file drops set an effect; for any other data Effect is left unchanged.
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub DataGridView1_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles DataGridView1.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            ' Each dropped path becomes one Local row, with its name and extension split from the
            ' path. For example, C:\a\b.txt gives b.txt and .txt.
            Dim files As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
            For Each fle As String In files
                '' Do something with the filepath. 
                DataGridView1.Rows.Add(New DataGridViewFileUpRow(fle, Enums.ImagePathTypeEnum.Local,
                                                                         ReadOnlySettings.RO_Seting.FileServers,
                                                                         Path.GetFileName(fle),
                                                                         Path.GetExtension(fle), False,
                                                                         Me.CB_GetFileSize.Checked))
            Next fle


        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked column's name, then updates the side buttons from the clicked row.
    ''' For Col_start that update runs only after the awaited upload ends, so the buttons already
    ''' see any output the upload wrote.
    ''' </summary>
    Private Async Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' Header clicks return here, before Rows(-1) could be indexed.
        If e.ColumnIndex = -1 OrElse e.RowIndex = -1 Then Exit Sub
        Dim FileRow As DataGridViewFileUpRow = DataGridView1.Rows(e.RowIndex)

        Select Case DataGridView1.Columns(e.ColumnIndex).Name
            Case "Col_start"
                ' UploadFileRow catches every exception itself, so Stop is reached whether the
                ' upload succeeds, fails or is cancelled.
                ProgressIndicator1.Start()
                Await UploadFileRow(FileRow)
                ProgressIndicator1.Stop()
            Case "Col_cancel"
                ' The row's token stops the host's request; ForcEcancel stops an AnonymousFiles
                ' upload, which runs on its own client.
                StartFILEUploadCls.ForcEcancel = True
                FileRow.cts.Cancel()
        End Select

        ' Sharing and copying need a result URL, so they stay disabled while the output cell is
        ' empty. Only local files have a folder to open.
        GB_ShareOutput.Enabled = Not String.IsNullOrEmpty(CStr(FileRow.Cells("Col_output").Value))
        B_CopyOutputUrl.Enabled = Not String.IsNullOrEmpty(CStr(FileRow.Cells("Col_output").Value))
        GB_OpenInputFolder.Enabled = FileRow._FilePathType = Enums.ImagePathTypeEnum.Local
        ' Saving and sending work from the row's source, not from its result, so they are enabled
        ' for any clicked row whatever its upload state.
        GB_SaveInputFile.Enabled = True
        B_SendToCloud.Enabled = True

    End Sub

    ''' <summary>
    ''' Uploads one row to the host in its Col_servers cell. A cancelled upload, or one that
    ''' failed, marks the row failed and tells why in the status line.
    ''' </summary>
    Friend Async Function UploadFileRow(FileRow As DataGridViewFileUpRow) As Task
        ' A row cancelled before gets a new token, so it can be started again.
        If FileRow.cts.IsCancellationRequested Then
            FileRow.cts = New System.Threading.CancellationTokenSource
            ' _Token is read by the cloud export in B_SendToCloud, so it is refreshed together
            ' with cts. A token taken from the old, cancelled source would stay cancelled and end
            ' a new request at once.
            FileRow._Token = FileRow.cts.Token
        End If
        ' The flag is shared by all rows: Col_cancel and FormClosing set it, and it is cleared
        ' here before each upload starts.
        StartFILEUploadCls.ForcEcancel = False
        Try
            Await StartFILEUploadCls.Upload_MultiFiles(FileRow)
        Catch ex As OperationCanceledException
            FileRow.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
            FuncCore.Status(StatusLabel)
            StatusLabel.Text = $"File [{FileRow._FileName}] upload cancelled"
        Catch ex As Exception
            FileRow.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
            FuncCore.Status(StatusLabel)
            StatusLabel.Text = $"File [{FileRow._FileName}] upload failed: {ex.Message}"
        End Try
    End Function
    Private Sub TSB_AddlocalFilePath_Click(sender As Object, e As EventArgs) Handles TSB_AddlocalFilePath.Click
        ' The indicator runs while the modal dialog is open and while the rows are being added,
        ' all on the UI thread.
        ProgressIndicator1.Start()

        Dim Dlg_AddlocalFiles As New VistaOpenFileDialog With {
            .Multiselect = True,
            .Title = "Select file/s to upload"}

        If Dlg_AddlocalFiles.ShowDialog() = DialogResult.OK AndAlso String.IsNullOrEmpty(Dlg_AddlocalFiles.FileNames.Length = 0) = False Then

            Dlg_AddlocalFiles.FileNames.ToList.ForEach(Sub(fle As String)

                                                           ' Each picked file becomes one Local row, built the
                                                           ' same way as a dropped file.
                                                           DataGridView1.Rows.Add(New DataGridViewFileUpRow(fle, _
                                                                       Enums.ImagePathTypeEnum.Local, _
                                                                       ReadOnlySettings.RO_Seting.FileServers, _
                                                                       Path.GetFileName(fle), _
                                                                       Path.GetExtension(fle), False, Me.CB_GetFileSize.Checked))
                                                       End Sub)
            ' Only the selection highlight is cleared after the batch of adds.
            DataGridView1.ClearSelection()
        End If
        ProgressIndicator1.Stop()

    End Sub
    Private Sub TSB_AddlocalFolderFilePath_Click(sender As Object, e As EventArgs) Handles TSB_AddlocalFolderFilePath.Click
        ProgressIndicator1.Start()

        Dim dlg_AddlocalFolder As New VistaFolderBrowserDialog() With {
            .ShowNewFolderButton = True,
            .UseDescriptionForTitle = True,
            .Description = "Select folder to upload"}

        If dlg_AddlocalFolder.ShowDialog() = DialogResult.OK AndAlso String.IsNullOrEmpty(dlg_AddlocalFolder.SelectedPath) = False Then

            ' DirSearch's result is used as a List(Of String) of file paths. Each path becomes a
            ' Local row, just as with the file dialog.
            FuncCore.DirSearch(dlg_AddlocalFolder.SelectedPath, TypesToGetEnum.files).ForEach(Sub(fle As String)
                                                                                                   DataGridView1.Rows.Add(New DataGridViewFileUpRow(fle, _
                                                                          Enums.ImagePathTypeEnum.Local, _
                                                                          ReadOnlySettings.RO_Seting.FileServers, _
                                                                          Path.GetFileName(fle), _
                                                                          Path.GetExtension(fle), False, Me.CB_GetFileSize.Checked))

                                                                                               End Sub)
            DataGridView1.ClearSelection()

        End If

        ProgressIndicator1.Stop()

    End Sub
    ''' <summary>
    ''' Each non-directory entry of the picked archive is extracted into memory and queued as a
    ''' Bytes row. The row keeps the entry's name as it is stored in the archive, which may include
    ''' folder parts.
    ''' </summary>
    Private Sub TSB_AddlocalZipPath_Click(sender As Object, e As EventArgs) Handles TSB_AddlocalZipPath.Click
        ProgressIndicator1.Start()

        Dim dlg_AddlocalZip As New VistaOpenFileDialog() With {.Filter = "Archive Files|*.zip;*.rar;*.7z;*.tar;",
              .Multiselect = False, .Title = "Select Archive to upload"}
        If dlg_AddlocalZip.ShowDialog() = DialogResult.OK AndAlso dlg_AddlocalZip.FileName IsNot String.Empty Then

            ' The extractor is disposed at End Using, after the loop; by then every entry's bytes
            ' have been copied into arrays.
            Using ExtractArchive As New SevenZip.SevenZipExtractor(dlg_AddlocalZip.FileName)

                For Each x In ExtractArchive.ArchiveFileData

                    If Not x.IsDirectory Then
                        Dim t As String = Path.GetFileName(x.FileName).ToLower
                        Dim MemoryStream As New MemoryStream()
                        ' ExtractFile writes the whole entry into the MemoryStream, and ToArray
                        ' then copies it, so each entry is held in memory for as long as its row
                        ' exists.
                        ExtractArchive.ExtractFile(x.Index, MemoryStream)
                        AddHandler ExtractArchive.FileExtractionStarted, Sub(o, ex)

                                                                             StatusLabel.Text = String.Format("file[{0}] [{1}] successfully extracted", ex.FileInfo.FileName, ISisFunctions.Bytes_To_KbMbGb.SetBytes(ex.FileInfo.Size))
                                                                         End Sub
                        Dim imgBytes As Byte() = MemoryStream.ToArray()
                        ' A Bytes row has no folder on disk, so CellClick leaves
                        ' GB_OpenInputFolder disabled for it.
                        DataGridView1.Rows.Add(New DataGridViewFileUpRow(imgBytes, Enums.ImagePathTypeEnum.Bytes, ReadOnlySettings.RO_Seting.FileServers, x.FileName, Path.GetExtension(x.FileName), False, Me.CB_GetFileSize.Checked))

                    End If

                Next
                DataGridView1.ClearSelection()
            End Using
        End If

        ProgressIndicator1.Stop()
    End Sub
    ''' <summary>
    ''' Fills a _CloudImport dialog with one clickable panel per cloud in CloudNameEnum, with three
    ''' names skipped, then shows that dialog modally. Files picked in a cloud are added to the
    ''' grid.
    ''' </summary>
    Private Sub TSB_AddFileFromCloud_Click(sender As Object, e As EventArgs) Handles TSB_AddFileFromCloud.Click
        ProgressIndicator1.Start()
        Dim CloudImportFm As New _CloudImport

        ' Enum.GetValues yields each CloudNameEnum value once; the Select only passes each value
        ' through.
        For Each CloudName As ExportToCloud_Cls.CloudNameEnum In [Enum].GetValues(GetType(ExportToCloud_Cls.CloudNameEnum)).Cast(Of ExportToCloud_Cls.CloudNameEnum)().Select(Function(x As ExportToCloud_Cls.CloudNameEnum) x)

            ' These three names are skipped by their ToString text, so they get no import panel.
            ' The send popup in B_SendToCloud lists every name.
            If CloudName.ToString = "Hostr" OrElse CloudName.ToString = "RGHost" Then Continue For
            If CloudName.ToString = "Gett" Then Continue For

            ' The panel styling matches the one in B_SendToCloud. Tag carries the cloud value so
            ' the click handler can read it from its sender.
            Dim CloudPanel As New ExpandCollapsePanel
            With CloudPanel
                .BackColor = Color.White
                .BackgroundGradientColor1 = Color.White
                .BackgroundGradientColor2 = Color.White
                .BorderColor = Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
                .BorderWidth = 1
                .Expanded = False
                .Expander = False
                .HeaderBackColor = Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
                .HeaderHasBackColor = True
                .HeaderFont = New Font("Microsoft Sans Serif", 8.25!)
                .HeaderHotIcon = My.Resources.Resources.forwardbutton_16
                .HeaderIcon = ExportToCloud_Cls.GetIcon(CloudName, ExportToCloud_Cls.IconSizeEnum.S16)
                .HeaderText = CloudName.ToString
                .HeaderTextColor = Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
                .RoundCornerRadius = 9
                .RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
                .Cursor = Cursors.Hand
                .Size = New System.Drawing.Size(140, 25)
                .Tag = CloudName
            End With

            ' A click imports the files picked in that cloud as Bytes rows and closes the dialog.
            AddHandler CloudPanel.Click, Async Sub(m, n)
                                             ' Import is called with the panel's cloud and
                                             ' _CloudExplorer.GetOnlyTypes.Txts. A Nothing result
                                             ' adds no rows, but the dialog still closes below.
                                             Dim CloudFiles As List(Of _CloudExplorer.TheCloudImage) = Await ExportToCloud_Cls.Import(CType(CType(m, Control).Tag, ExportToCloud_Cls.CloudNameEnum), _CloudExplorer.GetOnlyTypes.Txts)
                                             If CloudFiles IsNot Nothing Then
                                                 For Each CloudFile As _CloudExplorer.TheCloudImage In CloudFiles
                                                     ' Each returned stream is turned into a byte array,
                                                     ' so the row is a Bytes row like an archive entry.
                                                     Dim FileBytes As Byte() = FuncCore.StreamToBytes(CloudFile.ImageStream)
                                                     DataGridView1.Rows.Add(New DataGridViewFileUpRow(FileBytes, Enums.ImagePathTypeEnum.Bytes, ReadOnlySettings.RO_Seting.FileServers, CloudFile.ImageName, Path.GetExtension(CloudFile.ImageName), False, Me.CB_GetFileSize.Checked))
                                                 Next
                                                 DataGridView1.ClearSelection()
                                             End If
                                             ' Setting DialogResult on a modal form closes it.
                                             ' Because this happens after Import has been awaited,
                                             ' the dialog stays open while the import runs.
                                             CloudImportFm.DialogResult = DialogResult.OK
                                         End Sub

            CloudImportFm.FlowLayoutPanel1.Controls.Add(CloudPanel)

        Next CloudName

        ' ShowDialog blocks until a panel click or the user closes the dialog, and the indicator
        ' keeps running for that whole time.
        If CloudImportFm.ShowDialog() = DialogResult.OK Then
        End If

        ProgressIndicator1.Stop()
    End Sub

    Private Async Sub TSB_MultiVideoThumbnail_Click(sender As Object, e As EventArgs)


    End Sub
    ''' <summary>
    ''' Each Rows.Add call in this form adds one row and raises this event once. For example, a
    ''' folder of 50 files shows 50 notices when notifications are enabled.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded

        If ReadOnlySettings.RO_Seting.NotificationsEnabled Then
            ' A NotificationDuration of 0 is passed as -1; any other value is passed through
            ' unchanged.
            Dim AlertX As New Notification("", "New file has been added", If(ReadOnlySettings.RO_Seting.NotificationDuration.Equals(0), -1, ReadOnlySettings.RO_Seting.NotificationDuration),
                           ReadOnlySettings.RO_Seting.NotificationAnimation,
                           ReadOnlySettings.RO_Seting.NotificationDirection, Nothing)

            AlertX.Show()
        End If
        ' The save-all button is enabled only while at least one row exists; RowsRemoved applies
        ' the same rule.
        GB_SaveAllCheckedInputFiles.Enabled = If(Me.DataGridView1.RowCount.Equals(0) = True, False, True)

    End Sub
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If ReadOnlySettings.RO_Seting.NotificationsEnabled Then
            ' Only writes to Col_output raise the notice; changes to status and other columns stay
            ' silent.
            If Me.DataGridView1.Columns(e.ColumnIndex).Name = "Col_output" Then
                Dim AlertX As New Notification("", "File has been uploaded", If(ReadOnlySettings.RO_Seting.NotificationDuration.Equals(0), -1, ReadOnlySettings.RO_Seting.NotificationDuration),
                           ReadOnlySettings.RO_Seting.NotificationAnimation,
                           ReadOnlySettings.RO_Seting.NotificationDirection, Nothing)

                AlertX.Show()
            End If

        End If

    End Sub
    Private Async Sub TSB_StartAll_Click(sender As Object, e As EventArgs) Handles TSB_StartAll.Click
        ' The indicator spans the whole batch, not each row.
        ProgressIndicator1.Start()

        ' Rows whose output already starts with "http" (https included) are skipped, so running
        ' this again uploads only rows that have no link yet. Uploads run one at a time.
        Dim rows As List(Of DataGridViewFileUpRow) =
                (From row As DataGridViewFileUpRow In DataGridView1.Rows
                 Where Not CStr(row.Cells("Col_output").Value).StartsWith("http")
                 Select row).ToList

        ' Each await finishes one row, including the failure handling in UploadFileRow, before the
        ' next row starts, so a failure on one row does not stop the rest. ToList took a snapshot
        ' of the rows before the first await, so rows added during the batch wait for the next
        ' run.
        For Each FileRow As DataGridViewFileUpRow In rows
            Await UploadFileRow(FileRow)
        Next

        ProgressIndicator1.Stop()
    End Sub

    Private Sub TSB_ClearList_Click(sender As Object, e As EventArgs) Handles TSB_ClearList.Click

        ' Clearing raises RowsRemoved, which turns the save-all button off.
        DataGridView1.Rows.Clear()

        ' The row buttons act on the current row, and there is none left.
        GB_OpenInputFolder.Enabled = False
        GB_SaveInputFile.Enabled = False
        B_SendToCloud.Enabled = False
        B_CopyOutputUrl.Enabled = False
        GB_ShareOutput.Enabled = False
    End Sub
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        GB_SaveAllCheckedInputFiles.Enabled = If(Me.DataGridView1.RowCount.Equals(0) = True, False, True)

    End Sub
    ''' <summary>
    ''' Opens a _ShareOutput popup for the current row's output URL, anchored on the button.
    ''' CellClick enables the button only when that row's Col_output is non-empty.
    ''' </summary>
    Private Sub GB_ShareOutput_Click(sender As Object, e As EventArgs) Handles GB_ShareOutput.Click
        Dim SelectedIndex As Integer = DataGridView1.CurrentCell.RowIndex
        Dim SelectedRow As DataGridViewFileUpRow = DataGridView1.Rows(SelectedIndex)
        Dim GetFolderContextMenu As New _ShareOutput With {.IMGurl = CStr(SelectedRow.Cells("Col_output").Value)}
        Dim Sh As New FreestyleContextMenuVB.PoperContainer(GetFolderContextMenu)
        With Sh
            .DropShadowEnabled = False
            .BackColor = Color.White
            ' AutoClose lets the popup close itself when focus moves away.
            .AutoClose = True
        End With
        Dim shx As FreestyleContextMenuVB.PoperContainer = Sh

        shx.Show(GB_ShareOutput)

    End Sub

    Private Sub GB_OpenInputFolder_Click(sender As Object, e As EventArgs) Handles GB_OpenInputFolder.Click

        Dim SelectedIndex As Integer = DataGridView1.CurrentCell.RowIndex
        Dim SelectedRow As DataGridViewFileUpRow = DataGridView1.Rows(SelectedIndex)
        ' The path is taken from the row's Col_imglocation cell. CellClick enables this button
        ' only for Local rows.
        OpeningFolderAndSelectingFile.FilePath(CStr(SelectedRow.Cells("Col_imglocation").Value))
    End Sub

    Private Sub B_CopyOutputUrl_Click(sender As Object, e As EventArgs) Handles B_CopyOutputUrl.Click
        Dim SelectedIndex As Integer = DataGridView1.CurrentCell.RowIndex
        Dim SelectedRow As DataGridViewFileUpRow = DataGridView1.Rows(SelectedIndex)

        ' Clipboard.SetText throws for null or empty text. The button is enabled only when
        ' Col_output holds a value.
        Clipboard.SetText(CStr(SelectedRow.Cells("Col_output").Value))

        FuncCore.Status(StatusLabel)
        StatusLabel.Text = $"File [{SelectedRow._FileName}] Url Copied To Clipboard"

    End Sub

    ''' <summary>
    ''' Saves the current row's source to a file the user picks, with the dialog prefilled with the
    ''' row's name.
    ''' </summary>
    Private Sub GB_SaveInputFile_Click(sender As Object, e As EventArgs) Handles GB_SaveInputFile.Click
        Dim SelectedIndex As Integer = DataGridView1.CurrentCell.RowIndex
        Dim SelectedRow As DataGridViewFileUpRow = DataGridView1.Rows(SelectedIndex)

        Using DLg_ToSaveFile As New VistaSaveFileDialog
            DLg_ToSaveFile.Filter = "All Files|*.*"
            DLg_ToSaveFile.Title = "Save file"
            DLg_ToSaveFile.FileName = SelectedRow._FileName
            DLg_ToSaveFile.AddExtension = True
            ' Path.GetExtension keeps the leading dot, so "a.txt" gives ".txt".
            DLg_ToSaveFile.DefaultExt = System.IO.Path.GetExtension(SelectedRow._FileName)
            DLg_ToSaveFile.SupportMultiDottedExtensions = False

            If DLg_ToSaveFile.ShowDialog() = DialogResult.OK AndAlso Not String.IsNullOrEmpty(DLg_ToSaveFile.FileName) Then
                Me.SaveFileLocation(SelectedRow._FilePath, SelectedRow._FilePathType, DLg_ToSaveFile.FileName)

                FuncCore.Status(StatusLabel)
                StatusLabel.Text = $"Image: [{SelectedRow._FileName}] SavedTo: [{DLg_ToSaveFile.FileName}]"
            End If

        End Using

    End Sub

    ''' <summary>
    ''' Writes one row's source to SavePath according to its path type. Callers pass the row's
    ''' _FilePath with the matching _FilePathType.
    ''' </summary>
    Public Async Function SaveFileLocation(TheImageObject As Object, TheObjectType As Enums.ImagePathTypeEnum, SavePath As String) As Task
        ' The file is copied as it is: from its path, its bytes, its stream or its web address.
        If TheObjectType = Enums.ImagePathTypeEnum.Local Then
            ' The third argument allows overwriting, so an existing file at SavePath is replaced.
            File.Copy(CStr(TheImageObject), SavePath, True)
        ElseIf TheObjectType = Enums.ImagePathTypeEnum.Bytes Then
            File.WriteAllBytes(SavePath, CType(TheImageObject, Byte()))
        Else
            Dim SourceStream As Stream
            If TheObjectType = Enums.ImagePathTypeEnum.Stream Then
                SourceStream = CType(TheImageObject, Stream)
                ' The position is rewound because the same stream may already have been read.
                ' Without this, CopyToAsync would copy only the part that remains after the
                ' current position.
                SourceStream.Position = 0
            Else
                ' Any other path type is treated as a web address and fetched as a stream.
                ' CancellationToken.None means this download cannot be cancelled.
                SourceStream = Await FuncCore.GET_DownloadFileAsStream(CStr(TheImageObject), Nothing, Nothing, 10, Threading.CancellationToken.None)
            End If
            ' FileMode.Create replaces an existing file, which matches the overwrite in the Local
            ' branch.
            Using FileToWrite As New FileStream(SavePath, FileMode.Create)
                Await SourceStream.CopyToAsync(FileToWrite)
            End Using
        End If
    End Function
    ''' <summary>
    ''' Saves every row whose Col_CB box is ticked into one chosen folder, each row under its own
    ''' file name.
    ''' </summary>
    Private Sub GB_SaveAllCheckedInputFiles_Click(sender As Object, e As EventArgs) Handles GB_SaveAllCheckedInputFiles.Click


        Using DLg_ToSaveAllFiles As New VistaFolderBrowserDialog With {
            .Description = "Set output dir",
            .UseDescriptionForTitle = True,
            .ShowNewFolderButton = True}
            If DLg_ToSaveAllFiles.ShowDialog() = DialogResult.OK AndAlso Not String.IsNullOrEmpty(DLg_ToSaveAllFiles.SelectedPath) Then

                For Each f As DataGridViewFileUpRow In DataGridView1.Rows
                    If f.Cells("Col_CB").Value = False Then Continue For
                    ' Names from archives can contain folder parts or "..", so the combined path
                    ' is checked to stay inside the chosen folder. If it does not, only the last
                    ' part of the name is tried, and the row is skipped when even that fails. For
                    ' example, "../x.txt" resolves above the folder, so "x.txt" is used instead.
                    Dim Alfilename As String = IO.Path.Combine(DLg_ToSaveAllFiles.SelectedPath, f._FileName)
                    If Not IsInsideFolder(DLg_ToSaveAllFiles.SelectedPath, Alfilename) Then
                        Alfilename = IO.Path.Combine(DLg_ToSaveAllFiles.SelectedPath, IO.Path.GetFileName(f._FileName))
                        If Not IsInsideFolder(DLg_ToSaveAllFiles.SelectedPath, Alfilename) Then Continue For
                    End If
                    Me.SaveFileLocation(f._FilePath, f._FilePathType, Alfilename)
                    FuncCore.Status(StatusLabel)
                    ' The status line is overwritten for each row, so after the loop it names the
                    ' last file saved.
                    StatusLabel.Text = $"File: [{f._FileName}] SavedTo: [{Alfilename}]"

                Next

            End If
        End Using

    End Sub

    ''' <summary>
    ''' Both paths are made full, which resolves "." and "..", and then compared without regard to
    ''' case. The folder gets exactly one trailing separator, so C:\out matches C:\out\a.txt but not
    ''' C:\output\a.txt. The folder itself does not count as inside, because its full path lacks
    ''' that separator.
    ''' </summary>
    Private Shared Function IsInsideFolder(folder As String, candidate As String) As Boolean
        Dim root As String = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Return Path.GetFullPath(candidate).StartsWith(root, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Builds a popup with one panel for every cloud in CloudNameEnum and sends the current row's
    ''' file to the cloud that is clicked.
    ''' </summary>
    Private Sub B_SendToCloud_Click(sender As Object, e As EventArgs) Handles B_SendToCloud.Click

        Dim SelectedIndex As Integer = DataGridView1.CurrentCell.RowIndex
        ' The row is fixed when the popup opens, so a click sends that row even if the current
        ' cell moves before the click.
        Dim SelectedRow As DataGridViewFileUpRow = DataGridView1.Rows(SelectedIndex)
        Dim AddCloudContextMenu As New _CloudsList
        Dim Sh As New FreestyleContextMenuVB.PoperContainer(AddCloudContextMenu)
        With Sh
            .DropShadowEnabled = False
            .BackColor = Color.White
            .AutoClose = True
        End With
        ' The panel handlers capture shx so a click can close the popup.
        Dim shx As FreestyleContextMenuVB.PoperContainer = Sh

        For Each CloudName As ExportToCloud_Cls.CloudNameEnum In [Enum].GetValues(GetType(ExportToCloud_Cls.CloudNameEnum)).Cast(Of ExportToCloud_Cls.CloudNameEnum)().Select(Function(x As ExportToCloud_Cls.CloudNameEnum) x)


            Dim CloudPanel As New ExpandCollapsePanel
            With CloudPanel
                .BackColor = Color.White
                .BackgroundGradientColor1 = Color.White
                .BackgroundGradientColor2 = Color.White
                .BorderColor = Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
                .BorderWidth = 1
                .Expanded = False
                .Expander = False
                .HeaderBackColor = Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
                .HeaderHasBackColor = True
                .HeaderFont = New Font("Microsoft Sans Serif", 8.25!)
                .HeaderHotIcon = My.Resources.Resources.forwardbutton_16
                .HeaderIcon = ExportToCloud_Cls.GetIcon(CloudName, ExportToCloud_Cls.IconSizeEnum.S16)
                .HeaderText = CloudName.ToString
                .HeaderTextColor = Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
                .RoundCornerRadius = 9
                .RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
                .Cursor = Cursors.Hand
                .Size = New System.Drawing.Size(140, 25)
                .Tag = CloudName
            End With


            ' A click sends the selected row's file to that cloud.
            AddHandler CloudPanel.Click, Async Sub(m, n)
                                             Dim TheCloud As ExportToCloud_Cls.CloudNameEnum = CType(CType(m, Control).Tag, ExportToCloud_Cls.CloudNameEnum)
                                             ' The popup is closed before any await, so it is
                                             ' already gone while the export runs.
                                             shx.Close()
                                             ProgressIndicator1.Start()
                                             ' Progress reports arrive posted to the form; one that comes after the
                                             ' export has ended must not replace the final status.
                                             Dim Ended As Boolean
                                             Dim ReportCls As New Progress(Of ReportStatus)(Sub(ReportClass As ReportStatus)
                                                                                                If Ended Then Exit Sub
                                                                                                FuncCore.Status(StatusLabel)
                                                                                                StatusLabel.Text = ReportClass.TextStatus
                                                                                            End Sub)
                                             ' Sent stays False when an exception is thrown, and
                                             ' Failure then holds its message. When Export simply
                                             ' returns False, Failure stays Nothing, so the status
                                             ' text ends right after the cloud name.
                                             Dim Sent As Boolean
                                             Dim Failure As String = Nothing
                                             Try
                                                 ' The row's current token is passed to both the
                                                 ' stream and the export. Using disposes the stream
                                                 ' after Export, including when Export throws.
                                                 Using RowStream As Stream = Await GetRowStream(SelectedRow, ReportCls, SelectedRow._Token)
                                                     Sent = Await ExportToCloud_Cls.Export(RowStream, SelectedRow._FileName, TheCloud, ReportCls, SelectedRow._Token)
                                                 End Using
                                             Catch ex As Exception
                                                 Failure = ex.Message
                                             End Try
                                             Ended = True
                                             FuncCore.Status(StatusLabel)
                                             StatusLabel.Text = If(Sent, $"File [{SelectedRow._FileName}] sent to {TheCloud}", $"File [{SelectedRow._FileName}] not sent to {TheCloud} {Failure}")
                                             ProgressIndicator1.Stop()
                                         End Sub

            AddCloudContextMenu.FlowLayoutPanel1.Controls.Add(CloudPanel)

        Next CloudName

        ' The popup opens anchored on the button.
        shx.Show(B_SendToCloud)

    End Sub


    ''' <summary>
    ''' Passes the token to the row's GetFileStream and returns the stream it gives. The caller owns
    ''' that stream and disposes it, as B_SendToCloud does with Using.
    ''' </summary>
    Public Async Function GetRowStream(R0W As DataGridViewFileUpRow, ReportCls As IProgress(Of ReportStatus), _Token As System.Threading.CancellationToken) As Task(Of Stream)
        Return Await R0W.GetFileStream(_Token)
    End Function

    ''' <summary>
    ''' Runs the same steps as TSB_AddlocalFilePath_Click, reached from the add menu.
    ''' </summary>
    Private Sub AddLocalFilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddLocalFilesToolStripMenuItem.Click
        ProgressIndicator1.Start()

        Dim Dlg_AddlocalFiles As New VistaOpenFileDialog With {
            .Multiselect = True,
            .Title = "Select file/s to upload"}

        If Dlg_AddlocalFiles.ShowDialog() = DialogResult.OK AndAlso String.IsNullOrEmpty(Dlg_AddlocalFiles.FileNames.Length = 0) = False Then

            Dlg_AddlocalFiles.FileNames.ToList.ForEach(Sub(fle As String)

                                                           DataGridView1.Rows.Add(New DataGridViewFileUpRow(fle, _
                                                                       Enums.ImagePathTypeEnum.Local, _
                                                                       ReadOnlySettings.RO_Seting.FileServers, _
                                                                       Path.GetFileName(fle), _
                                                                       Path.GetExtension(fle), False, Me.CB_GetFileSize.Checked))
                                                       End Sub)
            DataGridView1.ClearSelection()
        End If
        ProgressIndicator1.Stop()

    End Sub

    ''' <summary>
    ''' Runs the same steps as TSB_AddlocalFolderFilePath_Click, reached from the add menu.
    ''' </summary>
    Private Sub AddFilesFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddFilesFolderToolStripMenuItem.Click

        ProgressIndicator1.Start()

        Dim dlg_AddlocalFolder As New VistaFolderBrowserDialog() With {
            .ShowNewFolderButton = True,
            .UseDescriptionForTitle = True,
            .Description = "Select folder to upload"}

        If dlg_AddlocalFolder.ShowDialog() = DialogResult.OK AndAlso String.IsNullOrEmpty(dlg_AddlocalFolder.SelectedPath) = False Then

            FuncCore.DirSearch(dlg_AddlocalFolder.SelectedPath, TypesToGetEnum.files).ForEach(Sub(fle As String)
                                                                                                   DataGridView1.Rows.Add(New DataGridViewFileUpRow(fle, _
                                                                          Enums.ImagePathTypeEnum.Local, _
                                                                          ReadOnlySettings.RO_Seting.FileServers, _
                                                                          Path.GetFileName(fle), _
                                                                          Path.GetExtension(fle), False, Me.CB_GetFileSize.Checked))

                                                                                               End Sub)
            DataGridView1.ClearSelection()

        End If

        ProgressIndicator1.Stop()
    End Sub

    ''' <summary>
    ''' Runs the same steps as TSB_AddlocalZipPath_Click, reached from the add menu. Each archive
    ''' entry becomes a Bytes row named by its path inside the archive.
    ''' </summary>
    Private Sub AddFilesFromZipToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddFilesFromZipToolStripMenuItem.Click
        ProgressIndicator1.Start()

        Dim dlg_AddlocalZip As New VistaOpenFileDialog() With {.Filter = "Archive Files|*.zip;*.rar;*.7z;*.tar;",
              .Multiselect = False, .Title = "Select Archive to upload"}
        If dlg_AddlocalZip.ShowDialog() = DialogResult.OK AndAlso dlg_AddlocalZip.FileName IsNot String.Empty Then

            Using ExtractArchive As New SevenZip.SevenZipExtractor(dlg_AddlocalZip.FileName)

                For Each x In ExtractArchive.ArchiveFileData

                    If Not x.IsDirectory Then
                        Dim t As String = Path.GetFileName(x.FileName).ToLower
                        Dim MemoryStream As New MemoryStream()
                        ExtractArchive.ExtractFile(x.Index, MemoryStream)
                        AddHandler ExtractArchive.FileExtractionStarted, Sub(o, ex)

                                                                             StatusLabel.Text = String.Format("file[{0}] [{1}] successfully extracted", ex.FileInfo.FileName, ISisFunctions.Bytes_To_KbMbGb.SetBytes(ex.FileInfo.Size))
                                                                         End Sub
                        Dim imgBytes As Byte() = MemoryStream.ToArray()
                        ' GB_SaveAllCheckedInputFiles later keeps these entry names inside the
                        ' chosen folder through IsInsideFolder.
                        DataGridView1.Rows.Add(New DataGridViewFileUpRow(imgBytes, Enums.ImagePathTypeEnum.Bytes, ReadOnlySettings.RO_Seting.FileServers, x.FileName, Path.GetExtension(x.FileName), False, Me.CB_GetFileSize.Checked))

                    End If

                Next
                DataGridView1.ClearSelection()
            End Using
        End If

        ProgressIndicator1.Stop()
    End Sub
End Class
