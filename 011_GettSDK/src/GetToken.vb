Partial Public Class GetToken

End Class
