Imports RenneLin.Panel

Partial Class _CloudsLogins
    Inherits System.Windows.Forms.Form

    Friend WithEvents L_apptitle As System.Windows.Forms.Label
    Friend WithEvents P_t As System.Windows.Forms.Panel
    Friend WithEvents P_TITLE As System.Windows.Forms.Panel
    Friend WithEvents Button_close As System.Windows.Forms.Button
    Friend WithEvents P_d As System.Windows.Forms.Panel
    Friend WithEvents P_u As System.Windows.Forms.Panel
    Friend WithEvents P_r As System.Windows.Forms.Panel
    Friend WithEvents P_l As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents P_Dropbox As ExpandCollapsePanel
    Friend WithEvents P_Mediafire As ExpandCollapsePanel
    Friend WithEvents P_Yandex As ExpandCollapsePanel
    Friend WithEvents P_Zoho As ExpandCollapsePanel
    Friend WithEvents P_pCloud As ExpandCollapsePanel
    Friend WithEvents P_Solnenex As ExpandCollapsePanel
    Friend WithEvents P_Box As ExpandCollapsePanel
    Friend WithEvents P_Koofr As ExpandCollapsePanel
    Friend WithEvents P_CloudMe As ExpandCollapsePanel
    Friend WithEvents T_Dropbox_Token As TextboxButton
    Friend WithEvents B_Dropbox As System.Windows.Forms.Button
    Friend WithEvents T_Mediafire_User As TextboxButton
    Friend WithEvents B_Mediafire As System.Windows.Forms.Button
    Friend WithEvents T_Mediafire_Pass As TextboxButton
    Friend WithEvents B_pCloud As System.Windows.Forms.Button
    Friend WithEvents T_Pcloud_Pass As TextboxButton
    Friend WithEvents T_Pcloud_User As TextboxButton
    Friend WithEvents P_4Shared As ExpandCollapsePanel
    Friend WithEvents P_SmartFile As ExpandCollapsePanel
    Friend WithEvents P_HiDrive As ExpandCollapsePanel
    Friend WithEvents P_DriveOnWeb As ExpandCollapsePanel
    Friend WithEvents P_PowerFolder As ExpandCollapsePanel
    Friend WithEvents P_OpenDrive As ExpandCollapsePanel
    Friend WithEvents P_OwnDrive As ExpandCollapsePanel
    Friend WithEvents P_MagentaCLOUD As ExpandCollapsePanel
    Friend WithEvents B_Yandex As System.Windows.Forms.Button
    Friend WithEvents T_Yandex_Token As TextboxButton
    Friend WithEvents B_Zoho As System.Windows.Forms.Button
    Friend WithEvents T_Zoho_Token As TextboxButton
    Friend WithEvents T_Solnenex_Room As TextboxButton
    Friend WithEvents B_Solnenex As System.Windows.Forms.Button
    Friend WithEvents T_Solnenex_Pass As TextboxButton
    Friend WithEvents T_Solnenex_User As TextboxButton
    Friend WithEvents B_Box As System.Windows.Forms.Button
    Friend WithEvents T_Box_Pass As TextboxButton
    Friend WithEvents T_Box_User As TextboxButton
End Class
