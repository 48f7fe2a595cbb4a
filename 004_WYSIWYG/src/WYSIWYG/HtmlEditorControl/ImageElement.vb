' Wraps one WinForms HtmlElement and exposes its Id, Name and Style, its SRC and ALT attributes,
' and generic attribute access. Each member tests the wrapped element first: when it is Nothing,
' reads return an empty string and writes are dropped. SRC and ALT are plain attribute calls with
' fixed names, so they behave exactly like GetAttribute and SetAttribute with those names.
Namespace WYSIWYG.HtmlEditorControl

''' <summary>
'''  Encapsulation class.
'''  Used to provide a means to the MstHtmlWindow for manipulating the HtmlElement the embedded
'''  Web Browser componenent. This class prevents direct reference to the Web Browser which could 
'''  lead to destabilization of the embedded Web Browser if changes were made.
''' </summary>
Public Class ImageElement
    ''' <summary>
    ''' Wrapped browser element; it may be Nothing, and every member guards against that before
    ''' touching it.
    ''' </summary>
    Dim htmlElement As System.Windows.Forms.HtmlElement

    ''' <summary>
    '''  Created only by MstHtmlEditor
    ''' </summary>
    Friend Sub New(mappingElement As System.Windows.Forms.HtmlElement)
        htmlElement = mappingElement
    End Sub

    Public Property Id() As String
        Get
            If htmlElement Is Nothing Then Return ""
            Return htmlElement.Id
        End Get
        Set(ByVal value As String)
            If (Not htmlElement Is Nothing) Then
                htmlElement.Id = value
            End If
        End Set
    End Property

    Public Property Name() As String
        Get
            If htmlElement Is Nothing Then Return ""
            Return htmlElement.Name
        End Get
        Set(ByVal value As String)
            If (Not htmlElement Is Nothing) Then
                htmlElement.Name = value
            End If
        End Set
    End Property

    Public Property Style() As String
        Get
            If htmlElement Is Nothing Then Return ""
            Return htmlElement.Style
        End Get
        Set(ByVal value As String)
            If (Not htmlElement Is Nothing) Then
                htmlElement.Style = value
            End If
        End Set
    End Property

    Public Property SRC() As String
        Get
            If htmlElement Is Nothing Then Return ""
            ' Read through GetAttribute with the fixed name "SRC", so an absent attribute and a
            ' missing element both give an empty string here.
            Return htmlElement.GetAttribute("SRC")
        End Get
        Set(ByVal value As String)
            If (Not htmlElement Is Nothing) Then
                htmlElement.SetAttribute("SRC", value)
            End If
        End Set
    End Property

    Public Property ALT() As String
        Get
            If htmlElement Is Nothing Then Return ""
            Return htmlElement.GetAttribute("ALT")
        End Get
        Set(ByVal value As String)
            ' The new value goes through SetAttribute under the same "ALT" name that the getter
            ' reads, so a write is visible on the next read.
            If (Not htmlElement Is Nothing) Then
                htmlElement.SetAttribute("ALT", value)
            End If
        End Set
    End Property

    Public Function GetAttribute(ByVal attributeName As String) As String
        If htmlElement Is Nothing Then Return ""
        Return htmlElement.GetAttribute(attributeName)
    End Function

    Public Sub SetAttribute(ByVal attributeName As String, ByVal value As String)
        If (Not htmlElement Is Nothing) Then
            htmlElement.SetAttribute(attributeName, value)
        End If
    End Sub

End Class
End Namespace
