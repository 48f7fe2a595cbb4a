''' <summary>
''' Declares an empty class that has no fields, methods or behavior.
''' </summary>
Class _html2PDF

End Class
