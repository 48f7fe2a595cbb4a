' Handles the uploader grid's clicks, its context menu and the save buttons, and reads or writes a
' row's image according to its _ImagePathType (Local, Stream, Bytes or Url). A start click on a
' row runs the optional manipulation and then StartIMGUploadCls.StartUP, and a cancel click
' cancels the row's token. After any content click, the output and input buttons are set from that
' row. Saving goes through SaveImageToFile, which re-encodes local and stream images but writes
' bytes and downloads unchanged; it also stops the ProgressIndicator1 that its callers start. The
' context-menu handlers act on the first selected row through SelectedImgRow, and GetImageStream
' turns any row source into a MemoryStream.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Threading
Imports RenneLin.Components
Imports SocialMedia_Factory.DataGridViewImgUpRow

Partial Public Class _ImageUploader
    Dim ImageUploader_HCL As HttpProgressClass.HttpClientLib

    ''' <summary>
    ''' Offers a save dialog for each selected row whose _ImagePath names an existing file, and rows
    ''' without one are passed over. Local and Bytes rows hand over the row's bytes, and Url rows
    ''' hand over the path itself. For a Local row at "C:\img\a.png", the title is
    ''' "Default_File_a.png" and the extension is ".png".
    ''' </summary>
    Private Async Sub CMB_DownloadImages_Click(sender As Object, e As EventArgs)
        For Each row As SocialMedia_Factory.DataGridViewImgUpRow In Me.DataGridView1.SelectedRows
            Dim file As String = row._ImagePath

            If Not String.IsNullOrEmpty(file) AndAlso IO.File.Exists(file) Then
                Dim overWrite As Boolean = False
                Select Case row._ImagePathType
                    Case Enums.ImagePathTypeEnum.Local
                        If Functions.FuncCore.SaveFileDialog(row.imgBytes, System.IO.Path.GetExtension(file), FileDialogTitle:=$"Default_File_{System.IO.Path.GetFileName(file)}") = True Then overWrite = True
                    Case Enums.ImagePathTypeEnum.Bytes
                        If Functions.FuncCore.SaveFileDialog(row.imgBytes, System.IO.Path.GetExtension(file), FileDialogTitle:=$"Default_File_{row.ImageFileNameNoExt}{row.ImageFileExtension}") = True Then overWrite = True
                    Case Enums.ImagePathTypeEnum.Url
                        If Functions.FuncCore.SaveFileDialog(file, row.ImageFileExtension, False, FileDialogTitle:=$"Default_File_{row.ImageFileNameNoExt}{row.ImageFileExtension}") = True Then overWrite = True
                End Select
            End If
        Next
    End Sub

    Private Async Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' RowIndex -1 is the header row, which has no DataGridViewImgUpRow behind it.
        If Not e.RowIndex = -1 AndAlso DataGridView1.Rows.Count > 0 Then
            Dim ImgUp_Row As DataGridViewImgUpRow = CType(DataGridView1.Rows(e.RowIndex), DataGridViewImgUpRow)
            Select Case e.ColumnIndex
                ' Columns are looked up by name, so e.ColumnIndex is compared with the current
                ' index of Col_start and Col_cancel.
                Case DataGridView1.Columns("Col_start").Index
                    ' The indicator is stopped before the upload starts, so it shows only while
                    ' the manipulation runs.
                    Me.ProgressIndicator1.Start()
                    ' StartManipulation is awaited before StartUP, so it has finished with the row
                    ' before the upload begins.
                    If ImgUp_Row.Cells("Col_ApplyManipulation").Value = True Then
                        Await _ImageManipulation.StartManipulation(ImgUp_Row)
                    End If
                    Me.ProgressIndicator1.Stop()

                    Await StartIMGUploadCls.StartUP(ImgUp_Row)
                    ' _RemoveCompletedOrCancelled is read only after the upload has been awaited;
                    ' when it is True, DialogResult OK closes the form if it is shown as a dialog.
                    If ImgUp_Row._RemoveCompletedOrCancelled = True Then
                        Me.DialogResult = DialogResult.OK
                    End If
                Case DataGridView1.Columns("Col_cancel").Index
                    ImgUp_Row.cts.Cancel(True)
            End Select

            ' This check runs after any upload has been awaited, so a link that the upload put in
            ' Col_output enables sharing and copying at once.
            Me.GB_ShareOutput.Enabled = If(String.IsNullOrEmpty(ImgUp_Row.Cells("Col_output").Value), False, True)
            Me.B_CopyOutputUrl.Enabled = If(String.IsNullOrEmpty(ImgUp_Row.Cells("Col_output").Value), False, True)

            ' Only a Local row has a folder to open.
            Me.GB_OpenInputFolder.Enabled = If(ImgUp_Row._ImagePathType = Enums.ImagePathTypeEnum.Local, True, False)
            Me.GB_SaveInputImg.Enabled = True
            Me.B_SendToCloud.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes a row's image to FileName according to its source type. Callers start
    ''' ProgressIndicator1, and this method stops it at its end.
    ''' </summary>
    Private Async Function SaveImageToFile(ByVal FileName As String, ByVal ImgSource As Object, ByVal ImgType As Enums.ImagePathTypeEnum) As Task
        Select Case ImgType
            Case Enums.ImagePathTypeEnum.Local
                Dim LocalBmp As Bitmap = CType(Image.FromFile(CStr(ImgSource)), Bitmap)
                ' The format follows the ending of the target name, matched case-sensitively:
                ' "a.png" is saved as PNG, while "a.PNG" or "a.tif" matches no case and no file is
                ' written.
                Select Case True
                    Case FileName.EndsWith("jpg") OrElse FileName.EndsWith("jpeg")
                        LocalBmp.Save(FileName, ImageFormat.Jpeg)
                    Case FileName.EndsWith("gif")
                        LocalBmp.Save(FileName, ImageFormat.Gif)
                    Case FileName.EndsWith("png")
                        LocalBmp.Save(FileName, ImageFormat.Png)
                    Case FileName.EndsWith("bmp")
                        LocalBmp.Save(FileName, ImageFormat.Bmp)
                End Select
            Case Enums.ImagePathTypeEnum.Stream
                Dim StreamBmp As Bitmap = CType(Image.FromStream(CType(ImgSource, Stream)), Bitmap)
                Select Case True
                    Case FileName.EndsWith("jpg") OrElse FileName.EndsWith("jpeg")
                        StreamBmp.Save(FileName, ImageFormat.Jpeg)
                    Case FileName.EndsWith("gif")
                        StreamBmp.Save(FileName, ImageFormat.Gif)
                    Case FileName.EndsWith("png")
                        StreamBmp.Save(FileName, ImageFormat.Png)
                    Case FileName.EndsWith("bmp")
                        StreamBmp.Save(FileName, ImageFormat.Bmp)
                End Select
            Case Enums.ImagePathTypeEnum.Url
                ' A downloaded image is copied byte for byte, so it keeps the source's format
                ' whatever FileName ends with; FileMode.Create replaces any file already there.
                Dim DownStream As Stream = Await FuncCore.GET_DownloadFileAsStream(CStr(ImgSource), Nothing, Nothing, 5, Nothing)
                Using fs As New FileStream(FileName, FileMode.Create, FileAccess.Write)
                    DownStream.CopyTo(fs)
                End Using
            Case Enums.ImagePathTypeEnum.Bytes
                ' Bytes rows are also written unchanged, with no re-encoding.
                File.WriteAllBytes(FileName, CType(ImgSource, Byte()))
        End Select
        ' Reached on every path that does not throw, including a FileName whose ending matches no
        ' case.
        Me.ProgressIndicator1.Stop()
    End Function

    Private Async Sub CB_Shorten_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Shorten.CheckedChanged
        ' The running program reads the toggle from RO_Seting (StartIMGUploadCls.StartUP), so it is
        ' set there as well as stored.
        ReadOnlySettings.RO_Seting.ShortenEnabled = CB_Shorten.Checked
        Await FuncCore.SaveSetting(Enums.SettingsEnum.ShortenEnabled, CB_Shorten.Checked)
    End Sub

    ''' <summary>
    ''' Shortens the row's output link (StartIMGUploadCls.ShortenLink): the short link replaces it and
    ''' the pair goes into the history.
    ''' </summary>
    Private Async Function CreateShortUrl(ByVal ImgRow As DataGridViewRow) As Task
        Await StartIMGUploadCls.ShortenLink(ImgRow)
    End Function

    Private Sub Zip_FileExtractionStarted(sender As Object, e As SevenZip.FileInfoEventArgs)
        ' Shows each archive entry's name as its extraction starts, for example "Extracting:
        ' [a.png]".
        Status(Me.StatusLabel)
        Me.StatusLabel.Text = String.Format("Extracting: [{0}]", e.FileInfo.FileName)
    End Sub

