<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class _SaveAsText
    Inherits System.Windows.Forms.Form

End Class
