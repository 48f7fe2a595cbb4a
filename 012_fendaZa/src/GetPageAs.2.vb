Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
''' <summary>
''' Declares no members. It is only a type in fendaZa.
''' </summary>
Partial Public Class GetPageAs


End Class
