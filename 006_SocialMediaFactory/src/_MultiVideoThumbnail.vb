''' <summary>
''' Makes a thumbnail sheet of a video with the ThumbSheet Creator (017, beside the program) and the
''' sheet settings (columns, rows, width, margin, padding, image type); the sheet is written to the
''' program's _output folder, where the image uploader takes it.
''' </summary>
Public Class _MultiVideoThumbnail
    Inherits Form

    Friend WithEvents T_Video As New TextBox With {.Location = New Point(12, 12), .Width = 320}
    Friend WithEvents B_Browse As New Button With {.Text = "...", .Location = New Point(338, 10), .Width = 40}
    Friend WithEvents L_Status As New Label With {.Location = New Point(12, 44), .AutoSize = True}
    Friend WithEvents B_Create As New Button With {.Text = "Create", .Location = New Point(220, 72)}
    Friend WithEvents B_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(300, 72)}

    Public Sub New()
        Text = "Video thumbnail sheet"
        ClientSize = New Size(390, 108)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.AddRange({T_Video, B_Browse, L_Status, B_Create, B_Cancel})
        CancelButton = B_Cancel
    End Sub

    Private Sub B_Browse_Click(sender As Object, e As EventArgs) Handles B_Browse.Click
        Using open As New PrireLor.FileFolderDialogs.VistaOpenFileDialog With {.Filter = "Video Files|*.mp4;*.avi;*.mkv;*.mov;*.wmv;*.webm|All Files|*.*", .Title = "Select video"}
            If open.ShowDialog(Me) = DialogResult.OK Then T_Video.Text = open.FileName
        End Using
    End Sub

    Private Async Sub B_Create_Click(sender As Object, e As EventArgs) Handles B_Create.Click
        If Not IO.File.Exists(T_Video.Text) Then
            MsgBox("Select a video.")
            Exit Sub
        End If
        Dim OutputDir As String = IO.Path.Combine(Application.StartupPath, "_output")
        IO.Directory.CreateDirectory(OutputDir)
        With ReadOnlySettings.RO_Seting
            ' The setting counts image types as the program's type lists do (ImageExtToImageFormat: 0 JPG,
            ' 1 PNG, 2 BMP, 3 GIF, 4 TIFF); /I= counts 0 BMP, 1 GIF, 2 JPG, 3 PNG, 4 TIF. The sheet's name
            ' ends as its type does.
            Dim Types As String() = {"jpg", "png", "bmp", "gif", "tif"}
            Dim SheetTypeCodes As Integer() = {2, 3, 0, 1, 4}
            Dim TypeIndex As Integer = If(.MultiThumbnailImgExt >= 0 AndAlso .MultiThumbnailImgExt < Types.Length, .MultiThumbnailImgExt, 0)
            Dim Sheet As String = IO.Path.Combine(OutputDir, IO.Path.GetFileNameWithoutExtension(T_Video.Text) & "." & Types(TypeIndex))
            Dim Args As New List(Of String) From {"/A=0", "/X=1", "/I=" & SheetTypeCodes(TypeIndex), "/O=" & Sheet}
            If .MultiThumbnailColumnsNum > 0 Then Args.Add("/C=" & .MultiThumbnailColumnsNum)
            If .MultiThumbnailRowsNum > 0 Then Args.Add("/R=" & .MultiThumbnailRowsNum)
            If .MultiThumbnailWidth > 0 Then Args.Add("/W=" & .MultiThumbnailWidth)
            If .MultiThumbnailMarginSpace > 0 Then Args.Add("/M=" & .MultiThumbnailMarginSpace)
            If .MultiThumbnailPaddingSpace > 0 Then Args.Add("/P=" & .MultiThumbnailPaddingSpace)
            Args.Add(T_Video.Text)
            L_Status.Text = "Creating..."
            B_Create.Enabled = False
            Await RunTool("ThumbSheetCreator.exe", Args)
            B_Create.Enabled = True
            If IO.File.Exists(Sheet) Then
                DialogResult = DialogResult.OK
            Else
                L_Status.Text = "No sheet was made."
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs one of the programs that stand beside this one (under Mono through mono) with the
    ''' arguments, and answers what it wrote to its standard output.
    ''' </summary>
    Friend Shared Async Function RunTool(ExeName As String, Args As IEnumerable(Of String)) As Task(Of String)
        Dim Exe As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(_MultiVideoThumbnail).Assembly.Location), ExeName)
        Dim Quoted As String = String.Join(" ", Args.Select(Function(a) """" & a & """"))
        Dim psi As New ProcessStartInfo With {.UseShellExecute = False, .RedirectStandardOutput = True, .CreateNoWindow = True}
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            psi.FileName = "mono"
            psi.Arguments = """" & Exe & """ " & Quoted
        Else
            psi.FileName = Exe
            psi.Arguments = Quoted
        End If
        Using p As Process = Process.Start(psi)
            Dim Output As String = Await p.StandardOutput.ReadToEndAsync()
            Await Task.Run(Sub() p.WaitForExit())
            Return Output
        End Using
    End Function

End Class
