''' <summary>
''' Declares the _CloudsList class, which has no members or code.
''' </summary>
Public Class _CloudsList

End Class
