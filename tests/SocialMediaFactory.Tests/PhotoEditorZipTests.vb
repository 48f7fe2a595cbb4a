Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports SQLite
Imports WinControls.ListView

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class PhotoEditorZipTests

    ' Archives made for these tests with 7-Zip: a zip holding photos/one.txt ("one"),
    ' photos/2024/two.txt ("two two") and top.txt ("top"); a 7z holding docs/readme.txt
    ' ("first file"), docs/notes/b.txt ("second file, deeper") and pics/c.txt ("third").
    Private Const ZipArchive As String = "UEsDBBQAAAAAAAepj10AAAAAAAAAAAAAAAAHAAAAcGhvdG9zL1BLAwQUAAAAAAAHqY9dAAAAAAAAAAAAAAAADAAAAHBob3Rvcy8yMDI0L1BLAwQKAAAAAAAHqY9dRevH6wgAAAAIAAAAEwAAAHBob3Rvcy8yMDI0L3R3by50eHR0d28gdHdvClBLAwQKAAAAAAAHqY9dn6gX+AQAAAAEAAAADgAAAHBob3Rvcy9vbmUudHh0b25lClBLAwQKAAAAAAAHqY9dIvR4SQQAAAAEAAAABwAAAHRvcC50eHR0b3AKUEsBAj8DFAAAAAAAB6mPXQAAAAAAAAAAAAAAAAcAJAAAAAAAAAAQgO1BAAAAAHBob3Rvcy8KACAAAAAAAAEAGABdS8dl2IzdAQAAAAAAAAAAAAAAAAAAAABQSwECPwMUAAAAAAAHqY9dAAAAAAAAAAAAAAAADAAkAAAAAAAAABCA7UElAAAAcGhvdG9zLzIwMjQvCgAgAAAAAAABABgAXUvHZdiM3QEAAAAAAAAAAAAAAAAAAAAAUEsBAj8DCgAAAAAAB6mPXUXrx+sIAAAACAAAABMAJAAAAAAAAAAggKSBTwAAAHBob3Rvcy8yMDI0L3R3by50eHQKACAAAAAAAAEAGABdS8dl2IzdAQAAAAAAAAAAAAAAAAAAAABQSwECPwMKAAAAAAAHqY9dn6gX+AQAAAAEAAAADgAkAAAAAAAAACCApIGIAAAAcGhvdG9zL29uZS50eHQKACAAAAAAAAEAGABdS8dl2IzdAQAAAAAAAAAAAAAAAAAAAABQSwECPwMKAAAAAAAHqY9dIvR4SQQAAAAEAAAABwAkAAAAAAAAACCApIG4AAAAdG9wLnR4dAoAIAAAAAAAAQAYAMMYyGXYjN0BAAAAAAAAAAAAAAAAAAAAAFBLBQYAAAAABQAFANUBAADhAAAAAAA="
    Private Const SevenZipArchive As String = "N3q8ryccAATj4hRduQAAAAAAAAAiAAAAAAAAAPTjPr4BACRzZWNvbmQgZmlsZSwgZGVlcGVyCmZpcnN0IGZpbGUKdGhpcmQKAAAAgTMHrg/QluR8nz9HQQQPcQz8Nkp4WFain8AIsGEyHT33F8kyjDkLh7G4l7bA59wmP5vE4BX5gFsBiefOPg97XLCYsFgYnRdHsVVt4JEUiFlL6EiB1Rb1YpQLMjEQ3K39VMtpOc9mtxS+YeIcXqibTgTqBmbq177w567B3YSVHQA3utRlVTQJ9lJZmAAAABcGKQEJgJAABwsBAAEjAwEBBV0AEAAADIEWCgFBYWk/AAA="

    Private _folder As String

    ''' <summary>
    ''' The program's settings reads leave pooled SQLite connections open; they are closed before
    ''' the test process ends, as a closing program's would be.
    ''' </summary>
    <OneTimeTearDown>
    Public Sub CloseSettingsConnections()
        SQLiteAsyncConnection.ResetPool()
    End Sub

    <SetUp>
    Public Sub NewFolder()
        If StartupForm Is Nothing Then StartupForm = New MainWindow()
        _folder = Path.Combine(Path.GetTempPath(), "smf-photo-zip-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(_folder)
    End Sub

    <TearDown>
    Public Sub RemoveFolder()
        Directory.Delete(_folder, True)
    End Sub

    Private Shared Sub Mouse(box As Control, what As String, x As Integer, y As Integer)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        GetType(Control).GetMethod("OnMouse" & what, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {args})
    End Sub

    ''' <summary>Drags on the image box from one image point to another (the image is centred at 100% zoom).</summary>
    Private Shared Sub Drag(box As PicBoxEX, fromX As Integer, fromY As Integer, toX As Integer, toY As Integer)
        Dim left As Integer = (box.ClientSize.Width - box.Image.Width) \ 2
        Dim top As Integer = (box.ClientSize.Height - box.Image.Height) \ 2
        Mouse(box, "Down", left + fromX, top + fromY)
        Mouse(box, "Move", left + toX, top + toY)
        Mouse(box, "Up", left + toX, top + toY)
    End Sub

    <Test>
    Public Sub PhotoEditor_OpensZoomsSelectsCropsAndSavesTheCroppedImage()
        Dim input As String = Path.Combine(_folder, "photo.png")
        Using bmp As New Bitmap(200, 100)
            Using g = Graphics.FromImage(bmp)
                g.FillRectangle(Brushes.Red, 0, 0, 100, 100)
                g.FillRectangle(Brushes.Blue, 100, 0, 100, 100)
            End Using
            bmp.Save(input, ImageFormat.Png)
        End Using

        Using editor As New _PhotoEditor
            editor.Show()
            editor.OpenImage(input)
            Assert.AreEqual(New Size(200, 100), editor.PicBoxEX_Original.Image.Size)

            editor.B_Original_ZoomIn.PerformClick()
            Assert.That(editor.PicBoxEX_Original.Zoom, [Is].GreaterThan(100))
            Assert.AreEqual(editor.PicBoxEX_Original.Zoom & "%", editor.StatusZoom.Text)
            editor.B_Original_ZoomOut.PerformClick()
            editor.B_Original_ZoomOut.PerformClick()
            Assert.That(editor.PicBoxEX_Original.Zoom, [Is].LessThan(100))
            editor.B_Original_ActualSize.PerformClick()
            Assert.AreEqual("100%", editor.CB_Original_ZoomLevels.Text)

            editor.B_Crop.PerformClick()
            Assert.IsTrue(editor.P_Crop.Visible)
            ' A drag past the image's corner selects up to the image's edge only.
            Drag(editor.PicBoxEX_Original, 150, 50, 400, 300)
            Assert.AreEqual(New Size(50, 50), editor.PicBoxEX_Preview.Image.Size)
            Drag(editor.PicBoxEX_Original, 20, 10, 120, 60)
            Assert.AreEqual(New Size(100, 50), editor.PicBoxEX_Preview.Image.Size)
            Assert.AreEqual({"20", "10", "120", "60"}, {editor.T_Crop_Left.Text, editor.T_Crop_Top.Text, editor.T_Crop_Right.Text, editor.T_Crop_Bottom.Text})
            editor.B_Apply_Crop.PerformClick()

            editor.CBox_Formats.SelectedItem = "Jpeg"
            Dim output As String = Path.Combine(_folder, "cropped.jpg")
            editor.SaveImage(output)
            Dim bytes As Byte() = File.ReadAllBytes(output)
            CollectionAssert.AreEqual(New Byte() {&HFF, &HD8}, bytes.Take(2).ToArray(), "saved as JPEG")
            Using saved As New Bitmap(output)
                Assert.AreEqual(New Size(100, 50), saved.Size)
                Assert.That(saved.GetPixel(5, 25).R, [Is].GreaterThan(200), "the left of the crop is red")
                Assert.That(saved.GetPixel(95, 25).B, [Is].GreaterThan(200), "the right of the crop is blue")
            End Using
            editor.Close()
        End Using
    End Sub

    Private Shared Function Child(nodes As IEnumerable(Of TreeListNode), text As String) As TreeListNode
        Return nodes.Single(Function(n) n.Text = text)
    End Function

    Private Shared Sub OpenArchive(explorer As _ZipRarExplorer, archive As String)
        explorer.T_CompressFilePath.Text = archive
        Dim button As Control = explorer.T_CompressFilePath.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "ButtonPart")
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    <Test>
    Public Sub ArchiveExplorer_ListsZipAnd7zFoldersAndFilesInATree_AndExtractsOneEntryOrAll()
        Dim zip As String = Path.Combine(_folder, "pictures.zip")
        File.WriteAllBytes(zip, Convert.FromBase64String(ZipArchive))
        Dim sevenZip As String = Path.Combine(_folder, "documents.7z")
        File.WriteAllBytes(sevenZip, Convert.FromBase64String(SevenZipArchive))

        Using explorer As New _ZipRarExplorer
            explorer.Show()
            OpenArchive(explorer, zip)
            Dim nodes = explorer.TreeListView1.Nodes
            CollectionAssert.AreEquivalent({"photos", "top.txt"}, nodes.Select(Function(n) n.Text))
            Dim photos = Child(nodes, "photos")
            CollectionAssert.AreEquivalent({"2024", "one.txt"}, photos.Nodes.Select(Function(n) n.Text))
            Dim two = Child(Child(photos.Nodes, "2024").Nodes, "two.txt")
            Assert.IsInstanceOf(Of CompressFileNode)(two)
            Assert.AreEqual("8 Bytes", two.SubItems(0), "the size column")

            Child(photos.Nodes, "one.txt").Checked = True
            explorer.B_addAllChecked.PerformClick()
            Dim one As String = Path.Combine(_folder, "pictures", "photos", "one.txt")
            CollectionAssert.AreEqual({one}, explorer.ExtractedFiles)
            Assert.AreEqual("one" & vbLf, File.ReadAllText(one))
            Assert.IsFalse(File.Exists(Path.Combine(_folder, "pictures", "top.txt")), "unchecked entries stay in the archive")
            explorer.Close()
        End Using

        Using explorer As New _ZipRarExplorer
            explorer.Show()
            OpenArchive(explorer, sevenZip)
            Dim nodes = explorer.TreeListView1.Nodes
            CollectionAssert.AreEquivalent({"docs", "pics"}, nodes.Select(Function(n) n.Text))
            CollectionAssert.AreEquivalent({"notes", "readme.txt"}, Child(nodes, "docs").Nodes.Select(Function(n) n.Text))
            For Each node In nodes
                node.Checked = True
            Next
            explorer.B_addAllChecked.PerformClick()
            Dim target As String = Path.Combine(_folder, "documents")
            CollectionAssert.AreEquivalent({Path.Combine(target, "docs", "notes", "b.txt"), Path.Combine(target, "docs", "readme.txt"), Path.Combine(target, "pics", "c.txt")},
                                           explorer.ExtractedFiles)
            Assert.AreEqual("second file, deeper" & vbLf, File.ReadAllText(Path.Combine(target, "docs", "notes", "b.txt")))
            Assert.AreEqual("third" & vbLf, File.ReadAllText(Path.Combine(target, "pics", "c.txt")))
            explorer.Close()
        End Using
    End Sub

End Class
