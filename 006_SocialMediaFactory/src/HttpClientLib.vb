Imports System.Net.Http

Namespace Global.HttpProgressClass

    ''' <summary>
    ''' The HttpClient the screens pass to their downloads (FuncCore.GET_DownloadFileAsStream).
    ''' </summary>
    Public Class HttpClientLib
        Inherits HttpClient

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(Handler As HttpMessageHandler)
            MyBase.New(Handler)
        End Sub
    End Class

End Namespace
