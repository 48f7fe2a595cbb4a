' Holds owner details nested in album and image responses.
Namespace JSON
Public Class JSON_Owner
    Property username As String
    Property avatar As JSON_Avatar
    Property membership As String
    Property featured_photographer As Boolean
End Class
End Namespace
