' Collects images for upload in a grid, adding them from chosen local files, dropped files, a
' folder, typed URLs or URLs picked from a parsed web page. Every source builds the same
' DataGridViewImgUpRow: a path, a path type, the server list from ReadOnlySettings, the file name
' and extension, False, and the current state of CB_GetImageSize. Load seeds the checkboxes from
' the same settings object. Closing by the window or by the close button goes through
' ProgramForm.CloseProgramAsync with SaveHistory set to False.
Imports PrireLor

Imports RenneLin.FormFactory
Imports CalneLinNotifications

Partial Public Class _ImageUploader
    Inherits System.Windows.Forms.Form

#Region "LoadForm"
    Public Property TheCompletedUpload As String

    Private Sub _ImageUploader_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Reuses the startup form's icon so this window shows the same one.
        Me.Icon = StartupForm.Icon

        Dim dragWindow As DragControl
        Dim dragWindow1 As DragControl

        ' Gives the title panel and the title label DragControl instances, with maximising on
        ' double-click turned off.
        dragWindow = New DragControl With {.TargetControl = Me.P_TITLE, .MaximiseOnDoubleClick = False}
        dragWindow1 = New DragControl With {.TargetControl = Me.L_apptitle, .MaximiseOnDoubleClick = False}

        ' The image-size box is read again each time a row is built, so a row keeps the state the
        ' box had when that row was added.
        CB_GetImageSize.Checked = ReadOnlySettings.RO_Seting.ShowImageSize

        CB_Shorten.Checked = ReadOnlySettings.RO_Seting.ShortenEnabled

        Dim speedReport = Sub(progress As SpeedReportStatus)
                              If progress IsNot Nothing Then
                              End If
                          End Sub
        ' Progress(Of T) built here on the UI thread raises its handler on that thread.
        Dim speedProgress As New Progress(Of SpeedReportStatus)(speedReport)

        ' The speed meter starts only when the setting allows it.
        If ReadOnlySettings.RO_Seting.SpeedMeterEnabled Then FuncCore.MonitorSpeedMeter(True, speedProgress)

    End Sub

    Private Async Sub _ImageUploader_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing

        ' The close is handed to the shared routine with this form's closing arguments and without
        ' saving history.
        Await ProgramForm.CloseProgramAsync(Me, CloseArgs:=e, SaveHistory:=False) : Exit Sub

    End Sub

    Private Async Sub Button_close_Click(sender As Object, e As EventArgs) Handles Button_close.Click
        ' Uses the same routine as the FormClosing handler, so both close paths behave alike.
        Await ProgramForm.CloseProgramAsync(Me, CloseArgs:=e, SaveHistory:=False) : Exit Sub
    End Sub

    Private Sub B_Minimize_Click(sender As Object, e As EventArgs) Handles B_Minimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region "Datagrid"

#Region "Cell Data Function"

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        ' A row or column index of -1 means a header cell, which must not start an edit.
        Dim isValidClick = e.RowIndex <> -1 AndAlso e.ColumnIndex <> -1
        Dim dgv As DataGridView = TryCast(sender, DataGridView)

        ' Opening edit mode and dropping the list at once lets a single click show a combo box
        ' cell's choices instead of needing a second click.
        If TypeOf dgv.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn AndAlso isValidClick Then
            dgv.BeginEdit(True)
            DirectCast(dgv.EditingControl, ComboBox).DroppedDown = True
        End If

    End Sub

    Private Sub DataGridView1_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseMove

        ' Only columns at index 9 and 10 get the hand cursor. Every other column falls back to the
        ' default cursor.
        If (DataGridView1.Columns(e.ColumnIndex).Index = 9 OrElse DataGridView1.Columns(e.ColumnIndex).Index = 10) Then

            DataGridView1.Cursor = Cursors.Hand

        Else

            DataGridView1.Cursor = Cursors.[Default]

        End If

    End Sub

    Private Sub DataGridView1_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave

        ' Resets the cursor so the hand does not stay after the pointer leaves the grid.
        DataGridView1.Cursor = Cursors.[Default]

    End Sub

