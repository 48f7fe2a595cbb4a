' The program's start: runs Video2FramesForm, which reads its switches (-N= the video, -F= the
' seconds) from the command line and closes itself when its work is done.
Module Program
	Sub Main()
		Application.Run(New Video2FramesForm())
	End Sub
End Module
