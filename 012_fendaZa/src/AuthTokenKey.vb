' Defines AuthTokenKey, which is constructed from a user name and a password passed by reference.
Imports System.Net.Http.Formatting
Imports System.Net.Http.Headers

Public Class AuthTokenKey
    Sub New(ByRef _UserName_ As String, ByRef _PassWord_ As String)
    End Sub
End Class
