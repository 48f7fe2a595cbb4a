' Fills an image upload grid and drives the upload. Toolbar and menu handlers take images from
' archives, PDF pages, webpage captures, banners, GIFs, video thumbnails, video frames or the
' clipboard. Each image is wrapped in a DataGridViewImgUpRow and added to DataGridView1. A row
' holds either raw bytes or a local file path, tagged by ImagePathTypeEnum, along with the server
' list from RO_Seting and the CB_GetImageSize flag. Most handlers wrap their work in
' ProgressIndicator1.Start and Stop and clear the grid selection at the end. Uploading happens
' later, row by row, from TSB_StartAll, while grid events raise notifications, enable buttons and
' build a context menu for each row.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports PrireLor.FileFolderDialogs
Imports SevenZip
Imports System.Net
Imports SocialMedia_Factory.Enums
Imports System.Xml.Serialization
Imports ImageProcessor
Imports ImageProcessor.Formats
Imports PrireLor.PDFViewerExtractor

Partial Public Class _ImageUploader
    Inherits System.Windows.Forms.Form

#Region "Not Loading (from drive) Images"

    ''' <summary>
    ''' Lets the user pick one archive, extracts every supported image entry into memory and adds
    ''' each one as a byte-backed row. Directory entries and entries with other extensions are
    ''' skipped without any message.
    ''' </summary>
    Private Sub TSB_AddlocalZipPath_Click(sender As Object, e As EventArgs) _
        Handles TSB_AddlocalZipPath.Click, AddImagesFromZipToolStripMenuItem.Click
        ProgressIndicator1.Start()

        ' The dialog allows a single archive, and work continues only when it closes with OK and a
        ' file name is set.
        Using open As New VistaOpenFileDialog With {.Filter = "Archive Files|*.zip;*.rar;*.7z;*.tar;", .Multiselect = False, .Title = "Select Archive to upload"}
            If open.ShowDialog = Windows.Forms.DialogResult.OK AndAlso
                open.FileName IsNot String.Empty Then

                ' The extractor is disposed when the Using block ends, so every entry has to be
                ' read inside this loop.
                Using zip As New SevenZipExtractor(open.FileName)
                    For Each finfo As ArchiveFileInfo In zip.ArchiveFileData
                        If Not finfo.IsDirectory Then
                            'restore image to the original image (as it was befor compression) ==========================
                            Dim ext As String = Path.GetFileName(finfo.FileName).ToLower

                            ' Select Case True runs the first Case whose expression is True. The
                            ' name was lowercased first, so "Photos/Cat.JPG" becomes "cat.jpg" and
                            ' matches, while "notes.txt" matches no case and is left out.
                            Select Case True
                                Case ext.EndsWith(".jpg"), _
                                ext.EndsWith(".jpeg"), _
                                ext.EndsWith(".png"), _
                                ext.EndsWith(".bmp"), _
                                ext.EndsWith(".webp"), _
                                ext.EndsWith(".gif")

                                    Dim Mstrm As New MemoryStream
                                    ' Each image entry is extracted by its archive index into its
                                    ' own MemoryStream, and ToArray below copies that stream into
                                    ' the byte array the row keeps.
                                    zip.ExtractFile(finfo.Index, Mstrm) 'get image file into stream
                                    AddHandler zip.FileExtractionStarted, AddressOf Zip_FileExtractionStarted

                                    Dim Bytes() As Byte = Mstrm.ToArray  'convert it to byte[]
                                    ' The row name is the entry's full name inside the archive.
                                    ' The extension comes from Path.GetExtension, so it keeps its
                                    ' leading dot, for example ".png".
                                    Me.DataGridView1.Rows.Add( _
                                        New DataGridViewImgUpRow( _
                                        Bytes, _
                                        ImagePathTypeEnum.Bytes, _
                                        RO_Seting.ImageServers, _
                                        finfo.FileName, _
                                        Path.GetExtension(finfo.FileName), _
                                        False, _
                                        Me.CB_GetImageSize.Checked) _
                                          )
                            End Select


                        End If
                    Next
                End Using
                ' Clearing the selection leaves no new row highlighted, so the controls that act
                ' on the current row are not pointed at an arbitrary image.
                DataGridView1.ClearSelection()
            End If
        End Using
        ' Stop also runs when the dialog is cancelled, because the dialog result only gates the
        ' inner block.
        ProgressIndicator1.Stop()
    End Sub

    ''' <summary>
    ''' Renders PDF pages to images through Ghostscript and adds each page as a byte-backed row. The
    ''' dialog's radio buttons choose all pages, a single page, or an inclusive range.
    ''' </summary>
    Private Sub B_AddImagesFromPDF_Click(sender As Object, e As EventArgs) Handles B_AddImagesFromPDF.Click, AddImagesFromPdfToolStripMenuItem.Click
        ProgressIndicator1.Start()

        Using PDFdlg As New _ExtractImagesFromPDF
            If PDFdlg.ShowDialog = Windows.Forms.DialogResult.OK AndAlso
                Not String.IsNullOrEmpty(PDFdlg.FileInput_pdfPath.Text) Then

                ' The output format is looked up from the extension combo's selected index, so the
                ' order of the combo items must match what ImageExtToImageFormat expects.
                Dim ImageFormat As ImageFormat = ImageExtToImageFormat(PDFdlg.CBox_ImgExt.SelectedIndex)

                Dim pathx86 As String = Application.StartupPath & "\lipPDF\x86\gsdll32.dll"
                Dim pathx64 As String = Application.StartupPath & "\lipPDF\x64\gsdll64.dll"

                ' A 64-bit process can only load the 64-bit Ghostscript library and a 32-bit
                ' process only the 32-bit one, so the DLL is chosen by the bitness of the running
                ' process.
                Dim LipPath As String = If(Environment.Is64BitProcess, pathx64, pathx86)
                Dim Info As New PrireLor.PDFViewerExtractor.GhostscriptVersionInfo(LipPath)

                ' The same DPI text sets both axes. CInt throws if the combo text is not a number.
                Dim dpiX As Integer = CInt(PDFdlg.CBox_DPI.Text)
                Dim dpiY As Integer = CInt(PDFdlg.CBox_DPI.Text)

                Dim pdfFile As String = PDFdlg.FileInput_pdfPath.Text

                Using rasterizer As New PrireLor.PDFViewerExtractor.Rasterizer.GhostscriptRasterizer

                    rasterizer.Open(pdfFile, Info, True)

                    If PDFdlg.RB_AllPages.Checked = True Then

                        ' Pages are numbered from 1 up to the rasterizer's PageCount, so every
                        ' page in the file is rendered.
                        For page As Integer = 1 To rasterizer.PageCount
                            Status(Me.StatusLabel)
                            ' The total shown in the status text is whatever was typed in
                            ' T_AllPages, not PageCount.
                            Me.StatusLabel.Text = String.Format("Added: [{0}]/[{1}]", page, PDFdlg.T_AllPages.Text)

                            Dim PDFimg As Image = rasterizer.GetPage(dpiX, dpiY, page)
                            Dim PDFimgBytes As Byte() = ImageToBytes(PDFimg, ImageFormat)
                            ' The file name is the PDF's base name, an underscore, the page
                            ' number, a dot and the format's ToString text. For page 3 of
                            ' "report.pdf" that gives "report_3." followed by the format name.
                            Dim FileName As String = Path.GetFileNameWithoutExtension(PDFdlg.FileInput_pdfPath.Text) & "_" & page & "." & ImageFormat.ToString
                            Me.DataGridView1.Rows.Add( _
                                        New DataGridViewImgUpRow( _
                                        PDFimgBytes, _
                                        ImagePathTypeEnum.Bytes, _
                                        RO_Seting.ImageServers, _
                                        FileName, _
                                        ImageFormat.ToString, _
                                        False, _
                                        Me.CB_GetImageSize.Checked) _
                                          )
                        Next
                    ElseIf PDFdlg.RB_SpecificPage.Checked = True Then

                        ' An empty page box only shows a message and adds no row.
                        If String.IsNullOrEmpty(PDFdlg.T_SpecificPage.Text) Then
                            MsgBox("Set page num.")
                        Else

                            ' The typed page number goes through CInt, so the text must be
                            ' numeric.
                            Dim PDFimg As Image = rasterizer.GetPage(dpiX, dpiY, CInt(PDFdlg.T_SpecificPage.Text))
                            Dim PDFimgBytes As Byte() = ImageToBytes(PDFimg, ImageFormat)
                            Dim FileName As String = Path.GetFileNameWithoutExtension(PDFdlg.FileInput_pdfPath.Text) & "_" & PDFdlg.T_SpecificPage.Text & "." & ImageFormat.ToString
                            Me.DataGridView1.Rows.Add( _
                                            New DataGridViewImgUpRow( _
                                            PDFimgBytes, _
                                            ImagePathTypeEnum.Bytes, _
                                            RO_Seting.ImageServers, _
                                            FileName, _
                                            ImageFormat.ToString, _
                                            False, _
                                            Me.CB_GetImageSize.Checked) _
                                              )
                        End If


                    ElseIf PDFdlg.RB_SpecificPageS.Checked = True Then

                        ' Both range bounds are required; if either is empty, a message is shown
                        ' and nothing is rendered.
                        If String.IsNullOrEmpty(PDFdlg.T_FromPage.Text) OrElse
                            String.IsNullOrEmpty(PDFdlg.T_ToPage.Text) Then
                            MsgBox("Set start, end page")
                        Else

                            Dim StartPage As Integer = CInt(PDFdlg.T_FromPage.Text)
                            Dim EndPage As Integer = CInt(PDFdlg.T_ToPage.Text)

                            ' The range is inclusive: From 3 To 5 renders pages 3, 4 and 5. When
                            ' the start is larger than the end, the loop adds nothing.
                            For page As Integer = StartPage To EndPage
                                Dim PDFimg As Image = rasterizer.GetPage(dpiX, dpiY, page)
                                Dim PDFimgBytes As Byte() = ImageToBytes(PDFimg, ImageFormat)
                                Dim FileName As String = Path.GetFileNameWithoutExtension(PDFdlg.FileInput_pdfPath.Text) & "_" & page & "." & ImageFormat.ToString
                                Me.DataGridView1.Rows.Add( _
                                            New DataGridViewImgUpRow( _
                                            PDFimgBytes, _
                                            ImagePathTypeEnum.Bytes, _
                                            RO_Seting.ImageServers, _
                                            FileName, _
                                            ImageFormat.ToString, _
                                            False, _
                                            Me.CB_GetImageSize.Checked) _
                                              )
                            Next
                        End If

                    End If

                End Using
                ' Rows are only added after the rasterizer has been disposed at the end of the
                ' Using block above, and each row already holds its encoded bytes.
                DataGridView1.ClearSelection()
            End If
        End Using

        ProgressIndicator1.Stop()
    End Sub

    ''' <summary>
    ''' Opens the webpage capture form with its OK button hidden. When the form returns OK with an
    ''' output path, that file is added as a Local row, so the row points to the file on disk rather
    ''' than holding its bytes.
    ''' </summary>
    Private Sub TSB_Webpage2Img_Click(sender As Object, e As EventArgs) Handles TSB_Webpage2Img.Click, Webpage2ImageToolStripMenuItem.Click
        ProgressIndicator1.Start()

        Using form = New _Url2Img
            With form
                .B_OK.Visible = False
            End With
            If form.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso
               (Not String.IsNullOrEmpty(form.T_output.Text)) Then
                Me.DataGridView1.Rows.Add( _
                    New DataGridViewImgUpRow( _
                    form.T_output.Text, _
                    ImagePathTypeEnum.Local, _
                    RO_Seting.ImageServers, _
                    Path.GetFileName(form.T_output.Text), _
                    Path.GetExtension(form.T_output.Text), _
                    False, _
                    Me.CB_GetImageSize.Checked) _
                    )
                DataGridView1.ClearSelection()
            End If
        End Using
        ProgressIndicator1.Stop()
    End Sub

    Private Sub TSB_BannerImage_Click(sender As Object, e As EventArgs) Handles TSB_BannerImage.Click
        ProgressIndicator1.Start()
        ' The banner form's image is encoded in the format chosen in its own combo box. The row
        ' gets an empty name and uses the combo text as its extension.
        Using banner As New _Banner
            If banner.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.DataGridView1.Rows.Add( _
                    New DataGridViewImgUpRow( _
                    ImageToBytes(banner.TheBannarImg, _
                                 ImageExtToImageFormat(banner.CBox_ImgExt.SelectedIndex)), _
                    ImagePathTypeEnum.Bytes, _
                    RO_Seting.ImageServers, _
                    String.Empty, _
                    banner.CBox_ImgExt.Text, _
                    False, _
                    Me.CB_GetImageSize.Checked) _
                    )
                DataGridView1.ClearSelection()
            End If
        End Using
        ProgressIndicator1.Stop()
    End Sub

    Private Sub TSB_GifImage_Click(sender As Object, e As EventArgs) Handles TSB_GifImage.Click
        ProgressIndicator1.Start()
        ' Works like the webpage capture: the GIF form's output path becomes a Local row that
        ' refers to the file on disk.
        Using form = New _GIF
            If form.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso
               (Not String.IsNullOrEmpty(form.T_output.Text)) Then
                Me.DataGridView1.Rows.Add( _
                    New DataGridViewImgUpRow( _
                    form.T_output.Text, _
                    ImagePathTypeEnum.Local, _
                    RO_Seting.ImageServers, _
                    IO.Path.GetFileName(form.T_output.Text), _
                    IO.Path.GetExtension(form.T_output.Text), _
                    False, _
                    Me.CB_GetImageSize.Checked) _
                    )
                DataGridView1.ClearSelection()
            End If
        End Using
        ProgressIndicator1.Stop()
    End Sub

    Private Sub TSB_MultiVideoThumbnail_Click(sender As Object, e As EventArgs) Handles TSB_MultiVideoThumbnail.Click

        ProgressIndicator1.Start()
        Using Multivideo As New _MultiVideoThumbnail
            If Multivideo.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Takes the first file in the _output folder under the startup path whose path
                ' does not contain "_frame". FirstOrDefault returns Nothing when no such file
                ' exists.
                Dim TheMultiVideoThumbnail As String =
                Directory.GetFiles(
                            Path.Combine(Application.StartupPath, "_output")).ToList.
                                Where(Function(x) Not x.Contains("_frame")).
                                Select(Function(q) q).FirstOrDefault

                ' PathToBytes reads the thumbnail into memory before the file is deleted below, so
                ' the row stays usable afterwards. Swapping these two steps would lose the image.
                Me.DataGridView1.Rows.Add( _
                   New DataGridViewImgUpRow( _
                   PathToBytes(TheMultiVideoThumbnail), _
                   ImagePathTypeEnum.Bytes, _
                   RO_Seting.ImageServers, _
                   Path.GetFileName(TheMultiVideoThumbnail), _
                   Path.GetExtension(TheMultiVideoThumbnail), _
                   False, _
                   Me.CB_GetImageSize.Checked) _
                   )

                File.Delete(TheMultiVideoThumbnail)
                Status(Me.StatusLabel)
                Me.StatusLabel.Text = String.Format("Thumbnail [{0}] Created Successfully", Path.GetFileName(TheMultiVideoThumbnail))

                DataGridView1.ClearSelection()
            End If
        End Using
        ProgressIndicator1.Stop()
    End Sub

    Private Sub TSB_VideoFrames_Click(sender As Object, e As EventArgs) Handles TSB_VideoFrames.Click
        ProgressIndicator1.Start()
        Using video As New _ExtractFramesFromVideo
            If video.ShowDialog = Windows.Forms.DialogResult.OK Then

                Try
                    ' Lists every file in _output. Only files ending with an extension from
                    ' ListOfImgExt become rows, but afterwards every listed file is deleted,
                    ' including the ones that were not added.
                    Dim AllFrames As List(Of String) =
                        Directory.GetFiles(
                            Path.Combine(Application.StartupPath, "_output")).ToList

                    For Each TheFrame As String In AllFrames

                        If ListOfImgExt.Any(Function(y) TheFrame.EndsWith(y)) Then

                            ' Frames are stored as bytes, which is why deleting the frame files
                            ' after the loop does not affect the rows.
                            Me.DataGridView1.Rows.Add( _
                            New DataGridViewImgUpRow( _
                            PathToBytes(TheFrame), _
                            ImagePathTypeEnum.Bytes, _
                            RO_Seting.ImageServers, _
                            Path.GetFileName(TheFrame), _
                            Path.GetExtension(TheFrame), _
                            False, _
                            Me.CB_GetImageSize.Checked) _
                            )

                        End If
                    Next
                    'Delete All Frames after load they in Galary
                    AllFrames.ForEach(Sub(F) File.Delete(F))

                    Status(Me.StatusLabel)
                    Me.StatusLabel.Text = "Frames Created Successfully"


                    DataGridView1.ClearSelection()

                Catch ex As Exception
                    ' Any failure while listing, reading or deleting is shown in a message box.
                    ' Rows added before the failure stay in the grid.
                    MsgBox(ex.Message)
                End Try
            End If
        End Using
        ProgressIndicator1.Stop()
    End Sub

    ''' <summary>
    ''' Runs only when the clipboard holds an image. The image is re-encoded as JPEG, and the row
    ''' gets no name and the extension "jpg", without the dot that the file-based handlers keep.
    ''' </summary>
    Private Sub TSB_ClipboardImage_Click(sender As Object, e As EventArgs) Handles TSB_ClipboardImage.Click
        If Clipboard.ContainsImage() Then
            Dim img As Image = Clipboard.GetImage
            Dim bmpBytes As Byte() = ImageToBytes(img, ImageFormat.Jpeg)

            Me.DataGridView1.Rows.Add( _
                      New DataGridViewImgUpRow( _
                      bmpBytes, _
                      ImagePathTypeEnum.Bytes, _
                      RO_Seting.ImageServers, _
                      Nothing, _
                      "jpg", _
                      False, _
                      Me.CB_GetImageSize.Checked) _
                      )

            DataGridView1.ClearSelection()

        End If
    End Sub

