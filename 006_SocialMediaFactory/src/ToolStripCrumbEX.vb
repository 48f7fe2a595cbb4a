' Hosts a CrumbEX breadcrumb control as an item that can be placed on a ToolStrip or StatusStrip.
' The constructor builds the control and hands it to the base host, then keeps a typed reference
' and styles it. Text and FullPath read and write straight through to the hosted control. Setting
' Text also refreshes auto-sizing so the item's width follows the new text.
Imports System.ComponentModel
Imports System.Windows.Forms.Design

<ToolStripItemDesignerAvailability(ToolStripItemDesignerAvailability.ToolStrip Or ToolStripItemDesignerAvailability.StatusStrip)>
Public Class ToolStripCrumbEX
    Inherits ToolStripControlHost

    Private CrumbAbrs As CrumbEX = Nothing

    Public Overrides Property Text As String
        Get
            Return CType(CrumbAbrs, Control).Text
        End Get
        Set(value As String)
            CType(CrumbAbrs, Control).Text = value
            UpdateAutoSize()
        End Set
    End Property

    <DefaultValue(""), Category("Base")>
    Public Property FullPath As String
        Get
            Return CrumbAbrs.FullPath
        End Get
        Set(value As String)
            CrumbAbrs.FullPath = value
        End Set
    End Property

    Public Sub New()
        MyBase.New(New CrumbEX())
        ' The base Control property holds the instance passed to MyBase.New above, so this cast
        ' always succeeds.
        CrumbAbrs = CType(Control, CrumbEX)
        With CrumbAbrs
            .BackColor = Color.White
            .BackgroundAlpha = 255
            CType(CrumbAbrs, Control).ForeColor = Color.FromArgb(0, 97, 213)
            .FullPath = FullPath
            .HoverBackColor = Color.White
            .PathSeparator = "/"
            .ShowDropDownArrow = False
        End With
        CType(CrumbAbrs, Control).AutoSize = True
        CType(CrumbAbrs, Control).Width = 140
    End Sub

    Protected Sub UpdateAutoSize()
        ' Switching AutoSize off and back on forces the host to re-measure itself. This only
        ' happens when auto-sizing is already enabled.
        If Me.AutoSize Then
            Me.AutoSize = False
            Me.AutoSize = True
        End If
    End Sub
End Class
