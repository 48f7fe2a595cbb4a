' Part of a partial class whose shared asynchronous StartUP takes one PDF-upload grid row and
' returns a Task that callers can await.
Imports CloudsLoginAPI
Imports PrireLorBrowser
Imports CalneLinNotifications
Imports CalneLinSharingSDK
Imports ShortenSDK
Imports DraviRioDocumentFunctions

Partial Public Class StartPDFUploadCls
    Public Shared Async Function StartUP(ByVal theone_DGVrow As DataGridViewPdfUpRow) As Task

    End Function
End Class
