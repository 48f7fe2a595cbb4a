' Collects a username and password for pCloud, Box or Koofr and opens a `_CloudExplorer` on that
' service's WebDAV provider. It then hands the images picked there back to whoever opened this
' form. Each handler runs the same sequence: check both text boxes, build the provider, and give
' the explorer a "Home" root node and this form's `_GetOnlyTypes` filter. It then shows the
' explorer modally and copies its OK or Cancel result into this form's `DialogResult`, which
' closes this form when it was itself shown modally.
Partial Public Class _CloudsLogins
    Inherits System.Windows.Forms.Form

    Public Property ImagesStreamList As List(Of _CloudExplorer.TheCloudImage)
    Public Property _GetOnlyTypes As _CloudExplorer.GetOnlyTypes

    Private Sub _CloudsLogins_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub _CloudsLogins_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub


    ''' <summary>
    ''' Runs on a click of either the panel header or the button. If the username or password is
    ''' empty, the panel is expanded so its fields can be filled, and no browser opens.
    ''' </summary>
    Private Sub B_pCloud_Click(sender As Object, e As EventArgs) Handles P_pCloud.HeaderClick, B_pCloud.Click
        If String.IsNullOrEmpty(T_Pcloud_User.Text) OrElse String.IsNullOrEmpty(T_Pcloud_Pass.Text) Then
            MsgBox("Insert username and passord")
            P_pCloud.Expanded = True
        Else
            Dim BrowseForm As New _CloudExplorer
            ' The provider is built from the typed credentials and is the explorer's only link to
            ' the service.
            BrowseForm.dav = PrireLor.WebDav.CloudDav.GetProvider(PrireLor.WebDav.CloudDav.ProvidersNameEnum.pCloud, T_Pcloud_User.Text, T_Pcloud_Pass.Text)
            With BrowseForm
                ' The root node takes its path from `WClient.DAVbase` and `BasePath`, so browsing
                ' starts at the provider's base folder.
                .GrandRoot = New CloudItemNode With {.Text = "Home", ._Path = PrireLor.WebDav.WClient.DAVbase, ._PathPart = PrireLor.WebDav.WClient.BasePath, ._FileOrFolder = CloudItemNode.TyPe.Root}
                BrowseForm.Cloudused = ExportToCloud_Cls.CloudNameEnum.pCloud
                ' Must be set before `ShowDialog`; it limits which items the explorer offers.
                ._GetOnlyTypes = _GetOnlyTypes
                If .ShowDialog() = DialogResult.OK Then
                    ' `ImagesStreamList` is only assigned on OK; on Cancel it keeps any earlier
                    ' value.
                    ImagesStreamList = .imgesStreamLst
                    Me.DialogResult = DialogResult.OK
                Else
                    Me.DialogResult = DialogResult.Cancel
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same flow as pCloud, but with the Box provider and `CloudNameEnum.Box`.
    ''' </summary>
    Private Sub B_Box_Click(sender As Object, e As EventArgs) Handles P_Box.HeaderClick, B_Box.Click
        If String.IsNullOrEmpty(T_Box_User.Text) OrElse String.IsNullOrEmpty(T_Box_Pass.Text) Then
            MsgBox("Insert username and passord")
            P_Box.Expanded = True
        Else
            Dim BrowseForm As New _CloudExplorer
            BrowseForm.dav = PrireLor.WebDav.CloudDav.GetProvider(PrireLor.WebDav.CloudDav.ProvidersNameEnum.Box, T_Box_User.Text, T_Box_Pass.Text)
            With BrowseForm
                .GrandRoot = New CloudItemNode With {.Text = "Home", ._Path = PrireLor.WebDav.WClient.DAVbase, ._PathPart = PrireLor.WebDav.WClient.BasePath, ._FileOrFolder = CloudItemNode.TyPe.Root}
                BrowseForm.Cloudused = ExportToCloud_Cls.CloudNameEnum.Box
                ._GetOnlyTypes = _GetOnlyTypes
                If .ShowDialog() = DialogResult.OK Then
                    ImagesStreamList = .imgesStreamLst
                    Me.DialogResult = DialogResult.OK
                Else
                    Me.DialogResult = DialogResult.Cancel
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same flow as pCloud, but with the Koofr provider and `CloudNameEnum.Koofr`.
    ''' </summary>
    Private Sub B_Koofr_Click(sender As Object, e As EventArgs) Handles P_Koofr.HeaderClick, B_Koofr.Click
        If String.IsNullOrEmpty(T_Koofr_User.Text) OrElse String.IsNullOrEmpty(T_Koofr_Pass.Text) Then
            MsgBox("Insert username and passord")
            P_Koofr.Expanded = True
        Else
            Dim BrowseForm As New _CloudExplorer
            BrowseForm.dav = PrireLor.WebDav.CloudDav.GetProvider(PrireLor.WebDav.CloudDav.ProvidersNameEnum.Koofr, T_Koofr_User.Text, T_Koofr_Pass.Text)
            With BrowseForm
                .GrandRoot = New CloudItemNode With {.Text = "Home", ._Path = PrireLor.WebDav.WClient.DAVbase, ._PathPart = PrireLor.WebDav.WClient.BasePath, ._FileOrFolder = CloudItemNode.TyPe.Root}
                BrowseForm.Cloudused = ExportToCloud_Cls.CloudNameEnum.Koofr
                ._GetOnlyTypes = _GetOnlyTypes
                If .ShowDialog() = DialogResult.OK Then
                    ImagesStreamList = .imgesStreamLst
                    Me.DialogResult = DialogResult.OK
                Else
                    Me.DialogResult = DialogResult.Cancel
                End If
            End With
        End If
    End Sub

End Class