#End Region

    Private Sub B_OpenInGalary_Click(sender As Object, e As EventArgs) Handles B_OpenInGalary.Click

        ' With an empty grid, the gallery is not opened and only a message is shown.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("no images in the list")
            Exit Sub
        End If

        Using NewGalary As New _ImagesGalary
            ' The query casts every grid row to DataGridViewImgUpRow, so the grid must contain
            ' only rows of that type.
            Dim Items As List(Of DataGridViewImgUpRow) =
                (From row As DataGridViewImgUpRow In DataGridView1.Rows _
                 Select row).ToList

            Items.ForEach(Sub(ItemRow As DataGridViewImgUpRow)
                              'Draw Item
                              With ItemRow
                                  ' Each row's path, path type, name, extension and manipulation
                                  ' flag are passed to the gallery in grid order.
                                  NewGalary.NewItem(
                                   _ImagePath:=._ImagePath,
                                   _ImagePathType:=._ImagePathType,
                                  _ImageName:=._ImageName,
                                  _ImageExt:=._ImageExt,
                                  _IsManipulationApplied:=._IsManipulationApplied
                                                    )
                              End With

                          End Sub)

            ' The gallery's dialog result is not acted on here.
            If NewGalary.ShowDialog = Windows.Forms.DialogResult.OK Then

            End If
        End Using
    End Sub

    Private Sub TSB_ApplyManipulationForAllCheckedImages_Click(sender As Object, e As EventArgs) Handles TSB_ApplyManipulationForAllCheckedImages.Click
        'Set "Apply" (Column) for Each Image row
        For Each Imgrouw As DataGridViewImgUpRow In DataGridView1.Rows
            ' Sets the Col_ApplyManipulation cell to True on every row in the grid, whatever its
            ' current value.
            Imgrouw.Cells("Col_ApplyManipulation").Value = True
        Next
    End Sub

    Private Sub TSB_ManipulationSettings_Click(sender As Object, e As EventArgs) Handles TSB_ManipulationSettings.Click
        ' Only shows the settings dialog; nothing here reads its result.
        Using Dlg As New _ImageManipulation
            If Dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
        End Using
    End Sub

    ''' <summary>
    ''' As an Async Sub, the handler hands control back to the UI at the first Await, and
    ''' ProgressIndicator1.Stop runs only after the last upload has finished.
    ''' </summary>
    Private Async Sub TSB_StartAll_Click(sender As Object, e As EventArgs) Handles TSB_StartAll.Click
        ProgressIndicator1.Start()

        ' Rows whose _OutputUrl already starts with "http" count as uploaded and are skipped, so
        ' running this again only processes the remaining rows.
        Dim rows As List(Of DataGridViewImgUpRow) =
                (From row As DataGridViewImgUpRow In DataGridView1.Rows
                 Where Not row._OutputUrl.StartsWith("http")
                 Select row).ToList

        For Each rowwOfImage As DataGridViewImgUpRow In rows

            ' Uploads run one at a time, with each Await finishing before the next row starts.
            ' Each row gets its own UploadImages instance, and the link-shortening flag comes from
            ' RO_Seting.
            Dim UploadImg As New UploadImages()

            Await UploadImg.Start_Upload(rowwOfImage, rowwOfImage._ImageServers, RO_Seting.ShortenLinksOnStartUp_Of_NewImages)

        Next

        ProgressIndicator1.Stop()

    End Sub


