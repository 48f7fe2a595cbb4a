''' <summary>
''' Lays the chosen images out in a grid (columns, margin and background of the settings) as one
''' banner image; the image uploader adds TheBannarImg in the type CBox_ImgExt names.
''' </summary>
Public Class _Banner
    Inherits Form

    Public Property TheBannarImg As Image

    Friend WithEvents LB_Images As New ListBox With {.Location = New Point(12, 12), .Size = New Size(360, 150)}
    Friend WithEvents B_AddImages As New Button With {.Text = "Add...", .Location = New Point(380, 12)}
    Friend WithEvents NUD_Columns As New NumericUpDown With {.Location = New Point(380, 44), .Width = 75, .Minimum = 1, .Maximum = 20}
    Friend WithEvents NUD_Margin As New NumericUpDown With {.Location = New Point(380, 72), .Width = 75, .Minimum = 0, .Maximum = 200}
    Friend WithEvents CBox_ImgExt As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(12, 172), .Width = 100}
    Friend WithEvents B_Create As New Button With {.Text = "Create", .Location = New Point(300, 200)}
    Friend WithEvents B_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(380, 200)}

    Public Sub New()
        Text = "Banner"
        ClientSize = New Size(466, 236)
        StartPosition = FormStartPosition.CenterParent
        ' Places as ImageExtToImageFormat reads them.
        CBox_ImgExt.Items.AddRange({"jpg", "png", "bmp", "gif", "tiff"})
        CBox_ImgExt.SelectedIndex = 1
        NUD_Columns.Value = Math.Max(1, Math.Min(20, ReadOnlySettings.RO_Seting.BannerColumnsNum))
        NUD_Margin.Value = Math.Max(0, Math.Min(200, ReadOnlySettings.RO_Seting.BannerMarginSpace))
        Controls.AddRange({LB_Images, B_AddImages, NUD_Columns, NUD_Margin, CBox_ImgExt, B_Create, B_Cancel})
        CancelButton = B_Cancel
    End Sub

    Private Sub B_AddImages_Click(sender As Object, e As EventArgs) Handles B_AddImages.Click
        Using open As New PrireLor.FileFolderDialogs.VistaOpenFileDialog With {.Filter = "Image Files|*.jpg;*.jpeg;*.png;*.gif;*.bmp", .Multiselect = True, .Title = "Select images"}
            If open.ShowDialog(Me) = DialogResult.OK Then LB_Images.Items.AddRange(open.FileNames)
        End Using
    End Sub

    Private Sub B_Create_Click(sender As Object, e As EventArgs) Handles B_Create.Click
        If LB_Images.Items.Count = 0 Then
            MsgBox("Add images first.")
            Exit Sub
        End If
        Dim Images As List(Of Image) = LB_Images.Items.Cast(Of String).Select(Function(f) FuncCore.BytesToImage(IO.File.ReadAllBytes(f))).ToList
        Dim Columns As Integer = Math.Min(CInt(NUD_Columns.Value), Images.Count)
        Dim Rows As Integer = CInt(Math.Ceiling(Images.Count / Columns))
        Dim Margin As Integer = CInt(NUD_Margin.Value)
        ' Every cell is as large as the largest image.
        Dim CellW As Integer = Images.Max(Function(i) i.Width)
        Dim CellH As Integer = Images.Max(Function(i) i.Height)
        Dim Banner As New Bitmap(Columns * CellW + (Columns + 1) * Margin, Rows * CellH + (Rows + 1) * Margin)
        Dim Back As Color = Color.White
        If Not String.IsNullOrEmpty(ReadOnlySettings.RO_Seting.BannerMarginBackground) Then
            Try
                Back = ColorTranslator.FromHtml(ReadOnlySettings.RO_Seting.BannerMarginBackground)
            Catch ex As Exception
            End Try
        End If
        Using g As Graphics = Graphics.FromImage(Banner)
            g.Clear(Back)
            For i As Integer = 0 To Images.Count - 1
                Dim x As Integer = Margin + (i Mod Columns) * (CellW + Margin)
                Dim y As Integer = Margin + (i \ Columns) * (CellH + Margin)
                g.DrawImage(Images(i), x, y, Images(i).Width, Images(i).Height)
            Next
        End Using
        TheBannarImg = Banner
        DialogResult = DialogResult.OK
    End Sub

End Class
