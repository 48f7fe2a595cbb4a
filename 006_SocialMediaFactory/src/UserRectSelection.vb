''' <summary>
''' The crop rectangle of the photo editor: SetPictureBox makes it the image box's selection (in
''' image pixels), which the user then redraws by dragging on the image; RemoveRectangle clears it.
''' </summary>
Public Class UserRectSelection
    Private ReadOnly _rect As Rectangle
    Private _box As Cyotek.Windows.Forms.ImageBox

    Public Sub New(Rect As Rectangle)
        _rect = Rect
    End Sub

    Public Sub SetPictureBox(Box As Cyotek.Windows.Forms.ImageBox)
        If Box Is Nothing Then Throw New ArgumentNullException(NameOf(Box))
        _box = Box
        Box.SelectionRegion = _rect
    End Sub

    Public Sub RemoveRectangle()
        If _box Is Nothing Then Exit Sub
        _box.SelectionRegion = RectangleF.Empty
        _box = Nothing
    End Sub
End Class
