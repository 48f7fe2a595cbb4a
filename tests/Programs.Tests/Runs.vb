Imports System.Reflection

''' <summary>Short test videos made by ffmpeg, the programs run under Mono, and what the tests read back.</summary>
Module Runs

    ''' <summary>The folder of this test assembly, which also holds the programs' builds.</summary>
    Public ReadOnly Property BinFolder As String
        Get
            Return Path.GetDirectoryName(New Uri(Assembly.GetExecutingAssembly().CodeBase).LocalPath)
        End Get
    End Property

    Public Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "programs-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A testsrc video of the given seconds, 160x120 at 10 frames per second.</summary>
    Public Function MakeVideo(folder As String, name As String, seconds As Integer) As String
        Dim file = Path.Combine(folder, name)
        Dim r = Run("ffmpeg", "-v error -y -f lavfi -i testsrc=duration=" & seconds & ":size=160x120:rate=10 -pix_fmt yuv420p """ & file & """")
        Assert.AreEqual(0, r.ExitCode, r.Errors)
        Return file
    End Function

    ''' <summary>The frame ffmpeg itself takes at that second.</summary>
    Public Function FfmpegFrame(video As String, seconds As String) As Bitmap
        Dim file = Path.ChangeExtension(video, seconds & ".png")
        Run("ffmpeg", "-v error -y -ss " & seconds & " -i """ & video & """ -frames:v 1 """ & file & """")
        Using img = Image.FromFile(file)
            Return New Bitmap(img)
        End Using
    End Function

    ''' <summary>Runs one of the built programs under Mono (the tests run inside Xvfb).</summary>
    Public Function RunProgram(exe As String, ParamArray args As String()) As (ExitCode As Integer, Output As String, Errors As String)
        Return Run("mono", """" & Path.Combine(BinFolder, exe) & """ " & String.Join(" ", args.Select(Function(a) """" & a & """")))
    End Function

    Public Function Run(tool As String, arguments As String) As (ExitCode As Integer, Output As String, Errors As String)
        Dim psi As New ProcessStartInfo(tool, arguments) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(psi)
            Dim errors = p.StandardError.ReadToEndAsync()
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(120000) Then
                p.Kill()
                Assert.Fail(tool & " " & arguments & " did not end")
            End If
            p.WaitForExit()
            Return (p.ExitCode, output.Result, errors.Result)
        End Using
    End Function

    ''' <summary>
    ''' The runs of pixels other than the background, at least minLength long, along a row (or a
    ''' column) of the picture: on a sheet, the thumbnails that line crosses.
    ''' </summary>
    Public Function CountRuns(bmp As Bitmap, background As Color, horizontal As Boolean, at As Integer, minLength As Integer) As Integer
        Dim count = 0, stretch = 0
        Dim length = If(horizontal, bmp.Width, bmp.Height)
        For i = 0 To length
            Dim inside = i < length AndAlso
                (If(horizontal, bmp.GetPixel(i, at), bmp.GetPixel(at, i))).ToArgb() <> background.ToArgb()
            If inside Then
                stretch += 1
            Else
                If stretch >= minLength Then count += 1
                stretch = 0
            End If
        Next
        Return count
    End Function

    ''' <summary>Mean difference of grey values on a grid of points of two same-sized pictures.</summary>
    Public Function Difference(a As Bitmap, b As Bitmap) As Double
        Dim sum = 0.0, n = 0
        For y = 0 To a.Height - 1 Step 3
            For x = 0 To a.Width - 1 Step 3
                sum += Math.Abs(a.GetPixel(x, y).GetBrightness() - b.GetPixel(x, y).GetBrightness())
                n += 1
            Next
        Next
        Return sum / n
    End Function

    ''' <summary>Calls a private member of a form the way its event wiring would.</summary>
    Public Function CallPrivate(target As Object, name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static).Invoke(target, args)
    End Function

    Public Function GetPrivate(target As Object, name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>Pumps the window messages until the condition holds (or fails after a minute).</summary>
    Public Sub WaitFor(condition As Func(Of Boolean))
        Dim until = DateTime.Now.AddMinutes(1)
        While Not condition()
            If DateTime.Now > until Then Assert.Fail("timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

End Module
