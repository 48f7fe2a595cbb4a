''' <summary>
''' Exposes the library's ColoredTrackbar under this project's namespace, adding no members.
''' </summary>
Public Class ColoredTrackbar
    Inherits RenneLin.TrackBar.ColoredTrackbar
End Class
