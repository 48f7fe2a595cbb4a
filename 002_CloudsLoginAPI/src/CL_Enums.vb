Imports System.Environment
Partial Public Class Enums
    ''' <summary>
    ''' One stored login row. LoginDetails holds the JSON text built from LoginInfo in
    ''' InsertNewLogin. Note is the value the lookups filter on, for example "Selected" in
    ''' CheckForLastLogins. Its columns are declared in Enums.vb.
    ''' </summary>
    Partial Class CloudsLoginTB
        ''' <summary>
        ''' A fresh row starts with the NULL cloud and no details. LoginDate keeps its default
        ''' until InsertNewLogin sets it to the local time.
        ''' </summary>
        Sub New()
            CloudID = CloudsEnum.NULL
            LoginDetails = Nothing
        End Sub
    End Class

End Class
