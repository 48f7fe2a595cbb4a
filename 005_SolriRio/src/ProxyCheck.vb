' Shared async proxy-status call that creates a new JSON.JSONproxyCheck and returns it as the
' task's result.
Imports System
Imports System.Threading
Imports System.Threading.Tasks

Partial Public Class ProxyCheck


    Public Shared Async Function Post_CheckProxyStatus(IP As String, Port As String, Optional token As CancellationToken = Nothing) As Task(Of JSON.JSONproxyCheck)
        Dim JSONproxyCheck As New JSON.JSONproxyCheck

        Return JSONproxyCheck
    End Function

End Class
