Namespace App.Core
	Partial Friend Class JsBeautifier

		''' <summary>
		''' True when value is one of items.
		''' </summary>
		Private Shared Function InArray(ByVal value As String, ByVal items As String()) As Boolean
			Return Array.IndexOf(items, value) <> -1
		End Function

		''' <summary>
		''' Lays out the script text of a script element: one statement a line, blocks indented
		''' by IndentString from IndentLevel on, spaces around operators. The result starts on a
		''' new line; empty or blank input gives "".
		''' </summary>
		Public Function FormatCss(ByVal input As String) As String
			_input = If(input, "")
			_output = ""
			_position = 0
			_modes.Clear()
			_currentMode = Mode.Block
			_previousToken = New Token(TokenType2.Start)
			_nestingDepth = 0
			_indentLevel = _baseIndentLevel
			If _indentString Is Nothing Then _indentString = ""

			Dim needNewline As Boolean = True
			Do
				_currentToken = GetNextToken()
				If _currentToken.TokenType = TokenType2.EndOfInput Then Exit Do

				Select Case _currentToken.TokenType
					Case TokenType2.LeftBrace
						If _previousToken.TokenType = TokenType2.Start OrElse needNewline Then
							PrintNewLine()
						Else
							PrintSpace()
						End If
						PrintToken()
						SetMode(Mode.Block)
						_nestingDepth += 1
						IncreaseIndent(_nestingDepth > 1)
						needNewline = True

					Case TokenType2.RightBrace
						RestoreMode()
						_nestingDepth = Math.Max(0, _nestingDepth - 1)
						PrintNewLine()
						PrintToken()
						needNewline = True

					Case TokenType2.Semicolon
						TrimSpaces()
						PrintToken()
						needNewline = _currentMode <> Mode.Parentheses

					Case TokenType2.Comma
						TrimSpaces()
						PrintToken()
						needNewline = False
						PrintSpace()

					Case TokenType2.LeftParen, TokenType2.LeftBracket
						If needNewline Then
							PrintNewLine()
						ElseIf _previousToken.TokenType = TokenType2.Word AndAlso InArray(_previousToken.TokenText, _lineStarters) Then
							PrintSpace()
						End If
						needNewline = False
						PrintToken()
						SetMode(If(_currentToken.TokenType = TokenType2.LeftParen, Mode.Parentheses, Mode.ArrayLiteral))

					Case TokenType2.RightParen, TokenType2.RightBracket
						RestoreMode()
						TrimSpaces()
						PrintToken()
						needNewline = False

					Case TokenType2.Comment
						If needNewline OrElse _currentToken.WantedNewline Then PrintNewLine() Else PrintSpace()
						PrintToken()
						needNewline = True

					Case TokenType2.Operator
						Dim text As String = _currentToken.TokenText
						If needNewline Then PrintNewLine()
						needNewline = False
						If text = "." OrElse text = "!" OrElse text = "!!" OrElse text = "~" OrElse text = "~~" OrElse text = "++" OrElse text = "--" Then
							If text = "." Then TrimSpaces()
							PrintToken()
						ElseIf text = ":" Then
							TrimSpaces()
							PrintToken()
							PrintSpace()
						Else
							PrintSpace()
							PrintToken()
							PrintSpace()
						End If

					Case Else ' Word
						Dim word As String = _currentToken.TokenText
						If _previousToken.TokenType = TokenType2.RightBrace AndAlso (word = "else" OrElse word = "catch" OrElse word = "finally" OrElse word = "while") Then
							PrintSpace()
						ElseIf needNewline Then
							PrintNewLine()
						ElseIf _previousToken.TokenType = TokenType2.Word OrElse _previousToken.TokenType = TokenType2.RightParen Then
							PrintSpace()
						End If
						needNewline = False
						PrintToken()
				End Select

				_previousToken = _currentToken
			Loop

			TrimOutput()
			If _output.Trim.Length = 0 Then Return ""
			Return _output
		End Function

		''' <summary>
		''' Ends the line and indents the next one to the current level.
		''' </summary>
		Private Sub PrintNewLine()
			TrimOutput()
			_output = _output & vbCrLf
			For i As Integer = 1 To _indentLevel
				_output = _output & _indentString
			Next
		End Sub

		''' <summary>
		''' Reads the next token from _input: words (names, numbers, strings), punctuation by the
		''' longest match, brackets, semicolons, commas and comments.
		''' </summary>
		Private Function GetNextToken() As Token
			Dim newlines As Integer = 0
			While _position < _input.Length AndAlso InArray(_input(_position), _whitespace)
				If _input(_position) = vbLf Then newlines += 1
				_position += 1
			End While
			If _position >= _input.Length Then Return New Token(TokenType2.EndOfInput)

			Dim c As String = _input(_position)
			Dim wantedNewline As Boolean = newlines > 0

			If InArray(c, _wordChars) Then
				Dim start As Integer = _position
				While _position < _input.Length AndAlso InArray(_input(_position), _wordChars)
					_position += 1
				End While
				Return New Token(TokenType2.Word, _input.Substring(start, _position - start), wantedNewline, False)
			End If

			If c = """" OrElse c = "'" OrElse c = "`" Then
				Dim start As Integer = _position
				_position += 1
				While _position < _input.Length AndAlso _input(_position) <> c
					If _input(_position) = "\" Then _position += 1
					_position += 1
				End While
				_position = Math.Min(_position + 1, _input.Length)
				Return New Token(TokenType2.Word, _input.Substring(start, _position - start), wantedNewline, False)
			End If

			If c = "/" AndAlso _position + 1 < _input.Length AndAlso (_input(_position + 1) = "/" OrElse _input(_position + 1) = "*") Then
				Dim start As Integer = _position
				Dim endIndex As Integer
				If _input(_position + 1) = "/" Then
					endIndex = _input.IndexOf(vbLf, _position)
					If endIndex = -1 Then endIndex = _input.Length
				Else
					endIndex = _input.IndexOf("*/", _position + 2)
					endIndex = If(endIndex = -1, _input.Length, endIndex + 2)
				End If
				_position = endIndex
				Return New Token(TokenType2.Comment, _input.Substring(start, endIndex - start).TrimEnd(), wantedNewline, False)
			End If

			_position += 1
			Select Case c
				Case "(" : Return New Token(TokenType2.LeftParen, c)
				Case ")" : Return New Token(TokenType2.RightParen, c)
				Case "[" : Return New Token(TokenType2.LeftBracket, c)
				Case "]" : Return New Token(TokenType2.RightBracket, c)
				Case "{" : Return New Token(TokenType2.LeftBrace, c)
				Case "}" : Return New Token(TokenType2.RightBrace, c)
				Case ";" : Return New Token(TokenType2.Semicolon, c)
				Case "," : Return New Token(TokenType2.Comma, c)
			End Select

			' The longest punctuation that starts here.
			Dim op As String = c
			While _position < _input.Length AndAlso InArray(op & _input(_position), _punctuation)
				op = op & _input(_position)
				_position += 1
			End While
			Return New Token(TokenType2.Operator, op, wantedNewline, False)
		End Function

	End Class
End Namespace
