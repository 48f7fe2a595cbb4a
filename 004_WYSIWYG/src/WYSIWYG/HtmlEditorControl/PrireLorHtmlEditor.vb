''' <summary>
''' The HTML editor control as the program places it on its forms.
''' </summary>
Public Class PrireLorHtmlEditor
    Inherits WYSIWYG.HtmlEditorControl.TelnerexHtmlEditor
End Class
