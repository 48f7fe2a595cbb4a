''' <summary>
''' Declares no members, so it carries no state or behavior.
''' </summary>
Partial Public Class GetToken

End Class
