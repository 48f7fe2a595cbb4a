Imports Cyotek.Windows.Forms

<TestFixture>
Public Class ImageBoxTests

    ''' <summary>40 x 30: red left half, blue right half.</summary>
    Private Shared Function TwoColourImage() As Bitmap
        Dim bmp As New Bitmap(40, 30)
        Using g = Graphics.FromImage(bmp)
            g.FillRectangle(Brushes.Red, 0, 0, 20, 30)
            g.FillRectangle(Brushes.Blue, 20, 0, 20, 30)
        End Using
        Return bmp
    End Function

    ''' <summary>Lets the test drag with the mouse as the user does in the photo editor.</summary>
    Private Class DragBox
        Inherits ImageBox
        Public Sub Drag(fromPoint As Point, toPoint As Point)
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, fromPoint.X, fromPoint.Y, 0))
            OnMouseMove(New MouseEventArgs(MouseButtons.Left, 0, toPoint.X, toPoint.Y, 0))
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, toPoint.X, toPoint.Y, 0))
        End Sub
    End Class

    ''' <summary>
    ''' The photo editor's crop: a selection dragged on the zoomed image is kept in image pixels and
    ''' GetSelectedImage hands back that part of the image.
    ''' </summary>
    <Test>
    Public Sub DraggedSelectionCropsTheImage()
        Using box As New DragBox With {.BorderStyle = BorderStyle.None, .Size = New Size(80, 60), .Image = TwoColourImage(), .Zoom = 200}
            Dim selected As Integer = 0
            AddHandler box.Selected, Sub() selected += 1
            ' At 200% the 80 x 60 image fills the box, so screen (30,10)-(50,50) is image (15,5)-(25,25).
            box.Drag(New Point(30, 10), New Point(50, 50))

            Assert.AreEqual(1, selected)
            Assert.AreEqual(New RectangleF(15, 5, 10, 20), box.SelectionRegion)
            Using crop As Bitmap = CType(box.GetSelectedImage(), Bitmap)
                Assert.AreEqual(New Size(10, 20), crop.Size)
                Assert.AreEqual(Color.Red.ToArgb(), crop.GetPixel(0, 0).ToArgb())
                Assert.AreEqual(Color.Red.ToArgb(), crop.GetPixel(4, 19).ToArgb())
                Assert.AreEqual(Color.Blue.ToArgb(), crop.GetPixel(5, 0).ToArgb())
                Assert.AreEqual(Color.Blue.ToArgb(), crop.GetPixel(9, 19).ToArgb())
            End Using
        End Using
    End Sub

    <Test>
    Public Sub SelectionOutsideTheImageGivesNoImage()
        Using box As New ImageBox With {.Image = TwoColourImage()}
            box.SelectionRegion = New RectangleF(50, 40, 10, 10)
            Assert.IsNull(box.GetSelectedImage())
            box.SelectionRegion = New RectangleF(35, 25, 10, 10)
            Assert.AreEqual(New Size(5, 5), box.GetSelectedImage().Size)
        End Using
    End Sub
End Class
