''' <summary>
''' Holds progress figures as strings, a status text, a finished flag and an untyped result object.
''' </summary>
Public Class ReportStatus
    Property ProgressPercentage As String
    Property BytesTransferred As String
    Property TotalBytes As String
    Property TextStatus As String
    Property Finished As Boolean
    Property OperationStatus As Object
End Class
