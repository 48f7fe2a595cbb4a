' These plain holder classes mirror a response whose result carries document detail, a message and
' document IDs. They contain no logic.
Namespace PrireLor.ZohoDocsSDK
Public Class Rootobject
    Public Property response As Response
End Class

Public Class Response
    Public Property result As Result
    Public Property uri As String
End Class

Public Class Result
    Public Property DocumentDetail As Documentdetail
    Public Property message As String
    Public Property docids As String
End Class
End Namespace
