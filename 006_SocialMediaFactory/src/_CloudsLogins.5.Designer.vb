Imports RenneLin.Panel

Partial Class _CloudsLogins
    Inherits System.Windows.Forms.Form

    Friend WithEvents B_Koofr As System.Windows.Forms.Button
    Friend WithEvents T_Koofr_Pass As TextboxButton
    Friend WithEvents T_Koofr_User As TextboxButton
    Friend WithEvents B_CloudMe As System.Windows.Forms.Button
    Friend WithEvents T_CloudMe_Pass As TextboxButton
    Friend WithEvents T_CloudMe_User As TextboxButton
    Friend WithEvents B_4Shared As System.Windows.Forms.Button
    Friend WithEvents T_4Shared_Pass As TextboxButton
    Friend WithEvents T_4Shared_User As TextboxButton
    Friend WithEvents B_SmartFile As System.Windows.Forms.Button
    Friend WithEvents T_SmartFile_Pass As TextboxButton
    Friend WithEvents T_SmartFile_User As TextboxButton
    Friend WithEvents B_HiDrive As System.Windows.Forms.Button
    Friend WithEvents T_HiDrive_Pass As TextboxButton
    Friend WithEvents T_HiDrive_User As TextboxButton
    Friend WithEvents B_DriveOnWeb As System.Windows.Forms.Button
    Friend WithEvents T_DriveOnWeb_Pass As TextboxButton
    Friend WithEvents T_DriveOnWeb_User As TextboxButton
    Friend WithEvents B_PowerFolder As System.Windows.Forms.Button
    Friend WithEvents T_PowerFolder_Pass As TextboxButton
    Friend WithEvents T_PowerFolder_User As TextboxButton
    Friend WithEvents B_OpenDrive As System.Windows.Forms.Button
    Friend WithEvents T_OpenDrive_Pass As TextboxButton
    Friend WithEvents T_OpenDrive_User As TextboxButton
    Friend WithEvents B_OwnDrive As System.Windows.Forms.Button
    Friend WithEvents T_OwnDrive_Pass As TextboxButton
    Friend WithEvents T_OwnDrive_User As TextboxButton
    Friend WithEvents B_MagentaCLOUD As System.Windows.Forms.Button
    Friend WithEvents T_MagentaCLOUD_Pass As TextboxButton
    Friend WithEvents T_MagentaCLOUD_User As TextboxButton
    Friend WithEvents P_StorageMadeEasy As ExpandCollapsePanel
    Friend WithEvents B_StorageMadeEasy As System.Windows.Forms.Button
    Friend WithEvents T_StorageMadeEasy_Pass As TextboxButton
    Friend WithEvents T_StorageMadeEasy_User As TextboxButton
    Friend WithEvents P_MyDrive As ExpandCollapsePanel
    Friend WithEvents B_MyDrive As System.Windows.Forms.Button
    Friend WithEvents T_MyDrive_Pass As TextboxButton
    Friend WithEvents T_MyDrive_User As TextboxButton
    Friend WithEvents P_SwissDisk As ExpandCollapsePanel
    Friend WithEvents B_SwissDisk As System.Windows.Forms.Button
    Friend WithEvents T_SwissDisk_Pass As TextboxButton
    Friend WithEvents T_SwissDisk_User As TextboxButton
    Friend WithEvents P_Woelkli As ExpandCollapsePanel
    Friend WithEvents B_Woelkli As System.Windows.Forms.Button
    Friend WithEvents T_Woelkli_Pass As TextboxButton
    Friend WithEvents T_Woelkli_User As TextboxButton
    Friend WithEvents P_Zaclys As ExpandCollapsePanel
    Friend WithEvents B_Zaclys As System.Windows.Forms.Button
    Friend WithEvents T_Zaclys_Pass As TextboxButton
    Friend WithEvents T_Zaclys_User As TextboxButton

End Class
