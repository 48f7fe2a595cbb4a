Imports System.Collections.ObjectModel

Namespace App.Core
	Partial Friend Class JsBeautifier	'beautify-javascript
		Private _input As String
		Private _output As String = ""
		Private _position As Integer = 0
		Private _currentToken As Token
		''' <summary>
		''' Starts as a Start token, so code that reads the previous token has an instance before
		''' any token has been read.
		''' </summary>
		Private _previousToken As New Token(TokenType2.Start)
		''' <summary>
		''' Stack of saved modes whose last entry is the top: SetMode adds to it and RestoreMode
		''' removes from it.
		''' </summary>
		Private _modes As New Collection(Of ModeEntry)
		Private _currentMode As Mode = Mode.None
		''' <summary>
		''' TrimOutput strips all four of these, while TrimSpaces strips only space and tab, so
		''' trailing line breaks survive TrimSpaces.
		''' </summary>
		Private _whitespace As String() = {" ", vbTab, vbLf, vbCr}
		Private _wordChars As String() = { _
			"a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", _
			"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", _
			"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", _
			".", "_", "$" _
		}
		Private _punctuation As String() = { _
			"+", "-", "*", "/", "%", "&", "++", "--", "=", "+=", "-=", "*=", "/=", "%=", "==", "===", "!=", "!==", _
			">", "<", ">=", "<=", ">>", "<<", ">>>", ">>>=", ">>=", "<<=", "&&", "&=", "|", "||", "!", "!!", _
			",", ":", "?", "^", "^=", "|=", _
			"~", "~~", _
			"::", "=>" _
		}
		Private _blockKeywords As String() = {"if", "else", "for", "do", "while", "with"}
		Private _lineStarters As String() = { _
			"if", "switch", "for", "do", "while", "function", "else", "return", "var", _
			"case", "default", "break", "continue", "try", "catch", "finally", "throw", "let", "const", "import", "export" _
		}
		Private _reservedWords As String() = { _
			"break", "do", "instanceof", "typeof", "case", "else", "new", "var", _
			"catch", "finally", "return", "void", "continue", "for", "switch", "while", "debugger", "function", "this", _
			"with", "default", "if", "throw", "delete", "in", "try", _
			"abstract", "enum", "int", "short", _
			"boolean", "export", "interface", "static", _
			"byte", "extends", "long", "super", _
			"char", "final", "native", "synchronized", _
			"class", "float", "package", "throws", _
			"const", "goto", "private", "transient", _
			"double", "import", "public", _
			"let", "yield", "get", "set" _
		}
		''' <summary>
		''' These two flags are set only by RestoreMode and describe the mode that was just popped.
		''' </summary>
		Private _wasArrayLiteral As Boolean = False
		Private _wasObjectLiteral As Boolean = False
		Private _ifLineFlag As Boolean = False
		Private _isInCase As Boolean = False
		Private _allowIndent As Boolean
		Private _nestingDepth As Integer = 0
		''' <summary>
		''' Changed only through the IndentLevel setter; IncreaseIndent measures its cap from this
		''' value.
		''' </summary>
		Private _baseIndentLevel As Integer
		Private _indentLevel As Integer
		Private _indentString As String

		''' <summary>
		''' Removes trailing characters one at a time, so output "a; " followed by a line feed and a
		''' tab becomes "a;"; empty output stops the loop at once.
		''' </summary>
		Private Sub TrimOutput()		'trimEnd
			While _output.Length > 0 AndAlso InArray(_output(_output.Length - 1), _whitespace)
				_output = _output.Remove(_output.Length - 1)
			End While
		End Sub

		Private Sub TrimSpaces()		'trimSpaces
			' Unlike TrimOutput this stops at a line break, so "x", space, line feed, space
			' becomes "x", space, line feed.
			While _output.Length > 0 AndAlso (_output(_output.Length - 1) = " " OrElse _output(_output.Length - 1) = vbTab)
				_output = _output.Remove(_output.Length - 1)
			End While
		End Sub

		Private Sub PrintSpace()		'printSpace
			Dim text = " "
			' On empty output the text stays " ", so no space is ever written at the very start.
			If _output.Length > 0 Then
				text = _output(_output.Length - 1)
			End If

			' Adds at most one separator: "a" becomes "a ", while output ending in a space, tab or
			' line feed is left unchanged.
			If text <> " " AndAlso text <> vbTab AndAlso text <> vbLf Then
				_output = _output & " "
			End If
		End Sub

		Private Sub PrintToken()		'printToken
			_output = _output & _currentToken.TokenText
		End Sub

		''' <summary>
		''' Without allowSecondLevel the level rises at most one above the base, and with it at most
		''' two. With base 3 and level 3, a call gives 4 and a repeat changes nothing, while
		''' allowSecondLevel gives 5 and then stops. Nothing changes while _allowIndent is False.
		''' </summary>
		Private Sub IncreaseIndent(Optional allowSecondLevel As Boolean = False)
			If _allowIndent Then
				If allowSecondLevel Then
					If (_indentLevel - _baseIndentLevel) < 2 Then
						_indentLevel = _indentLevel + 1
					End If
				ElseIf (_indentLevel - _baseIndentLevel) < 1 Then
					_indentLevel = _indentLevel + 1
				End If
			End If
		End Sub

		Private Sub SetMode(newMode As Mode)
			' Saves the outgoing mode with the current indent so RestoreMode can return to both
			' together.
			_modes.Add(New ModeEntry(_currentMode, _indentLevel))
			_currentMode = newMode
		End Sub

		Private Sub RestoreMode()
			' Recorded before popping, so the flags describe the mode being left rather than the
			' one restored.
			_wasArrayLiteral = _currentMode = Mode.ArrayLiteral
			_wasObjectLiteral = _currentMode = Mode.ObjectLiteral

			' On an empty stack the mode and indent stay as they are, though the two flags are
			' still updated.
			If _modes.Count > 0 Then
				_currentMode = _modes(_modes.Count - 1).ModeType
				_indentLevel = _modes(_modes.Count - 1).IndentLevel
				_modes.RemoveAt(_modes.Count - 1)
			End If
		End Sub

		''' <summary>
		''' Peeks without popping: it resets the indent to the level saved by the last SetMode and
		''' keeps the current mode.
		''' </summary>
		Private Sub RestoreIndentLevel()
			If _modes.Count > 0 Then
				_indentLevel = _modes(_modes.Count - 1).IndentLevel
			End If
		End Sub

		Public Property AllowIndent() As Boolean
			Get
				Return _allowIndent
			End Get
			Set(value As Boolean)
				_allowIndent = value
			End Set
		End Property

		Public Property IndentString() As String
			Get
				Return _indentString
			End Get
			Set(value As String)
				_indentString = value
			End Set
		End Property

		Public Property IndentLevel() As Integer
			Get
				Return _indentLevel
			End Get
			Set(value As Integer)
				' Setting the level also moves the base, so the cap in IncreaseIndent counts from
				' this new value.
				_indentLevel = value
				_baseIndentLevel = value
			End Set
		End Property

		''' <summary>
		''' The wanted-newline and wanted-space flags default to False unless the four-argument
		''' constructor sets them.
		''' </summary>
		Private Class Token
			Private _type As TokenType2
			Private _text As String = ""
			Private _wantedNewline As Boolean = False
			Private _wantedSpace As Boolean = False

			Public Sub New(tokenType As TokenType2)
				_type = tokenType
			End Sub

			Public Sub New(tokenType As TokenType2, tokenText As String)
				_type = tokenType
				_text = tokenText
			End Sub

			Public Sub New(tokenType As TokenType2, tokenText As String, wantedNewline As Boolean, wantedSpace As Boolean)
				_type = tokenType
				_text = tokenText
				_wantedNewline = wantedNewline
				_wantedSpace = wantedSpace
			End Sub

			Public Property TokenType() As TokenType2
				Get
					Return _type
				End Get
				Set(value As TokenType2)
					_type = value
				End Set
			End Property

			Public Property TokenText() As String
				Get
					Return _text
				End Get
				Set(value As String)
					_text = value
				End Set
			End Property

			Public Property WantedNewline() As Boolean
				Get
					Return _wantedNewline
				End Get
				Set(value As Boolean)
					_wantedNewline = value
				End Set
			End Property

			Public Property WantedSpace() As Boolean
				Get
					Return _wantedSpace
				End Get
				Set(value As Boolean)
					_wantedSpace = value
				End Set
			End Property
		End Class

		''' <summary>
		''' One stack frame holding a mode and the indent level that was current when it was saved.
		''' </summary>
		Private Class ModeEntry
			Private _modeType As Mode = Mode.None
			Private _level As Integer = 0

			Public Sub New(modeType As Mode, indentLevel As Integer)
				_modeType = modeType
				_level = indentLevel
			End Sub

			Public Property ModeType() As Mode
				Get
					Return _modeType
				End Get
				Set(value As Mode)
					_modeType = value
				End Set
			End Property

			Public Property IndentLevel() As Integer
				Get
					Return _level
				End Get
				Set(value As Integer)
					_level = value
				End Set
			End Property
		End Class

		Private Enum Mode	 ' MODE
			None
			Statement
			Expression
			ArrayLiteral
			ForInitializer
			Condition
			ObjectLiteral
			FunctionBody
			SwitchBody
			CaseClause
			Parentheses
			Bracket
			Block
		End Enum

		Private Enum TokenType2	 ' TOKENTYPE
			Start
			EndOfInput
			Word
			[Operator]
			Comma
			Semicolon
			LeftParen
			RightParen
			LeftBracket
			RightBracket
			LeftBrace
			RightBrace
			Comment
		End Enum
	End Class

End Namespace
