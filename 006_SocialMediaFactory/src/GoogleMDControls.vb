Imports System.ComponentModel

''' <summary>
''' A flat text box in the material style: the text sits on a line that takes FocusedColor while
''' the box has the focus. Colours are given as HTML colour text ("#508ef5").
''' </summary>
<DefaultEvent("TextChanged")>
Public Class GoogleMDTextBox
    Inherits Control

    Private ReadOnly _box As New TextBox With {.BorderStyle = BorderStyle.None}
    Private _focusedColor As String = "#508ef5"
    Private _fontColor As String = "#999999"

    Public Sub New()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        BackColor = Color.White
        _box.BackColor = BackColor
        _box.ForeColor = ColorTranslator.FromHtml(_fontColor)
        Controls.Add(_box)
        AddHandler _box.TextChanged, Sub() OnTextChanged(EventArgs.Empty)
        AddHandler _box.GotFocus, Sub() Invalidate()
        AddHandler _box.LostFocus, Sub() Invalidate()
        Size = New Size(200, 24)
    End Sub

    <DefaultValue("#508ef5")>
    Public Property FocusedColor As String
        Get
            Return _focusedColor
        End Get
        Set(value As String)
            _focusedColor = value
            Invalidate()
        End Set
    End Property

    <DefaultValue("#999999")>
    Public Property FontColor As String
        Get
            Return _fontColor
        End Get
        Set(value As String)
            _fontColor = value
            _box.ForeColor = ColorTranslator.FromHtml(value)
        End Set
    End Property

    <DefaultValue(True)>
    Public Property IsEnabled As Boolean
        Get
            Return _box.Enabled
        End Get
        Set(value As Boolean)
            _box.Enabled = value
            Invalidate()
        End Set
    End Property

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return _box.Text
        End Get
        Set(value As String)
            _box.Text = value
        End Set
    End Property

    Public Property MaxLength As Integer
        Get
            Return _box.MaxLength
        End Get
        Set(value As Integer)
            _box.MaxLength = value
        End Set
    End Property

    Public Property Multiline As Boolean
        Get
            Return _box.Multiline
        End Get
        Set(value As Boolean)
            _box.Multiline = value
            LayoutBox()
        End Set
    End Property

    Public Property [ReadOnly] As Boolean
        Get
            Return _box.ReadOnly
        End Get
        Set(value As Boolean)
            _box.ReadOnly = value
        End Set
    End Property

    Public Property TextAlignment As HorizontalAlignment
        Get
            Return _box.TextAlign
        End Get
        Set(value As HorizontalAlignment)
            _box.TextAlign = value
        End Set
    End Property

    Public Property UseSystemPasswordChar As Boolean
        Get
            Return _box.UseSystemPasswordChar
        End Get
        Set(value As Boolean)
            _box.UseSystemPasswordChar = value
        End Set
    End Property

    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        _box.Font = Font
        LayoutBox()
    End Sub

    Protected Overrides Sub OnBackColorChanged(e As EventArgs)
        MyBase.OnBackColorChanged(e)
        _box.BackColor = BackColor
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        LayoutBox()
    End Sub

    Protected Overrides Sub OnGotFocus(e As EventArgs)
        MyBase.OnGotFocus(e)
        _box.Focus()
    End Sub

    Private Sub LayoutBox()
        Dim h As Integer = If(_box.Multiline, Math.Max(1, Height - 4), _box.PreferredHeight)
        _box.SetBounds(2, If(_box.Multiline, 1, Math.Max(0, Height - h - 3)), Math.Max(1, Width - 4), h)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim focused As Boolean = _box.Focused
        Dim lineColor As Color = If(Not _box.Enabled, Color.Gainsboro, If(focused, ColorTranslator.FromHtml(_focusedColor), Color.FromArgb(210, 210, 210)))
        Using b As New SolidBrush(lineColor)
            e.Graphics.FillRectangle(b, 0, Height - If(focused, 2, 1), Width, If(focused, 2, 1))
        End Using
    End Sub
End Class

''' <summary>
''' A thin flat progress bar in the material style, filled with BGColor (HTML colour text) from
''' MinimumValue to Value.
''' </summary>
Public Class GoogleMDProgressBar
    Inherits Control

    Private _min As Integer = 0
    Private _max As Integer = 100
    Private _value As Integer = 0
    Private _bgColor As String = "#508ef5"

    Public Sub New()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        Size = New Size(200, 4)
    End Sub

    <DefaultValue("#508ef5")>
    Public Property BGColor As String
        Get
            Return _bgColor
        End Get
        Set(value As String)
            _bgColor = value
            Invalidate()
        End Set
    End Property

    <DefaultValue(0)>
    Public Property MinimumValue As Integer
        Get
            Return _min
        End Get
        Set(v As Integer)
            _min = v
            If _max < _min Then _max = _min
            Me.Value = _value
        End Set
    End Property

    <DefaultValue(100)>
    Public Property MaximumValue As Integer
        Get
            Return _max
        End Get
        Set(v As Integer)
            _max = v
            If _min > _max Then _min = _max
            Me.Value = _value
        End Set
    End Property

    <DefaultValue(0)>
    Public Property Value As Integer
        Get
            Return _value
        End Get
        Set(v As Integer)
            _value = Math.Max(_min, Math.Min(_max, v))
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim c As Color = ColorTranslator.FromHtml(_bgColor)
        Using back As New SolidBrush(Color.FromArgb(60, c))
            e.Graphics.FillRectangle(back, ClientRectangle)
        End Using
        If _max > _min Then
            Dim w As Integer = CInt(Width * (_value - _min) / (_max - _min))
            Using fill As New SolidBrush(c)
                e.Graphics.FillRectangle(fill, 0, 0, w, Height)
            End Using
        End If
    End Sub
End Class
