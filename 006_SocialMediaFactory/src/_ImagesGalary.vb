Imports System.IO
Imports Enums
Public Class _ImagesGalary


    ''' <summary>
    ''' Read only in Load, so the caller must fill it before the form is shown.
    ''' </summary>
    Public Property _ImagesList_ As New List(Of KeyValuePair(Of Object, GalaryImageTypeEnum))
    Private Sub _ImagesGalary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = StartupForm.Icon
        Dim dgx = New DragControl() With {.TargetControl = P_TITLE, .MaximiseOnDoubleClick = False}
        Dim dgx1 = New DragControl() With {.TargetControl = L_apptitle, .MaximiseOnDoubleClick = False}
        ImageListView1.AllowDuplicateFileNames = True
        ImageListView1.IntegralScroll = True
        If _ImagesList_.Any Then
            For Each s_ In _ImagesList_
                Select Case s_.Value
                    Case GalaryImageTypeEnum.Image
                        ImageListView1.Items.Add(s_.Key)
                    Case GalaryImageTypeEnum.Url
                        ' Web addresses load through the URI adaptor, and the text after the last
                        ' slash becomes the item's display name.
                        ImageListView1.Items.Add(s_.Key, IO.Path.GetFileName(s_.Key), New ADVImageListView.ImageListViewItemAdaptors.URIAdaptor())
                End Select
            Next
        End If

    End Sub

    Private Sub CBox_View_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBox_View.SelectedIndexChanged
        ' Indexes follow the designer item order Thumbnails, Gallery, Pane, so reordering those
        ' items means changing these cases.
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
