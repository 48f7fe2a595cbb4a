Imports System.Drawing.Imaging
Imports CalneLin_Web_Toolkit.CalneLinTheme
Imports CalneLin_Web_Toolkit.CalneLinNotifications
Imports System.Runtime.CompilerServices

Partial Public Class _SaveAsText

    Private Async Sub SaveTextServerSetting()
        ' Saves the index, not the name; list order must stay fixed.
        Await FuncCore.SaveSetting(Enums.SettingsEnum.TextbinServers, CB_TextServers.SelectedIndex)
    End Sub

End Class
