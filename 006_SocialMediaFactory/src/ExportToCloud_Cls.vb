' Uploads a stream to one of many cloud services chosen by a CloudNameEnum value, and opens a
' browser dialog to pick items from some of them. Export switches on the value to a per-service
' function. That function builds the service's client from credentials in ReadOnlySettings.LLGN,
' copies each of the client's status reports into the caller's ReportStatus sink, and returns the
' client's Boolean upload result. Import switches the same way: some services prompt for missing
' settings and show the _CloudExplorer dialog, and others return an empty list or Nothing without
' contacting anything. The twenty-two WebDAV-style clouds share one path, where GetProvider takes
' each cloud's stored user and password and matches the enum member by name to the WebDAV
' library's provider list. Settings are read afresh on every call, and GetIcon maps the same enum
' to a _16 or _20 resource bitmap.
Imports System.Threading
Imports AC = AllwayCloudSDK
Imports B = fendaZa
Imports CLD = CloudinarySDK
Imports D = dropboxSDK
Imports DC = PrilaTec
Imports DD = PrireLor.WebDav
Imports DG = CalneLinSharingSDK
Imports DZ = PrireLor.ZohoDocsSDK
Imports F = MediafireSDK
Imports G = GettSDK
Imports I = CynoRel
Imports U = UpthereSDK
Partial Public Class ExportToCloud_Cls


