''' <summary>
''' Builds a YouTube iframe embed tag from the entered URL and size fields, exposing the markup
''' through _Link.
''' </summary>
Public Class _InsertVideo

    Public Property _Link As String
    Private Sub _InsertVideo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = StartupForm.Icon
        Dim dragform = New DragControl With {.TargetControl = P_TITLE, .MaximiseOnDoubleClick = False}
        Dim dragform2 = New DragControl With {.TargetControl = L_apptitle, .MaximiseOnDoubleClick = False}
    End Sub

    Private Sub B_Insert_Click(sender As Object, e As EventArgs) Handles B_Insert.Click

        ' An empty URL ends the dialog as Cancel and leaves _Link unset.
        If String.IsNullOrEmpty(T_YoutubeUrl.Text) Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If

        ' The XML literal is a template; its src, style, height and width are overwritten below.
        Dim video = <iframe style="border-bottom: gray 1px solid; border-left: gray 1px solid; border-top: gray 1px solid; border-right: gray 1px solid" height="315" src="https://www.youtube.com/embed/0Sab33w" frameborder="0" width="420" allowfullscreen="allowfullscreen"></iframe>
        video.@src = "https://www.youtube.com/embed/" & T_YoutubeUrl.Text.Trim.Split("=")(1)
        video.@style = T_CSSStyle.Text
        video.@height = T_Height.Text
        video.@width = T_Width.Text

        ' The opener reads the serialized tag from _Link.
        _Link = video.ToString


    End Sub
End Class
