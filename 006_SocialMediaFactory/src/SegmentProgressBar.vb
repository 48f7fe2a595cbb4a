''' <summary>
''' Exposes the library's SegmentProgressBar under this project's namespace, adding no members.
''' </summary>
Public Class SegmentProgressBar
    Inherits RenneLin.ProgressBar.SegmentProgressBar
End Class
