' Presents the body settings of an MstHtmlEditor as a single object. The style, background, colour
' and margin properties read and write straight through to the owner's members, so this class
' keeps no state except the owner reference. The geometry and scroll properties work differently:
' they go through owner.wbDesign.Document.Body on every access. That means they reflect whatever
' body element the design document has at that moment, and they depend on that whole chain being
' present when they are called.
Namespace WYSIWYG.HtmlEditorControl
Public Class Body
    ''' <summary>
    ''' Set once by the constructor and never replaced, so a Body stays tied to one editor for its
    ''' whole life and every property forwards to that same editor.
    ''' </summary>
    Private owner As MstHtmlEditor

    ''' <summary>
    ''' Declared Friend, so only code in this assembly can create a Body and bind it to an editor.
    ''' </summary>
    Friend Sub New(owner As MstHtmlEditor)
        Me.owner = owner
    End Sub

    ''' <summary>
    ''' Passes the string unchanged to and from owner.BodyStyle and does no parsing or checking of
    ''' its own.
    ''' </summary>
    Public Property [Style]() As String
        Get
            Return owner.BodyStyle
        End Get
        Set(value As String)
            owner.BodyStyle = value
        End Set
    End Property

    Public Property BackgroundImage() As String
        Get
            Return owner.BodyBackground
        End Get
        Set(value As String)
            owner.BodyBackground = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to owner.BackgroundWatermark, unlike the properties around it, which use
    ''' Body-prefixed owner members.
    ''' </summary>
    Public Property BackgroundWatermark() As Boolean
        Get
            Return owner.BackgroundWatermark
        End Get
        Set(value As Boolean)
            owner.BackgroundWatermark = value
        End Set
    End Property

    Public Property BackColor() As Color
        Get
            Return owner.BodyBackColor
        End Get
        Set(value As Color)
            owner.BodyBackColor = value
        End Set
    End Property

    Public Property ForeColor() As Color
        Get
            Return owner.BodyForeColor
        End Get
        Set(value As Color)
            owner.BodyForeColor = value
        End Set
    End Property

    Public Property LinkColor() As Color
        Get
            Return owner.BodyLinkColor
        End Get
        Set(value As Color)
            owner.BodyLinkColor = value
        End Set
    End Property

    Public Property VisitedLinkColor() As Color
        Get
            Return owner.BodyVisitedLinkColor
        End Get
        Set(value As Color)
            owner.BodyVisitedLinkColor = value
        End Set
    End Property

    Public Property ActiveLinkColor() As Color
        Get
            Return owner.BodyActiveLinkColor
        End Get
        Set(value As Color)
            owner.BodyActiveLinkColor = value
        End Set
    End Property

    ''' <summary>
    ''' The four margins are Integers, while MarginWidth and MarginHeight are Strings. Each one
    ''' forwards its value unchanged, and no range is checked here, so a negative margin reaches the
    ''' owner as it is.
    ''' </summary>
    Public Property TopMargin() As Integer
        Get
            Return owner.BodyTopMargin
        End Get
        Set(value As Integer)
            owner.BodyTopMargin = value
        End Set
    End Property

    Public Property RightMargin() As Integer
        Get
            Return owner.BodyRightMargin
        End Get
        Set(value As Integer)
            owner.BodyRightMargin = value
        End Set
    End Property

    Public Property BottomMargin() As Integer
        Get
            Return owner.BodyBottomMargin
        End Get
        Set(value As Integer)
            owner.BodyBottomMargin = value
        End Set
    End Property

    Public Property LeftMargin() As Integer
        Get
            Return owner.BodyLeftMargin
        End Get
        Set(value As Integer)
            owner.BodyLeftMargin = value
        End Set
    End Property

    Public Property MarginWidth() As String
        Get
            Return owner.BodyMarginWidth
        End Get
        Set(value As String)
            owner.BodyMarginWidth = value
        End Set
    End Property

    Public Property MarginHeight() As String
        Get
            Return owner.BodyMarginHeight
        End Get
        Set(value As String)
            owner.BodyMarginHeight = value
        End Set
    End Property

    ''' <summary>
    ''' Read from the live body element on each call rather than from any stored value, so a change
    ''' to the layout shows up the next time this is read.
    ''' </summary>
    Public ReadOnly Property ClientRectangle() As Rectangle
        Get
            Return owner.wbDesign.Document.Body.ClientRectangle
        End Get
    End Property

    Public ReadOnly Property OffsetRectangle() As Rectangle
        Get
            Return owner.wbDesign.Document.Body.OffsetRectangle
        End Get
    End Property

    Public ReadOnly Property ScrollRectangle() As Rectangle
        Get
            Return owner.wbDesign.Document.Body.ScrollRectangle
        End Get
    End Property

    ''' <summary>
    ''' The setter writes directly to the body element of the design document. The value is not
    ''' stored in this class or on the owner.
    ''' </summary>
    Public Property ScrollLeft() As Integer
        Get
            Return owner.wbDesign.Document.Body.ScrollLeft
        End Get
        Set(value As Integer)
            owner.wbDesign.Document.Body.ScrollLeft = value
        End Set
    End Property

    Public Property ScrollTop() As Integer
        Get
            Return owner.wbDesign.Document.Body.ScrollTop
        End Get
        Set(value As Integer)
            owner.wbDesign.Document.Body.ScrollTop = value
        End Set
    End Property
End Class
End Namespace
