Imports SQLiteEasy

''' <summary>
''' One row of the program's history in SMFdb.db3: a shortened link or a published web page.
''' Dates are stored as ticks, so queries bind Date values, not text.
''' </summary>
Public Class TheHistory

    Public Enum Output_Type
        ShortUrl
        Webpage
    End Enum

    <PrimaryKey, AutoIncrement>
    Property ID As Integer
    Property OutputType As Output_Type
    Property InsertedDate As Date
    Property Input As String
    Property Output As String
    Property Size As String
    Property ShortenServices As String

    ''' <summary>The history file under the program's Settings folder, made with its table when missing.</summary>
    Public Shared Function DatabasePath() As String
        Dim folder = IO.Path.Combine(Application.StartupPath, "Settings")
        IO.Directory.CreateDirectory(folder)
        Dim path = IO.Path.Combine(folder, "SMFdb.db3")
        Using db As New SQLiteConnection(path, True)
            db.CreateTable(Of TheHistory)()
        End Using
        Return path
    End Function

End Class
