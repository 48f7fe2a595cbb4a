Partial Class _ImageManipulation
    Inherits System.Windows.Forms.Form

End Class
