''' <summary>
''' Builds a ToolStrip of fourteen image-only buttons, in three groups split by two separators, for
''' driving a PrireLorHtmlEditor. Each button forwards its click to the editor as a
''' ToolbarButtonEventArgs carrying one WYSIWYG.HtmlEditorControl.ToolbarButton value. The editor is
''' the only shared state: it is assigned through PrireLorHtmlEditor1 and looked up again by every
''' click handler, so it can be attached or swapped after construction but must be set before any
''' button is clicked. Each TSB_ getter builds its button from scratch, wires the handler and stores
''' it in a private backing property. The constructor calls each getter once and adds the results to
''' Items in display order.
''' </summary>
Public Class WYSIWYGToolBarOne : Inherits ToolStrip
    ''' <summary>
    ''' Backing store for the editor; it stays Nothing until a caller assigns PrireLorHtmlEditor1,
    ''' because nothing in this class sets it.
    ''' </summary>
    Private Property _PrireLorHtmlEditor1 As PrireLorHtmlEditor
    ''' <summary>
    ''' Only reads and writes the backing value and never touches the buttons. Every handler reads
    ''' this property when clicked rather than capturing the editor when the button is built, so
    ''' assigning a new editor here redirects all fourteen buttons at once.
    ''' </summary>
    Public Property PrireLorHtmlEditor1 As PrireLorHtmlEditor
        Get
            Return _PrireLorHtmlEditor1
        End Get
        Set(value As PrireLorHtmlEditor)
            _PrireLorHtmlEditor1 = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the most recently built Select All button; the public getter overwrites it on every
    ''' read, so it is not a cache.
    ''' </summary>
    Private Property _TSB_SelectAll As ToolStripButton
    ''' <summary>
    ''' Each read creates a new ToolStripButton, so two reads return two different objects, and only
    ''' the one read by the constructor sits in Items. A button passed to the setter is stored only
    ''' until the next read replaces it. To change a button that is already on the strip, find it in
    ''' Items, for example by its Name.
    ''' </summary>
    Public Property TSB_SelectAll As ToolStripButton
        Get
            ' The button is created before it is configured, so the With block below sets every
            ' visible property on the fresh instance.
            _TSB_SelectAll = New ToolStripButton
            With _TSB_SelectAll
                .Name = "TSB_SelectAll"
                .Text = "Select All"
                ' Image style hides Text on the strip; because ToolStripButton's AutoToolTip is on
                ' by default, Text still appears as the hover tooltip.
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                ' The icon is decoded from embedded Base64 data. Image.FromStream needs its stream
                ' to stay readable for as long as the image is used, and that holds here because
                ' the MemoryStream is not closed.
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAA5SURBVDiNY2CgCki6up4smnqAVBOR1DNiSCZe/Y9T43xtTPX0cQFOm+nmAoIuGdJhQCUw8HmBAgAA4sA5lZm6SHUAAAAASUVORK5CYII=")))
            End With
            ' The lambda reads PrireLorHtmlEditor1 at click time, so whichever editor is attached
            ' then receives the command. The handler is attached only to the button built in this
            ' read.
            AddHandler _TSB_SelectAll.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.SelectAll))
            Return _TSB_SelectAll
        End Get
        Set(value As ToolStripButton)
            _TSB_SelectAll = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Cut button, replaced on every read of TSB_Cut.
    ''' </summary>
    Private Property _TSB_Cut As ToolStripButton
    Public Property TSB_Cut As ToolStripButton
        Get
            ' Follows the same build-on-every-read pattern as TSB_SelectAll, with the same
            ' consequences for the setter and for repeated reads.
            _TSB_Cut = New ToolStripButton
            With _TSB_Cut
                .Name = "TSB_Cut"
                .Text = "Cut"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAEkSURBVDiN3ZK/SgNhEMR/e54xhQ+hoqifxBewshYUKwub3B1RRFL7D4JgqZWFQiB3Idj4AGKZShBLMVcqEgQLH0DO5NZGQ2I+QUuddmeGnZ2FPw8BIIgXSPUYUIQi4czlTw1cAFIt47BMWxzQM2DcTlfBi9eAHURKhKbmfE5QMogMAaN48Qao9Gjz8QReXAeWaLtzhKZmjwCHwArQgjQgyjXJ3xUQOUBkj9BU+m9gW9WP11F2EUpo5gJes0S55lemY5Ozj6AMA1lUCpBUUOfNRrW1cISyCiSoE1CdevzYZhtki8ic9xt4jadOC6JXqBSpTp+CaIfp346RDkQIzwy6m5QnX7ojdLfwQNWc9IgBwtl7Rsw86DVJ6wa/sfhdhF890j/AO9p6be/BwfcvAAAAAElFTkSuQmCC")))
            End With
            ' Precondition: PrireLorHtmlEditor1 must be set before a click, since the lambda calls
            ' InvokeToolbarButtonClick on it directly. Clicking while it is Nothing raises a
            ' NullReferenceException.
            AddHandler _TSB_Cut.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.Cut))
            Return _TSB_Cut
        End Get
        Set(value As ToolStripButton)
            _TSB_Cut = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Copy button.
    ''' </summary>
    Private Property _TSB_Copy As ToolStripButton
    Public Property TSB_Copy As ToolStripButton
        Get
            ' Each read builds a fresh button, as with the other TSB_ getters.
            _TSB_Copy = New ToolStripButton
            With _TSB_Copy
                .Name = "TSB_Copy"
                .Text = "Copy"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAClSURBVDiN3ZI9DkFBFIW/kZdQE1oLmMKKiBu1QmkLomAFT2JFihuFFbCCNzJ5o1HIPN74i8Ip7z33nK+48KEMAGNdYJgCrRpvQWDFxs6rK1GHHLq1VcNdD9HiPoFoILcmySsaYppG8ihWbg3e9zHMAF4PANgOTkDz/YAb/VHAmYm2a52jfQdw8TgDILCm5Iho9jih9ASWaSZR9xTN9SurjV+l+YUun5w3AgaIl7YAAAAASUVORK5CYII=")))
            End With
            ' The handlers differ only in the enum member they pass. What Copy actually does is
            ' decided by the editor's InvokeToolbarButtonClick, not by this toolbar.
            AddHandler _TSB_Copy.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.Copy))
            Return _TSB_Copy
        End Get
        Set(value As ToolStripButton)
            _TSB_Copy = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Paste button.
    ''' </summary>
    Private Property _TSB_Paste As ToolStripButton
    Public Property TSB_Paste As ToolStripButton
        Get
            _TSB_Paste = New ToolStripButton
            With _TSB_Paste
                .Name = "TSB_Paste"
                .Text = "Paste"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAADQSURBVDiNtZJPDsFAFIe/imAt4QZWlbgAkbiHpBNrW+IKVpygEvcQ4QSSPhsHEFygLFoLtBMd6u+3evObN2/e+83A31DrHkq2OF7/WZoVRY4MsegChUgLqJLB0/J9QkZM7IHhRjmiNqVrHN7tXdbtVRklvr6V1eIcbuWQOKQzre1Rkn9UIMa1LaNuIPNq4iPMHdxQMgeaBn2Ga7fSC0DDOI7mz9cjpBVINfOnHZzoSPHdArGJIWMCdijRjU1+pjuez6hkCdQTesiCiZ183k84A8jWNgcpMN9oAAAAAElFTkSuQmCC")))
            End With
            ' The handler is added once per newly built button, so each button carries exactly one
            ' handler and a click sends its command once.
            AddHandler _TSB_Paste.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.Paste))
            Return _TSB_Paste
        End Get
        Set(value As ToolStripButton)
            _TSB_Paste = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Remove Format button.
    ''' </summary>
    Private Property _TSB_RemoveFormat As ToolStripButton
    Public Property TSB_RemoveFormat As ToolStripButton
        Get
            _TSB_RemoveFormat = New ToolStripButton
            With _TSB_RemoveFormat
                .Name = "TSB_RemoveFormat"
                ' Text has a space that Name lacks; with image display, Text only surfaces as the
                ' tooltip, so lookups should use Name.
                .Text = "Remove Format"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAE6SURBVDiNxdK9SgNBFIbhd3ZXE39LQS0UbFSw8ecatBC7NIKa3YDYqKjR2gsQQUsJkVxBinQ2sbNQIgqzKGpraxGMQpI9NiEk7C5Tero5883DGWYgrlJi4/rnsfutsiK7G08jDPq3IAcmQEV2Xb8EstpKfCG8o8jh/FxztVg3T2DJFlAG4Lc5haWyiFqm0XeH9zIWPctp2SGtV9rr7Yce0jrXlfH0Ea6usPuWCAOen8HVN9F6F1LE1XvhKwg7qODMCATBBbAeBpBZJPloBOrJCjATASA0ajUjkGgKHa/XCfjYzrwRCOoLgA4DSgooskZAWccoCmFgIJFD1CRpfRh72PVPgFGq5NteV2DzdRy7UQI+EC6h/55vRzFcXSJgHyUTYK+Rn/6MBgBSupchPERlQOZa3ee4r/z/9QeatWE+aE6DvgAAAABJRU5ErkJggg==")))
            End With
            ' Sends ToolbarButton.RemoveFormat; the toolbar itself does not inspect the selection
            ' or the document.
            AddHandler _TSB_RemoveFormat.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.RemoveFormat))
            Return _TSB_RemoveFormat
        End Get
        Set(value As ToolStripButton)
            _TSB_RemoveFormat = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Undo button.
    ''' </summary>
    Private Property _TSB_Undo As ToolStripButton
    Public Property TSB_Undo As ToolStripButton
        Get
            _TSB_Undo = New ToolStripButton
            With _TSB_Undo
                .Name = "TSB_Undo"
                .Text = "Undo"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAEJSURBVDiNtZC9SgNREEbPLCaKvoBaREVE4k+tdSBgk9YUNu4mWPsIKXwAS38gqwELywRSqp2kjuzGUsHOKoJN4t6xUExC2NVs8HQz3O8M34UxkaHNgT9HV10SU3nOltu/CayBab+1SFfvUep/CQ9SfFzC9p5w/MNRYr0KtlcDct9TG3gFGmCucTfqIBot+Op+i8oJnY8K0zKLkQwqBZCAIChQ2WyGC/olIqeU144BKKnFc8sBPcKwx+X6TbigJ3HpJHe5Wnnrq7gFVFEry0X6IfJjQrH9IrbXAP05bEW9H2IhXQYmcfydeIKSGFTOUcnHEwBMBHeg2/EFJvECzMcXpFbfgZmRc//GJ3MaV1oozJldAAAAAElFTkSuQmCC")))
            End With
            ' The toolbar keeps no history of its own; it only forwards the Undo value to
            ' whichever editor is attached at click time.
            AddHandler _TSB_Undo.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.Undo))
            Return _TSB_Undo
        End Get
        Set(value As ToolStripButton)
            _TSB_Undo = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Redo button.
    ''' </summary>
    Private Property _TSB_Redo As ToolStripButton
    Public Property TSB_Redo As ToolStripButton
        Get
            _TSB_Redo = New ToolStripButton
            With _TSB_Redo
                .Name = "TSB_Redo"
                .Text = "Redo"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAELSURBVDiNxZExL0NhFIaf891rKYPBYpHGUpRZjDVIiMXU2NxbMQj9BxKbX8DUS9KlAz/CQnd87dyhEruwtN8xVKtVN7mXwTue854n55wX/ihJ5Dq0U7xzg3ghlwvPwy2TCHCRf0XkGu3eET7Mp9+zr8CWCWxrGOLHu1UoNbdQLaKsATPAdK/nnQOb8YC95grSiHBMABGeO0PNC6q7IGU6/n7fOv7E8KmASg3VE7L5iFNxn+sfIRzT8dep5to/n1BqLOO0hpgdrhbrg3ovhW3wClRzIymMKrD3hPYg3jCurxjDxw1UJplbqvwOoKYIWhncnBoAq2Bu0wx/B8ziuXasMwEgQzfzlhbw//oAO7BLsMp6reUAAAAASUVORK5CYII=")))
            End With
            ' Nothing here enables or disables Undo or Redo, so both stay clickable whatever state
            ' the editor is in.
            AddHandler _TSB_Redo.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.Redo))
            Return _TSB_Redo
        End Get
        Set(value As ToolStripButton)
            _TSB_Redo = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Table button.
    ''' </summary>
    Private Property _TSB_Table As ToolStripButton
    Public Property TSB_Table As ToolStripButton
        Get
            _TSB_Table = New ToolStripButton
            With _TSB_Table
                .Name = "TSB_Table"
                .Text = "Table"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAACfSURBVDiNY2CgEDAyMDAwMCRc7WJgZMhlYGDgIELPD4b/DBMYFmhXIoQSr/5kSLwtisT/j6IFmR97UYwh8eoPGJcJSrMxzFd9TZSbF+u/YmBgYEc3gGzAiOFEYsF8bUYEB5+fCfAp9sJoGCAM+MWQfFWIKB1x14UZGBh+wrgsDAwMDAz/GSYy/GN4yZB4lQWbM1H5//4w/GfoId/N1AYAO8U9tXkXEUYAAAAASUVORK5CYII=")))
            End With
            ' Sends ToolbarButton.Table without any table size; any sizing is left to the editor's
            ' handling of the event.
            AddHandler _TSB_Table.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.Table))
            Return _TSB_Table
        End Get
        Set(value As ToolStripButton)
            _TSB_Table = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent horizontal line button.
    ''' </summary>
    Private Property _TSB_HorizontalLine As ToolStripButton
    Public Property TSB_HorizontalLine As ToolStripButton
        Get
            _TSB_HorizontalLine = New ToolStripButton
            With _TSB_HorizontalLine
                .Name = "TSB_HorizontalLine"
                ' The name says HorizontalLine while the tooltip text says Insert Horizontal Rule;
                ' both refer to the ToolbarButton.HorizontalLine command passed below.
                .Text = "Insert Horizontal Rule"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAAjSURBVDiNY2AYBcMAMDIwMDAwJF79T5bu+dqM1HTMKBi6AACgSwMCQ+qTpgAAAABJRU5ErkJggg==")))
            End With
            ' Sends ToolbarButton.HorizontalLine to the editor that is attached at click time.
            AddHandler _TSB_HorizontalLine.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.HorizontalLine))
            Return _TSB_HorizontalLine
        End Get
        Set(value As ToolStripButton)
            _TSB_HorizontalLine = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent symbol button.
    ''' </summary>
    Private Property _TSB_Symbol As ToolStripButton
    Public Property TSB_Symbol As ToolStripButton
        Get
            _TSB_Symbol = New ToolStripButton
            With _TSB_Symbol
                .Name = "TSB_Symbol"
                .Text = "Insert Symbols"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAD7SURBVDiNxZG/LgRRFIe/wxCVRrIqySYqIwq1CFstT6Aic9HwAJKNRreNQnQoTKHZeARPgdw7hUKynY6I2IjMUe1i/lymEF93z++eX77kwH8j317G3gN1z/8eyhHxbKs/CDJ1uyhnqDSIw7vc+vp1jSDoAq1c9mnh1jC2S5T4TAYM5SbnYQekjaRXbN9O/lQgpUlk2wir6Nsy8fzj7w361MN9EAejFz6D8oIDFPTZtwzZK3zFuGNghpfxZvUC4/ZAFxkZW+Jy6rVawabbQnUHGV7gdPrJt5wnsisY+0CUzBXmG8kExvbKDYQToIakNxhb0JC+oxxWs/prPgBMrkE2wjAQRAAAAABJRU5ErkJggg==")))
            End With
            ' Sends ToolbarButton.Symbol; the toolbar offers no symbol choice itself, so any
            ' choosing happens on the editor's side.
            AddHandler _TSB_Symbol.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.Symbol))
            Return _TSB_Symbol
        End Get
        Set(value As ToolStripButton)
            _TSB_Symbol = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Print button.
    ''' </summary>
    Private Property _TSB_Print As ToolStripButton
    Public Property TSB_Print As ToolStripButton
        Get
            _TSB_Print = New ToolStripButton
            With _TSB_Print
                .Name = "TSB_Print"
                .Text = "Print"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAACnSURBVDiNY2AYaMCIIZJ49T9eHfO1MfUQbQAWOSb8phEGEOckXO1iYGTIZWBg4CBS3w+G/wwTGBZoV8Kc9pMh8bYo0dbGXhRjSLz6AyEA81vS1fVEGwLVgxoG87QDiTYAClhwmYwToEUjzIBfDMlXhRjmar/DpgjD8LjrwgwM/34iDPjPMJHhH8NLhsSrmC7Casi/Pwz/GXrwKMCnGRVgt5FQOAwqAABgmjog/1kHeAAAAABJRU5ErkJggg==")))
            End With
            ' Print goes through the same editor call as the editing commands; the toolbar does
            ' not print anything directly.
            AddHandler _TSB_Print.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.Print))
            Return _TSB_Print
        End Get
        Set(value As ToolStripButton)
            _TSB_Print = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent spelling button.
    ''' </summary>
    Private Property _TSB_Spelling As ToolStripButton
    Public Property TSB_Spelling As ToolStripButton
        Get
            _TSB_Spelling = New ToolStripButton
            With _TSB_Spelling
                .Name = "TSB_Spelling"
                .Text = "Check Spelling"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAC0SURBVDiN1Y89DgFRFIW/Jwo1YQUaZhFWQlyT6NRiC6Kg08jYkuJSWIGWZkZknsII85MxKMRpXnLuOfd+D34tA0BfpxhGQKVAx8cyZ+1MHpZogOzrhU52Nw1E/bgpaosBp/PlvGFKnmOSVnpBRihP/0DwYuHXBKXoPeNqtVCjt6sBQZzAsiDkgGiS6ARmjNdaItvwZoUXLLN7IB9XtA2sooudd78XyRoGOkT0+EH5Sa42s+wrOJc4upoiTM8AAAAASUVORK5CYII=")))
            End With
            ' The property is named Spelling but sends ToolbarButton.CheckSpelling, so search by
            ' the enum name when tracing the command.
            AddHandler _TSB_Spelling.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.CheckSpelling))
            Return _TSB_Spelling
        End Get
        Set(value As ToolStripButton)
            _TSB_Spelling = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Find and Replace button.
    ''' </summary>
    Private Property _TSB_FindAndReplace As ToolStripButton
    Public Property TSB_FindAndReplace As ToolStripButton
        Get
            _TSB_FindAndReplace = New ToolStripButton
            With _TSB_FindAndReplace
                .Name = "TSB_FindAndReplace"
                .Text = "Find and Replace"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAFESURBVDiNxZA/KIRxGMc/z+90xU65iY33OptFWZyV5QaTvG9JV1IykMktlBuVlOjuRsXCKJ2UM1m4110ZROqUUZ06530MMry97vwbfMfv83y/z/f7wB8hAWay3M1Wzw12cQQjC4CF8gQUMbLKtnXS3MBx7xA9QCWOME/dnBKutfIaGgRZAdkgY6WbGSigeKafXO+5bzZ11cmLFlDPIRs7BjANqxlvD7vU5WM3rQoiS4iZbqD7BlJqSOVbmizkW0hpo2QBBJ1uO/ahlAN2fLx90YOEjoAIAJmowGc/UNZAl3Gu2318tq+MSgLQ5glCUsXTCNTOsN1FqB3SFq5TlWFE08A6SuJj3Z/AdgfxdBeRUUSSCEkkfM8zj4jOoTJLJjoDr0PBb0y4cRz3AedyIDj8Cu/iym/E7xWMjGNkjEys8PPr/403rupmBGGh3UEAAAAASUVORK5CYII=")))
            End With
            ' FindAndReplace and Search are separate enum values wired to separate buttons, so
            ' changing one leaves the other as it is.
            AddHandler _TSB_FindAndReplace.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.FindAndReplace))
            Return _TSB_FindAndReplace
        End Get
        Set(value As ToolStripButton)
            _TSB_FindAndReplace = value
        End Set
    End Property

    ''' <summary>
    ''' Backing store for the most recent Search button.
    ''' </summary>
    Private Property _TSB_Search As ToolStripButton
    Public Property TSB_Search As ToolStripButton
        Get
            _TSB_Search = New ToolStripButton
            With _TSB_Search
                .Name = "TSB_Search"
                .Text = "Search"
                .DisplayStyle = ToolStripItemDisplayStyle.Image
                .Image = Image.FromStream(New System.IO.MemoryStream(Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABHNCSVQICAgIfAhkiAAAAAlwSFlzAAAA/QAAAP0B4nuDkwAAABl0RVh0U29mdHdhcmUAd3d3Lmlua3NjYXBlLm9yZ5vuPBoAAAEmSURBVDiNxZI9LwRRFIafM7NTzEpEopNsR2G30GgQ1WpUSgWTMSvxC4hGYmwikfALFDQbjWgUSq1GJD4u8ZHQmQid7AaZuQoSwtyRpfCU98157j3nXPgjkplO7ed5dmcQxhHa0dwDNR5bl9ksNLIF3mELdm4X4YFEL5LEl1h2F7bMoWnDaZRZ7a3njALbmUV0xHpp5NPpHTBMoLZ5caeBqmVuTo+BLKRnSRXwAMwC6MDVF+mRcw4UfhJc8UQxNdFxEbjJFmhdI2E+NRNCYAPAPESsA9BLBGoHi5A4f4TUexDC9y2svLnSmFCDCFtoPYnQCeIDJeCaL//gO5XTIQIV4Z8MmF9nwldlAhURHPf/tviWyllfM2UfW7DEw5JR1rr3mr/9P3kFWqhV3b4GNmcAAAAASUVORK5CYII=")))
            End With
            ' Last handler in the class; it follows the same click-time lookup of
            ' PrireLorHtmlEditor1 as all the others.
            AddHandler _TSB_Search.Click, Sub() PrireLorHtmlEditor1.InvokeToolbarButtonClick(New WYSIWYG.HtmlEditorControl.ToolbarButtonEventArgs(WYSIWYG.HtmlEditorControl.ToolbarButton.Search))
            Return _TSB_Search
        End Get
        Set(value As ToolStripButton)
            _TSB_Search = value
        End Set
    End Property

    ''' <summary>
    ''' The base ToolStrip is initialised first so that Items exists before any button is added. The
    ''' order of the Add calls below is the left-to-right order on the strip.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Each TSB_ read here builds a new button, and these instances are the ones users see and
        ' click. The editor need not be set yet, because it is only read when a button is clicked.
        Me.Items.Add(TSB_SelectAll)
        Me.Items.Add(TSB_Cut)
        Me.Items.Add(TSB_Copy)
        Me.Items.Add(TSB_Paste)
        ' A new separator object is made for each gap because one ToolStripItem instance can hold
        ' only one place in Items. This one ends the clipboard group.
        Me.Items.Add(New ToolStripSeparator)
        Me.Items.Add(TSB_RemoveFormat)
        Me.Items.Add(TSB_Undo)
        Me.Items.Add(TSB_Redo)
        ' Ends the formatting and history group; everything after it is a single group with no
        ' further separators.
        Me.Items.Add(New ToolStripSeparator)
        Me.Items.Add(TSB_Table)
        Me.Items.Add(TSB_HorizontalLine)
        Me.Items.Add(TSB_Symbol)
        ' Print, spelling, find and search share the last group with the insert commands, so
        ' adding a separator before this line would split them into their own group.
        Me.Items.Add(TSB_Print)
        Me.Items.Add(TSB_Spelling)
        Me.Items.Add(TSB_FindAndReplace)
        Me.Items.Add(TSB_Search)
    End Sub
End Class