#Region "DatagridControl"

    Private Sub TSB_ClearList_Click(sender As Object, e As EventArgs) Handles TSB_ClearList.Click
        ' Once the rows are cleared, the controls that act on the current row are disabled because
        ' no row is left for them.
        DataGridView1.Rows.Clear()

        GB_OpenInputFolder.Enabled = False
        GB_SaveInputImg.Enabled = False
        B_SendToCloud.Enabled = False
        B_CopyOutputUrl.Enabled = False
        GB_ShareOutput.Enabled = False
    End Sub

    Private Async Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' An index of -1 means a header was clicked, and a header has no row to act on.
        If e.ColumnIndex = -1 OrElse e.RowIndex = -1 Then Exit Sub

        ' Only clicks in the Col_Shorten column do anything; they create a short URL for the
        ' clicked row.
        Select Case DataGridView1.Columns(e.ColumnIndex).Name
            Case "Col_Shorten"
                Await CreateShortUrl(DataGridView1.Rows(e.RowIndex))
        End Select

    End Sub

    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        If RO_Seting.NotificationsEnabled = True Then
            ' A NotificationDuration of 0 is passed to the notification as -1; any other value is
            ' passed through unchanged.
            Dim Notfy As New Notifications.Notification("", "New image has been added",
                                                    If(RO_Seting.NotificationDuration.Equals(0),
                                                    -1, RO_Seting.NotificationDuration),
                                                    RO_Seting.NotificationAnimation, RO_Seting.NotificationDirection, Nothing)
            Notfy.Show()
        End If

        ' The save-all group is enabled whenever at least one row exists. RowsRemoved applies the
        ' same rule when rows are removed.
        Me.GB_SaveAllCheckedInputImgs.Enabled = If(DataGridView1.RowCount.Equals(0), False, True)
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        If RO_Seting.NotificationsEnabled = True Then
            ' Only changes to Col_output raise the upload notice, so changes to other cells
            ' produce no notification.
            If DataGridView1.Columns(e.ColumnIndex).Name = "Col_output" Then
                Dim Notfy As New Notifications.Notification("", "Image has been uploaded",
                                                        If(RO_Seting.NotificationDuration.Equals(0),
                                                        -1, RO_Seting.NotificationDuration),
                                                        RO_Seting.NotificationAnimation, RO_Seting.NotificationDirection, Nothing)
                Notfy.Show()
            End If

        End If

    End Sub

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick

        ' The menu appears only on a right-click while at least one row is already selected, and
        ' only when the click lands on a row.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            If Me.DataGridView1.SelectedRows.Count > 0 Then

                ' A new menu and new items are built on every right-click, and their handlers are
                ' attached to these new items.
                Dim cms As New ColoredContextMenuStrip
                With cms
                    .ShowImageMargin = False
                    .ThinklessColor = Color.FromArgb(21, 205, 114)
                    .TrackingColor = Color.FromArgb(99, 221, 161)
                End With
                Dim menuItemToInsert0 As New ToolStripMenuItem
                With menuItemToInsert0
                    .Text = "GoTo..."
                    .BackColor = Color.FromArgb(248, 250, 254)
                    .ForeColor = Color.FromArgb(80, 142, 245)
                End With


                Dim menuItemToInsert1 As New ToolStripMenuItem
                With menuItemToInsert1
                    .Text = "Copy [Output]"
                    .BackColor = Color.FromArgb(248, 250, 254)
                    .ForeColor = Color.FromArgb(80, 142, 245)
                End With
                cms.Items.Add(menuItemToInsert1)

                Dim menuItemToInsert2 As New ToolStripMenuItem
                With menuItemToInsert2
                    .Text = "Copy [Location]"
                    .BackColor = Color.FromArgb(248, 250, 254)
                    .ForeColor = Color.FromArgb(80, 142, 245)
                End With
                cms.Items.Add(menuItemToInsert2)

                Dim menuItemToInsert3 As New ToolStripMenuItem
                With menuItemToInsert3
                    .Text = "Save [Location]"
                    .BackColor = Color.FromArgb(248, 250, 254)
                    .ForeColor = Color.FromArgb(80, 142, 245)
                End With
                cms.Items.Add(menuItemToInsert3)

                Dim menuItemToInsert7 As New ToolStripMenuItem
                With menuItemToInsert7
                    .Text = "Share"
                    .BackColor = Color.FromArgb(248, 250, 254)
                    .ForeColor = Color.FromArgb(80, 142, 245)
                End With
                cms.Items.Add(menuItemToInsert7)

                Dim menuItemToInsert8 As New ToolStripMenuItem
                With menuItemToInsert8
                    .Text = "Edit"
                    .BackColor = Color.FromArgb(248, 250, 254)
                    .ForeColor = Color.FromArgb(80, 142, 245)

                End With
                cms.Items.Add(menuItemToInsert8)

                ' HitTest returns -1 when the pointer is not over a row, and in that case no menu
                ' is shown.
                Dim Index As Integer = Me.DataGridView1.HitTest(e.X, e.Y).RowIndex

                If Index >= 0 Then
                    ' The clicked row becomes the only selected row, so the menu actions apply to
                    ' it.
                    Me.DataGridView1.ClearSelection()
                    Me.DataGridView1.Rows(Index).Selected = True

                    Dim imgRow As DataGridViewImgUpRow = Me.DataGridView1.Rows(Index)

                    ' "GoTo..." is inserted at the top only for Local rows. Its click handler is
                    ' attached either way, but the item appears only when it has been inserted.
                    If imgRow._ImagePathType = Enums.ImagePathTypeEnum.Local Then
                        cms.Items.Insert(0, menuItemToInsert0)
                    End If

                    AddHandler menuItemToInsert0.Click, AddressOf GoTo_AddHandeler
                    AddHandler menuItemToInsert1.Click, AddressOf CopyOutPut_AddHandeler
                    AddHandler menuItemToInsert2.Click, AddressOf CopyLocation_AddHandeler
                    AddHandler menuItemToInsert3.Click, AddressOf SaveLocation_AddHandeler
                    AddHandler menuItemToInsert7.Click, AddressOf Share_AddHandeler
                    AddHandler menuItemToInsert8.Click, AddressOf Edit_AddHandeler
                    cms.Show(Me.DataGridView1, New Point(e.X, e.Y))


                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads an image from the source selected by TheObjectType and writes it to SavePath: a local
    ''' file path, a URL downloaded with WebClient, or bytes decoded by ByteToImage. Any other path
    ''' type writes nothing. The body contains no Await, so the work runs on the caller's thread
    ''' before the returned Task completes.
    ''' </summary>
    Public Async Function SaveImageLocation(TheImageObject As Object, TheObjectType As ImagePathTypeEnum, SavePath As String) As Task

        Dim theImage As System.Drawing.Image
        If TheObjectType = Enums.ImagePathTypeEnum.Local Then
            theImage = System.Drawing.Image.FromFile(CType(TheImageObject, String))
            theImage.Save(SavePath)

        ElseIf TheObjectType = Enums.ImagePathTypeEnum.Url Then
            Using myclient As New WebClient
                Dim bytes() As Byte = myclient.DownloadData(CType(TheImageObject, String))
                ' The downloaded bytes are wrapped in a MemoryStream so that Image.FromStream can
                ' decode them.
                Dim ms As New MemoryStream(bytes)
                theImage = Drawing.Image.FromStream(ms)
                theImage.Save(SavePath)
            End Using
        ElseIf TheObjectType = ImagePathTypeEnum.Bytes Then
            theImage = ByteToImage(TheImageObject)
            theImage.Save(SavePath)
        End If

    End Function

    Private Async Sub CB_Shorten_Click(sender As Object, e As EventArgs) Handles CB_Shorten.Click

    End Sub


