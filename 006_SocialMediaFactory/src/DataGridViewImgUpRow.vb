Imports System.Threading
''' <summary>
''' One image of the image uploader's grid: where the image comes from (a file, a web address, a
''' stream or bytes), the host it goes to and the cells the uploader writes (status, progress,
''' output link).
''' </summary>
Public Class DataGridViewImgUpRow
    Inherits DataGridViewRow
    Property _Token As CancellationToken
    Property _ImagePath As Object
    Property _ImagePathType As Enums.ImagePathTypeEnum
    Property _ImageName As String
    Property _ImageExt As String
    Property _IsManipulationApplied As Boolean
    Property _RemoveCompletedOrCancelled As Boolean
    Public cts As New CancellationTokenSource
    Public Sub New _
                (ByVal Image As Object,
                 ByVal ImageType As Enums.ImagePathTypeEnum,
                 ByVal UploadServer As Enums.ImagesUploadServersEnum,
                 ByVal ImageFileName As String,
                 ByVal ImageFileExt As String,
                 ByVal RemoveCompleted As Boolean,
                 ByVal GetImageSize As Boolean)
        MyBase.New()

        ' Cells are added in the grid's column order: check, server, location, size, status,
        ' progress, percentage, output, apply manipulation, start, cancel.
        With Cells
            .Add(New DataGridViewCheckBoxCell With {.Value = True})
            Dim c As New DataGridViewComboBoxCell
            With c
                .Items.AddRange(
                     [Enum].GetValues(GetType(Enums.ImagesUploadServersEnum)).
                     Cast(Of Enums.ImagesUploadServersEnum).Select(Function(x) x.ToString).ToArray)
                .Value = UploadServer.ToString
            End With
            .Add(c)
            .Add(New DataGridViewTextBoxCell With {.Value = If(ImageType = Enums.ImagePathTypeEnum.Local Or ImageType = Enums.ImagePathTypeEnum.Url, Image.ToString, TypeString(ImageType))})
            ' The size is read once, when the row is built, and only when the size toggle is on.
            .Add(New DataGridViewTextBoxCell With {.Value = If(GetImageSize, FuncCore.IMGsize(Image, ImageType), String.Empty)})
            .Add(New DataGridViewTextBoxCell With {.Value = String.Empty})
            .Add(New DataGridViewTextBoxCell With {.Value = String.Empty})
            .Add(New DataGridViewProgressCell With {.Value = 0})
            .Add(New DataGridViewTextBoxCell With {.Value = String.Empty})
            .Add(New DataGridViewCheckBoxCell With {.Value = False})
            ' The start and cancel cells show the images of their columns.
            .Add(New DataGridViewImageCell With {.Value = My.Resources.Resources.start20})
            .Add(New DataGridViewImageCell With {.Value = My.Resources.Resources.shutdown20})
        End With

        _Token = cts.Token
        _ImagePath = Image
        _ImagePathType = ImageType
        ' Images without a name (clipboard, banner) get a random five-character one.
        _ImageExt = If(String.IsNullOrEmpty(ImageFileExt), ".jpg", If(ImageFileExt.StartsWith("."), ImageFileExt, "." & ImageFileExt))
        _ImageName = If(String.IsNullOrEmpty(ImageFileName), ISisFunctions.GenerateRandomString.RandomString10Chart(5) & _ImageExt, ImageFileName)
        _RemoveCompletedOrCancelled = RemoveCompleted
    End Sub

    ''' <summary>
    ''' The host the row's server cell names (the user may change it after the row was added).
    ''' </summary>
    ReadOnly Property _ImageServers As Enums.ImagesUploadServersEnum
        Get
            Return CType([Enum].Parse(GetType(Enums.ImagesUploadServersEnum), CStr(Cells(1).Value)), Enums.ImagesUploadServersEnum)
        End Get
    End Property

    ''' <summary>
    ''' The output cell's text (the uploaded or shortened link), empty while there is none.
    ''' </summary>
    ReadOnly Property _OutputUrl As String
        Get
            Return If(CStr(Cells(7).Value), String.Empty)
        End Get
    End Property

    ''' <summary>
    ''' The image's bytes for a file or bytes row; Nothing for a web or stream row.
    ''' </summary>
    ReadOnly Property imgBytes As Byte()
        Get
            Select Case _ImagePathType
                Case Enums.ImagePathTypeEnum.Local
                    Return IO.File.ReadAllBytes(CStr(_ImagePath))
                Case Enums.ImagePathTypeEnum.Bytes
                    Return CType(_ImagePath, Byte())
            End Select
            Return Nothing
        End Get
    End Property

    ReadOnly Property ImageFileNameNoExt As String
        Get
            Return IO.Path.GetFileNameWithoutExtension(_ImageName)
        End Get
    End Property

    ReadOnly Property ImageFileExtension As String
        Get
            Return _ImageExt
        End Get
    End Property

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
