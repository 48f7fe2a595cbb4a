Partial Class _ImageUploader
    Inherits System.Windows.Forms.Form

End Class