#End Region


    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' Keeps the save-all group's enabled state matching whether any rows remain, following the
        ' same rule as RowsAdded.
        Me.GB_SaveAllCheckedInputImgs.Enabled = If(DataGridView1.RowCount.Equals(0), False, True)
    End Sub

    Private Sub GB_ShareOutput_Click(sender As Object, e As EventArgs) Handles GB_ShareOutput.Click

        ' Acts on the row that holds the current cell, which can differ from the selected rows.
        Dim row As System.Int32 = DataGridView1.CurrentCell.RowIndex
        Dim theImgurow As DataGridViewImgUpRow = DataGridView1.Rows(row)

        Dim theshare As New _ShareOutput
        With theshare
            ' The share control receives the row's Col_output value as its image URL.
            .IMGurl = theImgurow.Cells("Col_output").Value
        End With

        ' The share control is shown inside a popup anchored to GB_ShareOutput, with AutoClose set
        ' and no drop shadow.
        Dim PoC As New FreestyleContextMenuVB.PoperContainer(theshare)
        With PoC
            .DropShadowEnabled = False
            .BackColor = Color.White
            .AutoClose = True
            .Show(Me.GB_ShareOutput)
        End With

    End Sub

    Private Sub GB_OpenInputFolder_Click(sender As Object, e As EventArgs) Handles GB_OpenInputFolder.Click
        Dim row As System.Int32 = DataGridView1.CurrentCell.RowIndex
        Dim theImgurow As DataGridViewImgUpRow = DataGridView1.Rows(row)

        ' Opens the folder of the row's Col_imglocation path with that file selected.
        DraviRioFunctions.OpeningFolderAndSelectingFile.FilePath(
            theImgurow.Cells("Col_imglocation").Value)

    End Sub

    Private Sub B_CopyOutputUrl_Click(sender As Object, e As EventArgs) Handles B_CopyOutputUrl.Click
        Dim row As System.Int32 = DataGridView1.CurrentCell.RowIndex
        Dim theImgurow As DataGridViewImgUpRow = DataGridView1.Rows(row)
        ' Copies the current row's Col_output value to the clipboard, then names the image in the
        ' status label.
        Clipboard.SetText(theImgurow.Cells("Col_output").Value)
        Status(Me.StatusLabel)
        Me.StatusLabel.Text = String.Format("Image [{0}] Url Copied To Clipboard", theImgurow._ImageName)
    End Sub

End Class
