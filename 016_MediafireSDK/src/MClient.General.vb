' Exposes the API server choice held in the shared APIserver field through the IClient interface.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http

Partial Public Class MClient
    Implements IClient

#Region "General info"

    ''' <summary>
    ''' API server to use
    ''' </summary>
    Public Function GetAPIServer() As APIServersEnum Implements IClient.GetAPIServer
        Return APIserver
    End Function

#End Region


End Class
