' When the form loads, a background worker reads the -N= and -F= command-line options and passes
' the -N value to FFmpegMediaInfo. It asks that library for frames at the comma-separated second
' offsets given in -F, and writes each returned frame to standard output as one line of
' Base64-encoded JPEG. Progress callbacks move the progress bar, and the form closes when the
' worker completes.
Imports System.Drawing.Imaging
Imports MultiThumbnail

Public Class Video2FramesForm
	Protected Shared RandomCharactar As New Random()

	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		BackgroundWorker1.RunWorkerAsync()
	End Sub

	Private Function RandomString10Chart(length As Integer) As String
		' Repeats the 36-character alphabet length times and picks one random character from each
		' copy, so length 3 gives a string such as "k0x".
		Return New String((From s As String In Enumerable.Repeat("abcdefghijklmnopqrstuvwxyz0123456789", length)
						   Select s(RandomCharactar.Next(s.Length))).ToArray())
	End Function

	Private Function Bitmap2Bytes(img As Bitmap) As [Byte]()
		Dim tmpStream As New IO.MemoryStream()
		img.Save(tmpStream, ImageFormat.Jpeg)
		Return tmpStream.ToArray()
	End Function

	Private Function Name2Ext(name As String) As ImageFormat
		Select Case name
			Case "jpg"
				Return ImageFormat.Jpeg
			Case "bmp"
				Return ImageFormat.Bmp
			Case "gif"
				Return ImageFormat.Gif
			Case "png"
				Return ImageFormat.Png
		End Select
	End Function

	Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
		' Each option keeps the text between the first and second "=" and is Nothing when the
		' option is absent.
		Dim N = Environment.GetCommandLineArgs().Where(Function(x) x.StartsWith("-N=")).Select(Function(x) x.Split("=")(1)).FirstOrDefault()
		Dim O = Environment.GetCommandLineArgs().Where(Function(x) x.StartsWith("-O=")).Select(Function(x) x.Split("=")(1)).FirstOrDefault()
		Dim Ext = Environment.GetCommandLineArgs().Where(Function(x) x.StartsWith("-E=")).Select(Function(x) x.Split("=")(1)).FirstOrDefault()
		Dim F = Environment.GetCommandLineArgs().Where(Function(x) x.StartsWith("-F=")).Select(Function(x) x.Split("=")(1)).FirstOrDefault()
		' F must be present; "1.5,3" becomes offsets of 1.5 and 3 seconds.
		Dim RateList = F.Split(",").ToList()
		Using MediaInfo As New FFmpegMediaInfo(N)
			Dim positions As New List(Of TimeSpan)()
			RateList.ForEach(Sub(v) positions.Add(TimeSpan.FromSeconds(v)))
			Dim videoFrameEntries = MediaInfo.GetFrames(-1, positions, True, AddressOf UpdateProgress)
			Dim FrameCount = 0
			For Each src As VideoFrameEntry In videoFrameEntries
				Dim dst = src.Picture
				FrameCount += 1
				Dim b64 = Convert.ToBase64String(Bitmap2Bytes(dst))
				Console.WriteLine(b64)
			Next
		End Using
	End Sub
	Private Function UpdateProgress(index As Integer, count As Integer) As Boolean
		Dim percent As Double = Convert.ToDouble(index) / Convert.ToDouble(count) * 100.0F
		' Scales the percentage to tenths and clamps it to 0–1000, so index 3 of 8 gives 37.5% and
		' a value of 375.
		ProgressBar1.Value = Math.Min(1000, Math.Max(0, Convert.ToInt32(percent * 10)))
		Return False
	End Function
	Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
		Close()
	End Sub

End Class
