Imports System.Text.RegularExpressions

Namespace WYSIWYG.HtmlEditorControl
''' <summary>
''' An element of the HTML source text: the tag that starts at Start in the owner's txtSource. It
''' answers the calls the dialogs make on the design view's HtmlElement (TagName, Style,
''' GetAttribute, SetAttribute) by reading and rewriting that tag, so the dialogs work where the
''' browser has no document. Boolean attributes read as "True" or "False", as the browser gives them.
''' </summary>
Friend Class SourceElement
    Private ReadOnly owner As MstHtmlEditor
    Private ReadOnly start As Integer

    Private Shared ReadOnly booleanAttributes As String() = {"noshade", "nowrap", "checked", "disabled", "readonly", "selected", "multiple", "compact"}
    Private Const AttributePattern As String = "([^\s=/>]+)(?:\s*=\s*(""[^""]*""|'[^']*'|[^\s>]+))?"

    Friend Sub New(owner As MstHtmlEditor, start As Integer)
        Me.owner = owner
        Me.start = start
    End Sub

    ''' <summary>
    ''' The tag's text, from "&lt;" to the first "&gt;" outside a quoted value.
    ''' </summary>
    Private Function TagText() As String
        Dim text As String = owner.txtSource.Text
        Dim quote As Char = ChrW(0)
        For i As Integer = start + 1 To text.Length - 1
            Dim c As Char = text(i)
            If quote <> ChrW(0) Then
                If c = quote Then quote = ChrW(0)
            ElseIf c = """"c OrElse c = "'"c Then
                quote = c
            ElseIf c = ">"c Then
                Return text.Substring(start, i - start + 1)
            End If
        Next
        Return text.Substring(start)
    End Function

    Private Function NameLength(tag As String) As Integer
        Return Regex.Match(tag, "^<[^\s/>]+").Length
    End Function

    Private Function FindAttribute(tag As String, attributeName As String) As Match
        For Each attribute As Match In Regex.Matches(tag.Substring(NameLength(tag)), AttributePattern)
            If String.Equals(attribute.Groups(1).Value, attributeName, StringComparison.OrdinalIgnoreCase) Then
                Return attribute
            End If
        Next
        Return Nothing
    End Function

    Private Sub WriteTag(oldTag As String, newTag As String)
        If oldTag = newTag Then Return
        Dim caret As Integer = owner.txtSource.SelectionStart
        owner.txtSource.Text = owner.txtSource.Text.Remove(start, oldTag.Length).Insert(start, newTag)
        owner.txtSource.SelectionStart = If(caret > start, caret + newTag.Length - oldTag.Length, caret)
    End Sub

    Public ReadOnly Property TagName() As String
        Get
            Return TagText().Substring(1, NameLength(TagText()) - 1).ToUpper
        End Get
    End Property

    Public Property Style() As String
        Get
            Return GetAttribute("style")
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then
                RemoveAttribute("style")
            Else
                SetAttribute("style", value)
            End If
        End Set
    End Property

    Public Function GetAttribute(attributeName As String) As String
        Dim attribute As Match = FindAttribute(TagText(), attributeName)
        If Array.IndexOf(booleanAttributes, attributeName.ToLower) <> -1 Then
            Return (attribute IsNot Nothing).ToString
        End If
        If attribute Is Nothing OrElse Not attribute.Groups(2).Success Then
            Return ""
        End If
        Return Net.WebUtility.HtmlDecode(attribute.Groups(2).Value.Trim(""""c, "'"c))
    End Function

    Public Sub SetAttribute(attributeName As String, value As String)
        Dim isBoolean As Boolean = Array.IndexOf(booleanAttributes, attributeName.ToLower) <> -1
        If isBoolean AndAlso (String.IsNullOrEmpty(value) OrElse value.ToLower = "false") Then
            RemoveAttribute(attributeName)
            Return
        End If
        Dim written As String = If(isBoolean, attributeName.ToLower, attributeName.ToLower & "=""" & Net.WebUtility.HtmlEncode(If(value, "")) & """")
        Dim tag As String = TagText()
        Dim attribute As Match = FindAttribute(tag, attributeName)
        Dim newTag As String
        If attribute IsNot Nothing Then
            newTag = tag.Remove(NameLength(tag) + attribute.Index, attribute.Length).Insert(NameLength(tag) + attribute.Index, written)
        Else
            Dim insertAt As Integer = If(tag.EndsWith("/>"), tag.Length - 2, tag.Length - 1)
            newTag = tag.Substring(0, insertAt).TrimEnd() & " " & written & If(tag.EndsWith("/>"), " ", "") & tag.Substring(insertAt)
        End If
        WriteTag(tag, newTag)
    End Sub

    Public Sub RemoveAttribute(attributeName As String)
        Dim tag As String = TagText()
        Dim attribute As Match = FindAttribute(tag, attributeName)
        If attribute Is Nothing Then Return
        Dim newTag As String = tag.Remove(NameLength(tag) + attribute.Index, attribute.Length)
        newTag = Regex.Replace(newTag, "\s+(?=\s|/?>$)", "")
        WriteTag(tag, newTag)
    End Sub
End Class
End Namespace
