''' <summary>
''' A row of the archive explorer: one file of the archive, shown by its name under the node of its
''' folder.
''' </summary>
Public Class CompressFileNode
    Inherits WinControls.ListView.TreeListNode

    ''' <summary>The entry's place in the archive, for SevenZipExtractor.ExtractFile.</summary>
    Public Property _Index As Integer
    Public Property _FileName As String
    ''' <summary>The entry's unpacked size in bytes.</summary>
    Public Property _Size As ULong

    Public Sub New(FileInfo As SevenZip.ArchiveFileInfo)
        _Index = FileInfo.Index
        _FileName = FileInfo.FileName
        _Size = FileInfo.Size
        Text = FileInfo.FileName.Split("\"c).Last()
    End Sub
End Class
