''' <summary>
''' The JSON body of POST /convert.
''' </summary>
Public Class StartaNewConversion_Options
    Public Property apikey As String
    Public Property input As String
    Public Property file As String
    Public Property filename As String
    Public Property outputformat As String
End Class

''' <summary>
''' The JSON body of POST /convert/list.
''' </summary>
Public Class ListAllConversions_Options
    Public Property apikey As String
    Public Property status As String
    Public Property count As Integer
End Class
