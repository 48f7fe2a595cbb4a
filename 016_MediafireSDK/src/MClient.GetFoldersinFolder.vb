Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http

Partial Public Class MClient
    Implements IClient

#Region "Folders related"



#End Region

End Class
