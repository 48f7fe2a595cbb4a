' Partial Windows Forms window that declares a set of ExpandCollapsePanel, Button and
' TextboxButton controls, grouped by name prefix. The constructor builds the form through
' InitializeComponent, and Dispose releases the designer's component container before handing off
' to the base Form.
Partial Class _CloudsLogins
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field below stays
    ''' Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is True only on an explicit Dispose call, and the container is Nothing
            ' when no components were registered, so both cases skip this step.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Form is always disposed, even if releasing the
            ' component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls, and reassigning a field
    ''' moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents P_oCloud As ExpandCollapsePanel
    Friend WithEvents B_oCloud As Button
    Friend WithEvents T_oCloud_Pass As TextboxButton
    Friend WithEvents T_oCloud_User As TextboxButton
    Friend WithEvents B_Filesfm As Button
    Friend WithEvents T_Filesfm_Pass As TextboxButton
    Friend WithEvents T_Filesfm_User As TextboxButton
    Friend WithEvents P_PicturePush As ExpandCollapsePanel
    Friend WithEvents B_PicturePush As Button
    Friend WithEvents T_PicturePush_Pass As TextboxButton
    Friend WithEvents T_PicturePush_User As TextboxButton
    Friend WithEvents B_TeraCloud As Button
    Friend WithEvents P_Cloudinary As ExpandCollapsePanel
    Friend WithEvents B_Cloudinary As Button
    Friend WithEvents T_Cloudinary_APIKey As TextboxButton
    Friend WithEvents T_Cloudinary_CloudName As TextboxButton
    Friend WithEvents P_AllwayCloud As ExpandCollapsePanel
    Friend WithEvents B_AllwayCloud As Button
    Friend WithEvents T_AllwayCloud_Pass As TextboxButton
    Friend WithEvents T_AllwayCloud_User As TextboxButton
    Friend WithEvents P_AllSync As ExpandCollapsePanel
    Friend WithEvents B_AllSync As Button
    Friend WithEvents T_Cloudinary_APISecret As TextboxButton
    Friend WithEvents P_UpThere As ExpandCollapsePanel
    Friend WithEvents B_UpThere As Button
    Friend WithEvents T_UpThere_Pass As TextboxButton
    Friend WithEvents T_UpThere_User As TextboxButton
    Friend WithEvents ExpandCollapsePanel3 As ExpandCollapsePanel
    Friend WithEvents Button3 As Button
    Friend WithEvents TextboxButton5 As TextboxButton
    Friend WithEvents TextboxButton6 As TextboxButton
    Friend WithEvents ExpandCollapsePanel1 As ExpandCollapsePanel
    Friend WithEvents Button1 As Button
    Friend WithEvents TextboxButton1 As TextboxButton
    Friend WithEvents TextboxButton2 As TextboxButton


End Class
