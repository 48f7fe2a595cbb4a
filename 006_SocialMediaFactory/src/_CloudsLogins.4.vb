' Loads and saves stored credentials for a fixed set of cloud storage services through
' ReadOnlySettings.CLoginAPI, with one text box or group of text boxes per service. When the form
' is first shown, each service's login is looked up with CheckIfTheresLogins. Where one exists,
' its Username, Password and Token are copied into that service's boxes. The save button walks the
' same services and calls InsertNewLogin for each one whose boxes hold non-blank text, passing the
' values in the same Username, Password and Token slots the loader reads from. After every insert
' has completed, ReadOnlySettings.LLGN is replaced with a fresh CheckForLastLogins result, so it
' includes what was just inserted.
Imports CloudsLoginAPI
Imports CloudsLoginAPI.Enums
Imports RenneLin

''' <summary>
''' Both handlers rely on one mapping between text boxes and the three LoginDetails slots. If a
''' service's save line and its load block disagree on a slot, a saved value comes back in the wrong
''' box the next time the form opens.
''' </summary>
Public Class _CloudsLogins

#Region "  "

#Region "   (Main Form, etc).."

    ''' <summary>
    ''' It handles Shown, not Activated, so it runs once per form instance, the first time the form
    ''' is displayed, and not each time the form regains focus. As an Async Sub, it gives control
    ''' back to the message loop at each Await and resumes on the UI thread. The form is therefore
    ''' already visible while its boxes fill in one service at a time.
    ''' </summary>
    Private Async Sub _fActivated(sender As Object, e As EventArgs) Handles Me.Shown

        ' Icon and title are copied from StartupForm so this window matches the main one, and the
        ' same title string goes into both P_TITLE and L_apptitle.
        Icon = StartupForm.Icon

        ' Environment.Version is the version of the common language runtime the process runs on,
        ' not this application's assembly version; it is shown wrapped in parentheses.
        L_versionA.Text = "(" & Environment.Version.ToString & ")"
        P_TITLE.Text = StartupForm.Text
        L_apptitle.Text = StartupForm.Text

        Dim DragControl_Panel As DragControl = New DragControl With {
                                                                        .TargetControl = P_TITLE,
                                                                        .MaximiseOnDoubleClick = False
                                                   }
        Dim DragControl_Title As DragControl = New DragControl With {
                                                                        .TargetControl = L_apptitle,
                                                                        .MaximiseOnDoubleClick = False
                                                   }

        ' Every lookup passes a service enum plus the same string "Selected". Each one is awaited
        ' before the next starts, so the calls run strictly one after another in the order written
        ' here, never in parallel. When a service has no stored login, NotNull comes back False
        ' and its boxes keep whatever text they already had.
        Dim CheckIfTheresLogins As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.DropBox, "Selected")

        ' MaxDate is read only inside this guard, so a service without a stored login never has
        ' its LoginDetails touched.
        If CheckIfTheresLogins.NotNull Then
            ' The token-only services keep their whole credential in LoginDetails.Token. The save
            ' handler writes this box into the same Token argument and passes Nothing for Username
            ' and Password.
            T_Dropbox_Token.Text = CheckIfTheresLogins.MaxDate.LoginDetails.Token
        End If

        ' Each service has its own result local, so a missing login for one service has no effect
        ' on the blocks that follow.
        Dim CheckIfTheresLogins_YANDEX As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.Yandex, "Selected")

        If CheckIfTheresLogins_YANDEX.NotNull Then
            T_Yandex_Token.Text = CheckIfTheresLogins_YANDEX.MaxDate.LoginDetails.Token
        End If

        ' The ZohoDocs member of CloudsEnum pairs with T_Zoho_Token; on save, the same box is
        ' written back under CloudsEnum.ZohoDocs, so the enum member and the box must be changed
        ' together.
        Dim CheckIfTheresLogins_Zoho As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.ZohoDocs, "Selected")

        If CheckIfTheresLogins_Zoho.NotNull Then
            T_Zoho_Token.Text = CheckIfTheresLogins_Zoho.MaxDate.LoginDetails.Token
        End If

        Dim CheckIfTheresLogins_Mediafire As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.Mediafire, "Selected")

        If CheckIfTheresLogins_Mediafire.NotNull Then
            ' From here on, most services use the two-box pattern: Username goes to the _User box,
            ' Password goes to the _Pass box, and Token is not read.
            T_Mediafire_User.Text = CheckIfTheresLogins_Mediafire.MaxDate.LoginDetails.Username
            T_Mediafire_Pass.Text = CheckIfTheresLogins_Mediafire.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_Pcloud As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.pCloud, "Selected")

        If CheckIfTheresLogins_Pcloud.NotNull Then
            T_Pcloud_User.Text = CheckIfTheresLogins_Pcloud.MaxDate.LoginDetails.Username
            T_Pcloud_Pass.Text = CheckIfTheresLogins_Pcloud.MaxDate.LoginDetails.Password
        End If

        Dim TheresLoginsForSolnenex As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.Solnenex, "Selected")

        ' Solnenex is the one credential service that uses all three slots. The room text is stored
        ' in Token, and save puts T_Solnenex_Room in that same fourth argument.
        If TheresLoginsForSolnenex.NotNull Then
            T_Solnenex_User.Text = TheresLoginsForSolnenex.MaxDate.LoginDetails.Username
            T_Solnenex_Pass.Text = TheresLoginsForSolnenex.MaxDate.LoginDetails.Password
            T_Solnenex_Room.Text = TheresLoginsForSolnenex.MaxDate.LoginDetails.Token
        End If

        Dim CheckIfTheresLogins_Box As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.Box, "Selected")

        If CheckIfTheresLogins_Box.NotNull Then
            T_Box_User.Text = CheckIfTheresLogins_Box.MaxDate.LoginDetails.Username
            T_Box_Pass.Text = CheckIfTheresLogins_Box.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_KOOFR As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.Koofr, "Selected")

        If CheckIfTheresLogins_KOOFR.NotNull Then
            T_Koofr_User.Text = CheckIfTheresLogins_KOOFR.MaxDate.LoginDetails.Username
            T_Koofr_Pass.Text = CheckIfTheresLogins_KOOFR.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_CloudMe As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.CloudMe, "Selected")

        If CheckIfTheresLogins_CloudMe.NotNull Then
            T_CloudMe_User.Text = CheckIfTheresLogins_CloudMe.MaxDate.LoginDetails.Username
            T_CloudMe_Pass.Text = CheckIfTheresLogins_CloudMe.MaxDate.LoginDetails.Password
        End If

        ' The enum member is spelled _4Shared because a Visual Basic identifier cannot begin with
        ' a digit; the boxes use the T_4Shared_ prefix on both load and save.
        Dim CheckIfTheresLogins_4Shared As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum._4Shared, "Selected")

        If CheckIfTheresLogins_4Shared.NotNull Then
            T_4Shared_User.Text = CheckIfTheresLogins_4Shared.MaxDate.LoginDetails.Username
            T_4Shared_Pass.Text = CheckIfTheresLogins_4Shared.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_SmartFile As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.SmartFile, "Selected")

        If CheckIfTheresLogins_SmartFile.NotNull Then
            T_SmartFile_User.Text = CheckIfTheresLogins_SmartFile.MaxDate.LoginDetails.Username
            T_SmartFile_Pass.Text = CheckIfTheresLogins_SmartFile.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_HiDrive As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.HiDrive, "Selected")

        If CheckIfTheresLogins_HiDrive.NotNull Then
            T_HiDrive_User.Text = CheckIfTheresLogins_HiDrive.MaxDate.LoginDetails.Username
            T_HiDrive_Pass.Text = CheckIfTheresLogins_HiDrive.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_DriveOnWeb As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.DriveOnWeb, "Selected")

        If CheckIfTheresLogins_DriveOnWeb.NotNull Then
            T_DriveOnWeb_User.Text = CheckIfTheresLogins_DriveOnWeb.MaxDate.LoginDetails.Username
            T_DriveOnWeb_Pass.Text = CheckIfTheresLogins_DriveOnWeb.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_PowerFolder As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.PowerFolder, "Selected")

        If CheckIfTheresLogins_PowerFolder.NotNull Then
            T_PowerFolder_User.Text = CheckIfTheresLogins_PowerFolder.MaxDate.LoginDetails.Username
            T_PowerFolder_Pass.Text = CheckIfTheresLogins_PowerFolder.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_OpenDrive As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.OpenDrive, "Selected")

        If CheckIfTheresLogins_OpenDrive.NotNull Then
            T_OpenDrive_User.Text = CheckIfTheresLogins_OpenDrive.MaxDate.LoginDetails.Username
            T_OpenDrive_Pass.Text = CheckIfTheresLogins_OpenDrive.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_OwnDrive As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.OwnDrive, "Selected")

        If CheckIfTheresLogins_OwnDrive.NotNull Then
            T_OwnDrive_User.Text = CheckIfTheresLogins_OwnDrive.MaxDate.LoginDetails.Username
            T_OwnDrive_Pass.Text = CheckIfTheresLogins_OwnDrive.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_MagentaCLOUD As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.MagentaCLOUD, "Selected")

        If CheckIfTheresLogins_MagentaCLOUD.NotNull Then
            T_MagentaCLOUD_User.Text = CheckIfTheresLogins_MagentaCLOUD.MaxDate.LoginDetails.Username
            T_MagentaCLOUD_Pass.Text = CheckIfTheresLogins_MagentaCLOUD.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_StorageMadeEasy As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.StorageMadeEasy, "Selected")

        If CheckIfTheresLogins_StorageMadeEasy.NotNull Then
            T_StorageMadeEasy_User.Text = CheckIfTheresLogins_StorageMadeEasy.MaxDate.LoginDetails.Username
            T_StorageMadeEasy_Pass.Text = CheckIfTheresLogins_StorageMadeEasy.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_MyDrive As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.MyDrive, "Selected")

        If CheckIfTheresLogins_MyDrive.NotNull Then
            T_MyDrive_User.Text = CheckIfTheresLogins_MyDrive.MaxDate.LoginDetails.Username
            T_MyDrive_Pass.Text = CheckIfTheresLogins_MyDrive.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_SwissDisk As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.SwissDisk, "Selected")

        If CheckIfTheresLogins_SwissDisk.NotNull Then
            T_SwissDisk_User.Text = CheckIfTheresLogins_SwissDisk.MaxDate.LoginDetails.Username
            T_SwissDisk_Pass.Text = CheckIfTheresLogins_SwissDisk.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_Woelkli As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.Woelkli, "Selected")

        If CheckIfTheresLogins_Woelkli.NotNull Then
            T_Woelkli_User.Text = CheckIfTheresLogins_Woelkli.MaxDate.LoginDetails.Username
            T_Woelkli_Pass.Text = CheckIfTheresLogins_Woelkli.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_Zaclys As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.Zaclys, "Selected")

        If CheckIfTheresLogins_Zaclys.NotNull Then
            T_Zaclys_User.Text = CheckIfTheresLogins_Zaclys.MaxDate.LoginDetails.Username
            T_Zaclys_Pass.Text = CheckIfTheresLogins_Zaclys.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_oCloud As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.oCloud, "Selected")

        If CheckIfTheresLogins_oCloud.NotNull Then
            T_oCloud_User.Text = CheckIfTheresLogins_oCloud.MaxDate.LoginDetails.Username
            T_oCloud_Pass.Text = CheckIfTheresLogins_oCloud.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_Filesfm As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.Filesfm, "Selected")

        If CheckIfTheresLogins_Filesfm.NotNull Then
            T_Filesfm_User.Text = CheckIfTheresLogins_Filesfm.MaxDate.LoginDetails.Username
            T_Filesfm_Pass.Text = CheckIfTheresLogins_Filesfm.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_PicturePush As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.PicturePush, "Selected")

        If CheckIfTheresLogins_PicturePush.NotNull Then
            T_PicturePush_User.Text = CheckIfTheresLogins_PicturePush.MaxDate.LoginDetails.Username
            T_PicturePush_Pass.Text = CheckIfTheresLogins_PicturePush.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_TeraCloud As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.TeraCloud, "Selected")

        If CheckIfTheresLogins_TeraCloud.NotNull Then
            T_TeraCloud_User.Text = CheckIfTheresLogins_TeraCloud.MaxDate.LoginDetails.Username
            T_TeraCloud_Pass.Text = CheckIfTheresLogins_TeraCloud.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_Cloudinary As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.Cloudinary, "Selected")

        ' Cloudinary fills all three slots, each with its own meaning: Username holds the cloud
        ' name, Password the API key and Token the API secret, in the same order its save line
        ' passes them.
        If CheckIfTheresLogins_Cloudinary.NotNull Then
            T_Cloudinary_CloudName.Text = CheckIfTheresLogins_Cloudinary.MaxDate.LoginDetails.Username
            T_Cloudinary_APIKey.Text = CheckIfTheresLogins_Cloudinary.MaxDate.LoginDetails.Password
            T_Cloudinary_APISecret.Text = CheckIfTheresLogins_Cloudinary.MaxDate.LoginDetails.Token
        End If

        Dim CheckIfTheresLogins_AllwayCloud As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.AllwayCloud, "Selected")

        If CheckIfTheresLogins_AllwayCloud.NotNull Then
            T_AllwayCloud_User.Text = CheckIfTheresLogins_AllwayCloud.MaxDate.LoginDetails.Username
            T_AllwayCloud_Pass.Text = CheckIfTheresLogins_AllwayCloud.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_AllSync As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.AllSync, "Selected")

        If CheckIfTheresLogins_AllSync.NotNull Then
            T_AllSync_User.Text = CheckIfTheresLogins_AllSync.MaxDate.LoginDetails.Username
            T_AllSync_Pass.Text = CheckIfTheresLogins_AllSync.MaxDate.LoginDetails.Password
        End If

        Dim CheckIfTheresLogins_UpThere As CloudsLoginAPI.Enums.CheckIfTheresLoginsJSON = Await ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsLoginAPI.Enums.CloudsEnum.UpThere, "Selected")

        If CheckIfTheresLogins_UpThere.NotNull Then
            T_UpThere_User.Text = CheckIfTheresLogins_UpThere.MaxDate.LoginDetails.Username
            T_UpThere_Pass.Text = CheckIfTheresLogins_UpThere.MaxDate.LoginDetails.Password
        End If

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Saves each service whose boxes hold non-blank text, one awaited InsertNewLogin call at a
    ''' time, then refreshes ReadOnlySettings.LLGN. The checks run Trim first, so a box holding only
    ''' spaces counts as empty, and the stored values are the trimmed text. A service whose boxes
    ''' are all blank gets no call at all. This handler therefore never removes or changes a stored
    ''' login for that service, and the next form instance will load the earlier one again.
    ''' </summary>
    Private Async Sub B_Save_Login_DETAILS_Click(sender As Object, e As EventArgs) Handles B_Save_Login_DETAILS.Click

        ' The button is disabled before the first Await. Without this, the awaits would hand
        ' control back to the message loop, and a second click could start another full pass of
        ' inserts alongside this one.
        SetControlToEnable(False, B_Save_Login_DETAILS)
        ' InsertNewLogin takes the service, then Username, Password and Token, followed by three
        ' more arguments that every call here leaves as Nothing. Token-only services pass Nothing,
        ' not an empty string, for Username and Password.
        If Not String.IsNullOrEmpty(T_Dropbox_Token.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.DropBox, Nothing, Nothing, T_Dropbox_Token.Text.Trim, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_Yandex_Token.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.Yandex, Nothing, Nothing, T_Yandex_Token.Text.Trim, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_Zoho_Token.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.ZohoDocs, Nothing, Nothing, T_Zoho_Token.Text.Trim, Nothing, Nothing, Nothing)
        ' Two-box services are saved when either box has text, and both boxes are passed as
        ' trimmed strings. For example, a user box holding "  user1 " and an empty password box
        ' still pass the OrElse test and send "user1" and "" as Username and Password, an empty
        ' string rather than Nothing.
        If Not String.IsNullOrEmpty(T_Mediafire_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Mediafire_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.Mediafire, T_Mediafire_User.Text.Trim, T_Mediafire_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_Pcloud_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Pcloud_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.pCloud, T_Pcloud_User.Text.Trim, T_Pcloud_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        ' Solnenex is saved when any of its three fields has text, and all three are passed
        ' together as username, password and token.
        If Not String.IsNullOrEmpty(T_Solnenex_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Solnenex_Pass.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Solnenex_Room.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.Solnenex, T_Solnenex_User.Text.Trim, T_Solnenex_Pass.Text.Trim, T_Solnenex_Room.Text.Trim, Nothing, Nothing, Nothing)
        ' The save order differs from the load order in the Shown handler; for instance, HiDrive
        ' comes after DriveOnWeb and Filesfm here. The order only sets the sequence of calls,
        ' since no line here reads a value set by another.
        If Not String.IsNullOrEmpty(T_Box_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Box_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.Box, T_Box_User.Text.Trim, T_Box_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_Koofr_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Koofr_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.Koofr, T_Koofr_User.Text.Trim, T_Koofr_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_CloudMe_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_CloudMe_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.CloudMe, T_CloudMe_User.Text.Trim, T_CloudMe_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_4Shared_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_4Shared_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum._4Shared, T_4Shared_User.Text.Trim, T_4Shared_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_SmartFile_User.Text) OrElse Not String.IsNullOrEmpty(T_SmartFile_Pass.Text) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.SmartFile, T_SmartFile_User.Text, T_SmartFile_Pass.Text, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_DriveOnWeb_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_DriveOnWeb_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.DriveOnWeb, T_DriveOnWeb_User.Text.Trim, T_DriveOnWeb_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_Filesfm_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Filesfm_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.Filesfm, T_Filesfm_User.Text.Trim, T_Filesfm_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_HiDrive_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_HiDrive_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.HiDrive, T_HiDrive_User.Text.Trim, T_HiDrive_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_MagentaCLOUD_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_MagentaCLOUD_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.MagentaCLOUD, T_MagentaCLOUD_User.Text.Trim, T_MagentaCLOUD_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_MyDrive_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_MyDrive_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.MyDrive, T_MyDrive_User.Text.Trim, T_MyDrive_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_oCloud_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_oCloud_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.oCloud, T_oCloud_User.Text.Trim, T_oCloud_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_OpenDrive_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_OpenDrive_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.OpenDrive, T_OpenDrive_User.Text.Trim, T_OpenDrive_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_OwnDrive_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_OwnDrive_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.OwnDrive, T_OwnDrive_User.Text.Trim, T_OwnDrive_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_PicturePush_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_PicturePush_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.PicturePush, T_PicturePush_User.Text.Trim, T_PicturePush_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_PowerFolder_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_PowerFolder_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.PowerFolder, T_PowerFolder_User.Text.Trim, T_PowerFolder_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_StorageMadeEasy_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_StorageMadeEasy_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.StorageMadeEasy, T_StorageMadeEasy_User.Text.Trim, T_StorageMadeEasy_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_SwissDisk_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_SwissDisk_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.SwissDisk, T_SwissDisk_User.Text.Trim, T_SwissDisk_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_TeraCloud_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_TeraCloud_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.TeraCloud, T_TeraCloud_User.Text.Trim, T_TeraCloud_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_Woelkli_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Woelkli_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.Woelkli, T_Woelkli_User.Text.Trim, T_Woelkli_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_Zaclys_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Zaclys_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.Zaclys, T_Zaclys_User.Text.Trim, T_Zaclys_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        ' Any one non-blank Cloudinary box is enough to save all three. They go to Username,
        ' Password and Token in that order, the same slots the Shown handler reads back into the
        ' cloud name, API key and API secret boxes.
        If Not String.IsNullOrEmpty(T_Cloudinary_CloudName.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Cloudinary_APIKey.Text.Trim) OrElse Not String.IsNullOrEmpty(T_Cloudinary_APISecret.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.Cloudinary, T_Cloudinary_CloudName.Text.Trim, T_Cloudinary_APIKey.Text.Trim, T_Cloudinary_APISecret.Text.Trim, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_AllwayCloud_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_AllwayCloud_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.AllwayCloud, T_AllwayCloud_User.Text.Trim, T_AllwayCloud_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_AllSync_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_AllSync_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.AllSync, T_AllSync_User.Text.Trim, T_AllSync_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        If Not String.IsNullOrEmpty(T_UpThere_User.Text.Trim) OrElse Not String.IsNullOrEmpty(T_UpThere_Pass.Text.Trim) Then Await ReadOnlySettings.CLoginAPI.InsertNewLogin(CloudsEnum.UpThere, T_UpThere_User.Text.Trim, T_UpThere_Pass.Text.Trim, Nothing, Nothing, Nothing, Nothing)
        ' The button is re-enabled only after the last insert has been awaited, so it is clickable
        ' again while the LLGN refresh below is still running.
        SetControlToEnable(True, B_Save_Login_DETAILS)
        ' The exports and imports read the latest logins from LLGN.
        ReadOnlySettings.LLGN = Await ReadOnlySettings.CLoginAPI.CheckForLastLogins()

    End Sub

End Class
