Public Class BritetroPage


    Public Property PageUrl As String
    Public Property EditingPassword As String

    ''' <summary>
    ''' List controls display each page by its address through this.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return PageUrl
    End Function

End Class
