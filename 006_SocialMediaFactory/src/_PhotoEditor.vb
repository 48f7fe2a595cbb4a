' Windows Forms editor window that shows an image held as bytes in a zoomable Cyotek image box,
' lets the user select a region, previews that region in a second box and can make it the working
' image. IMGbytes holds the source bytes; Orig_Img decodes them when read, and both the Load
' handler and OpenImage push the decoded image into the original viewer. Selecting a region
' replaces the preview image and, while cropping is on, copies the selection edges into the crop
' text fields. Zoom, resize and scroll events on the original viewer refresh the zoom read-outs,
' whose "N%" text the zoom list parses back into a number. Saving writes the original viewer's
' current image in the format picked in the Format list.
Imports Cyotek.Windows.Forms
Imports ImageProcessor.Imaging

Public Class _PhotoEditor
    Public Property IMGbytes As Byte()
    ''' <summary>
    ''' Each read calls FuncCore.BytesToImage on IMGbytes again rather than keeping one decoded
    ''' image.
    ''' </summary>
    Private ReadOnly Property Orig_Img As Image
        Get
            Return FuncCore.BytesToImage(IMGbytes)
        End Get
    End Property
    Private Sub _PhotoEditor_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Icon = StartupForm.Icon

        ' The title panel and the title label each get a DragControl, with maximising on
        ' double-click turned off.
        Dim Drag1 As New DragControl
        Drag1.TargetControl = P_TITLE
        Drag1.MaximiseOnDoubleClick = False
        Dim Drag2 As New DragControl
        Drag2.TargetControl = L_apptitle
        Drag2.MaximiseOnDoubleClick = False

        Original_FillZoomLevels()

        ' The crop mode list is filled with the names of every CropMode enum value.
        CBox_Crop_CropMode.Items.AddRange(System.Enum.GetValues(GetType(CropMode)).Cast(Of CropMode).Select(Function(mode) mode.ToString()).ToArray())


        PicBoxEX_Original.Image = Orig_Img

    End Sub

    Private Sub Original_FillZoomLevels()

        CB_Original_ZoomLevels.Items.Clear()

        ' Each zoom level becomes text such as "150%", the same form the zoom list handler later
        ' strips and parses.
        For Each level As Integer In PicBoxEX_Original.ZoomLevels
            CB_Original_ZoomLevels.Items.Add(String.Format("{0}%", level))
        Next

    End Sub

    Private Sub B_Original_ActualSize_Click(sender As Object, e As EventArgs) Handles B_Original_ActualSize.Click
        PicBoxEX_Original.ActualSize()
    End Sub
    Private Sub B_Preview_ActualSize_Click(sender As Object, e As EventArgs) Handles B_Preview_ActualSize.Click
        PicBoxEX_Preview.ActualSize()
    End Sub
    Private Sub CB_Original_ZoomLevels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Original_ZoomLevels.SelectedIndexChanged
        Dim LevelText As String
        Dim Level As Integer

        ' Drops the last character, the "%", so "150%" gives "150", which then becomes a zoom of
        ' 150; the text must end in that one trailing character.
        LevelText = CB_Original_ZoomLevels.Text.Substring(0, CB_Original_ZoomLevels.Text.Length - 1)
        Level = Convert.ToInt32(LevelText)
        PicBoxEX_Original.Zoom = Level

    End Sub
    Private Sub B_Original_ZoomIn_Click(sender As Object, e As EventArgs) Handles B_Original_ZoomIn.Click
        PicBoxEX_Original.ZoomIn()
    End Sub
    Private Sub B_Original_ZoomOut_Click(sender As Object, e As EventArgs) Handles B_Original_ZoomOut.Click
        PicBoxEX_Original.ZoomOut()

    End Sub
    Private Sub PicBoxEX_Original_Resize(sender As Object, e As EventArgs) Handles PicBoxEX_Original.Resize
        UpdateStatusBar()
    End Sub
    Private Sub PicBoxEX_Original_Scroll(sender As Object, e As ScrollEventArgs) Handles PicBoxEX_Original.Scroll
        UpdateStatusBar()
    End Sub
    Private Sub PicBoxEX_Original_ZoomChanged(sender As Object, e As EventArgs) Handles PicBoxEX_Original.ZoomChanged
        UpdateStatusBar()
    End Sub
    Private Sub PicBoxEX_Original_SelectionRegionChanged(sender As Object, e As EventArgs) Handles PicBoxEX_Original.SelectionRegionChanged
        StatusSelection.Text = FormatRectangle(PicBoxEX_Original.SelectionRegion)
    End Sub
    Public Sub UpdateStatusBar()
        StatusZoom.Text = String.Format("{0}%", PicBoxEX_Original.Zoom)
        ' Keeps the zoom list text in step with zoom changes made by the zoom buttons or the image
        ' box itself.
        CB_Original_ZoomLevels.Text = String.Format("{0}%", PicBoxEX_Original.Zoom)
    End Sub
    Protected Function FormatRectangle(ByVal rect As RectangleF) As String
        ' Each value is rounded to an integer by CInt, so an X of 12.6 shows as "X:13".
        Return String.Format("X:{0}, Y:{1}, W:{2}, H:{3}", CInt(rect.X), CInt(rect.Y), CInt(rect.Width), CInt(rect.Height))
    End Function

    Private _previewImage As Image
    Private Sub PicBoxEX_Original_Selected(sender As Object, e As EventArgs) Handles PicBoxEX_Original.Selected
        ' The previous selection image is disposed before being replaced.
        If _previewImage IsNot Nothing Then
            _previewImage.Dispose()
        End If

        _previewImage = PicBoxEX_Original.GetSelectedImage()
        PicBoxEX_Preview.Image = _previewImage

        Dim IsPortrait As Boolean = True
        ' Because IsPortrait is always True, the crop edge fields are filled only while B_Crop is
        ' checked.
        If IsPortrait = B_Crop.Checked Then
            T_Crop_Left.Text = PicBoxEX_Original.SelectionRegion.Left
            T_Crop_Right.Text = PicBoxEX_Original.SelectionRegion.Right
            T_Crop_Bottom.Text = PicBoxEX_Original.SelectionRegion.Bottom
            T_Crop_Top.Text = PicBoxEX_Original.SelectionRegion.Top
        End If

    End Sub

    Private Sub B_Crop_CheckStateChanged(sender As Object, e As EventArgs) Handles B_Crop.CheckStateChanged

        If B_Crop.Checked Then
            P_Crop.Visible = True
            P_Crop.Expanded = True
            ' Turning cropping on creates a new 100 by 100 selection rectangle at (10, 10) and
            ' attaches it to the original viewer.
            rect = New UserRectSelection(New Rectangle(10, 10, 100, 100))
            rect.SetPictureBox(PicBoxEX_Original)
        Else
            P_Crop.Visible = False
            P_Crop.Expanded = False
            ' Removes the rectangle created when cropping was turned on.
            rect.RemoveRectangle()
        End If

    End Sub

    Private rect As UserRectSelection
    Private Sub B_Format_CheckStateChanged(sender As Object, e As EventArgs) Handles B_Format.CheckStateChanged

        If B_Format.Checked Then
            P_Format.Visible = True
            P_Format.Expanded = True
        Else
            P_Format.Visible = False
            P_Format.Expanded = False
        End If

    End Sub

    Private Sub B_Apply_Crop_Click(sender As Object, e As EventArgs) Handles B_Apply_Crop.Click

        ' The selection image shown in the preview becomes the working image, so a later save
        ' writes the cropped image.
        PicBoxEX_Original.Image = PicBoxEX_Preview.Image

    End Sub

    ''' <summary>Opens an image file in the editor.</summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Using Dlg As New OpenFileDialog With {.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif;*.tif;*.tiff|All Files|*.*"}
            If Dlg.ShowDialog(Me) = DialogResult.OK Then OpenImage(Dlg.FileName)
        End Using
    End Sub

    ''' <summary>Saves the edited image in the format picked under Format.</summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        If PicBoxEX_Original.Image Is Nothing Then Exit Sub
        ' The default file name takes its extension from the chosen format, so "Jpeg" suggests
        ' "Image.jpg".
        Using Dlg As New SaveFileDialog With {.Filter = "All Files|*.*", .FileName = "Image" & FormatOf(CBox_Formats.Text).Extension}
            If Dlg.ShowDialog(Me) = DialogResult.OK Then SaveImage(Dlg.FileName)
        End Using
    End Sub

    Friend Sub OpenImage(FileName As String)
        IMGbytes = IO.File.ReadAllBytes(FileName)
        ' The preview is cleared so it no longer shows a region from the previous image.
        PicBoxEX_Preview.Image = Nothing
        PicBoxEX_Original.Image = Orig_Img
    End Sub

    Friend Sub SaveImage(FileName As String)
        ' The format comes from the Format list, not from the extension typed in the dialog.
        PicBoxEX_Original.Image.Save(FileName, FormatOf(CBox_Formats.Text).Format)
    End Sub

    ''' <summary>The image format named in the Format list, and its file extension; PNG when none is picked.</summary>
    Private Shared Function FormatOf(Name As String) As (Format As System.Drawing.Imaging.ImageFormat, Extension As String)
        Select Case Name
            Case "Bitmap" : Return (System.Drawing.Imaging.ImageFormat.Bmp, ".bmp")
            Case "Gif" : Return (System.Drawing.Imaging.ImageFormat.Gif, ".gif")
            Case "Jpeg" : Return (System.Drawing.Imaging.ImageFormat.Jpeg, ".jpg")
            Case "Tiff" : Return (System.Drawing.Imaging.ImageFormat.Tiff, ".tif")
            ' Any name not matched above, an empty one included, falls through to PNG.
            Case Else : Return (System.Drawing.Imaging.ImageFormat.Png, ".png")
        End Select
    End Function
End Class
