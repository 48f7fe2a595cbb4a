Namespace App.Core
Partial Friend Structure WordSpan
    Public Start As Integer
    Public Length As Integer
    Public Word As String
    Public Tag As Object
    Public Index As Integer

    ''' <summary>
    ''' Skips characters that are not letters or digits, starting from position, and then measures
    ''' the word. A negative position throws. Example: "(hello), x" at 0 with toWhitespace True
    ''' gives Start 1, "hello", Length 5. "can't-stop now" with False gives "can't-stop", Length 10.
    ''' </summary>
    Public Shared Function FindWord(ByVal text As String, ByVal position As Integer, ByVal toWhitespace As Boolean) As WordSpan
        Dim result As New WordSpan()
        result.Start = position

        ' Start at the current location.
        Do While result.Start < text.Length
            If Char.IsLetterOrDigit(text.Chars(result.Start)) Then
                Exit Do
            Else
                result.Start += 1
            End If
        Loop

        ' Check for end of text.
        If result.Start >= text.Length Then
            ' No word found: Length stays 0 and Word stays Nothing, not "".
            Return result
        End If

        ' Find the word's end.
        Dim pos As Integer = result.Start

        If toWhitespace Then
            ' Move to the next whitespace character.
            Do While pos < text.Length
                If smethod_1(CStr(text.Chars(pos)), New String() {vbLf, vbCr, vbTab, " "}) Then
                    Exit Do
                Else
                    pos += 1
                End If
            Loop

            ' Step back over trailing characters that are not letters or digits.
            Do While pos > result.Start
                If Char.IsLetterOrDigit(text.Chars(pos - 1)) Then
                    Exit Do
                Else
                    pos -= 1
                End If
            Loop
        Else
            ' Find the end of this word.
            Do While pos < text.Length
                If Not Char.IsLetterOrDigit(text.Chars(pos)) Then
                    ' Allow ' and - characters inside the word.
                    If CStr(text.Chars(pos)) = "'" Then

                        ' pass through
                    ElseIf CStr(text.Chars(pos)) <> "-" Then
                        Exit Do
                    End If
                End If

                pos += 1
            Loop
        End If

        ' Return the current word.
        result.Length = (pos - result.Start)
        result.Word = text.Substring(result.Start, result.Length)
        Return result
    End Function

    ''' <summary>
    ''' Tag and Index are left unchanged.
    ''' </summary>
    Friend Sub Reset()
        Me.Start = 0
        Me.Length = 0
        Me.Word = ""
    End Sub
End Structure
End Namespace
