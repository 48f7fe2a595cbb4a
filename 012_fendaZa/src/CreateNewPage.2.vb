''' <summary>
''' Declares no members. It is only a type in fendaZa.
''' </summary>
Partial Public Class CreateNewPage


End Class
