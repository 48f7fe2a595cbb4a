Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' A panel with rounded corners and a one-pixel border in BorderColor.
''' </summary>
Public Class RoundedPanelColoredBorder
    Inherits Panel

    Private _borderColor As Color = Color.Silver
    Private Const Radius As Integer = 6

    Public Sub New()
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    <DefaultValue(GetType(Color), "Silver")>
    Public Property BorderColor As Color
        Get
            Return _borderColor
        End Get
        Set(value As Color)
            _borderColor = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        Dim outside As Color = If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control)
        e.Graphics.Clear(outside)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Using path = RoundedRect(New Rectangle(0, 0, Width - 1, Height - 1))
            Using b As New SolidBrush(BackColor)
                e.Graphics.FillPath(b, path)
            End Using
        End Using
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Using path = RoundedRect(New Rectangle(0, 0, Width - 1, Height - 1))
            Using p As New Pen(_borderColor)
                e.Graphics.DrawPath(p, path)
            End Using
        End Using
    End Sub

    Private Shared Function RoundedRect(r As Rectangle) As GraphicsPath
        Dim path As New GraphicsPath
        Dim d As Integer = Radius * 2
        If r.Width <= d OrElse r.Height <= d Then
            path.AddRectangle(r)
            Return path
        End If
        path.AddArc(r.X, r.Y, d, d, 180, 90)
        path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
        path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
        path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
        path.CloseFigure()
        Return path
    End Function
End Class
