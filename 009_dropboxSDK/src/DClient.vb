''' <summary>
''' Holds the token and mode and builds one entry point per area from them.
''' </summary>
Public NotInheritable Class DClient

    Private _AccessToken As String
    Private _Type As DestinationType

    ''' <summary>
    ''' Create a new DClient with access token and destination type
    ''' </summary>
    ''' <param name="Token">The Access Token.</param>
    ''' <param name="Destination_Type">The destination mode.</param>
    Public Sub New(Token As String, Destination_Type As DestinationType)
        ' Must be assigned before the entry points below, which are built from _AccessToken.
        _AccessToken = Token
        _Type = Destination_Type
        ' CType converts by the enum's integer value, so each nested DestinationType must keep
        ' path = 0, id = 1 and rev = 2, or an entry point would run in a different mode than the
        ' one asked for.
        List = New List(_AccessToken, CType(Destination_Type, List.DestinationType))
        PublicUrls = New PublicUrls(_AccessToken, CType(Destination_Type, PublicUrls.DestinationType))
        Sharing = New Sharing(_AccessToken, CType(Destination_Type, Sharing.DestinationType))
        General = New General(_AccessToken, CType(Destination_Type, General.DestinationType))
        File = New File(_AccessToken, CType(Destination_Type, File.DestinationType))
        Folder = New Folder(_AccessToken, CType(Destination_Type, Folder.DestinationType))
    End Sub

    ''' <summary>
    ''' The Access Token.
    ''' </summary>
    Public Property AccessToken As String
        Get
            Return _AccessToken
        End Get
        Set(value As String)
            ' Only this field changes. List, File and the other entry points are not rebuilt and
            ' keep the token passed when the client was created.
            _AccessToken = value
        End Set
    End Property

    ''' <summary>
    ''' The Destination Mode.
    ''' </summary>
    Public Property Destination_Type As DestinationType
        Get
            Return _Type
        End Get
        Set(value As DestinationType)
            ' As with the token, the entry points are not rebuilt and keep the mode given at
            ' construction.
            _Type = value
        End Set
    End Property

    ''' <summary>
    ''' Interface for list operations (aka Directory, or folders in non Dropbox language).
    ''' </summary>
    Public Property List As IList
    ''' <summary>
    ''' Interface for Dropbox and public URL operations.
    ''' </summary>
    Public Property PublicUrls As IPublicUrls
    ''' <summary>
    ''' Interface for sharing items with other users.
    ''' </summary>
    Public Property Sharing As ISharing
    ''' <summary>
    ''' Interface for general API and Account housekeeping.
    ''' </summary>
    Public Property General As IGeneral
    ''' <summary>
    ''' Interface for file operations.
    ''' </summary>
    Public Property File As IFile
    ''' <summary>
    ''' Interface for folder operations.
    ''' </summary>
    Public Property Folder As IFolder

    ''' <summary>
    ''' Specifies if all paths are treated as Root (an absolute Dropbox path).
    ''' This path Type is also CheckSum agnostic. Hence, this form makes no use of the "rev" and allows operations on a changed file as well.
    ''' </summary>
    Public Enum DestinationType As Integer
        ''' <summary>
        ''' Specifies if all paths are treated as Root (an absolute Dropbox path).
        ''' <para/>This path Type is also CheckSum agnostic. Hence, this form makes no use of the "rev" and allows operations on a changed file as well.
        ''' </summary>
        path = 0
        ''' <summary>
        ''' Specifies if all paths/files are referred as Files ID (to account for file's renames) (i.e.: ID:1a2B3c4d5E etc...)
        ''' </summary>
        id = 1
        ''' <summary>
        ''' If requested, cannot download file if the file's rev (Checksum) changed, and throws an exception.
        ''' </summary>
        rev = 2
        ''' <summary>
        ''' The program's choice: paths in the user's Dropbox, as path.
        ''' </summary>
        Dropbox = path
    End Enum

    ''' <summary>
    ''' Uploads the stream as the file name in the root folder, as the program's cloud export calls
    ''' every client. True when the service stored it.
    ''' </summary>
    Public Async Function Upload2Me(FileToUpload As System.IO.Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), token As System.Threading.CancellationToken) As Task(Of Boolean)
        Dim result = Await File.Upload(FileToUpload, FileName, ReportCls, token)
        Return result IsNot Nothing AndAlso result.id IsNot Nothing
    End Function
End Class
