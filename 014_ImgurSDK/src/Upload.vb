Imports System.Net.Http
Imports System.Runtime.CompilerServices

Imports ImgurSDK.API_Settings
Imports ImgurSDK.Enumerators

Public Class Upload

End Class
