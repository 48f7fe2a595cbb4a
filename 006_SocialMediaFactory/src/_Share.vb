' Builds share links for a single image address held in IMGurl, which the caller sets before the
' form is used. Each button formats IMGurl into one service's share address and passes that
' address, the clicked button and a service label to FuncCore.TokenContextMenu.
Imports CalneLinTheme
Imports RenneLin
Public Class _Share
    ''' <summary>
    ''' Inserted verbatim into every share address.
    ''' </summary>
    Public Property IMGurl As String
    Private Sub _Share_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Takes the icon from StartupForm, then attaches DragControl objects to the title panel
        ' and title label with MaximiseOnDoubleClick off.
        Me.Icon = StartupForm.Icon
        ' CalneLinTheme
        Dim dc12 As New DragControl With {
            .TargetControl = P_TITLE,
            .MaximiseOnDoubleClick = False
        }
        Dim dc13 As New DragControl With {
            .TargetControl = L_apptitle,
            .MaximiseOnDoubleClick = False
        }
    End Sub

    Private Sub B_Reddit_Click(sender As Object, e As EventArgs) Handles B_Reddit.Click
        FuncCore.TokenContextMenu(String.Format("http://www.reddit.com/submit?url={0}", IMGurl), B_Reddit, "Reddit")
    End Sub

    Private Sub B_Pinterest_Click(sender As Object, e As EventArgs) Handles B_Pinterest.Click
        ' Pinterest gets IMGurl as both the url and media values.
        FuncCore.TokenContextMenu((String.Format("http://pinterest.com/pin/create/button/?url={0}&media={1}", IMGurl, IMGurl)), B_Pinterest, "Pinterest")
    End Sub

    Private Sub B_VK_Click(sender As Object, e As EventArgs) Handles B_VK.Click
        FuncCore.TokenContextMenu((String.Format("http://vk.com/share.php?url={0}", IMGurl)), B_VK, "VK")
    End Sub

    Private Sub B_Tumblr_Click(sender As Object, e As EventArgs) Handles B_Tumblr.Click
        FuncCore.TokenContextMenu((String.Format("https://www.tumblr.com/share?v=3&u={0}", IMGurl)), B_Tumblr, "Tumblr")
    End Sub

    Private Sub B_Facebook_Click(sender As Object, e As EventArgs) Handles B_Facebook.Click
        FuncCore.TokenContextMenu((String.Format("https://www.facebook.com/sharer/sharer.php?u={0}", IMGurl)), B_Facebook, "Facebook")
    End Sub
End Class
