Imports System.Threading
''' <summary>
''' One file of the file uploader's grid: where the file comes from (a path, a stream or bytes), the
''' host it goes to and the cells the uploader writes (status image, output link).
''' </summary>
Public Class DataGridViewFileUpRow
    Inherits DataGridViewRow
    Property _Token As CancellationToken
    Property _FilePath As Object
    Property _FilePathType As Enums.ImagePathTypeEnum
    Property _FileName As String
    Property _FileExt As String
    Property _FileServers As Enums.FilesUploadServersEnum
    Property _RemoveCompletedOrCancelled As Boolean
    Public cts As New CancellationTokenSource
    Public Sub New _
                (ByVal TheFile As Object,
                 ByVal FileType As Enums.ImagePathTypeEnum,
                 ByVal UploadServer As Enums.FilesUploadServersEnum,
                 ByVal FileName As String,
                 ByVal FileExt As String,
                 ByVal RemoveCompleted As Boolean,
                 ByVal GetFileSize As Boolean)
        MyBase.New()

        ' Cells are added in the grid's column order: check, server, location, size, status,
        ' progress, percentage, output, start, cancel. The host classes put the ProgressUploader_*
        ' images in the status cell, so it is an image cell (empty until an upload starts).
        With Cells
            .Add(New DataGridViewCheckBoxCell With {.Value = True})
            Dim c As New DataGridViewComboBoxCell
            With c
                .Items.AddRange(
                     [Enum].GetValues(GetType(Enums.FilesUploadServersEnum)).
                     Cast(Of Enums.FilesUploadServersEnum).Select(Function(x) x.ToString).ToArray)
                .Value = UploadServer.ToString
            End With
            .Add(c)
            .Add(New DataGridViewTextBoxCell With {.Value = If(FileType = Enums.ImagePathTypeEnum.Local Or FileType = Enums.ImagePathTypeEnum.Url, TheFile.ToString, TypeString(FileType))})
            ' The size is read once, when the row is built, and only when the size toggle is on.
            .Add(New DataGridViewTextBoxCell With {.Value = If(GetFileSize, FuncCore.IMGsize(TheFile, FileType), String.Empty)})
            .Add(New DataGridViewImageCell With {.Style = New DataGridViewCellStyle With {.NullValue = Nothing}})
            .Add(New DataGridViewTextBoxCell With {.Value = String.Empty})
            .Add(New DataGridViewProgressCell With {.Value = 0})
            .Add(New DataGridViewTextBoxCell With {.Value = String.Empty})
            ' The start and cancel cells show their columns' images.
            .Add(New DataGridViewImageCell With {.Value = My.Resources.start20})
            .Add(New DataGridViewImageCell With {.Value = My.Resources.shutdown20})
        End With

        _Token = cts.Token
        _FilePath = TheFile
        _FilePathType = FileType
        _FileServers = UploadServer
        _FileExt = FileExt
        ' Files without a name get a random five-character one.
        _FileName = If(String.IsNullOrEmpty(FileName), ISisFunctions.GenerateRandomString.RandomString10Chart(5) & FileExt, FileName)
        _RemoveCompletedOrCancelled = RemoveCompleted
    End Sub

    ''' <summary>
    ''' The file's content from its path, its stream (read from the start), its bytes or its web
    ''' address.
    ''' </summary>
    Public Async Function GetFileStream(_Token As CancellationToken) As Task(Of IO.Stream)
        Select Case _FilePathType
            Case Enums.ImagePathTypeEnum.Local
                Return New IO.FileStream(CStr(_FilePath), IO.FileMode.Open, IO.FileAccess.Read)
            Case Enums.ImagePathTypeEnum.Stream
                Dim TheStream As IO.Stream = CType(_FilePath, IO.Stream)
                Dim Copy As New IO.MemoryStream()
                TheStream.Position = 0
                Await TheStream.CopyToAsync(Copy)
                Copy.Position = 0
                Return Copy
            Case Enums.ImagePathTypeEnum.Bytes
                Return New IO.MemoryStream(CType(_FilePath, Byte()))
            Case Else
                Return Await FuncCore.GET_DownloadFileAsStream(CStr(_FilePath), Nothing, Nothing, 10, _Token)
        End Select
    End Function

    ''' <summary>
    ''' This returns Nothing for Local and Url, which are shown by their path instead.
    ''' </summary>
    Function TypeString(ByVal typ As Enums.ImagePathTypeEnum)
        Dim y
        Select Case typ
            Case Enums.ImagePathTypeEnum.Stream
                y = "In-Memory"
            Case Enums.ImagePathTypeEnum.Bytes
                y = "In-Bytes"
        End Select
        Return y
    End Function

End Class
