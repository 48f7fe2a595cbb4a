Namespace WYSIWYG.HtmlEditorControl
''' <summary>
''' Represents the spelling options of the <see cref="MstHtmlEditor"/> control.
''' </summary>
Public Class SpellingOptions
	''' <summary>
	''' A thin view over the owning editor. Every property and method forwards to it, and nothing is
	''' stored here.
	''' </summary>
	Private _owner As MstHtmlEditor
	Friend Sub New(owner As MstHtmlEditor)
		_owner = owner
	End Sub

	''' <summary>
	''' Gets or sets the dictionary file used for spell checking.
	''' </summary>
	''' <returns>The dictionary file used for spell checking.</returns>
	Public Property DictionaryFile() As DictionaryFile
		Get
			Return _owner.DictionaryFile
		End Get
		Set(value As DictionaryFile)
			_owner.DictionaryFile = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets whether to load a custom user dictionary on spell check.
	''' </summary>
	Public Property EnableCustomDictionary() As Boolean
		Get
			Return _owner.EnableCustomDictionary
		End Get
		Set(value As Boolean)
			_owner.EnableCustomDictionary = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets the name of the custom user dictionary to load.
	''' </summary>
	Public Property CustomDictionaryFile() As String
		Get
			Return _owner.CustomDictionaryFile
		End Get
		Set(value As String)
			_owner.CustomDictionaryFile = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if to ignore uppercase words.
	''' </summary>
	Public Property IgnoreUpperCaseWords() As Boolean
		Get
			Return _owner.IgnoreUpperCaseWords
		End Get
		Set(value As Boolean)
			_owner.IgnoreUpperCaseWords = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if to ignore words with numbers.
	''' </summary>
	Public Property IgnoreWordsWithNumbers() As Boolean
		Get
			Return _owner.IgnoreWordsWithNumbers
		End Get
		Set(value As Boolean)
			_owner.IgnoreWordsWithNumbers = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if to raise validation events for URLs.
	''' </summary>
	Public Property IgnoreUrls() As Boolean
		Get
			Return _owner.IgnoreUrls
		End Get
		Set(value As Boolean)
			_owner.IgnoreUrls = value
		End Set
	End Property

	''' <summary>
	''' Gets the collection of user words.
	''' </summary>
	Public ReadOnly Property UserWords() As Hashtable
		Get
			' Returns the editor's own Hashtable of user words.
			Return _owner.UserWords
		End Get
	End Property

	''' <summary>
	''' Ignores all occurrences of this word during the current spell checking session.
	''' </summary>
	''' <remarks>
	''' To permanently add words, create a custom user dictionary and add the words to the dictionary.
	''' </remarks>
	''' <param name="word">The user word to ignore.</param>
	Public Sub AddUserWord(word As String)
		' Words added here last only for the current session. A custom user dictionary is the way
		' to keep them.
		_owner.method_110(word)
	End Sub

	''' <summary>
	''' Clears the ignore user word list.
	''' </summary>
	Public Sub ClearUserWords()
		_owner.method_111()
	End Sub

	''' <summary>
	''' Removes an ingored user word from the ignore list.
	''' </summary>
	''' <param name="word">The user word to remove.</param>
	Public Sub RemoveUserWord(word As String)
		_owner.method_112(word)
	End Sub

	''' <summary>
	''' Clears all words added using ignore during the current spell checking session.
	''' </summary>
	Public Sub ClearIgnoreList()
		' Clears the words ignored during this session, as a separate list from the user words
		' cleared by ClearUserWords.
		_owner.method_113()
	End Sub

End Class
End Namespace