#Region "Input and output buttons"

    Private Async Sub GB_SaveInputImg_Click(sender As Object, e As EventArgs) Handles GB_SaveInputImg.Click
        ' The row used is the one holding the current cell, so CurrentCell must be set.
        Dim SelectedIndex As Integer = DataGridView1.CurrentCell.RowIndex
        Dim SelectedRow As DataGridViewImgUpRow = DataGridView1.Rows(SelectedIndex)

        Using DLg_ToSaveImg As New PrireLor.FileFolderDialogs.VistaSaveFileDialog
            DLg_ToSaveImg.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp|All Files|*.*"
            DLg_ToSaveImg.Title = "Save image"
            ' The row's name is offered as the file name, and the row's path and path type decide
            ' how SaveImageToFile writes the image.
            DLg_ToSaveImg.FileName = SelectedRow._ImageName
            DLg_ToSaveImg.AddExtension = True
            ' The extension is taken from the row, dot included. With AddExtension set, a typed
            ' name without an extension gets this one appended.
            DLg_ToSaveImg.DefaultExt = SelectedRow._ImageExt
            DLg_ToSaveImg.SupportMultiDottedExtensions = False

            ' If the dialog is cancelled or returns an empty name, nothing is written and the
            ' indicator is not started.
            If DLg_ToSaveImg.ShowDialog() = DialogResult.OK AndAlso Not String.IsNullOrEmpty(DLg_ToSaveImg.FileName) Then
                Me.ProgressIndicator1.Start()
                Await Me.SaveImageToFile(DLg_ToSaveImg.FileName, SelectedRow._ImagePath, SelectedRow._ImagePathType)

                FuncCore.Status(StatusLabel)
                StatusLabel.Text = $"Image: [{SelectedRow._ImageName}] SavedTo: [{DLg_ToSaveImg.FileName}]"
            End If

        End Using

    End Sub

    Private Async Sub GB_SaveAllCheckedInputImgs_Click(sender As Object, e As EventArgs) Handles GB_SaveAllCheckedInputImgs.Click

        Using DLg_ToSaveAllImgs As New PrireLor.FileFolderDialogs.VistaFolderBrowserDialog With {
            .Description = "Set output dir",
            .UseDescriptionForTitle = True,
            .ShowNewFolderButton = True}
            If DLg_ToSaveAllImgs.ShowDialog() = DialogResult.OK AndAlso Not String.IsNullOrEmpty(DLg_ToSaveAllImgs.SelectedPath) Then

                Me.ProgressIndicator1.Start()
                For Each f As DataGridViewImgUpRow In DataGridView1.Rows
                    ' Only ticked rows are saved.
                    If f.Cells("Col_CB").Value = False Then Continue For
                    ' Names from archives keep the entry's inner path, such as "sub/a.png": only
                    ' the bare file name is used, so every image lands in the chosen folder.
                    Dim Alfilename As String = IO.Path.Combine(DLg_ToSaveAllImgs.SelectedPath, IO.Path.GetFileName(f._ImageName))
                    ' Rows named "x/a.png" and "y/a.png" both map to "a.png" in the chosen folder,
                    ' and each write replaces the file, so the later row in grid order is the one
                    ' kept.
                    Await Me.SaveImageToFile(Alfilename, f._ImagePath, f._ImagePathType)
                    FuncCore.Status(StatusLabel)
                    StatusLabel.Text = $"Image: [{f._ImageName}] SavedTo: [{Alfilename}]"
                Next

            End If
        End Using

    End Sub

