Imports System.Threading
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.Net.Sockets
Imports InternetSpeed

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class _Opations
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents B_Dropbox As Button
    Friend WithEvents T_Dropbox_Token As TextboxButton
    Friend WithEvents P_Mediafire As ExpandCollapsePanel
    Friend WithEvents B_Mediafire As Button
    Friend WithEvents T_Mediafire_Pass As TextboxButton
    Friend WithEvents T_Mediafire_User As TextboxButton
    Friend WithEvents P_Yandex As ExpandCollapsePanel
    Friend WithEvents B_Yandex As Button
    Friend WithEvents T_Yandex_Token As TextboxButton
    Friend WithEvents P_Zoho As ExpandCollapsePanel
    Friend WithEvents B_Zoho As Button
    Friend WithEvents T_Zoho_Token As TextboxButton
    Friend WithEvents P_pCloud As ExpandCollapsePanel
    Friend WithEvents B_pCloud As Button
    Friend WithEvents T_Pcloud_Pass As TextboxButton
    Friend WithEvents T_Pcloud_User As TextboxButton
    Friend WithEvents P_Solnenex As ExpandCollapsePanel
    Friend WithEvents T_Solnenex_Room As TextboxButton
    Friend WithEvents B_Solnenex As Button
    Friend WithEvents T_Solnenex_Pass As TextboxButton
    Friend WithEvents T_Solnenex_User As TextboxButton
    Friend WithEvents P_Box As ExpandCollapsePanel
    Friend WithEvents B_Box As Button
    Friend WithEvents T_Box_Pass As TextboxButton
    Friend WithEvents T_Box_User As TextboxButton
    Friend WithEvents P_Koofr As ExpandCollapsePanel
    Friend WithEvents B_Koofr As Button
    Friend WithEvents T_Koofr_Pass As TextboxButton
    Friend WithEvents T_Koofr_User As TextboxButton
    Friend WithEvents P_CloudMe As ExpandCollapsePanel
    Friend WithEvents B_CloudMe As Button
    Friend WithEvents T_CloudMe_Pass As TextboxButton
    Friend WithEvents T_CloudMe_User As TextboxButton
    Friend WithEvents P_4Shared As ExpandCollapsePanel
    Friend WithEvents B_4Shared As Button
    Friend WithEvents T_4Shared_Pass As TextboxButton
    Friend WithEvents T_4Shared_User As TextboxButton
    Friend WithEvents P_SmartFile As ExpandCollapsePanel
    Friend WithEvents B_SmartFile As Button
    Friend WithEvents T_SmartFile_Pass As TextboxButton
    Friend WithEvents T_SmartFile_User As TextboxButton
    Friend WithEvents P_HiDrive As ExpandCollapsePanel
    Friend WithEvents B_HiDrive As Button
    Friend WithEvents T_HiDrive_Pass As TextboxButton
    Friend WithEvents T_HiDrive_User As TextboxButton
    Friend WithEvents P_DriveOnWeb As ExpandCollapsePanel
    Friend WithEvents B_DriveOnWeb As Button
    Friend WithEvents T_DriveOnWeb_Pass As TextboxButton
    Friend WithEvents T_DriveOnWeb_User As TextboxButton
    Friend WithEvents P_PowerFolder As ExpandCollapsePanel
    Friend WithEvents B_PowerFolder As Button
    Friend WithEvents T_PowerFolder_Pass As TextboxButton
    Friend WithEvents T_PowerFolder_User As TextboxButton
    Friend WithEvents P_OpenDrive As ExpandCollapsePanel
    Friend WithEvents B_OpenDrive As Button
    Friend WithEvents T_OpenDrive_Pass As TextboxButton
    Friend WithEvents T_OpenDrive_User As TextboxButton
    Friend WithEvents P_OwnDrive As ExpandCollapsePanel
    Friend WithEvents B_OwnDrive As Button
    Friend WithEvents T_OwnDrive_Pass As TextboxButton
    Friend WithEvents T_OwnDrive_User As TextboxButton
    Friend WithEvents P_MagentaCLOUD As ExpandCollapsePanel
    Friend WithEvents B_MagentaCLOUD As Button
    Friend WithEvents T_MagentaCLOUD_Pass As TextboxButton
    Friend WithEvents T_MagentaCLOUD_User As TextboxButton
    Friend WithEvents P_StorageMadeEasy As ExpandCollapsePanel
    Friend WithEvents B_StorageMadeEasy As Button
    Friend WithEvents T_StorageMadeEasy_Pass As TextboxButton
    Friend WithEvents T_StorageMadeEasy_User As TextboxButton
    Friend WithEvents P_MyDrive As ExpandCollapsePanel
    Friend WithEvents B_MyDrive As Button
    Friend WithEvents T_MyDrive_Pass As TextboxButton
    Friend WithEvents T_MyDrive_User As TextboxButton
    Friend WithEvents P_SwissDisk As ExpandCollapsePanel
    Friend WithEvents B_SwissDisk As Button
    Friend WithEvents T_SwissDisk_Pass As TextboxButton
    Friend WithEvents T_SwissDisk_User As TextboxButton
    Friend WithEvents P_Woelkli As ExpandCollapsePanel
    Friend WithEvents B_Woelkli As Button
    Friend WithEvents T_Woelkli_Pass As TextboxButton
    Friend WithEvents T_Woelkli_User As TextboxButton
    Friend WithEvents P_Zaclys As ExpandCollapsePanel
    Friend WithEvents B_Zaclys As Button
    Friend WithEvents T_Zaclys_Pass As TextboxButton
    Friend WithEvents T_Zaclys_User As TextboxButton
    Friend WithEvents P_oCloud As ExpandCollapsePanel
    Friend WithEvents B_oCloud As Button
    Friend WithEvents T_oCloud_Pass As TextboxButton
    Friend WithEvents T_oCloud_User As TextboxButton
    Friend WithEvents P_Filesfm As ExpandCollapsePanel
    Friend WithEvents B_Filesfm As Button
    Friend WithEvents T_Filesfm_Pass As TextboxButton
    Friend WithEvents T_Filesfm_User As TextboxButton
    Friend WithEvents P_PicturePush As ExpandCollapsePanel
    Friend WithEvents B_PicturePush As Button
    Friend WithEvents T_PicturePush_Pass As TextboxButton
    Friend WithEvents T_PicturePush_User As TextboxButton
    Friend WithEvents P_TeraCloud As ExpandCollapsePanel
    Friend WithEvents B_TeraCloud As Button
    Friend WithEvents T_TeraCloud_Pass As TextboxButton
    Friend WithEvents T_TeraCloud_User As TextboxButton
    Friend WithEvents P_Cloudinary As ExpandCollapsePanel
    Friend WithEvents T_Cloudinary_APISecret As TextboxButton
    Friend WithEvents B_Cloudinary As Button
    Friend WithEvents T_Cloudinary_APIKey As TextboxButton
    Friend WithEvents T_Cloudinary_CloudName As TextboxButton
    Friend WithEvents P_AllwayCloud As ExpandCollapsePanel
    Friend WithEvents B_AllwayCloud As Button
    Friend WithEvents T_AllwayCloud_Pass As TextboxButton
    Friend WithEvents T_AllwayCloud_User As TextboxButton
    Friend WithEvents P_AllSync As ExpandCollapsePanel
    Friend WithEvents B_AllSync As Button
    Friend WithEvents T_AllSync_Pass As TextboxButton
    Friend WithEvents T_AllSync_User As TextboxButton
    Friend WithEvents P_UpThere As ExpandCollapsePanel
    Friend WithEvents B_UpThere As Button
    Friend WithEvents T_UpThere_Pass As TextboxButton
    Friend WithEvents T_UpThere_User As TextboxButton
    ''' <summary>
    ''' The buttons in this panel, P_RGHost, P_Gett and ExpandCollapsePanel1 do not follow the B_
    ''' naming of the other storage panels. Any Handles clause for them names these exact fields, so
    ''' renaming one means changing those clauses too.
    ''' </summary>
    Friend WithEvents P_Hostr As ExpandCollapsePanel
    Friend WithEvents Button3 As Button
    Friend WithEvents T_Hostr_Pass As TextboxButton
    Friend WithEvents T_Hostr_User As TextboxButton
    Friend WithEvents P_RGHost As ExpandCollapsePanel
    Friend WithEvents Button1 As Button
    Friend WithEvents T_RGHost_APIKey As TextboxButton
    Friend WithEvents P_Gett As ExpandCollapsePanel
    Friend WithEvents Button2 As Button
    Friend WithEvents T_Gett_Pass As TextboxButton
    Friend WithEvents T_Gett_User As TextboxButton
    Friend WithEvents ExpandCollapsePanel1 As ExpandCollapsePanel
    Friend WithEvents Button4 As Button
    Friend WithEvents TextboxButton1 As TextboxButton
    Friend WithEvents TextboxButton2 As TextboxButton
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents CB_NotificationsEnabled As ascCheckBox
    Friend WithEvents Switch_IntrntSped As ascCheckBox
    Friend WithEvents TabPage12 As TabPage
    Friend WithEvents GroupBoxWithTitle9 As GroupBoxWithTitle
    Friend WithEvents CB_FileServers As FlatComboBox
    Friend WithEvents Label20 As Label

    ''' <summary>
    ''' Shared, so one array exists per process rather than per window. Every instance of this form
    ''' reads and writes the same value, and it stays set after a form is closed and disposed.
    ''' Opening the form a second time finds whatever the last instance left here, including Nothing
    ''' if it was never filled.
    ''' </summary>
    Private Shared adapters As NetworkAdapter()
    ''' <summary>
    ''' Also Shared, so the same monitor object outlives any single form and is seen by every open
    ''' copy of it. Whatever a form starts on it is not stopped just by closing that form, and a new
    ''' form must not assume it gets a fresh one.
    ''' </summary>
    Private Shared monitor As NetworkMonitor
End Class
