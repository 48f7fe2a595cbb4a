' Lets the user sign in to one of seventeen WebDAV storage services with a user name and password,
' then browse that account in a _CloudExplorer dialog and hand the chosen image streams back to
' whoever opened this form. Every handler runs the same steps: it requires both credential boxes
' to be non-empty, builds a provider with CloudDav.GetProvider, gives the explorer a "Home" root
' node built from WClient paths, tags it with the matching ExportToCloud_Cls.CloudNameEnum value,
' and passes on the form's _GetOnlyTypes filter. It then shows the explorer modally and maps its
' result onto this form's DialogResult. ImagesStreamList and _GetOnlyTypes are the state every
' handler shares, and ImagesStreamList is only replaced when the explorer returns OK.
Option Explicit On

Imports PrireLor.WebDav

Partial Public Class _CloudsLogins
    Inherits Form

    'cloud me
    Private Sub B_CloudMe_Click(sender As Object, e As EventArgs) Handles B_CloudMe.Click, P_CloudMe.HeaderClick
        ' String.IsNullOrEmpty lets a whitespace-only name or password through, so "  " counts as
        ' filled in; only a truly empty box sends control to the Else branch below.
        If Not String.IsNullOrEmpty(T_CloudMe_User.Text) AndAlso Not String.IsNullOrEmpty(T_CloudMe_Pass.Text) Then

            ' A new explorer is built on every click, so nothing from an earlier browse session
            ' carries over except what this handler copies into it.
            Dim csHome As New _CloudExplorer
            ' Sets the provider before GrandRoot is filled in, so the WClient values read for the
            ' root node are read after GetProvider has run with these credentials.
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.CloudMe, T_CloudMe_User.Text, T_CloudMe_Pass.Text)
            ' The root node is labelled "Home" and typed as Root, with its full path taken from
            ' WClient.DAVbase and its path part from WClient.BasePath, so browsing in the explorer
            ' starts from that base.
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            ' The CloudNameEnum value must match the ProvidersNameEnum value used for GetProvider;
            ' a mismatched pair would give the explorer a provider and a cloud tag for two
            ' different services.
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.CloudMe

            ' Hands this form's type filter to the explorer unchanged, so whatever restriction the
            ' caller set on this form also applies inside the explorer.
            csHome._GetOnlyTypes = _GetOnlyTypes
            ' ShowDialog blocks until the explorer closes, so the lines after it only run once the
            ' user has finished browsing.
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The explorer's list replaces ImagesStreamList only on OK; on any other result
                ' the previous list, possibly from an earlier successful session, stays as it was.
                ImagesStreamList = csHome.imgesStreamLst
                ' When this form is itself shown as a dialog, assigning DialogResult closes it and
                ' returns OK to its caller, who can then read ImagesStreamList.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ' Any explorer result other than OK, such as the user closing it, becomes Cancel
                ' for this form as well.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            ' With a name of "user" and an empty password the check above fails, this message
            ' appears, no provider is created and this form's DialogResult is left untouched.
            MsgBox("Insert username and passord")
            ' Expands the CloudMe panel so the empty credential boxes are visible; this matters
            ' because a header click also reaches this handler while the panel may still be
            ' collapsed.
            P_CloudMe.Expanded = True
        End If

    End Sub

    'fourshared
    Private Sub B_4Shared_Click(sender As Object, e As EventArgs) Handles B_4Shared.Click, P_4Shared.HeaderClick
        ' Same rule as every handler here: both 4Shared boxes must hold at least one character
        ' before any provider is built.
        If Not String.IsNullOrEmpty(T_4Shared_User.Text) AndAlso Not String.IsNullOrEmpty(T_4Shared_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            ' The FourShared provider gets the typed text exactly as entered, with no trimming.
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.FourShared, T_4Shared_User.Text, T_4Shared_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            ' FourShared is used for both the provider enum and the cloud tag, keeping the pair in
            ' step.
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.FourShared

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only an OK from the explorer overwrites the shared stream list.
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            ' Opening the 4Shared panel puts its credential boxes in view after the warning.
            P_4Shared.Expanded = True
        End If

    End Sub

    'smartfile
    Private Sub B_SmartFile_Click(sender As Object, e As EventArgs) Handles B_SmartFile.Click, P_SmartFile.HeaderClick
        ' A header click on P_SmartFile runs this same check, so clicking the header with empty
        ' boxes shows the warning rather than only toggling the panel.
        If Not String.IsNullOrEmpty(T_SmartFile_User.Text) AndAlso Not String.IsNullOrEmpty(T_SmartFile_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            ' The SmartFile provider is built from this panel's own two text boxes and no others.
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.SmartFile, T_SmartFile_User.Text, T_SmartFile_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            ' SmartFile is the tag the explorer receives, matching the provider requested above.
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.SmartFile

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The stream list is taken from the explorer only after the modal call has
                ' returned OK.
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_SmartFile.Expanded = True
        End If

    End Sub

    'hidrive
    Private Sub B_HiDrive_Click(sender As Object, e As EventArgs) Handles B_HiDrive.Click, P_HiDrive.HeaderClick
        ' Both HiDrive fields are required; an empty user name alone is enough to skip the
        ' explorer.
        If Not String.IsNullOrEmpty(T_HiDrive_User.Text) AndAlso Not String.IsNullOrEmpty(T_HiDrive_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.HiDrive, T_HiDrive_User.Text, T_HiDrive_Pass.Text)
            ' Each handler builds a new root node rather than sharing one, so the explorer's tree
            ' never holds nodes from another service.
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            ' HiDrive here must stay paired with ProvidersNameEnum.HiDrive above.
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.HiDrive

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            ' Expanding the HiDrive panel shows the fields the user still has to fill.
            P_HiDrive.Expanded = True
        End If

    End Sub

    'drive on web
    Private Sub B_DriveOnWeb_Click(sender As Object, e As EventArgs) Handles B_DriveOnWeb.Click, P_DriveOnWeb.HeaderClick
        ' Same credential rule for DriveOnWeb: a non-empty user name and password, whitespace
        ' included, are required.
        If Not String.IsNullOrEmpty(T_DriveOnWeb_User.Text) AndAlso Not String.IsNullOrEmpty(T_DriveOnWeb_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            ' GetProvider is given the DriveOnWeb enum value together with this panel's user name
            ' and password.
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.DriveOnWeb, T_DriveOnWeb_User.Text, T_DriveOnWeb_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.DriveOnWeb

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' On OK the DriveOnWeb selection becomes the form's result list.
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_DriveOnWeb.Expanded = True
        End If

    End Sub

    'powerfolder
    Private Sub B_PowerFolder_Click(sender As Object, e As EventArgs) Handles B_PowerFolder.Click, P_PowerFolder.HeaderClick
        ' PowerFolder follows the same validation, build, show and result steps as the handlers
        ' above.
        If Not String.IsNullOrEmpty(T_PowerFolder_User.Text) AndAlso Not String.IsNullOrEmpty(T_PowerFolder_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.PowerFolder, T_PowerFolder_User.Text, T_PowerFolder_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.PowerFolder

            ' The filter is copied just before ShowDialog, so the explorer has it from the moment
            ' it opens.
            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ' Cancel is set even if ImagesStreamList still holds a list from an earlier
                ' successful browse.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_PowerFolder.Expanded = True
        End If

    End Sub

    'opendrive
    Private Sub B_OpenDrive_Click(sender As Object, e As EventArgs) Handles B_OpenDrive.Click, P_OpenDrive.HeaderClick
        ' OpenDrive credentials are checked here before any explorer or provider is created.
        If Not String.IsNullOrEmpty(T_OpenDrive_User.Text) AndAlso Not String.IsNullOrEmpty(T_OpenDrive_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.OpenDrive, T_OpenDrive_User.Text, T_OpenDrive_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            ' The OpenDrive tag matches the OpenDrive provider requested above.
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.OpenDrive

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_OpenDrive.Expanded = True
        End If

    End Sub

    'ownDrive
    Private Sub B_OwnDrive_Click(sender As Object, e As EventArgs) Handles B_OwnDrive.Click, P_OwnDrive.HeaderClick
        ' OwnDrive uses its own pair of text boxes; credentials typed into other panels are never
        ' read here.
        If Not String.IsNullOrEmpty(T_OwnDrive_User.Text) AndAlso Not String.IsNullOrEmpty(T_OwnDrive_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.OwnDrive, T_OwnDrive_User.Text, T_OwnDrive_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.OwnDrive

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' OK from the OwnDrive explorer replaces the shared list with its streams.
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_OwnDrive.Expanded = True
        End If

    End Sub

    'magentacloud
    Private Sub B_MagentaCLOUD_Click(sender As Object, e As EventArgs) Handles B_MagentaCLOUD.Click, P_MagentaCLOUD.HeaderClick
        ' MagentaCLOUD is spelled with this mixed case in the control names and in both enums, and
        ' the three must keep matching.
        If Not String.IsNullOrEmpty(T_MagentaCLOUD_User.Text) AndAlso Not String.IsNullOrEmpty(T_MagentaCLOUD_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.MagentaCLOUD, T_MagentaCLOUD_User.Text, T_MagentaCLOUD_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            ' The explorer receives the MagentaCLOUD tag for the provider built above.
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.MagentaCLOUD

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            ' The MagentaCLOUD panel is opened so its empty boxes can be filled in.
            P_MagentaCLOUD.Expanded = True
        End If

    End Sub

    'mydrive
    Private Sub B_MyDrive_Click(sender As Object, e As EventArgs) Handles B_MyDrive.Click, P_MyDrive.HeaderClick
        ' MyDrive requires both of its fields before the explorer opens.
        If Not String.IsNullOrEmpty(T_MyDrive_User.Text) AndAlso Not String.IsNullOrEmpty(T_MyDrive_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.MyDrive, T_MyDrive_User.Text, T_MyDrive_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.MyDrive

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ' Any non-OK close of the MyDrive explorer becomes Cancel for this form.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_MyDrive.Expanded = True
        End If

    End Sub

    'storagemadeeasy
    Private Sub B_StorageMadeEasy_Click(sender As Object, e As EventArgs) Handles B_StorageMadeEasy.Click, P_StorageMadeEasy.HeaderClick
        ' StorageMadeEasy follows the same credential check as every other panel.
        If Not String.IsNullOrEmpty(T_StorageMadeEasy_User.Text) AndAlso Not String.IsNullOrEmpty(T_StorageMadeEasy_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            ' The StorageMadeEasy provider is built from this panel's user name and password.
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.StorageMadeEasy, T_StorageMadeEasy_User.Text, T_StorageMadeEasy_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.StorageMadeEasy

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_StorageMadeEasy.Expanded = True
        End If

    End Sub

    'swissdisk
    Private Sub B_SwissDisk_Click(sender As Object, e As EventArgs) Handles B_SwissDisk.Click, P_SwissDisk.HeaderClick
        ' SwissDisk requires both of its boxes to be non-empty before anything is built.
        If Not String.IsNullOrEmpty(T_SwissDisk_User.Text) AndAlso Not String.IsNullOrEmpty(T_SwissDisk_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.SwissDisk, T_SwissDisk_User.Text, T_SwissDisk_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.SwissDisk

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' OK from the SwissDisk explorer hands its streams to this form.
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_SwissDisk.Expanded = True
        End If

    End Sub

    'woelkli
    Private Sub B_Woelkli_Click(sender As Object, e As EventArgs) Handles B_Woelkli.Click, P_Woelkli.HeaderClick
        ' Woelkli credentials go through the same non-empty test.
        If Not String.IsNullOrEmpty(T_Woelkli_User.Text) AndAlso Not String.IsNullOrEmpty(T_Woelkli_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.Woelkli, T_Woelkli_User.Text, T_Woelkli_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            ' The Woelkli tag stays paired with the Woelkli provider value.
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.Woelkli

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_Woelkli.Expanded = True
        End If

    End Sub

    'zaclys
    Private Sub B_Zaclys_Click(sender As Object, e As EventArgs) Handles B_Zaclys.Click, P_Zaclys.HeaderClick
        ' Zaclys follows the same steps: check, build, show modally, map the result.
        If Not String.IsNullOrEmpty(T_Zaclys_User.Text) AndAlso Not String.IsNullOrEmpty(T_Zaclys_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.Zaclys, T_Zaclys_User.Text, T_Zaclys_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.Zaclys

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            ' Expanding the Zaclys panel shows its credential boxes after the warning.
            P_Zaclys.Expanded = True
        End If

    End Sub

    'oCloud
    Private Sub B_oCloud_Click(sender As Object, e As EventArgs) Handles B_oCloud.Click, P_oCloud.HeaderClick
        ' oCloud keeps its lower-case first letter in the controls and in both enums.
        If Not String.IsNullOrEmpty(T_oCloud_User.Text) AndAlso Not String.IsNullOrEmpty(T_oCloud_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.oCloud, T_oCloud_User.Text, T_oCloud_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            ' The explorer is tagged oCloud to match its provider.
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.oCloud

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_oCloud.Expanded = True
        End If

    End Sub

    'filesfm
    Private Sub B_Filesfm_Click(sender As Object, e As EventArgs) Handles B_Filesfm.Click, P_Filesfm.HeaderClick
        ' Files.fm appears as Filesfm in the controls and enums, and both enum values use that
        ' form.
        If Not String.IsNullOrEmpty(T_Filesfm_User.Text) AndAlso Not String.IsNullOrEmpty(T_Filesfm_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.Filesfm, T_Filesfm_User.Text, T_Filesfm_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.Filesfm

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' On OK the Filesfm selection becomes ImagesStreamList.
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            P_Filesfm.Expanded = True
        End If

    End Sub

    'picturepush webDav
    Private Sub B_PicturePush_Click(sender As Object, e As EventArgs) Handles B_PicturePush.Click, P_PicturePush.HeaderClick
        ' PicturePush goes through CloudDav like every other entry in this class, with the same
        ' credential check.
        If Not String.IsNullOrEmpty(T_PicturePush_User.Text) AndAlso Not String.IsNullOrEmpty(T_PicturePush_Pass.Text) Then

            Dim csHome As New _CloudExplorer
            csHome.dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.PicturePush, T_PicturePush_User.Text, T_PicturePush_Pass.Text)
            csHome.GrandRoot = New CloudItemNode With {
                    .Text = "Home",
                    ._Path = WClient.DAVbase,
                    ._PathPart = WClient.BasePath,
                    ._FileOrFolder = CloudItemNode.TyPe.Root
                }
            ' The PicturePush tag keeps the explorer's cloud value in step with the provider
            ' above.
            csHome.Cloudused = ExportToCloud_Cls.CloudNameEnum.PicturePush

            csHome._GetOnlyTypes = _GetOnlyTypes
            If csHome.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ImagesStreamList = csHome.imgesStreamLst
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Else
            MsgBox("Insert username and passord")
            ' As in the other handlers, the panel is expanded only on the failed-check path, never
            ' after a successful browse.
            P_PicturePush.Expanded = True
        End If

    End Sub

End Class
