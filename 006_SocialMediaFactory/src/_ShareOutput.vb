''' <summary>
''' Builds share links for five social sites by placing the address in IMGurl into each site's
''' submit URL, then passes the link, the clicked button and the site name to TokenContextMenu. Each
''' handler reads IMGurl when its button is clicked, so the value set last is the one shared.
''' </summary>
Public Class _ShareOutput
    Property IMGurl As String
    Private Sub B_Reddit_Click(sender As Object, e As EventArgs) Handles B_Reddit.Click
        Dim post As String = "http://www.reddit.com/submit?url={0}"
        Call TokenContextMenu(String.Format(post, IMGurl), B_Reddit, "Reddit")
    End Sub
    Private Sub B_Pinterest_Click(sender As Object, e As EventArgs) Handles B_Pinterest.Click
        Dim post As String = "http://pinterest.com/pin/create/button/?url={0}&media={1}"
        ' Pinterest's template has two placeholders, so the same address fills both the page url
        ' and the media parameter.
        Call TokenContextMenu(String.Format(post, IMGurl, IMGurl), B_Pinterest, "Pinterest")
    End Sub

    Private Sub B_VK_Click(sender As Object, e As EventArgs) Handles B_VK.Click
        Dim post As String = "http://vk.com/share.php?url={0}"
        Call TokenContextMenu(String.Format(post, IMGurl), B_VK, "VK")
    End Sub

    Private Sub B_Tumblr_Click(sender As Object, e As EventArgs) Handles B_Tumblr.Click
        Dim post As String = "https://www.tumblr.com/share?v=3&u={0}"
        Call TokenContextMenu(String.Format(post, IMGurl), B_Tumblr, "Tumblr")
    End Sub

    Private Sub B_Facebook_Click(sender As Object, e As EventArgs) Handles B_Facebook.Click
        Dim post As String = "https://www.facebook.com/sharer/sharer.php?u={0}"
        Call TokenContextMenu(String.Format(post, IMGurl), B_Facebook, "Facebook")
    End Sub
End Class
