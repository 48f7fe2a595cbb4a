Imports System.Collections.ObjectModel

''' <summary>
''' Represents a style sheet link stored within a <see cref="MstHtmlEditor"/> control.
''' </summary>
Namespace WYSIWYG.HtmlEditorControl
''' <summary>
''' Wraps one link element. When the element is Nothing, every read returns an empty string and
''' every write is dropped.
''' </summary>
Public Class StyleSheetLink
	Private _element As HtmlElement
	Friend Sub New(mappingElement As HtmlElement)
		_element = mappingElement
	End Sub

	''' <summary>
	''' The collection passes this element back to the owner when a link is removed or cleared.
	''' </summary>
	Friend ReadOnly Property mappingElement() As HtmlElement
		Get
			Return _element
		End Get
	End Property

	Public Property href() As String
		Get
			If _element Is Nothing Then
				Return ""
			End If

			Return _element.GetAttribute("href")
		End Get
		Set(value As String)
			If _element IsNot Nothing Then
				_element.SetAttribute("href", value)
			End If
		End Set
	End Property

	Public Property rel() As String
		Get
			If _element Is Nothing Then
				Return ""
			End If

			Return _element.GetAttribute("rel")
		End Get
		Set(value As String)
			If _element IsNot Nothing Then
				_element.SetAttribute("rel", value)
			End If
		End Set
	End Property

	Public Property type() As String
		Get
			If _element Is Nothing Then
				Return ""
			End If

			Return _element.GetAttribute("type")
		End Get
		Set(value As String)
			If _element IsNot Nothing Then
				_element.SetAttribute("type", value)
			End If
		End Set
	End Property

	Public Function GetAttribute(attributeName As String) As String
		If _element Is Nothing Then
			Return ""
		End If

		Return _element.GetAttribute(attributeName)
	End Function

	Public Sub SetAttribute(attributeName As String, value As String)
		If _element IsNot Nothing Then
			_element.SetAttribute(attributeName, value)
		End If
	End Sub
End Class

''' <summary>
''' The collection of <see cref="StyleSheetLink"/> within the <see cref="MstHtmlEditor"/> control.
''' </summary>
Public Class StyleSheetLinkCollection
	Implements IEnumerable
	Private _links As New Collection(Of StyleSheetLink)
	Private _owner As MstHtmlEditor
	Friend Sub New(owner As MstHtmlEditor)
		_owner = owner
	End Sub

	Friend ReadOnly Property Owner() As MstHtmlEditor
		Get
			Return _owner
		End Get
	End Property

	''' <summary>
	''' Gets the number of style sheet links in the collection.
	''' </summary>
	Public ReadOnly Property Count() As Integer
		Get
			Return _links.Count
		End Get
	End Property

	''' <summary>
	''' Gets the <see cref="StyleSheetLink"/> stored at the specified index in the collection.
	''' </summary>
	Default Public ReadOnly Property Item(index As Integer) As StyleSheetLink
		Get
			Return _links(index)
		End Get
	End Property

	''' <summary>
	''' Removes all <see cref="StyleSheetLink"/> from the collection.
	''' </summary>
	Public Sub Clear()
		' Each link's element goes to the owner before the list is emptied. Once the list is
		' emptied, the elements can no longer be reached.
		For Each link As StyleSheetLink In _links
			_owner.method_44(link.mappingElement)
		Next

		_links.Clear()
	End Sub

	Friend Sub Add(link As StyleSheetLink)
		_links.Add(link)
	End Sub

	''' <summary>
	''' Adds a new <see cref="StyleSheetLink"/> to the collection.
	''' </summary>
	''' <param name="href">The style sheet's full url address to add.</param>
	Public Function Add(href As String) As StyleSheetLink
		' Returns Nothing when the design surface has no document loaded, so callers must check
		' the result.
		If _owner.wbDesign.Document Is Nothing Then
			Return Nothing
		End If

		Dim linkElement = _owner.wbDesign.Document.CreateElement("link")
		Dim newLink = New StyleSheetLink(linkElement)
		newLink.href = href
		newLink.rel = "stylesheet"
		newLink.type = "text/css"

		' If an element with id EnterKeyResponse exists, the link goes just before it. Otherwise
		' it is appended to the end of each head element. If there is neither, the link is created
		' but never inserted.
		Dim elementById = _owner.wbDesign.Document.GetElementById("EnterKeyResponse")

		If elementById IsNot Nothing Then
			elementById.InsertAdjacentElement(HtmlElementInsertionOrientation.BeforeBegin, linkElement)
		Else
			For Each headElement As HtmlElement In _owner.wbDesign.Document.GetElementsByTagName("head")
				headElement.InsertAdjacentElement(HtmlElementInsertionOrientation.BeforeEnd, linkElement)
			Next
		End If

		Return newLink
	End Function

	''' <summary>
	''' Removes the <see cref="StyleSheetLink"/> at the specified index from the collection.
	''' </summary>
	''' <param name="index">The zero-based index of the style sheet link to remove.</param>
	Public Sub Remove(index As Integer)
		' An index outside 0 to Count-1 throws here, before anything is removed from the document.
		Dim link = _links(index)
		_owner.method_44(link.mappingElement)
		_links.RemoveAt(index)
	End Sub

	Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
		' The enumerator indexes the live list directly. Do not add or remove links while
		' iterating.
		Return New Global.App.Dialogs2.StyleSheetLinkEnumerator(_links)
	End Function
End Class
End Namespace

Namespace App.Dialogs2
	Friend Class StyleSheetLinkEnumerator	'HtmlElementsEnumerator
		Implements IEnumerator

		Public _elements As Collection(Of Global.WYSIWYG.HtmlEditorControl.StyleSheetLink)
		Private _index As Integer = -1

		Public Sub New(elements As Collection(Of Global.WYSIWYG.HtmlEditorControl.StyleSheetLink))
			_elements = elements
		End Sub

		''' <summary>
		''' The index starts at -1, so the first call moves to item 0. Reading Current before that
		''' first call, or after the end, throws from the indexer.
		''' </summary>
		Private Function MoveNext() As Boolean Implements IEnumerator.MoveNext
			_index = _index + 1
			Return _index < _elements.Count
		End Function

		Private Sub Reset() Implements IEnumerator.Reset
			_index = -1
		End Sub

		Private ReadOnly Property Current() As Object Implements IEnumerator.Current
			Get
				Return _elements(_index)
			End Get
		End Property
	End Class
End Namespace
