Imports PrireLor.WebDav.GettingStream
Imports System.Net.Http.Handlers
Imports WStool

Partial Public Class GettingStream


End Class
