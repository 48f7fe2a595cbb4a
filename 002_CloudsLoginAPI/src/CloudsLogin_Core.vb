' Keeps cloud logins in one SQLite table, a row per login holding the cloud, the login fields as
' JSON text, a date and a note. Unless the file already has the table, CreateDB has to run first,
' against the path given to the constructor. InsertNewLogin picks the fields a cloud uses,
' serializes them and refuses a row whose cloud and JSON text already exist. CheckIfTheresLogins
' turns rows back into LoginInfo, and CheckForLastLogins gathers the newest "Selected" login of
' every listed cloud into one LatestLogin. No connection is shared between calls, and every
' database method except CheckIfTheresLogins catches some errors, shows them in a message box and
' returns False or Nothing.
Imports Newtonsoft.Json
Imports SQLiteEasy
Imports System.IO

Partial Public Class CL
    ''' <summary>
    ''' Path of the SQLite file each method connects to. No connection is kept between calls, so the
    ''' class holds no open handle. String.Empty until the path-taking constructor runs.
    ''' </summary>
    Dim dbPath As String = String.Empty
    ''' <summary>
    ''' Taken from the optional constructor argument and left Nothing when it is omitted; the
    ''' connections below are built from dbPath alone.
    ''' </summary>
    Dim dbName As String = String.Empty
    ''' <summary>
    ''' Every method opens its own connection to dbPath, so a CL built here has an empty path. Use
    ''' the constructor that takes the path for real work.
    ''' </summary>
    Sub New()
    End Sub
    ''' <summary>
    ''' Only stores the values. Nothing is opened or checked, so a bad path first shows up as an
    ''' error in whichever method connects first.
    ''' </summary>
    Sub New(databasePath As String, Optional databaseName As String = Nothing)
        dbPath = databasePath
        dbName = databaseName
    End Sub
    ''' <summary>
    ''' The table is created only when no file exists at dbPath. When the file is already there,
    ''' nothing is opened and the function ends with the Boolean default, False. Success means the
    ''' table was created from CloudsLoginTB.
    ''' </summary>
    Public Async Function CreateDB() As Task(Of Boolean)
        Try
            ' An existing file is left untouched even if it lacks the table, so a file made some
            ' other way must already contain CloudsLoginTB.
            If Not File.Exists(dbPath) Then
                Dim dbc As New SQLiteAsyncConnection(dbPath, True)
                Dim a As CreateTableResult = Await dbc.CreateTableAsync(Of Enums.CloudsLoginTB)()
                ' Only CreateTableResult.Created counts as success; any other result of
                ' CreateTableAsync gives False.
                Return a.Equals(CreateTableResult.Created)
            End If
        Catch ex As SQLiteException
            ' SQLite errors are shown to the user in a message box and turned into a False result
            ' instead of being rethrown; the other methods follow the same pattern with their own
            ' result.
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Serializes only the fields this cloud uses and inserts one row stamped with DateTime.Now.
    ''' Arguments a cloud does not use are dropped; for example, a Username given for Dropbox is not
    ''' stored. Returns False when a duplicate is reported or when the insert does not add exactly
    ''' one row. A login saved with no note is stored under "Selected", the note the lookups read.
    ''' </summary>
    Public Async Function InsertNewLogin(CloudID As Enums.CloudsEnum, Optional Username As String = Nothing, Optional Password As String = Nothing, Optional Token As String = Nothing, Optional RefreshToken As String = Nothing, Optional DefaultDir As String = Nothing, Optional Note As String = Nothing) As Task(Of Boolean)
        ' Only NotNullConstraintViolationException is caught here. Any other exception, including
        ' one from serializing or from the connection, passes to the caller.
        Try
            ' This connection is created before the duplicate check, which opens its own second
            ' connection to the same file.
            Dim dbc As New SQLiteAsyncConnection(dbPath, True)
            ' Stays the value for any CloudID with no Case below, so such a login is saved with
            ' none of the given arguments, only an empty LoginInfo.
            Dim Info As New Enums.LoginInfo
            ' Each Case copies in just the arguments its cloud uses. Which slot holds what differs
            ' by cloud and is mirrored by the reads in CheckForLastLogins, so a change here needs
            ' the matching change there.
            Select Case CloudID
                ' MediaFire, like most clouds below, keeps Username, Password and DefaultDir, so
                ' Token and RefreshToken stay as the empty LoginInfo had them.
                Case Enums.CloudsEnum.MediaFire
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.Dropbox
                    ' Dropbox, Yandex and ZohoDocs are token logins: Username and Password are
                    ' discarded even when given.
                    Info = New Enums.LoginInfo With {.Token = Token, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.Yandex
                    Info = New Enums.LoginInfo With {.Token = Token, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.ZohoDocs
                    Info = New Enums.LoginInfo With {.Token = Token, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.Mirrored
                    ' Mirrored keeps the token alone, without a DefaultDir.
                    Info = New Enums.LoginInfo With {.Token = Token}
                Case Enums.CloudsEnum.TeraBox
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.pCloud
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.AllSync
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.Solnenex
                    ' Solnenex keeps all five fields. CheckForLastLogins reads RefreshToken back as
                    ' the user ID and DefaultDir as the room ID, so these two slots must not be
                    ' repurposed.
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .Token = Token, .RefreshToken = RefreshToken, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.Gett
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .Token = Token, .DefaultDir = DefaultDir}
                ' UpThere stores no Token; its DefaultDir is what CheckForLastLogins returns as
                ' UpThere_RootPath.
                Case Enums.CloudsEnum.UpThere
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                ' Dailymotion keeps RefreshToken like Solnenex, but CheckForLastLogins reads back
                ' only its user, password and token.
                Case Enums.CloudsEnum.Dailymotion
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .Token = Token, .RefreshToken = RefreshToken, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.WeTransfer
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .Token = Token, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.AllwayCloud
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.PicturePush
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.CloudMe
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.HiDrive
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum._4Shared
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.FilesFM
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.OwnDrive
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.Koofr
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.Box
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.MagentaCLOUD
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.MyDrive
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.oCloud
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.DriveOnWeb
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.PowerFolder
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.TeraCloud
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.SmartFile
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.OpenDrive
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.StorageMadeEasy
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.SwissDisk
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                ' For Fembed the Username and Password slots carry the client ID and client
                ' secret, as CheckForLastLogins reads them.
                Case Enums.CloudsEnum.Fembed
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.Woelkli
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.Zaclys
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                ' Cloudinary puts cloud name, API key and API secret in Username, Password and
                ' Token.
                Case Enums.CloudsEnum.Cloudinary
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .Token = Token, .DefaultDir = DefaultDir}
                ' VeryStream's API login and API key go in Username and Password.
                Case Enums.CloudsEnum.VeryStream
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                ' Hostr stores a Token as well, but CheckForLastLogins reads only its user and
                ' password.
                Case Enums.CloudsEnum.Hostr
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .Token = Token, .DefaultDir = DefaultDir}
                ' UploadMagnet's API key is the Token slot; the user and password stored with it
                ' are not read back.
                Case Enums.CloudsEnum.UploadMagnet
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .Token = Token, .DefaultDir = DefaultDir}
                Case Enums.CloudsEnum.DriveSc
                    Info = New Enums.LoginInfo With {.Username = Username, .Password = Password, .DefaultDir = DefaultDir}
                ' RGHost keeps only Token, read back as its API key, and DefaultDir.
                Case Enums.CloudsEnum.RGHost
                    Info = New Enums.LoginInfo With {.Token = Token, .DefaultDir = DefaultDir}
            End Select
            ' The stored text is this exact indented JSON, and the duplicate check compares whole
            ' strings. The same values always give the same text: a Dropbox token "abc" with
            ' DefaultDir "/" saved twice yields two equal strings, so the second insert is
            ' refused. Changing the formatting or LoginInfo's fields would make new text differ
            ' from rows already stored.
            Dim LoginJSON As String = JsonConvert.SerializeObject(Info, Formatting.Indented)
            ' Note and LoginDate are not part of the comparison, so the same details saved under
            ' another note are still refused.
            Dim loginB As Boolean = Await CheckIfLoginDetailsDuplicate(CloudID, LoginJSON)
            If loginB Then
                Return False
            End If
            ' Only Nothing is replaced. An empty string is stored as given and will not match the
            ' "Selected" lookups.
            If Note Is Nothing Then
                Note = "Selected"
            End If
            ' CheckIfTheresLogins orders rows by this LoginDate, so a new login supersedes older
            ' ones of the same cloud and note in CheckForLastLogins.
            Dim a As Integer = Await dbc.InsertAsync(New Enums.CloudsLoginTB With {.CloudID = CloudID, .LoginDetails = LoginJSON, .LoginDate = DateTime.Now, .Note = Note})
            Return a.Equals(1)
        Catch ex As NotNullConstraintViolationException
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Saves an already built row as it stands, for example one read with GetLoginByID and given a
    ''' new Note. LoginDetails is neither serialized nor checked for duplicates here, so it must
    ''' already be JSON that LoginInfo can read, or CheckIfTheresLogins will fail on it later.
    ''' Returns True only when exactly one row was affected.
    ''' </summary>
    Public Async Function UpdateLogin(NewLoginInfo As Enums.CloudsLoginTB) As Task(Of Boolean)
        Try
            Dim dbd As New SQLiteAsyncConnection(dbPath, True)
            ' A missing row gives False before the database is queried; by then the connection
            ' above has only been constructed.
            If NewLoginInfo Is Nothing Then
                Return False
            End If
            Dim a As Integer = Await dbd.UpdateAsync(NewLoginInfo)
            Return a.Equals(1)
        Catch ex As NotNullConstraintViolationException
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes the row the given object stands for, so pass one read from the table, such as an
    ''' item of GetLoginsList. Returns True only when exactly one row was deleted, so a row already
    ''' gone gives False.
    ''' </summary>
    Public Async Function DeleteLogin(LoginInfo As Enums.CloudsLoginTB) As Task(Of Boolean)
        Try
            Dim dbd As New SQLiteAsyncConnection(dbPath, True)
            Dim a As Integer = Await dbd.DeleteAsync(LoginInfo)
            Return a.Equals(1)
        Catch ex As NotNullConstraintViolationException
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the first row with this cloud and note in whatever order the table yields, not
    ''' ordered by LoginDate. Returns Nothing when none matches or SQLite fails. It uses a
    ''' synchronous SQLiteConnection and contains no Await, so the whole lookup runs on the caller's
    ''' thread before the task completes.
    ''' </summary>
    Public Async Function GetLastLogin(CloudID As Enums.CloudsEnum, Note As String) As Task(Of Enums.CloudsLoginTB)
        Try
            Dim db As New SQLiteConnection(dbPath, True)
            Dim a As Enums.CloudsLoginTB = db.Table(Of Enums.CloudsLoginTB).Where(Function(v) v.CloudID.Equals(CloudID)).Where(Function(v) v.Note = Note).FirstOrDefault
            Return a
        Catch ex As SQLiteException
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns True when at least one row matches. After a SQLite error, the message is shown and
    ''' False is returned, so InsertNewLogin goes on to insert.
    ''' </summary>
    Public Async Function CheckIfLoginDetailsDuplicate(CloudID As Enums.CloudsEnum, LoginJSON As String) As Task(Of Boolean)
        Try
            Dim db As New SQLiteAsyncConnection(dbPath, True)
            ' LoginDetails must equal the candidate JSON character for character, indentation
            ' included, and only within the same cloud; identical details stored for two clouds
            ' are not duplicates.
            Dim b As List(Of Enums.CloudsLoginTB) = Await db.Table(Of Enums.CloudsLoginTB).Where(Function(v) v.CloudID.Equals(CloudID)).Where(Function(v) v.LoginDetails = LoginJSON).ToListAsync
            Dim c As Integer = b.Count
            ' Any count above zero means a duplicate, for example 1 or 3 matching rows both give
            ' True.
            Return If(c.Equals(0), False, True)
        Catch ex As SQLiteException
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' True when the cloud has rows under any note, not only "Selected". The matching rows are
    ''' loaded and counted in memory. A SQLite error shows a message and reads as no logins.
    ''' </summary>
    Public Async Function CheckIfCloudHasLogins(CloudID As Enums.CloudsEnum) As Task(Of Boolean)
        Try
            Dim db As New SQLiteAsyncConnection(dbPath, True)
            Dim b As List(Of Enums.CloudsLoginTB) = Await db.Table(Of Enums.CloudsLoginTB).Where(Function(v) v.CloudID.Equals(CloudID)).ToListAsync
            Dim c As Integer = b.Count
            Return If(c.Equals(0), False, True)
        Catch ex As SQLiteException
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns all rows of one cloud regardless of note, in the order the query returns them. An
    ''' empty list means none; after a SQLite error the result is Nothing, not a list.
    ''' </summary>
    Public Async Function GetLoginsList(CloudID As Enums.CloudsEnum) As Task(Of List(Of Enums.CloudsLoginTB))
        Try
            Dim db As New SQLiteAsyncConnection(dbPath, True)
            Dim a As List(Of Enums.CloudsLoginTB) = Await db.Table(Of Enums.CloudsLoginTB).Where(Function(x) x.CloudID.Equals(CloudID)).ToListAsync
            Return a
        Catch ex As SQLiteException
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Gives the same answer as CheckIfLoginDetailsDuplicate, but compares the JSON in memory over
    ''' every row of the cloud from GetLoginsList.
    ''' </summary>
    Public Async Function IsExistingSameLogin(CloudID As Enums.CloudsEnum, LoginJSON As String) As Task(Of Boolean)
        Try
            Dim b As List(Of Enums.CloudsLoginTB) = Await GetLoginsList(CloudID)
            Dim found As Boolean = False
            For Each z As Enums.CloudsLoginTB In b
                ' found only ever turns True, and the loop keeps going after a match, so the
                ' result says whether any row matches.
                If z.LoginDetails = LoginJSON Then found = True
            Next
            Return found
        Catch ex As SQLiteException
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns every row of every cloud and note. Unlike the other methods, it opens the connection
    ''' with the path alone, without the second True argument.
    ''' </summary>
    Public Async Function GetTableStatistics() As Task(Of List(Of Enums.CloudsLoginTB))
        Try
            Dim db As New SQLiteAsyncConnection(dbPath)
            ' The whole table is loaded into memory at once.
            Dim a As List(Of Enums.CloudsLoginTB) = Await db.Table(Of Enums.CloudsLoginTB)().ToListAsync()
            Return a
        Catch ex As SQLiteException
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Fetches one row by the given ID. Only NotNullConstraintViolationException is caught, so any
    ''' other error reaches the caller.
    ''' </summary>
    Public Async Function GetLoginByID(ID As Integer) As Task(Of Enums.CloudsLoginTB)
        Try
            Dim db As New SQLiteAsyncConnection(dbPath, True)
            Dim a As Enums.CloudsLoginTB = Await db.GetAsync(Of Enums.CloudsLoginTB)(ID)
            Return a
        Catch ex As NotNullConstraintViolationException
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads the logins of one cloud stored under the given note. NotNull tells whether there is
    ''' one, MaxDate is the newest by LoginDate, List holds them all and Default is an empty login
    ''' of this cloud dated now. LoginDetails is read back from its JSON into a LoginInfo.
    ''' </summary>
    Public Async Function CheckIfTheresLogins(CloudID As Enums.CloudsEnum, Note As String) As Task(Of Enums.CheckIfTheresLoginsJSON)
        ' There is no Try here: SQLite and JSON errors pass to the caller, and CheckForLastLogins
        ' does not catch those either.
        Dim db As New SQLiteAsyncConnection(dbPath, True)
        ' Rows are filtered by cloud and note in the query itself, so only those rows are read and
        ' deserialized.
        Dim a As List(Of Enums.CloudsLoginTB) = Await db.Table(Of Enums.CloudsLoginTB).Where(Function(v) v.CloudID.Equals(CloudID)).Where(Function(v) v.Note = Note).ToListAsync
        ' Each row's JSON becomes a LoginInfo again. A row whose LoginDetails is not valid JSON
        ' for LoginInfo makes the whole call throw rather than being skipped.
        Dim b As List(Of Enums.DeserializeLogin) = a.Select(Function(v) New Enums.DeserializeLogin With {.ID = v.ID, .CloudID = v.CloudID, .LoginDetails = JsonConvert.DeserializeObject(Of Enums.LoginInfo)(v.LoginDetails), .LoginDate = v.LoginDate, .Note = v.Note}).ToList
        ' Sorting newest first and taking FirstOrDefault gives the latest row, or Nothing when b
        ' is empty, which is why callers test NotNull before touching MaxDate. For rows saved 10
        ' and 2 minutes ago, MaxDate is the 2-minute one; equal dates keep query order, since
        ' OrderByDescending is stable.
        Return New Enums.CheckIfTheresLoginsJSON With {.NotNull = b.Count > 0,
                                                       .MaxDate = b.OrderByDescending(Function(v) v.LoginDate).FirstOrDefault,
                                                       .List = b,
                                                       .[Default] = New Enums.DeserializeLogin With {.CloudID = CloudID, .LoginDetails = New Enums.LoginInfo, .LoginDate = DateTime.Now, .Note = Note}}
    End Function
    ''' <summary>
    ''' Fills one LatestLogin, cloud by cloud, from the newest "Selected" login of each. It awaits
    ''' one CheckIfTheresLogins call after another, each on its own connection. A cloud with no such
    ''' row leaves its properties as the new LatestLogin had them, and logins under any other note
    ''' are never read here.
    ''' </summary>
    Public Async Function CheckForLastLogins() As Task(Of Enums.LatestLogin)
        Dim NewLogins As Enums.LatestLogin = New Enums.LatestLogin
        ' Only NotNullConstraintViolationException is caught here; it discards the clouds already
        ' filled and yields Nothing.
        Try
            Dim mDropbox As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Dropbox, "Selected")
            If mDropbox.NotNull Then
                ' The same few slots mean different things per cloud, so each block reads what
                ' InsertNewLogin's matching Case stored; for Dropbox that is the Token.
                NewLogins.Dropbox_Token = mDropbox.MaxDate.LoginDetails.Token
            End If
            Dim mYandex As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Yandex, "Selected")
            If mYandex.NotNull Then
                NewLogins.Yandex_Token = mYandex.MaxDate.LoginDetails.Token
            End If
            Dim mZoho As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.ZohoDocs, "Selected")
            If mZoho.NotNull Then
                NewLogins.Zoho_Token = mZoho.MaxDate.LoginDetails.Token
            End If
            Dim mMediaFire As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.MediaFire, "Selected")
            If mMediaFire.NotNull Then
                ' MediaFire's DefaultDir is stored but not returned.
                NewLogins.MediaFire_User = mMediaFire.MaxDate.LoginDetails.Username
                NewLogins.MediaFire_Pass = mMediaFire.MaxDate.LoginDetails.Password
            End If
            Dim mpCloud As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.pCloud, "Selected")
            If mpCloud.NotNull Then
                NewLogins.pCloud_User = mpCloud.MaxDate.LoginDetails.Username
                NewLogins.pCloud_Pass = mpCloud.MaxDate.LoginDetails.Password
            End If
            Dim mMirrored As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Mirrored, "Selected")
            If mMirrored.NotNull Then
                NewLogins.Mirrored_Token = mMirrored.MaxDate.LoginDetails.Token
            End If
            Dim mDailymotion As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Dailymotion, "Selected")
            If mDailymotion.NotNull Then
                NewLogins.Dailymotion_User = mDailymotion.MaxDate.LoginDetails.Username
                NewLogins.Dailymotion_Pass = mDailymotion.MaxDate.LoginDetails.Password
                NewLogins.Dailymotion_Token = mDailymotion.MaxDate.LoginDetails.Token
            End If
            Dim mSolnenex As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Solnenex, "Selected")
            If mSolnenex.NotNull Then
                NewLogins.Solnenex_User = mSolnenex.MaxDate.LoginDetails.Username
                NewLogins.Solnenex_Pass = mSolnenex.MaxDate.LoginDetails.Password
                NewLogins.Solnenex_Token = mSolnenex.MaxDate.LoginDetails.Token
                NewLogins.Solnenex_UserID = mSolnenex.MaxDate.LoginDetails.RefreshToken
                NewLogins.Solnenex_RoomID = CStr(mSolnenex.MaxDate.LoginDetails.DefaultDir)
            End If
            Dim mBox As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Box, "Selected")
            If mBox.NotNull Then
                NewLogins.Box_User = mBox.MaxDate.LoginDetails.Username
                NewLogins.Box_Pass = mBox.MaxDate.LoginDetails.Password
            End If
            Dim mKoofer As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Koofr, "Selected")
            If mKoofer.NotNull Then
                NewLogins.Koofer_User = mKoofer.MaxDate.LoginDetails.Username
                NewLogins.Koofer_Pass = mKoofer.MaxDate.LoginDetails.Password
            End If
            Dim mCloudMe As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.CloudMe, "Selected")
            If mCloudMe.NotNull Then
                NewLogins.CloudMe_User = mCloudMe.MaxDate.LoginDetails.Username
                NewLogins.CloudMe_Pass = mCloudMe.MaxDate.LoginDetails.Password
            End If
            Dim mFourShared As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum._4Shared, "Selected")
            If mFourShared.NotNull Then
                NewLogins.FourShared_User = mFourShared.MaxDate.LoginDetails.Username
                NewLogins.FourShared_Pass = mFourShared.MaxDate.LoginDetails.Password
            End If
            Dim mSmartFile As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.SmartFile, "Selected")
            If mSmartFile.NotNull Then
                NewLogins.SmartFile_User = mSmartFile.MaxDate.LoginDetails.Username
                NewLogins.SmartFile_Pass = mSmartFile.MaxDate.LoginDetails.Password
            End If
            Dim mHiDrive As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.HiDrive, "Selected")
            If mHiDrive.NotNull Then
                NewLogins.HiDrive_User = mHiDrive.MaxDate.LoginDetails.Username
                NewLogins.HiDrive_Pass = mHiDrive.MaxDate.LoginDetails.Password
            End If
            Dim mDriveOnWeb As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.DriveOnWeb, "Selected")
            If mDriveOnWeb.NotNull Then
                NewLogins.DriveOnWeb_User = mDriveOnWeb.MaxDate.LoginDetails.Username
                NewLogins.DriveOnWeb_Pass = mDriveOnWeb.MaxDate.LoginDetails.Password
            End If
            Dim mPowerFolder As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.PowerFolder, "Selected")
            If mPowerFolder.NotNull Then
                NewLogins.PowerFolder_User = mPowerFolder.MaxDate.LoginDetails.Username
                NewLogins.PowerFolder_Pass = mPowerFolder.MaxDate.LoginDetails.Password
            End If
            Dim mOpenDrive As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.OpenDrive, "Selected")
            If mOpenDrive.NotNull Then
                NewLogins.OpenDrive_User = mOpenDrive.MaxDate.LoginDetails.Username
                NewLogins.OpenDrive_Pass = mOpenDrive.MaxDate.LoginDetails.Password
            End If
            Dim mOwnDrive As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.OwnDrive, "Selected")
            If mOwnDrive.NotNull Then
                NewLogins.OwnDrive_User = mOwnDrive.MaxDate.LoginDetails.Username
                NewLogins.OwnDrive_Pass = mOwnDrive.MaxDate.LoginDetails.Password
            End If
            Dim mMagentaCLOUD As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.MagentaCLOUD, "Selected")
            If mMagentaCLOUD.NotNull Then
                NewLogins.MagentaCLOUD_User = mMagentaCLOUD.MaxDate.LoginDetails.Username
                NewLogins.MagentaCLOUD_Pass = mMagentaCLOUD.MaxDate.LoginDetails.Password
            End If
            Dim mStorageMadeEasy As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.StorageMadeEasy, "Selected")
            If mStorageMadeEasy.NotNull Then
                NewLogins.StorageMadeEasy_User = mStorageMadeEasy.MaxDate.LoginDetails.Username
                NewLogins.StorageMadeEasy_Pass = mStorageMadeEasy.MaxDate.LoginDetails.Password
            End If
            Dim mMyDrive As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.MyDrive, "Selected")
            If mMyDrive.NotNull Then
                NewLogins.MyDrive_User = mMyDrive.MaxDate.LoginDetails.Username
                NewLogins.MyDrive_Pass = mMyDrive.MaxDate.LoginDetails.Password
            End If
            Dim mSwissDisk As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.SwissDisk, "Selected")
            If mSwissDisk.NotNull Then
                NewLogins.SwissDisk_User = mSwissDisk.MaxDate.LoginDetails.Username
                NewLogins.SwissDisk_Pass = mSwissDisk.MaxDate.LoginDetails.Password
            End If
            Dim mWoelkli As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Woelkli, "Selected")
            If mWoelkli.NotNull Then
                NewLogins.Woelkli_User = mWoelkli.MaxDate.LoginDetails.Username
                NewLogins.Woelkli_Pass = mWoelkli.MaxDate.LoginDetails.Password
            End If
            Dim mZaclys As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Zaclys, "Selected")
            If mZaclys.NotNull Then
                NewLogins.Zaclys_User = mZaclys.MaxDate.LoginDetails.Username
                NewLogins.Zaclys_Pass = mZaclys.MaxDate.LoginDetails.Password
            End If
            Dim moCloud As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.oCloud, "Selected")
            If moCloud.NotNull Then
                NewLogins.oCloud_User = moCloud.MaxDate.LoginDetails.Username
                NewLogins.oCloud_Pass = moCloud.MaxDate.LoginDetails.Password
            End If
            Dim mFilesFM As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.FilesFM, "Selected")
            If mFilesFM.NotNull Then
                NewLogins.FilesFM_User = mFilesFM.MaxDate.LoginDetails.Username
                NewLogins.FilesFM_Pass = mFilesFM.MaxDate.LoginDetails.Password
            End If
            Dim mPicturePush As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.PicturePush, "Selected")
            If mPicturePush.NotNull Then
                NewLogins.PicturePush_User = mPicturePush.MaxDate.LoginDetails.Username
                NewLogins.PicturePush_Pass = mPicturePush.MaxDate.LoginDetails.Password
            End If
            Dim mTeraCloud As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.TeraCloud, "Selected")
            If mTeraCloud.NotNull Then
                NewLogins.TeraCloud_User = mTeraCloud.MaxDate.LoginDetails.Username
                NewLogins.TeraCloud_Pass = mTeraCloud.MaxDate.LoginDetails.Password
            End If
            Dim mFembed As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Fembed, "Selected")
            If mFembed.NotNull Then
                NewLogins.Fembed_ClientID = mFembed.MaxDate.LoginDetails.Username
                NewLogins.Fembed_ClientSecret = mFembed.MaxDate.LoginDetails.Password
            End If
            Dim mCloudinary As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Cloudinary, "Selected")
            If mCloudinary.NotNull Then
                NewLogins.Cloudinary_CloudName = mCloudinary.MaxDate.LoginDetails.Username
                NewLogins.Cloudinary_APIKey = mCloudinary.MaxDate.LoginDetails.Password
                NewLogins.Cloudinary_APISecret = mCloudinary.MaxDate.LoginDetails.Token
            End If
            Dim mAllwayCloud As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.AllwayCloud, "Selected")
            If mAllwayCloud.NotNull Then
                NewLogins.AllwayCloud_User = mAllwayCloud.MaxDate.LoginDetails.Username
                NewLogins.AllwayCloud_Pass = mAllwayCloud.MaxDate.LoginDetails.Password
            End If
            Dim mAllSync As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.AllSync, "Selected")
            If mAllSync.NotNull Then
                NewLogins.AllSync_User = mAllSync.MaxDate.LoginDetails.Username
                NewLogins.AllSync_Pass = mAllSync.MaxDate.LoginDetails.Password
            End If
            Dim mUpThere As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.UpThere, "Selected")
            If mUpThere.NotNull Then
                NewLogins.UpThere_User = mUpThere.MaxDate.LoginDetails.Username
                NewLogins.UpThere_Pass = mUpThere.MaxDate.LoginDetails.Password
                ' The DefaultDir stored for UpThere comes back as its root path, converted with
                ' CStr.
                NewLogins.UpThere_RootPath = CStr(mUpThere.MaxDate.LoginDetails.DefaultDir)
            End If
            Dim mUploadMagnet As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.UploadMagnet, "Selected")
            If mUploadMagnet.NotNull Then
                NewLogins.UploadMagnet_APIKey = mUploadMagnet.MaxDate.LoginDetails.Token
            End If
            Dim mHostr As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Hostr, "Selected")
            If mHostr.NotNull Then
                NewLogins.Hostr_User = mHostr.MaxDate.LoginDetails.Username
                NewLogins.Hostr_Pass = mHostr.MaxDate.LoginDetails.Password
                ' Hostr_User and Hostr_Username receive the same stored Username, and Hostr_Pass
                ' and Hostr_Password the same Password.
                NewLogins.Hostr_Username = mHostr.MaxDate.LoginDetails.Username
                NewLogins.Hostr_Password = mHostr.MaxDate.LoginDetails.Password
            End If
            Dim mRGHost As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.RGHost, "Selected")
            If mRGHost.NotNull Then
                ' RGHost's DefaultDir is stored but not read back.
                NewLogins.RGHost_APIKey = mRGHost.MaxDate.LoginDetails.Token
            End If
            Dim mGett As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.Gett, "Selected")
            If mGett.NotNull Then
                NewLogins.Gett_User = mGett.MaxDate.LoginDetails.Username
                NewLogins.Gett_Pass = mGett.MaxDate.LoginDetails.Password
                ' As with Hostr, Gett's user and password are copied into two pairs of properties,
                ' and its Token becomes Gett_APIKey.
                NewLogins.Gett_Username = mGett.MaxDate.LoginDetails.Username
                NewLogins.Gett_Password = mGett.MaxDate.LoginDetails.Password
                NewLogins.Gett_APIKey = mGett.MaxDate.LoginDetails.Token
            End If
            Dim mVeryStream As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.VeryStream, "Selected")
            If mVeryStream.NotNull Then
                NewLogins.VeryStream_APILogin = mVeryStream.MaxDate.LoginDetails.Username
                NewLogins.VeryStream_APIKey = mVeryStream.MaxDate.LoginDetails.Password
            End If
            Dim mWeTransfer As Enums.CheckIfTheresLoginsJSON = Await CheckIfTheresLogins(Enums.CloudsEnum.WeTransfer, "Selected")
            If mWeTransfer.NotNull Then
                ' Only the WeTransfer token is read, although InsertNewLogin also stores a user and
                ' password for it.
                NewLogins.WeTransfer_Token = mWeTransfer.MaxDate.LoginDetails.Token
            End If
            ' Returned even when no cloud had a "Selected" login; in that case it is exactly as
            ' newly constructed.
            Return NewLogins
        Catch ex As NotNullConstraintViolationException
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
End Class
