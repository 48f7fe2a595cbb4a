Imports System.Drawing.Imaging

''' <summary>Video2Frames: the frames at the asked seconds as base64 JPEG lines on standard output.</summary>
<TestFixture>
Public Class Video2FramesTests
    Const Exe = "Video2Frames.exe"
    Private folder As String
    Private clip As String

    <OneTimeSetUp>
    Public Sub MakeClip()
        folder = NewFolder()
        clip = MakeVideo(folder, "clip.mp4", 4)
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveFolder()
        Directory.Delete(folder, True)
    End Sub

    <Test>
    Public Sub PrintsOneBase64JpegLinePerAskedSecond()
        Dim r = RunProgram(Exe, "-N=" & clip, "-F=1,2.5")

        Assert.AreEqual(0, r.ExitCode, r.Errors)
        Dim lines = r.Output.Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
        Assert.AreEqual(2, lines.Length)
        Dim seconds = {"1", "2.5"}
        For i = 0 To 1
            Using jpeg As New MemoryStream(Convert.FromBase64String(lines(i))), frame As New Bitmap(jpeg)
                Assert.AreEqual(ImageFormat.Jpeg.Guid, frame.RawFormat.Guid)
                Assert.AreEqual(New Size(160, 120), frame.Size)
                ' It is the frame at its own second, not the one at the other.
                Using own = FfmpegFrame(clip, seconds(i)), other = FfmpegFrame(clip, seconds(1 - i))
                    Assert.Less(Difference(frame, own), Difference(frame, other), seconds(i))
                End Using
            End Using
        Next
    End Sub

    <Test>
    Public Sub APositionPastTheEndOrNoPositionsClosesWithoutFrames()
        For Each args In {({"-N=" & clip, "-F=1,9"}), ({"-N=" & clip})}
            Dim r = RunProgram(Exe, args)
            Assert.AreEqual(0, r.ExitCode, r.Errors)
            Assert.AreEqual("", r.Output.Trim(), String.Join(" ", args))
        Next
    End Sub

End Class
