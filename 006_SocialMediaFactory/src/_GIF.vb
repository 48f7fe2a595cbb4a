''' <summary>
''' Makes an animated GIF of the chosen images (in the order chosen, each shown for the delay of the
''' settings) and writes it to the file T_output names; the image uploader adds that file.
''' </summary>
Public Class _GIF
    Inherits Form

    Friend WithEvents LB_Images As New ListBox With {.Location = New Point(12, 12), .Size = New Size(360, 150)}
    Friend WithEvents B_AddImages As New Button With {.Text = "Add...", .Location = New Point(380, 12)}
    Friend WithEvents NUD_Delay As New NumericUpDown With {.Location = New Point(380, 44), .Width = 75, .Maximum = 60000, .Minimum = 10, .Increment = 100}
    Friend WithEvents T_output As New TextBox With {.Location = New Point(12, 170), .Width = 360}
    Friend WithEvents B_Create As New Button With {.Text = "Create", .Location = New Point(300, 200)}
    Friend WithEvents B_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(380, 200)}

    Public Sub New()
        Text = "GIF"
        ClientSize = New Size(466, 236)
        StartPosition = FormStartPosition.CenterParent
        NUD_Delay.Value = Math.Min(NUD_Delay.Maximum, Math.Max(NUD_Delay.Minimum, If(ReadOnlySettings.RO_Seting.GIFDelay > 0, ReadOnlySettings.RO_Seting.GIFDelay, 500)))
        Controls.AddRange({LB_Images, B_AddImages, NUD_Delay, T_output, B_Create, B_Cancel})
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
        If String.IsNullOrEmpty(T_output.Text) Then
            T_output.Text = IO.Path.Combine(IO.Path.GetTempPath(), GenerateRandomString.RandomString10Chart(8) & ".gif")
        End If
        ' Every frame takes the first image's size; a loop count of 0 repeats for ever.
        Dim Frames As List(Of Image) = LB_Images.Items.Cast(Of String).Select(Function(f) FuncCore.BytesToImage(IO.File.ReadAllBytes(f))).ToList
        Dim Encoder As New ImageProcessor.Imaging.Formats.GifEncoder(Frames(0).Width, Frames(0).Height, If(ReadOnlySettings.RO_Seting.GIFLoop, 0, 1))
        For Each Frame As Image In Frames
            Dim Sized As New Bitmap(Frame, Frames(0).Size)
            Encoder.AddFrame(New ImageProcessor.Imaging.Formats.GifFrame With {.Image = Sized, .Delay = TimeSpan.FromMilliseconds(NUD_Delay.Value)})
        Next
        Using fs As New IO.FileStream(T_output.Text, IO.FileMode.Create)
            Encoder.Save(fs)
        End Using
        DialogResult = DialogResult.OK
    End Sub

End Class
