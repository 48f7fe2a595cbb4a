<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _CloudsLogins
    Inherits System.Windows.Forms.Form

End Class
