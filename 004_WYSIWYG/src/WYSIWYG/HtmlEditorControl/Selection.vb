''' <summary>
''' Represents a text selection within the <see cref="MstHtmlEditor"/> control.
''' </summary>
Namespace WYSIWYG.HtmlEditorControl
Public Class Selection
	''' <summary>
	''' Every member forwards to the owning editor, which is fixed when the object is built. The
	''' constructor is Friend, so only this assembly creates instances.
	''' </summary>
	Private _owner As MstHtmlEditor
	Friend Sub New(owner As MstHtmlEditor)
		_owner = owner
	End Sub

	''' <summary>
	''' Removes the formatting of the selected text.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.ClearFormatting()</code></example>
	Public Sub ClearFormatting()
		' Clearing formatting is ignored outside Design mode. The formatting setters below forward
		' without any mode check.
		If _owner.EditorMode <> EditorMode.Design Then
			Return
		End If

		_owner.method_54()
	End Sub


	''' <summary>
	''' Gets or sets the font family name of the selected text.
	''' </summary>
	''' <returns>The font family name of the selected text.</returns>
	''' <example><code>MstHtmlEditor1.Selection.FontName = "Verdana"</code></example>
	Public Property FontName() As String
		Get
			Return _owner.SelectionFontName
		End Get
		Set(value As String)
			_owner.SelectionFontName = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets the font size of the selected text in pixels.
	''' </summary>
	''' <returns>The font size of the selected text in pixels.</returns>
	''' <example><code>MstHtmlEditor1.Selection.FontSize = 12</code></example>
	Public Property FontSize() As Integer
		Get
			Return _owner.SelectionFontSize
		End Get
		Set(value As Integer)
			_owner.SelectionFontSize = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if the selected text is bold.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Bold = true</code></example>
	Public Property Bold() As Boolean
		Get
			Return _owner.SelectionBold
		End Get
		Set(value As Boolean)
			_owner.SelectionBold = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if the selected text is italized.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Italic = true</code></example>
	Public Property Italic() As Boolean
		Get
			Return _owner.SelectionItalic
		End Get
		Set(value As Boolean)
			_owner.SelectionItalic = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if the selected text is underlined.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Underline = true</code></example>
	Public Property Underline() As Boolean
		Get
			Return _owner.SelectionUnderline
		End Get
		Set(value As Boolean)
			_owner.SelectionUnderline = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if the selected text is Strikethrough.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Strikethrough = true</code></example>
	Public Property Strikethrough() As Boolean
		Get
			Return _owner.SelectionStrikethrough
		End Get
		Set(value As Boolean)
			_owner.SelectionStrikethrough = value
		End Set
	End Property

	''' <summary>
	''' Gets if the selected text is justified to the left (Left).
	''' </summary>
	Public ReadOnly Property IsJustifyLeft() As Boolean
		Get
			' All four IsJustify checks compare against the same SelectionAlignment value, so at
			' most one of them is True at a time. Justify is reported by IsJustifyFull.
			Return _owner.SelectionAlignment = WYSIWYG.HtmlEditorControl.Alignment.Left
		End Get
	End Property

	''' <summary>
	''' Gets if the selected text is justified to the center (Center).
	''' </summary>
	Public ReadOnly Property IsJustifyCenter() As Boolean
		Get
			Return _owner.SelectionAlignment = WYSIWYG.HtmlEditorControl.Alignment.Center
		End Get
	End Property

	''' <summary>
	''' Gets if the selected text is justified to the right (Right).
	''' </summary>
	Public ReadOnly Property IsJustifyRight() As Boolean
		Get
			Return _owner.SelectionAlignment = WYSIWYG.HtmlEditorControl.Alignment.Right
		End Get
	End Property

	''' <summary>
	''' Gets if the selected text is justified to the full (Full).
	''' </summary>
	Public ReadOnly Property IsJustifyFull() As Boolean
		Get
			Return _owner.SelectionAlignment = WYSIWYG.HtmlEditorControl.Alignment.Justify
		End Get
	End Property


	''' <summary>
	''' Gets or sets the alignment of the selected text.
	''' </summary>
	Public Property Alignment() As Alignment
		Get
			Return _owner.SelectionAlignment
		End Get
		Set(value As Alignment)
			_owner.SelectionAlignment = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if the selected text is superscript.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Superscript = true;</code></example>
	Public Property Superscript() As Boolean
		Get
			Return _owner.SelectionSuperscript
		End Get
		Set(value As Boolean)
			_owner.SelectionSuperscript = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if the selected text is subscript.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Subscript = true;</code></example>
	Public Property Subscript() As Boolean
		Get
			Return _owner.SelectionSubscript
		End Get
		Set(value As Boolean)
			_owner.SelectionSubscript = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if the selected paragraphs are numbered.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Numbering = true;</code></example>
	Public Property Numbering() As Boolean
		Get
			Return _owner.SelectionNumbering
		End Get
		Set(value As Boolean)
			_owner.SelectionNumbering = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets if the selected paragraphs have bullets.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Bullets = true;</code></example>
	Public Property Bullets() As Boolean
		Get
			Return _owner.SelectionBullets
		End Get
		Set(value As Boolean)
			_owner.SelectionBullets = value
		End Set
	End Property

	''' <summary>
	''' Removes one tab from the beginning of the currently selected paragraphs.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.DecreaseIndent();</code></example>
	Public Sub DecreaseIndent()
		' Forwards with no mode check, unlike ClearFormatting.
		_owner.method_61()
	End Sub

	''' <summary>
	''' Inserts one tab at the beginning of the currently selected paragraphs.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.IncreaseIndent();</code></example>
	Public Sub IncreaseIndent()
		_owner.method_62()
	End Sub

	''' <summary>
	''' Gets or sets the background color of the selected text.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.BackColor = Color.Red;</code></example>
	Public Property BackColor() As Color
		Get
			Return _owner.SelectionBackColor
		End Get
		Set(value As Color)
			_owner.SelectionBackColor = value
		End Set
	End Property

	''' <summary>
	''' Gets or sets the foreground color of the selected text.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.ForeColor = Color.Red;</code></example>
	Public Property ForeColor() As Color
		Get
			Return _owner.SelectionForeColor
		End Get
		Set(value As Color)
			_owner.SelectionForeColor = value
		End Set
	End Property

	''' <summary>
	''' Removes the current selection to the clipboard.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Cut();</code></example>
	Public Sub Cut()
		' Only Design and Source modes do anything. In any other mode Cut, Copy, Paste and Delete
		' return silently, and the matching Can properties return False.
		Select Case _owner.EditorMode
			Case EditorMode.Design
				_owner.method_64()
				Return
			Case EditorMode.Source
				' In Source mode the action goes to the txtSource text box, so it works on the raw
				' markup text rather than on the rendered document.
				_owner.txtSource.Cut()
				Return
		End Select
	End Sub

	''' <summary>
	''' Determines if the current selection can be removed to the clipboard.
	''' </summary>
	''' <returns>If the current selection can be removed to the clipboard.</returns>
	''' <example><code>if (MstHtmlEditor1.Selection.CanCut) MstHtmlEditor1.Selection.Cut();</code></example>
	Public ReadOnly Property CanCut() As Boolean
		Get
			' Reports for the same surface the matching action would use. Check and act in the
			' same mode, because the answer changes when the mode does.
			Select Case _owner.EditorMode
				Case EditorMode.Design
					Return _owner.SelectionCanCut
				Case EditorMode.Source
					Return _owner.txtSource.CanCut
				Case Else
					Return False
			End Select
		End Get
	End Property

	''' <summary>
	''' Copies the current selection to the clipboard.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Copy();</code></example>
	Public Sub Copy()
		Select Case _owner.EditorMode
			Case EditorMode.Design
				_owner.method_67()
				Return
			Case EditorMode.Source
				_owner.txtSource.Copy()
				Return
		End Select
	End Sub

	''' <summary>
	''' Determines if the current selection can be copied to the clipboard.
	''' </summary>
	''' <returns>If the current selection can be copied to the clipboard.</returns>
	''' <example><code>if (MstHtmlEditor1.Selection.CanCopy) MstHtmlEditor1.Selection.Copy();</code></example>
	Public ReadOnly Property CanCopy() As Boolean
		Get
			Select Case _owner.EditorMode
				Case EditorMode.Design
					Return _owner.SelectionCanCopy
				Case EditorMode.Source
					Return _owner.txtSource.CanCopy
				Case Else
					Return False
			End Select
		End Get
	End Property


	''' <summary>
	''' Replaces the current selection with the contents of the Clipboard.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Paste();</code></example>
	Public Sub Paste()
		Select Case _owner.EditorMode
			Case EditorMode.Design
				_owner.method_68()
				Return
			Case EditorMode.Source
				_owner.txtSource.Paste()
				Return
		End Select
	End Sub

	''' <summary>
	''' Determines if the current selection can be replaced with the contents of the Clipboard.
	''' </summary>
	''' <returns>If the current selection can be replaced with the contents of the Clipboard.</returns>
	''' <example><code>if (MstHtmlEditor1.Selection.CanPaste) MstHtmlEditor1.Selection.Paste();</code></example>
	Public ReadOnly Property CanPaste() As Boolean
		Get
			Select Case _owner.EditorMode
				Case EditorMode.Design
					Return _owner.SelectionCanPaste
				Case EditorMode.Source
					Return _owner.txtSource.CanPaste
				Case Else
					Return False
			End Select
		End Get
	End Property

	''' <summary>
	''' Deletes the current selection.
	''' </summary>
	''' <example><code>MstHtmlEditor1.Selection.Delete();</code></example>
	Public Sub Delete()
		Select Case _owner.EditorMode
			Case EditorMode.Design
				_owner.method_69()
				Return
			Case EditorMode.Source
				_owner.txtSource.method_4()
				Return
		End Select
	End Sub

	''' <summary>
	''' Determines if the current selection can be deleted.
	''' </summary>
	''' <returns>If the current selection can be deleted.</returns>
	''' <example><code>if (MstHtmlEditor1.Selection.CanDelete) MstHtmlEditor1.Selection.Delete();</code></example>
	Public ReadOnly Property CanDelete() As Boolean
		Get
			Select Case _owner.EditorMode
				Case EditorMode.Design
					Return _owner.SelectionCanDelete
				Case EditorMode.Source
					Return _owner.txtSource.CanDelete
				Case Else
					Return False
			End Select
		End Get
	End Property

	''' <summary>
	''' Gets the selected text.
	''' </summary>
	Public ReadOnly Property Text() As String
		Get
			' Returns the text with no mode check.
			Return _owner.getSelectedText
		End Get
	End Property

	''' <summary>
	''' Gets the selected HTML (including the markup).
	''' </summary>
	Public ReadOnly Property OuterHtml() As String
		Get
			' The HTML includes the markup, unlike Text.
			Return _owner.SelectionOuterHtml
		End Get
	End Property
End Class
End Namespace
