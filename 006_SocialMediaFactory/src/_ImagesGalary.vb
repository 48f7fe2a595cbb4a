' Gathers images as (source, kind) pairs and shows them in an image list view when the form loads.
' Bytes and streams are first written to temp files and stored as local paths, so the list holds
' only file paths or web addresses. Load reads the list once, so NewItem calls must come before
' the form is shown. A combo box switches the view mode.
Imports System.IO
Imports SocialMedia_Factory.Enums
Public Class _ImagesGalary


    Public Property _ImagesList_ As New List(Of KeyValuePair(Of Object, GalaryImageTypeEnum))

    ''' <summary>
    ''' Adds one image of the uploader's grid to the list the gallery shows: a file by its path, a
    ''' web image by its address, bytes or a stream through a file under the temp folder.
    ''' </summary>
    Public Sub NewItem(_ImagePath As Object, _ImagePathType As ImagePathTypeEnum, _ImageName As String, _ImageExt As String, _IsManipulationApplied As Boolean)
        Select Case _ImagePathType
            Case ImagePathTypeEnum.Local
                _ImagesList_.Add(New KeyValuePair(Of Object, GalaryImageTypeEnum)(_ImagePath, GalaryImageTypeEnum.local))
            Case ImagePathTypeEnum.Url
                _ImagesList_.Add(New KeyValuePair(Of Object, GalaryImageTypeEnum)(_ImagePath, GalaryImageTypeEnum.remote))
            Case Else
                ' The generated prefix keeps temp files distinct when two images share a name, and
                ' GetFileName drops any folders in the given name.
                Dim TempFile As String = Path.Combine(Path.GetTempPath(), GenerateRandomString.RandomString10Chart(8) & "_" & Path.GetFileName(_ImageName))
                ' Any type other than Stream is cast straight to a byte array.
                Dim Bytes As Byte() = If(_ImagePathType = ImagePathTypeEnum.Stream, FuncCore.StreamToBytes(CType(_ImagePath, Stream)), CType(_ImagePath, Byte()))
                File.WriteAllBytes(TempFile, Bytes)
                _ImagesList_.Add(New KeyValuePair(Of Object, GalaryImageTypeEnum)(TempFile, GalaryImageTypeEnum.local))
        End Select
    End Sub
    Private Sub _ImagesGalary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = StartupForm.Icon
        Dim dgx = New DragControl() With {.TargetControl = P_TITLE, .MaximiseOnDoubleClick = False}
        Dim dgx1 = New DragControl() With {.TargetControl = L_apptitle, .MaximiseOnDoubleClick = False}
        ' Duplicate names are allowed because sources from different folders or addresses can
        ' share a file name.
        ImageListView1.AllowDuplicateFileNames = True
        ImageListView1.IntegralScroll = True
        If _ImagesList_.Any Then
            For Each s_ In _ImagesList_
                Select Case s_.Value
                    Case GalaryImageTypeEnum.local
                        ImageListView1.Items.Add(s_.Key)
                    Case GalaryImageTypeEnum.remote
                        ' Remote items take the last segment of their address as the displayed
                        ' name and load through the URI adaptor.
                        ImageListView1.Items.Add(s_.Key, IO.Path.GetFileName(s_.Key), New ADVImageListView.ImageListViewItemAdaptors.URIAdaptor())
                End Select
            Next
        End If

    End Sub

    Private Sub CBox_View_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBox_View.SelectedIndexChanged
        ' Indices 0 to 2 pick a view mode, and any other index leaves the current view unchanged.
        Select Case CBox_View.SelectedIndex
            Case 0
                ImageListView1.View = ADVImageListView.View.Thumbnails
            Case 1
                ImageListView1.View = ADVImageListView.View.Gallery
            Case 2
                ImageListView1.View = ADVImageListView.View.Pane
        End Select
    End Sub
End Class