#End Region

#Region "Grid context menu"

    ''' <summary>
    ''' SelectedRows(0) throws on an empty selection, so the context-menu handlers below need at
    ''' least one selected row.
    ''' </summary>
    Private ReadOnly Property SelectedImgRow As DataGridViewImgUpRow
        Get
            Return CType(Me.DataGridView1.SelectedRows(0), DataGridViewImgUpRow)
        End Get
    End Property

    Private Sub GoTo_AddHandeler(sender As Object, e As EventArgs)
        DraviRioFunctions.OpeningFolderAndSelectingFile.FilePath(CStr(SelectedImgRow.Cells("Col_imglocation").Value))
    End Sub

    Private Sub CopyOutPut_AddHandeler(sender As Object, e As EventArgs)
        Dim Output As String = CStr(SelectedImgRow.Cells("Col_output").Value)
        ' Clipboard.SetText rejects empty text: a row without a link copies nothing.
        If String.IsNullOrEmpty(Output) Then Exit Sub
        Clipboard.SetText(Output)
    End Sub

    Private Sub CopyLocation_AddHandeler(sender As Object, e As EventArgs)
        Dim Location As String = CStr(SelectedImgRow.Cells("Col_imglocation").Value)
        ' Uses the same empty check as the output link, since Clipboard.SetText rejects empty
        ' text.
        If String.IsNullOrEmpty(Location) Then Exit Sub
        Clipboard.SetText(Location)
    End Sub

    Private Sub SaveLocation_AddHandeler(sender As Object, e As EventArgs)
        ' Reuses the download handler, so it acts on every selected row, not only on
        ' SelectedImgRow.
        Me.CMB_DownloadImages_Click(sender, e)
    End Sub

    Private Sub Share_AddHandeler(sender As Object, e As EventArgs)
        Dim theshare As New _ShareOutput
        theshare.IMGurl = CStr(SelectedImgRow.Cells("Col_output").Value)
        Dim PoC As New FreestyleContextMenuVB.PoperContainer(theshare)
        With PoC
            .DropShadowEnabled = False
            .BackColor = Color.White
            .AutoClose = True
            ' The popup opens at the mouse; the screen position is turned into grid coordinates
            ' because Show takes a point relative to the grid.
            .Show(Me.DataGridView1, Me.DataGridView1.PointToClient(Cursor.Position))
        End With
    End Sub

    ''' <summary>
    ''' Marks the row for the image manipulation and opens its settings.
    ''' </summary>
    Private Sub Edit_AddHandeler(sender As Object, e As EventArgs)
        SelectedImgRow.Cells("Col_ApplyManipulation").Value = True
        Me.TSB_ManipulationSettings_Click(sender, e)
    End Sub

#End Region

    ''' <summary>
    ''' Returns the row's image as a MemoryStream whatever its source, and an unknown path type
    ''' gives an empty stream. HCL, the proxy settings and ct are used only for Url rows.
    ''' </summary>
    Private Async Function GetImageStream(ByVal ImgRow As DataGridViewImgUpRow, ByVal HCL As HttpProgressClass.HttpClientLib, ByVal ct As CancellationToken) As Task(Of Stream)
        Dim ImgPath As Object = ImgRow._ImagePath
        Dim ImgStream As New MemoryStream
        If ImgRow._ImagePathType = Enums.ImagePathTypeEnum.Local Then
            Using fs As FileStream = File.OpenRead(CStr(ImgPath))
                Dim ms As New MemoryStream
                ' SetLength sizes the stream to the file, so reading into GetBuffer fills it in
                ' one call while Position stays 0, ready to be read from the start. CInt throws
                ' for a file longer than Integer.MaxValue bytes.
                ms.SetLength(fs.Length)
                fs.Read(ms.GetBuffer(), 0, CInt(Fix(fs.Length)))
                ImgStream = ms
            End Using
        ElseIf ImgRow._ImagePathType = Enums.ImagePathTypeEnum.Stream Then
            ' The row's own stream object is returned, not a copy, so reading it moves the
            ' position that later readers of the row start from.
            ImgStream = CType(ImgPath, MemoryStream)
        ElseIf ImgRow._ImagePathType = Enums.ImagePathTypeEnum.Bytes Then
            ImgStream = CType(FuncCore.BytesToStream(CType(ImgPath, Byte())), MemoryStream)
        ElseIf ImgRow._ImagePathType = Enums.ImagePathTypeEnum.Url Then
            ' The proxy settings are read from RO_Seting on every call, so a change there applies
            ' to the next download.
            Dim Proxy As New ProxyConfig With {
                .SetProxi = ReadOnlySettings.RO_Seting.ProxyUse,
                .ProxiIP = ReadOnlySettings.RO_Seting.ProxyIP,
                .ProxiPort = ReadOnlySettings.RO_Seting.ProxyPort
            }
            Dim DownStream As Stream = Await FuncCore.GET_DownloadFileAsStream(CStr(ImgPath), HCL, Proxy, 5, ct)
            ' The download must come back as a MemoryStream, because any other stream type makes
            ' this cast throw.
            ImgStream = CType(DownStream, MemoryStream)
        End If
        Return ImgStream
    End Function

End Class
