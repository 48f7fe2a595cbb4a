' What the stand-in keeps between requests: stored files (served back under /_files/ on the host that
' stored them) and the tokens it issued. Files live under the data folder given at start.
Public Module Store
    Public Property Root As String = IO.Path.Combine(IO.Path.GetTempPath(), "webservices-standin")
    Private ReadOnly Tokens As New Dictionary(Of String, String)
    Private ReadOnly Gate As New Object
    Private Counter As Integer

    ''' <summary>A new id, unique in this run: a counter and a random part.</summary>
    Public Function NewId() As String
        SyncLock Gate
            Counter += 1
            Return Counter.ToString() & Guid.NewGuid().ToString("N").Substring(0, 6)
        End SyncLock
    End Function

    ''' <summary>Stores data under a new id and answers the link that serves it back on the same host.</summary>
    Public Function Save(host As String, name As String, data As Byte(), Optional scheme As String = "https") As String
        Dim id = NewId()
        Dim dir = IO.Path.Combine(Root, "files", id)
        IO.Directory.CreateDirectory(dir)
        Dim safe = IO.Path.GetFileName(If(String.IsNullOrEmpty(name), "file", name))
        IO.File.WriteAllBytes(IO.Path.Combine(dir, safe), data)
        Return scheme & "://" & host & "/_files/" & id & "/" & Uri.EscapeDataString(safe)
    End Function

    ''' <summary>The bytes behind a link that Save answered, or Nothing.</summary>
    Public Function Load(path As String) As Byte()
        Dim parts = path.Trim("/"c).Split("/"c)
        If parts.Length < 3 OrElse parts(0) <> "_files" Then Return Nothing
        Dim dir = IO.Path.Combine(Root, "files", IO.Path.GetFileName(parts(1)))
        If Not IO.Directory.Exists(dir) Then Return Nothing
        Dim f = IO.Directory.GetFiles(dir).FirstOrDefault()
        Return If(f Is Nothing, Nothing, IO.File.ReadAllBytes(f))
    End Function

    ''' <summary>Issues a token for a service and a user; IsToken accepts it afterwards.</summary>
    Public Function IssueToken(service As String, Optional user As String = "") As String
        Dim t = service.ToLowerInvariant() & "-" & Guid.NewGuid().ToString("N")
        SyncLock Gate
            Tokens(t) = user
        End SyncLock
        Return t
    End Function

    Public Function IsToken(token As String) As Boolean
        If String.IsNullOrEmpty(token) Then Return False
        SyncLock Gate
            Return Tokens.ContainsKey(token)
        End SyncLock
    End Function

    ''' <summary>The user a token was issued for, or Nothing.</summary>
    Public Function TokenUser(token As String) As String
        If String.IsNullOrEmpty(token) Then Return Nothing
        SyncLock Gate
            Dim u As String = Nothing
            Return If(Tokens.TryGetValue(token, u), u, Nothing)
        End SyncLock
    End Function
End Module
