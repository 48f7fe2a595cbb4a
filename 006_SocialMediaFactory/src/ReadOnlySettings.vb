' Holds process-wide clients and settings, each created once when the module is first used, so
' every caller shares the same instances. The two settings properties are both read from one
' private SettingModule.
Imports CloudsLoginAPI
Imports CalneLinSharingSDK
Imports ShortenSDK
Imports PrireLorBrowser

Module ReadOnlySettings
    Public Property LLGN As CloudsLoginAPI.Enums.LatestLogin

    Public Property CLoginAPI As CloudsLoginAPI.CL = SettingModule.TheCLogins_DB()

    Public Property IHSDK As New ImageshackSDK.HClient

    Public Property SHSDK As ShortenSDK.IClient = New ShortenSDK.SClient

    ''' <summary>
    ''' Declared before the two properties below because module initializers run in declaration
    ''' order; placed after them, it would still be Nothing when they read from it.
    ''' </summary>
    Private opt As New SettingModule
    Public Property RO_Seting As OptionsTable = opt.TheSettings_DB
    Public Property RO_ImageManipulation As ImageManipulationCls = opt.TheManipulationSettings_DB
End Module
