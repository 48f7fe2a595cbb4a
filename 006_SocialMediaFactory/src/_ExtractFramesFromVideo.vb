''' <summary>
''' Takes frames of a video at the given seconds with Video2Frames (021, beside the program), which
''' writes each frame as a base64 line, and stores them in the program's _output folder as
''' "name_frameN.jpg", where the image uploader takes them.
''' </summary>
Public Class _ExtractFramesFromVideo
    Inherits Form

    Friend WithEvents T_Video As New TextBox With {.Location = New Point(12, 12), .Width = 320}
    Friend WithEvents B_Browse As New Button With {.Text = "...", .Location = New Point(338, 10), .Width = 40}
    Friend WithEvents T_Seconds As New TextBox With {.Location = New Point(12, 44), .Width = 320, .Text = "1,2,3"}
    Friend WithEvents L_Status As New Label With {.Location = New Point(12, 76), .AutoSize = True}
    Friend WithEvents B_Extract As New Button With {.Text = "Extract", .Location = New Point(220, 100)}
    Friend WithEvents B_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(300, 100)}

    Public Sub New()
        Text = "Frames from a video"
        ClientSize = New Size(390, 136)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.AddRange({T_Video, B_Browse, T_Seconds, L_Status, B_Extract, B_Cancel})
        CancelButton = B_Cancel
    End Sub

    Private Sub B_Browse_Click(sender As Object, e As EventArgs) Handles B_Browse.Click
        Using open As New PrireLor.FileFolderDialogs.VistaOpenFileDialog With {.Filter = "Video Files|*.mp4;*.avi;*.mkv;*.mov;*.wmv;*.webm|All Files|*.*", .Title = "Select video"}
            If open.ShowDialog(Me) = DialogResult.OK Then T_Video.Text = open.FileName
        End Using
    End Sub

    Private Async Sub B_Extract_Click(sender As Object, e As EventArgs) Handles B_Extract.Click
        If Not IO.File.Exists(T_Video.Text) OrElse String.IsNullOrEmpty(T_Seconds.Text) Then
            MsgBox("Select a video and the seconds of its frames (e.g. 1,2,3).")
            Exit Sub
        End If
        Dim OutputDir As String = IO.Path.Combine(Application.StartupPath, "_output")
        IO.Directory.CreateDirectory(OutputDir)
        L_Status.Text = "Extracting..."
        B_Extract.Enabled = False
        Dim Output As String = Await _MultiVideoThumbnail.RunTool("Video2Frames.exe", {"-N=" & T_Video.Text, "-F=" & T_Seconds.Text.Replace(" ", "")})
        B_Extract.Enabled = True
        Dim Name As String = IO.Path.GetFileNameWithoutExtension(T_Video.Text)
        Dim Count As Integer = 0
        For Each Line As String In Output.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim Bytes As Byte()
            Try
                Bytes = Convert.FromBase64String(Line.Trim)
            Catch ex As FormatException
                Continue For
            End Try
            Count += 1
            IO.File.WriteAllBytes(IO.Path.Combine(OutputDir, Name & "_frame" & Count & ".jpg"), Bytes)
        Next
        If Count > 0 Then
            DialogResult = DialogResult.OK
        Else
            L_Status.Text = "No frame was taken."
        End If
    End Sub

End Class
