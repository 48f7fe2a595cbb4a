Imports System.IO
Imports System.IO.Compression
Imports SevenZip

<TestFixture>
Public Class SevenZipExtractorTests
    Private _dir As String

    <SetUp>
    Public Sub MakeFolder()
        _dir = Path.Combine(Path.GetTempPath(), "sevenzip-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(_dir)
    End Sub

    <TearDown>
    Public Sub RemoveFolder()
        Directory.Delete(_dir, True)
    End Sub

    ''' <summary>
    ''' The archive explorer and the uploaders list an archive, skip its folders and extract each
    ''' file by its index.
    ''' </summary>
    <Test>
    Public Sub ListsAZipAndExtractsAnEntryByIndex()
        Dim zipPath As String = Path.Combine(_dir, "pics.zip")
        Dim photo As Byte() = Enumerable.Range(0, 3000).Select(Function(i) CByte(i Mod 251)).ToArray()
        Using zip = ZipFile.Open(zipPath, ZipArchiveMode.Create)
            Using w As New StreamWriter(zip.CreateEntry("readme.txt").Open())
                w.Write("hello archive")
            End Using
            zip.CreateEntry("photos/")
            Using s = zip.CreateEntry("photos/cat.jpg").Open()
                s.Write(photo, 0, photo.Length)
            End Using
        End Using

        Using archive As New SevenZipExtractor(zipPath)
            Dim entries = archive.ArchiveFileData
            CollectionAssert.AreEqual({"readme.txt", "photos", "photos\cat.jpg"}, entries.Select(Function(f) f.FileName).ToArray())
            CollectionAssert.AreEqual({False, True, False}, entries.Select(Function(f) f.IsDirectory).ToArray())
            Assert.AreEqual(CULng(3000), entries(2).Size)

            Dim started As New List(Of String)
            AddHandler archive.FileExtractionStarted, Sub(o, e) started.Add(e.FileInfo.FileName)
            Dim ms As New MemoryStream
            archive.ExtractFile(entries(2).Index, ms)
            CollectionAssert.AreEqual(photo, ms.ToArray())
            CollectionAssert.AreEqual({"photos\cat.jpg"}, started)
        End Using
    End Sub

    <Test>
    Public Sub AFileThatIsNoArchiveIsRefused()
        Dim notZip As String = Path.Combine(_dir, "notes.zip")
        File.WriteAllText(notZip, "just some text, not an archive")
        Using archive As New SevenZipExtractor(notZip)
            Assert.Throws(Of SevenZipArchiveException)(Sub() archive.ArchiveFileData.ToList())
        End Using
    End Sub
End Class
