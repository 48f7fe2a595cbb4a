Public Class GetToken

End Class