#End Region

#Region "Add buttons"

    Private Sub B_AddMenu_Click(sender As Object, e As EventArgs) Handles B_AddMenu.Click

        ' Opens the menu just under the button's bottom edge, 16 pixels in from its right edge.
        ' For a 100 by 30 button the point is (84, 30).
        AddMenu1.Show(B_AddMenu, New Point(B_AddMenu.Width - 16, B_AddMenu.Height))

    End Sub
    ''' <summary>
    ''' Serves both the toolbar button and the menu item.
    ''' </summary>
    Private Sub TSB_AddlocalImagePath_Click(sender As Object, e As EventArgs) _
        Handles TSB_AddlocalImagePath.Click, AddLocalImagesToolStripMenuItem.Click

        ' The indicator runs while the dialog is open and stops on OK or cancel alike.
        ProgressIndicator1.Start()
        Dim ofdImage As New FileFolderDialogs.VistaOpenFileDialog With {
            .Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.webp;*.bmp;",
            .Multiselect = True,
            .Title = "Select image/s to upload"
        }

        If ofdImage.ShowDialog = DialogResult.OK _
            AndAlso Not String.IsNullOrEmpty(ofdImage.FileNames.Length = 0) Then

            ofdImage.FileNames.ToList.ForEach(
                Sub(filePath As String)

                    ' The name and extension come from the path, so C:\pics\cat.png gives cat.png
                    ' and .png.
                    DataGridView1.Rows.Add(New DataGridViewImgUpRow(filePath, Enums.ImagePathTypeEnum.Local,
                                                                (ReadOnlySettings.RO_Seting.ImageServers),
                                                                IO.Path.GetFileName(filePath), IO.Path.GetExtension(filePath), False, CB_GetImageSize.Checked))

                End Sub)
            ' Leaves no row selected after adding.
            DataGridView1.ClearSelection()

        End If
        ProgressIndicator1.Stop()

    End Sub
    Private Sub DataGridView1_DragOver(sender As Object, e As DragEventArgs) Handles DataGridView1.DragOver

        ' Only file drops get a Move effect. For other data the effect is not set here, so the
        ' drop is not accepted.
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then

            ' Only accepts files 
            e.Effect = DragDropEffects.Move

        End If

    End Sub

    Private Sub DataGridView1_DragDrop(sender As Object, e As DragEventArgs) Handles DataGridView1.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            ' When file is dropped 
            Dim paths() As String = e.Data.GetData(DataFormats.FileDrop)
            For Each filePath As String In paths

                ' A file is kept when any entry in ListOfImgExt contains its extension string. A
                ' .png file passes if some entry contains .png, and other files are skipped
                ' without notice.
                If (FuncCore.ListOfImgExt.Any(Function(ext As String) ext.Contains(IO.Path.GetExtension(filePath)) = True)) Then

                    DataGridView1.Rows.Add(New DataGridViewImgUpRow(filePath, Enums.ImagePathTypeEnum.Local,
                                                                (ReadOnlySettings.RO_Seting.ImageServers),
                                                                IO.Path.GetFileName(filePath), IO.Path.GetExtension(filePath), False, CB_GetImageSize.Checked))

                End If
                ' Runs once per dropped path, so the grid ends with nothing selected.
                DataGridView1.ClearSelection()
            Next

        End If

    End Sub

    Private Sub TSB_AddImageUrl_Click(sender As Object, e As EventArgs) _
        Handles TSB_AddImageUrl.Click, AddImageUrlToolStripMenuItem.Click

        ProgressIndicator1.Start()

        ' Each line of the dialog's text box is taken as one image URL.
        Dim addUrlForm As New _AddUrls
        If addUrlForm.ShowDialog = DialogResult.OK _
            AndAlso Not String.IsNullOrEmpty(addUrlForm.T_UrlsLines.Text) Then
            addUrlForm.T_UrlsLines.Lines.ToList.ForEach(
                Sub(imgurl As String)
                    ' The name and extension come from the URL text, so a line ending in
                    ' /photos/b.jpg gives b.jpg and .jpg.
                    DataGridView1.Rows.Add(New DataGridViewImgUpRow(imgurl, Enums.ImagePathTypeEnum.Url,
                                                                (ReadOnlySettings.RO_Seting.ImageServers),
                                                                IO.Path.GetFileName(imgurl), IO.Path.GetExtension(imgurl), False, CB_GetImageSize.Checked))
                End Sub)
            DataGridView1.ClearSelection()

        End If
        ProgressIndicator1.Stop()

    End Sub

    Private Sub TSB_AddlocalFolderImagePath_Click(sender As Object, e As EventArgs) _
        Handles TSB_AddlocalFolderImagePath.Click, AddLocalImagesFolderToolStripMenuItem.Click

        ProgressIndicator1.Start()
        ' The dialog's description text is also used as its title.
        Dim ofdfolder As New FileFolderDialogs.VistaFolderBrowserDialog With {
            .ShowNewFolderButton = True,
            .UseDescriptionForTitle = True,
            .Description = "Select folder to upload"
        }

        If ofdfolder.ShowDialog = DialogResult.OK _
            AndAlso Not String.IsNullOrEmpty(ofdfolder.SelectedPath) Then

            ' DirSearch with the images type supplies the file list, and each path becomes a Local
            ' row.
            FuncCore.DirSearch(ofdfolder.SelectedPath, FuncCore.TypesToGetEnum.images).ForEach(
                Sub(filePath As String)

                    DataGridView1.Rows.Add(New DataGridViewImgUpRow(filePath, Enums.ImagePathTypeEnum.Local,
                                                                (ReadOnlySettings.RO_Seting.ImageServers),
                                                                IO.Path.GetFileName(filePath), IO.Path.GetExtension(filePath), False, CB_GetImageSize.Checked))

                End Sub)
            DataGridView1.ClearSelection()

        End If
        ProgressIndicator1.Stop()

    End Sub

    Private Sub TSB_AddImageFromWebPage_Click(sender As Object, e As EventArgs) _
        Handles TSB_AddImageFromWebPage.Click, AddImageFromWebPageToolStripMenuItem.Click

        ProgressIndicator1.Start()
        Dim parseImg As New _ParsingImgsUrl
        If parseImg.ShowDialog = DialogResult.OK Then

            ' A row is taken when its first cell converts to True. An empty cell converts to
            ' False, so unticked rows and rows never touched are left out.
            Dim ItemsTaken = (From DGrow As Object In parseImg.DataGridView1.Rows
                              Where CBool(DirectCast(DGrow, DataGridViewRow).Cells(0).Value) = True
                              Select DGrow).ToList


            ' Skips adding and clearing selection when nothing was ticked.
            If ItemsTaken.Any Then

                ItemsTaken.ForEach(Sub(dgrw As Object)

                                       ' The second cell of each ticked row holds the URL, which
                                       ' also gives the name and extension for the Url row.
                                       Dim imgurl As String = DataGridView1.Rows.Add(New DataGridViewImgUpRow(
                                                                 DirectCast(dgrw, DataGridViewRow).Cells(1).Value,
                                                                 Enums.ImagePathTypeEnum.Url, (ReadOnlySettings.RO_Seting.ImageServers),
                                                                 IO.Path.GetFileName(DirectCast(dgrw, DataGridViewRow).Cells(1).Value),
                                                                 IO.Path.GetExtension(DirectCast(dgrw, DataGridViewRow).Cells(1).Value), False, CB_GetImageSize.Checked))

                                   End Sub)

                DataGridView1.ClearSelection()

            End If

        End If
        ' Stops the indicator however the dialog was closed.
        ProgressIndicator1.Stop()

    End Sub

#End Region

#End Region

End Class
