''' <summary>
''' Declares no members. It is only a type in fendaZa.
''' </summary>
Public Class CreateNewPage


End Class
