Namespace HtmlEditor.Dialogs
Partial Module NativeIni

    ''' <summary>
    ''' Reads a caption from the language file named by languageConfig ([section] key=value lines).
    ''' Without a language file, or without the key, the default text is returned.
    ''' </summary>
    Public Function GetString(ByVal section As String, ByVal key As String, ByVal defaultText As String, ByVal languageConfig As String) As String
        If String.IsNullOrEmpty(languageConfig) OrElse Not IO.File.Exists(languageConfig) Then
            Return defaultText
        End If
        iniText = IO.File.ReadAllText(languageConfig)
        iniLength = iniText.Length
        Dim value As String = defaultText
        If ReadValue(section, key, value) = 0 Then
            Return defaultText
        End If
        Return value
    End Function

    Public Function Translate(ByVal section As String, ByVal key As String, ByVal defaultText As String, ByVal languageConfig As String) As String
        Return GetString(section, key, defaultText, languageConfig)
    End Function

    Public Function smethod_0(ByVal section As String, ByVal key As String, ByVal defaultText As String, ByVal languageConfig As String) As String
        Return GetString(section, key, defaultText, languageConfig)
    End Function

    Public Function sFormatString(ByVal section As String, ByVal key As String, ByVal defaultText As String, ByVal languageConfig As String) As String
        Return GetString(section, key, defaultText, languageConfig)
    End Function

    ''' <summary>
    ''' Puts the line that starts at position into line and returns the position of the next line;
    ''' 0 once the text is used up.
    ''' </summary>
    Private Function ReadNextLine(ByRef line As String, ByVal position As Int32) As Int32
        If position >= iniLength Then
            Return 0
        End If
        Dim lineEnd As Int32 = iniText.IndexOf(vbLf, position)
        If lineEnd = -1 Then
            lineEnd = iniLength
        End If
        line = iniText.Substring(position, lineEnd - position).TrimEnd(ChrW(13))
        Return lineEnd + 1
    End Function

    ''' <summary>
    ''' True where the user32 calls above can be made (Windows' own runtime, not Mono).
    ''' </summary>
    Friend ReadOnly HasUser32 As Boolean = Type.GetType("Mono.Runtime") Is Nothing

End Module
End Namespace
