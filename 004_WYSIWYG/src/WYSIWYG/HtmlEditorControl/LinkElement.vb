Namespace WYSIWYG.HtmlEditorControl

''' <summary>
'''  Encapsulation class.
'''  Used to provide a means to the MstHtmlWindow for manipulating the HtmlElement the embedded
'''  Web Browser componenent. This class prevents direct reference to the Web Browser which could 
'''  lead to destabilization of the embedded Web Browser if changes were made.
''' </summary>
Public Class LinkElement
    ''' <summary>
    ''' May be Nothing; then getters return "" and setters do nothing.
    ''' </summary>
    Dim htmlElement As System.Windows.Forms.HtmlElement

    ''' <summary>
    '''  Created only by MstHtmlEditor
    ''' </summary>
    Friend Sub New(mappingElement As System.Windows.Forms.HtmlElement)
        htmlElement = mappingElement
    End Sub

    Public Property href() As String
        Get
            If htmlElement Is Nothing Then Return ""
            ' Read through GetAttribute, so the value is the attribute text the browser reports.
            Return htmlElement.GetAttribute("HREF")
        End Get
        Set(ByVal Value As String)
            If (Not htmlElement Is Nothing) Then
                htmlElement.SetAttribute("HREF", Value)
            End If
        End Set
    End Property

    Public Property target() As String
        Get
            If htmlElement Is Nothing Then Return ""
            ' An empty string means either no target or no element.
            Return htmlElement.GetAttribute("TARGET")
        End Get
        Set(ByVal Value As String)
            If (Not htmlElement Is Nothing) Then
                htmlElement.SetAttribute("TARGET", Value)
            End If
        End Set
    End Property


    Public Function GetAttribute(ByVal attributeName As String) As String
        If htmlElement Is Nothing Then Return ""
        Return htmlElement.GetAttribute(attributeName)
    End Function

    Public Sub SetAttribute(ByVal attributeName As String, ByVal value As String)
        If (Not htmlElement Is Nothing) Then htmlElement.SetAttribute(attributeName, value)
    End Sub
End Class
End Namespace
