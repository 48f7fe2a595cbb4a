Imports System.Environment
Partial Public Class CL
    Partial Public Class Enums
        ''' <summary>
        ''' One stored login row. LoginDetails holds the JSON text built from LoginInfo in
        ''' AddNewToLogin. Note is the value the lookups filter on, for example "Selected" in
        ''' CheckForLastLogins.
        ''' </summary>
        Class CloudsLoginTB
            ''' <summary>
            ''' A fresh row starts with the NULL cloud and no details. LoginDate keeps its default
            ''' until AddNewToLogin sets it to the local time.
            ''' </summary>
            Sub New()
                CloudID = CloudsEnum.NULL
                LoginDetails = Nothing
            End Sub
            Public Property CloudID As CloudsEnum
            Public Property LoginDetails As String
            Public Property LoginDate As DateTime
            Public Property Note As String
        End Class
    End Class

End Class