#Region "Export"
    ''' <summary>
    ''' AllwayCloud Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload to AllwayCloud cloud service.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function AllwayCloud_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' The client is created on each call from the token read now from ReadOnlySettings.LLGN,
        ' so a token changed in settings is used on the next export with no reset. Unlike the
        ' import side, no check or prompt runs here when the token is Nothing.
        Dim CClient As New AC.ACClient(ReadOnlySettings.LLGN.AllwayCloud_Token)
        ' The adapter is created before any await, so Progress(Of T) captures the caller's
        ' SynchronizationContext here. Every SDK report is then posted back to that context rather
        ' than raised on the upload's thread. When there is no context, the handler runs on the
        ' thread pool.
        Dim c As IProgress(Of AC.ReportStatus) = New Progress(Of AC.ReportStatus)(Sub(d)
                                                                                     ' Each SDK report becomes a new ReportStatus with
                                                                                     ' five fields copied unchanged. For example, a
                                                                                     ' report of 40 percent with 400 of 1000 bytes
                                                                                     ' reaches ReportCls as 40, 400 and 1000. Finished is
                                                                                     ' False in this adapter and in every other adapter
                                                                                     ' in the file, so completion must be read from the
                                                                                     ' Boolean this function returns.
                                                                                     Dim prik As New ReportStatus With {
                                                                                                     .Finished = False,
                                                                                                     .ProgressPercentage = d.ProgressPercentage,
                                                                                                     .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                     }
                                                                                     ' ReportCls is used only inside the handler, so a
                                                                                     ' ReportCls of Nothing fails only when the SDK first
                                                                                     ' reports. That NullReferenceException is raised
                                                                                     ' where the report is posted, not through the
                                                                                     ' awaited upload task.
                                                                                     ReportCls.Report(prik)
                                                                                 End Sub)
        ' The stream is handed over at its current position and is neither rewound nor disposed
        ' here. _Token reaches only the upload, so creating the client cannot be cancelled.
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function
    ''' <summary>
    ''' Cloudinary Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload to Cloudinary cloud service.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function Cloudinary_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' Cloudinary needs three stored values, passed in the order cloud name, API key, secret.
        ' Any of them may still be Nothing here, because only Cloudinary_Import tests them.
        Dim CClient As New CLD.CClient(ReadOnlySettings.LLGN.Cloudinary_CloudName, ReadOnlySettings.LLGN.Cloudinary_APIKey, ReadOnlySettings.LLGN.Cloudinary_APISecret)
        ' The adapter has the same shape as in AllwayCloud_Export but is typed to Cloudinary's own
        ' ReportStatus. The copy is needed because the SDK's status type and this program's
        ' ReportStatus are different types with matching field names.
        Dim c As IProgress(Of CLD.ReportStatus) = New Progress(Of CLD.ReportStatus)(Sub(d)
                                                                                 Dim prik As New ReportStatus With {
                                                                                                 .Finished = False,
                                                                                                 .ProgressPercentage = d.ProgressPercentage,
                                                                                                 .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                 }
                                                                                     ReportCls.Report(prik)
                                                                                 End Sub)
        ' The Boolean comes straight from the SDK's Upload2Me. This function adds no retry or
        ' error handling, so an exception from the client propagates through Export to its caller.
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function
    ''' <summary>
    ''' Solnenex is the only single-service export whose client comes from an awaited factory, so
    ''' the login step runs inside this call, before the upload starts.
    ''' </summary>
    Public Shared Async Function Solnenex_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' The factory takes the stored token and base URI but no cancellation token, so _Token has
        ' no effect until this step returns. A failure here faults the returned task before any
        ' progress can be reported.
        Dim CClient As DC.DClient = Await DC.DClient.GetClientAsByUsernamePassword(ReadOnlySettings.LLGN.Solnenex_Token, ReadOnlySettings.LLGN.Solnenex_BaseUri)
        Dim c As IProgress(Of DC.ReportStatus) = New Progress(Of DC.ReportStatus)(Sub(d)
                                                                                     Dim prik As New ReportStatus With {
                                                                                                     .Finished = False,
                                                                                                     .ProgressPercentage = d.ProgressPercentage,
                                                                                                     .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                 }
                                                                                     ReportCls.Report(prik)
                                                                                 End Sub)
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function

    ''' <summary>
    ''' Dropbox Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload to Dropbox cloud service.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function Dropbox_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' Dropbox's client takes the token plus a destination type. DestinationType.Dropbox is
        ' fixed here, and Dropbox_Import builds its client with the same two arguments.
        Dim DBX As New D.DClient(ReadOnlySettings.LLGN.Dropbox_Token, D.DClient.DestinationType.Dropbox)
        ' VB names are case-insensitive, so inside this lambda the parameter d hides the namespace
        ' alias D. Dropbox types cannot be named through D within the lambda body.
        Dim c As IProgress(Of D.ReportStatus) = New Progress(Of D.ReportStatus)(Sub(d)
                                                                                    Dim prik As New ReportStatus With {.Finished = False,
                                                                                                    .ProgressPercentage = d.ProgressPercentage,
                                                                                                    .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                                     }
                                                                                    ReportCls.Report(prik)
                                                                                 End Sub)
        Return Await DBX.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function

    ''' <summary>
    ''' Mediafire Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload to Mediafire cloud service.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function MediaFire_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' MediaFire's client is built from the stored value named as a session token. Like the
        ' other credentials, it is read on every call and not tested before use.
        Dim CClient As New F.FClient(ReadOnlySettings.LLGN.MediaFire_SessionToken)
        Dim c As IProgress(Of F.ReportStatus) = New Progress(Of F.ReportStatus)(Sub(d)
                                                                                    Dim prik As New ReportStatus With {.Finished = False, _
                                                                                                    .ProgressPercentage = d.ProgressPercentage, _
                                                                                                    .TextStatus = d.TextStatus, _
                                                                                                     .BytesTransferred = d.BytesTransferred, _
                                                                                                     .TotalBytes = d.TotalBytes _
                                                                                                     }
                                                                                    ReportCls.Report(prik)
                                                                                End Sub)
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function
    ''' <summary>
    ''' UpThere Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload to UpThere cloud service.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function UpThere_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' UpThere's client takes a service selector, the stored token and a stored root path. The
        ' selector is fixed to ServicesEnum.vemio, so no setting can choose another service for
        ' it.
        Dim CClient As New U.UClient(UpthereSDK.UClient.ServicesEnum.vemio, ReadOnlySettings.LLGN.UpThere_Token, ReadOnlySettings.LLGN.UpThere_RootPath)
        Dim c As IProgress(Of U.ReportStatus) = New Progress(Of U.ReportStatus)(Sub(d)
                                                                                    Dim prik As New ReportStatus With {.Finished = False,
                                                                                                    .ProgressPercentage = d.ProgressPercentage,
                                                                                                    .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                                     }
                                                                                    ReportCls.Report(prik)
                                                                                End Sub)
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function

    ''' <summary>
    ''' Zoho Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload to Zoho cloud service.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function Zoho_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' Zoho's client takes only the stored token, the same single argument Zoho_Import gives
        ' it.
        Dim CClient As New DZ.ZClient(ReadOnlySettings.LLGN.Zoho_Token)
        Dim c As IProgress(Of DZ.ReportStatus) = New Progress(Of DZ.ReportStatus)(Sub(d)
                                                                                      Dim prik As New ReportStatus With {.Finished = False,
                                                                                                      .ProgressPercentage = d.ProgressPercentage,
                                                                                                      .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                                     }
                                                                                      ReportCls.Report(prik)
                                                                                  End Sub)
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function
    ''' <summary>
    ''' Yandex Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload to Yandex cloud service.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function Yandex_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' Yandex gets DestinationType.Yandex and the stored token, matching the client
        ' Yandex_Import creates.
        Dim CClient As New I.YClient(ReadOnlySettings.LLGN.Yandex_Token, I.YClient.DestinationType.Yandex)
        Dim c As IProgress(Of I.ReportStatus) = New Progress(Of I.ReportStatus)(Sub(d)
                                                                                    Dim prik As New ReportStatus With {.Finished = False,
                                                                                                    .ProgressPercentage = d.ProgressPercentage,
                                                                                                    .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                                     }
                                                                                    ReportCls.Report(prik)
                                                                                End Sub)
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function
    ''' <summary>
    ''' Dav Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function Dav_Export(Cloud As CloudNameEnum, ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' The client is chosen by Cloud, so every member listed in the grouped case of Export
        ' arrives here with its own value. As with Solnenex, the reporter is built after this await
        ' has resumed on the caller's context.
        Dim CClient As DD.IClient = Await GetProvider(Cloud)
        ' The client is typed by the shared DD.IClient interface, so this adapter listens to the
        ' WebDAV library's ReportStatus whichever grouped cloud was chosen.
        Dim c As IProgress(Of DD.ReportStatus) = New Progress(Of DD.ReportStatus)(Sub(d)
                                                                                      Dim prik As New ReportStatus With {.Finished = False,
                                                                                                      .ProgressPercentage = d.ProgressPercentage,
                                                                                                      .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                                     }
                                                                                      ReportCls.Report(prik)
                                                                                  End Sub)
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function
    ''' <summary>
    ''' Hostr Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function Hostr_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' Hostr passes a stored username and password to the constructor and gives no service
        ' selector. RGHost uses the same client type with a selector and no credentials.
        Dim CClient As New DG.ShortenClient(ReadOnlySettings.LLGN.Hostr_Username, ReadOnlySettings.LLGN.Hostr_Password)
        Dim c As IProgress(Of DG.ReportStatus) = New Progress(Of DG.ReportStatus)(Sub(d)
                                                                                                       Dim prik As New ReportStatus With {.Finished = False,
                                                                                                    .ProgressPercentage = d.ProgressPercentage,
                                                                                                    .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                                     }
                                                                                                       ReportCls.Report(prik)
                                                                                                   End Sub)
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function
    ''' <summary>
    ''' RGHost Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function RGHost_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' The first argument is left out, so the constructor's optional default applies to it, and
        ' the service is chosen by UploadToSevice.rghost. No stored credentials are read for
        ' RGHost.
        Dim CClient As New DG.ShortenClient(, DG.ShortenClient.UploadToSevice.rghost)
        Dim c As IProgress(Of DG.ReportStatus) = New Progress(Of DG.ReportStatus)(Sub(d)
                                                                                                       Dim prik As New ReportStatus With {.Finished = False,
                                                                                        .ProgressPercentage = d.ProgressPercentage,
                                                                                        .TextStatus = d.TextStatus,
                                                                                                     .BytesTransferred = d.BytesTransferred,
                                                                                                     .TotalBytes = d.TotalBytes
                                                                                        }
                                                                                                       ReportCls.Report(prik)
                                                                                                   End Sub)
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function
    ''' <summary>
    ''' Gett Export System.IO.Stream
    ''' </summary>
    ''' <param name="StreamToUpload">The Stream to upload.</param>
    ''' <param name="Flename">The file name.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function Gett_Export(ByVal StreamToUpload As System.IO.Stream, Flename As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' Gett reads a stored username and password. As with the other exports, nothing here tests
        ' them for Nothing before the upload starts.
        Dim CClient As New G.GClient(ReadOnlySettings.LLGN.Gett_Username, ReadOnlySettings.LLGN.Gett_Password)
        Dim c As IProgress(Of G.ReportStatus) = New Progress(Of G.ReportStatus)(Sub(d)
                                                                                    Dim prik As New ReportStatus With {.Finished = False, _
                                                                                                    .ProgressPercentage = d.ProgressPercentage, _
                                                                                                    .TextStatus = d.TextStatus, _
                                                                                                     .BytesTransferred = d.BytesTransferred, _
                                                                                                     .TotalBytes = d.TotalBytes _
                                                                                                     }
                                                                                    ReportCls.Report(prik)
                                                                                End Sub)
        Return Await CClient.Upload2Me(StreamToUpload, Flename, c, _Token)
    End Function
#End Region

    ''' <summary>
    ''' Export stream.
    ''' </summary>
    ''' <param name="StreamToUpload">System.IO.Stream</param>
    ''' <param name="Filename">Name of file.</param>
    ''' <param name="CloudName">Name of Cloud.</param>
    ''' <returns>Boolean.</returns>
    Public Shared Async Function Export(ByVal StreamToUpload As System.IO.Stream, Filename As String, CloudName As CloudNameEnum,
                                                 ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        ' There is no Case Else. A value outside the listed cases reaches End Select, and the task
        ' completes with False, the default for Boolean. The caller sees the same result as a
        ' failed upload.
        Select Case CloudName
            ' "Case = value" is the same test as the plain "Case value" form used further down.
            ' Each branch returns the awaited result of its own export, so one call contacts one
            ' service.
            Case = CloudNameEnum.Dropbox
                Return Await Dropbox_Export(StreamToUpload, Filename, ReportCls, _Token)
            Case = CloudNameEnum.Yandex
                Return Await Yandex_Export(StreamToUpload, Filename, ReportCls, _Token)
            Case = CloudNameEnum.Zoho
                Return Await Zoho_Export(StreamToUpload, Filename, ReportCls, _Token)
            Case = CloudNameEnum.Mediafire
                Return Await MediaFire_Export(StreamToUpload, Filename, ReportCls, _Token)
            Case = CloudNameEnum.Solnenex
                Return Await Solnenex_Export(StreamToUpload, Filename, ReportCls, _Token)
            Case = CloudNameEnum.AllwayCloud
                Return Await AllwayCloud_Export(StreamToUpload, Filename, ReportCls, _Token)
            Case = CloudNameEnum.Cloudinary
                Return Await Cloudinary_Export(StreamToUpload, Filename, ReportCls, _Token)
            Case = CloudNameEnum.UpThere
                Return Await UpThere_Export(StreamToUpload, Filename, ReportCls, _Token)
            ' These 22 members all go to Dav_Export, whose client comes from GetProvider. A member
            ' added here also needs a line in GetProvider and an identically named
            ' ProvidersNameEnum member. Without the first it uploads with user and password of
            ' Nothing, and without the second the name lookup throws.
            Case CloudNameEnum.Box, CloudNameEnum.CloudMe, CloudNameEnum.DriveOnWeb, CloudNameEnum.FourShared, CloudNameEnum.HiDrive,
                 CloudNameEnum.Koofr, CloudNameEnum.MagentaCLOUD, CloudNameEnum.MyDrive, CloudNameEnum.OpenDrive, CloudNameEnum.OwnDrive,
                 CloudNameEnum.PowerFolder, CloudNameEnum.SmartFile, CloudNameEnum.StorageMadeEasy, CloudNameEnum.SwissDisk, CloudNameEnum.Woelkli,
                 CloudNameEnum.Zaclys, CloudNameEnum.oCloud, CloudNameEnum.Filesfm, CloudNameEnum.PicturePush, CloudNameEnum.TeraCloud, CloudNameEnum.pCloud,
                 CloudNameEnum.AllSync
                ' Cloud is passed on so Dav_Export can choose the provider. The other exports take
                ' no cloud value because each builds one fixed client.
                Return Await Dav_Export(CloudName, StreamToUpload, Filename, ReportCls, _Token)
            ' Hostr, RGHost and Gett have upload paths only: Import has no case for them and
            ' returns Nothing.
            Case CloudNameEnum.Hostr
                Return Await Hostr_Export(StreamToUpload, Filename, ReportCls, _Token)
            Case CloudNameEnum.RGHost
                Return Await RGHost_Export(StreamToUpload, Filename, ReportCls, _Token)
            Case CloudNameEnum.Gett
                Return Await Gett_Export(StreamToUpload, Filename, ReportCls, _Token)
        End Select
    End Function


#Region "Import"
    Public Shared Async Function AllwayCloud_Import(_GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As Task(Of List(Of _CloudExplorer.TheCloudImage))
        ' Comparison operators share one precedence and run left to right, so this reads as
        ' (_GetOnlyTypes = OnlyMedia) = True. It returns Nothing exactly when only media was
        ' requested.
        If _GetOnlyTypes = _CloudExplorer.GetOnlyTypes.OnlyMedia = True Then Return Nothing
        ' Any other filter gets a new empty list built on the thread pool. No dialog opens and no
        ' service is contacted, so an empty list here says nothing about the cloud's contents.
        Return Await Task.Run(Function()
                                  Return New List(Of _CloudExplorer.TheCloudImage)
                              End Function)
    End Function


    ''' <summary>
    ''' This import is synchronous, unlike the four Async stubs. It shows its prompt and modal
    ''' dialogs on the calling thread, and Import calls it without Await.
    ''' </summary>
    Public Shared Function Cloudinary_Import(_GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As List(Of _CloudExplorer.TheCloudImage)
        ' OrElse stops at the first missing value. Only Nothing triggers the prompt, so an empty
        ' string passes through to the client.
        If ReadOnlySettings.LLGN.Cloudinary_CloudName Is Nothing _
         OrElse ReadOnlySettings.LLGN.Cloudinary_APIKey Is Nothing _
         OrElse ReadOnlySettings.LLGN.Cloudinary_APISecret Is Nothing Then
            MsgBox("Insert username and passord", MsgBoxStyle.Exclamation)
            ' The settings form is opened on TabPage4. If it closes with Cancel, the import stops
            ' and returns Nothing.
            Dim sett As New _Opations
            sett.ImageTabControl1.SelectedTab = sett.TabPage4
            ' Any result other than Cancel continues, and the check is not repeated. The explorer
            ' below is built from whatever the settings hold after the form closes, including
            ' values that are still Nothing.
            If sett.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return Nothing
            End If
        End If

        ' The explorer receives a Home root node with an empty _Path, the Cloudinary client in its
        ' cld field, the cloud value and the type filter. The three settings are read again at
        ' this point, so values saved in the prompt are used.
        Dim oForm As New _CloudExplorer With {.GrandRoot = New CloudItemNode With {.Text = "Home", ._Name = "Home", ._Path = String.Empty, ._FileOrFolder = CloudItemNode.TyPe.Root},
                                             .cld = New CLD.CClient(ReadOnlySettings.LLGN.Cloudinary_CloudName, ReadOnlySettings.LLGN.Cloudinary_APIKey, ReadOnlySettings.LLGN.Cloudinary_APISecret),
                                            .Cloudused = CloudNameEnum.Cloudinary,
                                            ._GetOnlyTypes = _GetOnlyTypes}
        ' imgesStreamLst is read only when the dialog closes with OK. Any other result returns
        ' Nothing, the same value a cancelled settings prompt gives.
        If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return oForm.imgesStreamLst
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' This stub behaves like AllwayCloud_Import: Nothing for OnlyMedia, otherwise an empty list.
    ''' No Solnenex client or factory call is made.
    ''' </summary>
    Public Shared Async Function Solnenex_Import(_GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As Task(Of List(Of _CloudExplorer.TheCloudImage))
        If _GetOnlyTypes = _CloudExplorer.GetOnlyTypes.OnlyMedia = True Then Return Nothing
        Return Await Task.Run(Function()
                                  Return New List(Of _CloudExplorer.TheCloudImage)
                              End Function)
    End Function
    ''' <summary>
    ''' The flow matches Cloudinary_Import (prompt, then explorer), keyed on the single Dropbox
    ''' token.
    ''' </summary>
    Public Shared Function Dropbox_Import(_GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As List(Of _CloudExplorer.TheCloudImage)
        If ReadOnlySettings.LLGN.Dropbox_Token Is Nothing Then
            MsgBox("Insert username and passord", MsgBoxStyle.Exclamation)
            Dim sett As New _Opations
            sett.ImageTabControl1.SelectedTab = sett.TabPage4
            If sett.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return Nothing
            End If
        End If
        ' The Dropbox root uses an empty _Path, and the client goes in the explorer's dbx field.
        ' Each cloud in this file fills a different client field (cld, dbx, zho, ydx or dav)
        ' together with its Cloudused value.
        Dim oForm As New _CloudExplorer With {.GrandRoot = New CloudItemNode With {.Text = "Home", ._Name = "Home", ._Path = String.Empty, ._FileOrFolder = CloudItemNode.TyPe.Root},
                                                 .dbx = New D.DClient(ReadOnlySettings.LLGN.Dropbox_Token, D.DClient.DestinationType.Dropbox),
                                            .Cloudused = CloudNameEnum.Dropbox,
                                            ._GetOnlyTypes = _GetOnlyTypes}
        If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return oForm.imgesStreamLst
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Like the other stubs, this never reads the MediaFire session token, although Export has a
    ''' full MediaFire upload path.
    ''' </summary>
    Public Shared Async Function Mediafire_Import(_GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As Task(Of List(Of _CloudExplorer.TheCloudImage))
        If _GetOnlyTypes = _CloudExplorer.GetOnlyTypes.OnlyMedia = True Then Return Nothing
        Return Await Task.Run(Function()
                                  Return New List(Of _CloudExplorer.TheCloudImage)
                              End Function)
    End Function

    ''' <summary>
    ''' This stub is the same as the others; the stored UpThere token and root path are not read
    ''' here.
    ''' </summary>
    Public Shared Async Function UpThere_Import(_GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As Task(Of List(Of _CloudExplorer.TheCloudImage))
        If _GetOnlyTypes = _CloudExplorer.GetOnlyTypes.OnlyMedia = True Then Return Nothing
        Return Await Task.Run(Function()
                                  Return New List(Of _CloudExplorer.TheCloudImage)
                              End Function)
    End Function

    ''' <summary>
    ''' The flow matches Dropbox_Import, testing only Zoho_Token for Nothing.
    ''' </summary>
    Public Shared Function Zoho_Import(_GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As List(Of _CloudExplorer.TheCloudImage)
        If ReadOnlySettings.LLGN.Zoho_Token Is Nothing Then
            MsgBox("Insert username and passord", MsgBoxStyle.Exclamation)
            Dim sett As New _Opations
            sett.ImageTabControl1.SelectedTab = sett.TabPage4
            If sett.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return Nothing
            End If
        End If
        ' Unlike the Dropbox and Cloudinary roots, the Zoho root is given an empty _ID and no
        ' _Path. The root node is set per cloud and is the explorer's starting point.
        Dim oForm As New _CloudExplorer With {.GrandRoot = New CloudItemNode With {.Text = "Home", ._Name = "Home", ._ID = String.Empty, ._FileOrFolder = CloudItemNode.TyPe.Root},
                                             .zho = New DZ.ZClient(ReadOnlySettings.LLGN.Zoho_Token),
                                            .Cloudused = CloudNameEnum.Zoho,
                                            ._GetOnlyTypes = _GetOnlyTypes}
        If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return oForm.imgesStreamLst
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' The prompt and explorer flow is the same as for Zoho, keyed on Yandex_Token.
    ''' </summary>
    Public Shared Function Yandex_Import(_GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As List(Of _CloudExplorer.TheCloudImage)
        If ReadOnlySettings.LLGN.Yandex_Token Is Nothing Then
            MsgBox("Insert username and passord", MsgBoxStyle.Exclamation)
            Dim sett As New _Opations
            sett.ImageTabControl1.SelectedTab = sett.TabPage4
            If sett.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Return Nothing
            End If
        End If
        ' The Yandex root sets both fields: _Path "/" and _ID CStr(0), which is the string "0".
        Dim oForm As New _CloudExplorer With {.GrandRoot = New CloudItemNode With {.Text = "Home", ._Name = "Home", ._Path = "/", ._ID = CStr(0), ._FileOrFolder = CloudItemNode.TyPe.Root},
                                             .ydx = New I.YClient(ReadOnlySettings.LLGN.Yandex_Token, I.YClient.DestinationType.Yandex),
                                            .Cloudused = CloudNameEnum.Yandex,
                                            ._GetOnlyTypes = _GetOnlyTypes}
        If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return oForm.imgesStreamLst
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the explorer on the WebDAV cloud with its stored login; Nothing unless it closes with OK.
    ''' </summary>
    Public Shared Async Function Dav_Import(Cloud As CloudNameEnum, _GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As Task(Of List(Of _CloudExplorer.TheCloudImage))
        ' GetProvider returns an already completed task, so this Await inside the initializer does
        ' not suspend, and the form is created on the caller's thread. WebDAV clouds get no
        ' credential prompt, so stored values that are Nothing reach the provider as Nothing.
        Dim oForm As New _CloudExplorer With {.dav = Await GetProvider(Cloud),
                                            .Cloudused = Cloud,
                                            ._GetOnlyTypes = _GetOnlyTypes}
        ' GrandRoot is set after construction from the shared DD.WClient.DAVbase and BasePath.
        ' Every WebDAV cloud therefore starts from the same path whatever Cloud is.
        oForm.GrandRoot = New CloudItemNode With {.Text = "Home", ._Name = "Home", ._Path = DD.WClient.DAVbase, ._PathPart = DD.WClient.BasePath, ._FileOrFolder = CloudItemNode.TyPe.Root}
        ' Only OK hands back the chosen list; every other close returns Nothing, as in the
        ' non-WebDAV imports.
        If oForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return oForm.imgesStreamLst
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Imports from the cloud its caller names, through that cloud's own import.
    ''' </summary>
    Public Shared Async Function Import(Cloud As CloudNameEnum, _GetOnlyTypes As _CloudExplorer.GetOnlyTypes) As Task(Of List(Of _CloudExplorer.TheCloudImage))
        ' The four synchronous imports are called without Await, so their prompt and explorer run
        ' during the call to Import, before it returns its task. The Async ones are awaited.
        Select Case Cloud
            Case CloudNameEnum.Dropbox
                Return Dropbox_Import(_GetOnlyTypes)
            Case CloudNameEnum.Yandex
                Return Yandex_Import(_GetOnlyTypes)
            Case CloudNameEnum.Zoho
                Return Zoho_Import(_GetOnlyTypes)
            Case CloudNameEnum.Cloudinary
                Return Cloudinary_Import(_GetOnlyTypes)
            Case CloudNameEnum.Mediafire
                Return Await Mediafire_Import(_GetOnlyTypes)
            Case CloudNameEnum.Solnenex
                Return Await Solnenex_Import(_GetOnlyTypes)
            Case CloudNameEnum.AllwayCloud
                Return Await AllwayCloud_Import(_GetOnlyTypes)
            Case CloudNameEnum.UpThere
                Return Await UpThere_Import(_GetOnlyTypes)
            ' These are the same 22 members Export sends to Dav_Export, and both lists rely on the
            ' same GetProvider cases.
            Case CloudNameEnum.Box, CloudNameEnum.CloudMe, CloudNameEnum.DriveOnWeb, CloudNameEnum.FourShared, CloudNameEnum.HiDrive,
                 CloudNameEnum.Koofr, CloudNameEnum.MagentaCLOUD, CloudNameEnum.MyDrive, CloudNameEnum.OpenDrive, CloudNameEnum.OwnDrive,
                 CloudNameEnum.PowerFolder, CloudNameEnum.SmartFile, CloudNameEnum.StorageMadeEasy, CloudNameEnum.SwissDisk, CloudNameEnum.Woelkli,
                 CloudNameEnum.Zaclys, CloudNameEnum.oCloud, CloudNameEnum.Filesfm, CloudNameEnum.PicturePush, CloudNameEnum.TeraCloud, CloudNameEnum.pCloud,
                 CloudNameEnum.AllSync
                Return Await Dav_Import(Cloud, _GetOnlyTypes)
        End Select
        ' This is reached for Hostr, RGHost, Gett and values outside the enum. Nothing from Import
        ' can therefore mean a cancelled prompt, a dialog not closed with OK, an OnlyMedia stub or
        ' a cloud with no import.
        Return Nothing
    End Function

    ''' <summary>
    ''' The WebDAV client of the cloud, with the login stored for it.
    ''' </summary>
    Private Shared Function GetProvider(Cloud As CloudNameEnum) As Task(Of DD.IClient)
        ' The stored login is read once into L, and each case below copies one user and password
        ' pair from it.
        Dim L As CloudsLoginAPI.Enums.LatestLogin = ReadOnlySettings.LLGN
        ' Both start as Nothing, and a cloud with no case below keeps them so. It still reaches
        ' the name lookup, but with no credentials.
        Dim user As String = Nothing, pass As String = Nothing
        Select Case Cloud
            Case CloudNameEnum.Box : user = L.Box_User : pass = L.Box_Pass
            Case CloudNameEnum.CloudMe : user = L.CloudMe_User : pass = L.CloudMe_Pass
            Case CloudNameEnum.DriveOnWeb : user = L.DriveOnWeb_User : pass = L.DriveOnWeb_Pass
            Case CloudNameEnum.FourShared : user = L.FourShared_User : pass = L.FourShared_Pass
            Case CloudNameEnum.HiDrive : user = L.HiDrive_User : pass = L.HiDrive_Pass
            ' The Koofr case reads the fields named Koofer_User and Koofer_Pass.
            Case CloudNameEnum.Koofr : user = L.Koofer_User : pass = L.Koofer_Pass
            Case CloudNameEnum.MagentaCLOUD : user = L.MagentaCLOUD_User : pass = L.MagentaCLOUD_Pass
            Case CloudNameEnum.MyDrive : user = L.MyDrive_User : pass = L.MyDrive_Pass
            Case CloudNameEnum.OpenDrive : user = L.OpenDrive_User : pass = L.OpenDrive_Pass
            Case CloudNameEnum.OwnDrive : user = L.OwnDrive_User : pass = L.OwnDrive_Pass
            Case CloudNameEnum.PowerFolder : user = L.PowerFolder_User : pass = L.PowerFolder_Pass
            Case CloudNameEnum.SmartFile : user = L.SmartFile_User : pass = L.SmartFile_Pass
            Case CloudNameEnum.StorageMadeEasy : user = L.StorageMadeEasy_User : pass = L.StorageMadeEasy_Pass
            Case CloudNameEnum.SwissDisk : user = L.SwissDisk_User : pass = L.SwissDisk_Pass
            Case CloudNameEnum.Woelkli : user = L.Woelkli_User : pass = L.Woelkli_Pass
            Case CloudNameEnum.Zaclys : user = L.Zaclys_User : pass = L.Zaclys_Pass
            Case CloudNameEnum.oCloud : user = L.oCloud_User : pass = L.oCloud_Pass
            Case CloudNameEnum.Filesfm : user = L.FilesFM_User : pass = L.FilesFM_Pass
            Case CloudNameEnum.PicturePush : user = L.PicturePush_User : pass = L.PicturePush_Pass
            Case CloudNameEnum.TeraCloud : user = L.TeraCloud_User : pass = L.TeraCloud_Pass
            Case CloudNameEnum.pCloud : user = L.pCloud_User : pass = L.pCloud_Pass
            Case CloudNameEnum.AllSync : user = L.AllSync_User : pass = L.AllSync_Pass
        End Select
        ' The provider is found by name. For example, CloudNameEnum.Koofr gives "Koofr" from
        ' ToString, and Enum.Parse finds ProvidersNameEnum.Koofr. This Parse overload is
        ' case-sensitive, so each WebDAV member needs an identically named provider member, or
        ' ArgumentException is thrown.
        Dim provider As DD.CloudDav.ProvidersNameEnum = CType([Enum].Parse(GetType(DD.CloudDav.ProvidersNameEnum), Cloud.ToString()), DD.CloudDav.ProvidersNameEnum)
        ' The provider is created synchronously and wrapped in a completed task. An exception from
        ' Parse or GetProvider is thrown straight from this call, and because Dav_Export and
        ' Dav_Import are Async, it faults their returned task.
        Return Task.FromResult(DD.CloudDav.GetProvider(provider, user, pass))
    End Function

#End Region

    ''' <summary>
    ''' Members take implicit values from 0 in declaration order, for example Dropbox = 0, pCloud =
    ''' 4 and Gett = 32. Inserting or reordering members changes the number of every later one
    ''' wherever the value is kept or compared as an integer.
    ''' </summary>
    Public Enum CloudNameEnum
        ''' <summary>
        ''' Member names matter as well as numbers: GetProvider parses a WebDAV member's text as a
        ''' ProvidersNameEnum name, so renaming one of those members breaks its provider lookup.
        ''' </summary>
        Dropbox
        Yandex
        Zoho
        Mediafire
        pCloud
        Solnenex
        Box
        Koofr
        CloudMe
        FourShared
        SmartFile
        HiDrive
        DriveOnWeb
        PowerFolder
        OpenDrive
        OwnDrive
        MagentaCLOUD
        MyDrive
        StorageMadeEasy
        SwissDisk
        Woelkli
        Zaclys
        oCloud
        Filesfm
        PicturePush
        TeraCloud
        Cloudinary
        AllwayCloud
        AllSync
        UpThere
        Hostr
        RGHost
        Gett
    End Enum

    ''' <summary>
    ''' S16 is 0 and S20 is 1. GetIcon tests only for S16, so any other value, including an integer
    ''' cast outside this enum, takes the S20 branch.
    ''' </summary>
    Public Enum IconSizeEnum
        S16
        S20
    End Enum
    ''' <summary>
    ''' Every CloudNameEnum member has a case, so the final Return Nothing is reached only for
    ''' values outside the enum. S16 always yields a resource here, but S20 can yield Nothing, so
    ''' callers must handle a missing larger icon.
    ''' </summary>
    Public Shared Function GetIcon(ByVal Provider As CloudNameEnum, ISize As IconSizeEnum) As Bitmap
        Select Case Provider
            Case CloudNameEnum.Koofr
                ' If(condition, a, b) evaluates only the chosen branch, so one resource property
                ' is read per call.
                Return If(ISize = IconSizeEnum.S16, My.Resources.koofr_16, My.Resources.Koofr_20)
            Case CloudNameEnum.HiDrive
                Return If(ISize = IconSizeEnum.S16, My.Resources.hidrive_16, My.Resources.hidrive_20)
            Case CloudNameEnum.Box
                Return If(ISize = IconSizeEnum.S16, My.Resources.box_16, My.Resources.box_20)
            Case CloudNameEnum.DriveOnWeb
                Return If(ISize = IconSizeEnum.S16, My.Resources.DriveOnWeb_16, My.Resources.DriveOnWeb_20)
            Case CloudNameEnum.PowerFolder
                Return If(ISize = IconSizeEnum.S16, My.Resources.powerfolder_16, My.Resources.PowerFolder_20)
            Case CloudNameEnum.CloudMe
                Return If(ISize = IconSizeEnum.S16, My.Resources.CloudMe_16, My.Resources.CloudMe_20)
            Case CloudNameEnum.OpenDrive
                Return If(ISize = IconSizeEnum.S16, My.Resources.OpenDrive_16, My.Resources.OpenDrive_20)
            Case CloudNameEnum.OwnDrive
                Return If(ISize = IconSizeEnum.S16, My.Resources.OwnDrive_16, My.Resources.OwnDrive_20)
            Case CloudNameEnum.SmartFile
                Return If(ISize = IconSizeEnum.S16, My.Resources.smartfile_16, My.Resources.SmartFile_20)
            Case CloudNameEnum.FourShared
                Return If(ISize = IconSizeEnum.S16, My.Resources.forshared, My.Resources.forShared_20)
            Case CloudNameEnum.pCloud
                Return If(ISize = IconSizeEnum.S16, My.Resources.pcloud_16, My.Resources.pCloud_20)
            Case CloudNameEnum.MagentaCLOUD
                Return If(ISize = IconSizeEnum.S16, My.Resources.MagentaCLOUD_16, My.Resources.MagentaCLOUD_20)
            Case CloudNameEnum.StorageMadeEasy
                Return If(ISize = IconSizeEnum.S16, My.Resources.StorageMadeEasy_16, My.Resources.StorageMadeEasy_20)
            Case CloudNameEnum.MyDrive
                Return If(ISize = IconSizeEnum.S16, My.Resources.MyDrive_16, My.Resources.MyDrive_20)
            Case CloudNameEnum.SwissDisk
                Return If(ISize = IconSizeEnum.S16, My.Resources.swissdisk_16, My.Resources.SwissDisk_20)
            Case CloudNameEnum.Woelkli
                Return If(ISize = IconSizeEnum.S16, My.Resources.woelkli_16, My.Resources.Woelkli_20)
            Case CloudNameEnum.Zaclys
                Return If(ISize = IconSizeEnum.S16, My.Resources.zaclys_16, My.Resources.Zaclys_20)
            Case CloudNameEnum.oCloud
                Return If(ISize = IconSizeEnum.S16, My.Resources.ocloud_16, My.Resources.oCloud_20)
            Case CloudNameEnum.Filesfm
                ' From here, Filesfm, PicturePush, TeraCloud and AllSync return Nothing for S20,
                ' and so do Mediafire, Solnenex, AllwayCloud, Cloudinary, UpThere, RGHost, Hostr
                ' and Gett further down. Twelve clouds in all have no _20 resource referenced.
                Return If(ISize = IconSizeEnum.S16, My.Resources.Filesfm_16, Nothing)
            Case CloudNameEnum.PicturePush
                Return If(ISize = IconSizeEnum.S16, My.Resources.picturepush_16, Nothing)
            Case CloudNameEnum.TeraCloud
                Return If(ISize = IconSizeEnum.S16, My.Resources.TeraCloud_16, Nothing)
            Case CloudNameEnum.AllSync
                Return If(ISize = IconSizeEnum.S16, My.Resources.AllSync_16, Nothing)
            Case CloudNameEnum.Dropbox
                ' Dropbox, Yandex and Zoho are the only non-WebDAV clouds with a _20 resource;
                ' Zoho's uses the ZohoDocs_20 name.
                Return If(ISize = IconSizeEnum.S16, My.Resources.Dropbox_16, My.Resources.dropbox_20)
            Case CloudNameEnum.Mediafire
                Return If(ISize = IconSizeEnum.S16, My.Resources.Mediafire_16, Nothing)
            Case CloudNameEnum.Yandex
                Return If(ISize = IconSizeEnum.S16, My.Resources.yandex_16, My.Resources.yandex_20)
            Case CloudNameEnum.Solnenex
                Return If(ISize = IconSizeEnum.S16, My.Resources.solnenex_16, Nothing)
            Case CloudNameEnum.AllwayCloud
                Return If(ISize = IconSizeEnum.S16, My.Resources.AllwayCloud_16, Nothing)
            Case CloudNameEnum.Cloudinary
                Return If(ISize = IconSizeEnum.S16, My.Resources.cloudinary_16, Nothing)
            Case CloudNameEnum.UpThere
                Return If(ISize = IconSizeEnum.S16, My.Resources.UpThere_16, Nothing)
            Case CloudNameEnum.Zoho
                Return If(ISize = IconSizeEnum.S16, My.Resources.zoho_16, My.Resources.ZohoDocs_20)
            Case CloudNameEnum.RGHost
                Return If(ISize = IconSizeEnum.S16, My.Resources.rghost_16, Nothing)
            Case CloudNameEnum.Hostr
                Return If(ISize = IconSizeEnum.S16, My.Resources.hostr_16, Nothing)
            Case CloudNameEnum.Gett
                Return If(ISize = IconSizeEnum.S16, My.Resources.gett_16, Nothing)
        End Select
        ' This line is reached only when Provider holds an integer that names no CloudNameEnum
        ' member.
        Return Nothing
    End Function
End Class
