Imports System.ComponentModel

''' <summary>
''' A breadcrumb bar: FullPath is shown as its parts, split at PathSeparator, with a mark between
''' them. The part under the mouse takes HoverBackColor; clicking a part makes the path end there.
''' With no path the control's Text is shown.
''' </summary>
Public Class CrumbEX
    Inherits Control

    Private _fullPath As String = String.Empty
    Private _pathSeparator As String = "\"
    Private _hoverBackColor As Color = Color.FromArgb(229, 243, 255)
    Private _backgroundAlpha As Integer = 255
    Private _showDropDownArrow As Boolean = True
    Private _hover As Integer = -1
    Private Const Gap As Integer = 14

    Public Sub New()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or
                 ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    <DefaultValue("")>
    Public Property FullPath As String
        Get
            Return _fullPath
        End Get
        Set(value As String)
            _fullPath = If(value, String.Empty)
            _hover = -1
            PathChanged()
        End Set
    End Property

    <DefaultValue("\")>
    Public Property PathSeparator As String
        Get
            Return _pathSeparator
        End Get
        Set(value As String)
            _pathSeparator = If(String.IsNullOrEmpty(value), "\", value)
            PathChanged()
        End Set
    End Property

    Public Property HoverBackColor As Color
        Get
            Return _hoverBackColor
        End Get
        Set(value As Color)
            _hoverBackColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>The opacity, 0 to 255, of the back colour fill.</summary>
    <DefaultValue(255)>
    Public Property BackgroundAlpha As Integer
        Get
            Return _backgroundAlpha
        End Get
        Set(value As Integer)
            _backgroundAlpha = Math.Max(0, Math.Min(255, value))
            Invalidate()
        End Set
    End Property

    <DefaultValue(True)>
    Public Property ShowDropDownArrow As Boolean
        Get
            Return _showDropDownArrow
        End Get
        Set(value As Boolean)
            _showDropDownArrow = value
            PathChanged()
        End Set
    End Property

    Private ReadOnly Property Parts As String()
        Get
            Return _fullPath.Split(New String() {_pathSeparator}, StringSplitOptions.RemoveEmptyEntries)
        End Get
    End Property

    ''' <summary>The rectangle of each part, left to right.</summary>
    Private Function PartBounds() As List(Of Rectangle)
        Dim list As New List(Of Rectangle)
        Dim x As Integer = Padding.Left
        For Each p As String In Parts
            Dim w As Integer = TextRenderer.MeasureText(p, Font).Width + 6
            list.Add(New Rectangle(x, 0, w, Height))
            x += w + Gap
        Next
        Return list
    End Function

    Private Sub PathChanged()
        If AutoSize Then Size = GetPreferredSize(Size.Empty)
        Invalidate()
    End Sub

    Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
        Dim w As Integer = Padding.Horizontal
        Dim b = PartBounds()
        If b.Count = 0 Then
            w += TextRenderer.MeasureText(If(Text, String.Empty), Font).Width + 6
        Else
            w += b(b.Count - 1).Right - Padding.Left
        End If
        If _showDropDownArrow Then w += Gap
        Return New Size(Math.Max(w, 16), Math.Max(Font.Height + 6, MyBase.GetPreferredSize(proposedSize).Height))
    End Function

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        PathChanged()
    End Sub

    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        PathChanged()
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim b = PartBounds()
        Dim hit As Integer = b.FindIndex(Function(r) r.Contains(e.Location))
        If hit <> _hover Then
            _hover = hit
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        _hover = -1
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        Dim hit As Integer = PartBounds().FindIndex(Function(r) r.Contains(e.Location))
        If hit < 0 Then Exit Sub
        Dim kept = Parts.Take(hit + 1)
        Dim lead As String = If(_fullPath.StartsWith(_pathSeparator), _pathSeparator, String.Empty)
        FullPath = lead & String.Join(_pathSeparator, kept)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Using back As New SolidBrush(Color.FromArgb(_backgroundAlpha, BackColor))
            g.FillRectangle(back, ClientRectangle)
        End Using
        Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.SingleLine
        Dim b = PartBounds()
        Dim p = Parts
        If b.Count = 0 Then
            TextRenderer.DrawText(g, Text, Font, New Rectangle(Padding.Left, 0, Width - Padding.Horizontal, Height), ForeColor, flags Or TextFormatFlags.Left)
        End If
        For i As Integer = 0 To b.Count - 1
            If i = _hover Then
                Using hb As New SolidBrush(_hoverBackColor)
                    g.FillRectangle(hb, b(i))
                End Using
            End If
            TextRenderer.DrawText(g, p(i), Font, b(i), ForeColor, flags)
            If i < b.Count - 1 Then
                TextRenderer.DrawText(g, ">", Font, New Rectangle(b(i).Right, 0, Gap, Height), ForeColor, flags)
            End If
        Next
        If _showDropDownArrow Then
            Dim x As Integer = If(b.Count = 0, Width - Gap, b(b.Count - 1).Right) + Gap \ 2
            Dim y As Integer = Height \ 2 - 1
            Using ab As New SolidBrush(ForeColor)
                g.FillPolygon(ab, {New Point(x - 3, y), New Point(x + 4, y), New Point(x, y + 4)})
            End Using
        End If
        MyBase.OnPaint(e)
    End Sub
End Class
