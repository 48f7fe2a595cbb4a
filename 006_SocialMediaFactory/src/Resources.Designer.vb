' The program's image resources (Resources.resx), read like Visual Studio's generated My.Resources module.
' The images themselves are missing: Resources.resx holds blank placeholders.
Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SocialMedia_Factory.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property AllSync_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AllSync_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AllwayCloud_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AllwayCloud_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CloseW20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CloseW20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CloudMe_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CloudMe_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CloudMe_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CloudMe_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DriveOnWeb_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DriveOnWeb_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DriveOnWeb_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DriveOnWeb_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dropbox_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Dropbox_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Filesfm_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Filesfm_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Imgur_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Imgur_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ImportFromCloud16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ImportFromCloud16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Koofr_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Koofr_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MagentaCLOUD_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MagentaCLOUD_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MagentaCLOUD_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MagentaCLOUD_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Mediafire_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Mediafire_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MyDrive_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MyDrive_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MyDrive_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MyDrive_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenDrive_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OpenDrive_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenDrive_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OpenDrive_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OwnDrive_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OwnDrive_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OwnDrive_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OwnDrive_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PowerFolder_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PowerFolder_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProgressUploader_Failed() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ProgressUploader_Failed", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProgressUploader_Finished() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ProgressUploader_Finished", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProgressUploader_uploading() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ProgressUploader_uploading", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Reddit_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reddit_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SmartFile_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SmartFile_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ssave_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ssave_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Start_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Start_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StorageMadeEasy_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StorageMadeEasy_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StorageMadeEasy_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StorageMadeEasy_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SwissDisk_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SwissDisk_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TeraCloud_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TeraCloud_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tumblr_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Tumblr_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UpThere_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("UpThere_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Woelkli_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Woelkli_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Zaclys_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zaclys_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZohoDocs_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZohoDocs_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZoomIn_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZoomIn_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZoomOut_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZoomOut_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property actualsize_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("actualsize_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_folder_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_folder_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_image_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_image_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_link_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_link_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_link_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_link_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addpdf_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addpdf_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bitly_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bitly_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property broom_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("broom_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property checkall_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("checkall_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property checkproxyliveordead19() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("checkproxyliveordead19", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cloudaccess_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cloudaccess_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cloudinary_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cloudinary_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property codefile_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("codefile_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property connect_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("connect_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property copytclipboard_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("copytclipboard_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property crop_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("crop_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cursor_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cursor_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dropbox_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dropbox_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property editimage_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("editimage_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property facebook_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("facebook_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property forShared_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("forShared_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property forshared() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("forshared", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property forwardbutton_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("forwardbutton_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gallery_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gallery_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gett_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gett_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hidrive_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hidrive_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hidrive_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hidrive_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hostr_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hostr_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_file_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_file_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_light_snow_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_light_snow_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_picture_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_picture_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_youtube_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_youtube_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imgSetting_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imgSetting_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property koofr_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("koofr_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property linking_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("linking_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lowpriority_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lowpriority_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mediumicons_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mediumicons_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mergefiles_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mergefiles_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property oCloud_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("oCloud_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ocloud_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ocloud_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ok_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ok_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property openedfolder_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("openedfolder_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pCloud_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pCloud_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paintpalette_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("paintpalette_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paste_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("paste_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pcloud_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pcloud_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pdf_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pdf_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property picture_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("picture_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property picturepush_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("picturepush_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property picturesfolder_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("picturesfolder_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pinterest_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pinterest_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property powerfolder_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("powerfolder_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rebrandly_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rebrandly_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refreshProxy19() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refreshProxy19", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rghost_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rghost_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveas_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveas_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveclose_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveclose_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property selection_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("selection_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shutdown20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shutdown20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property smartfile_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("smartfile_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property solnenex_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("solnenex_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sortdown20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sortdown20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property start20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("start20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stream_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stream_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property swissdisk_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("swissdisk_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thumbnails_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("thumbnails_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tickbox_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tickbox_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tinycc_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tinycc_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toggle_off_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toggle_off_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toggle_on_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toggle_on_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uploadlinkdocument_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("uploadlinkdocument_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uploadtothecloud_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("uploadtothecloud_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vgy_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("vgy_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property videoframes_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("videoframes_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vk_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("vk_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property w_Facebook_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("w_Facebook_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property w_Pinterest_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("w_Pinterest_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property w_Reddit_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("w_Reddit_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property w_Tumblr_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("w_Tumblr_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property w_Vk_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("w_Vk_32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property web_design_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("web_design_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property webdesign_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("webdesign_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property woelkli_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("woelkli_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yandex_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yandex_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property yandex_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yandex_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zaclys_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zaclys_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zip_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zip_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoho_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoho_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoom_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoom_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
