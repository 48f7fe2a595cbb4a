' Wraps user32 calls for mouse capture, window parenting, window and class data, caret and cursor
' control and synthesized mouse input, along with flag constants for that input. It also holds
' helpers that look up a key in one section of INI-style text. ReadValue drives the lookup: it
' asks ReadNextLine for one line at a time by position and uses the line tests to skip comments,
' find the section header and match the key.
Imports System.Runtime.InteropServices
Imports System.Drawing
Namespace HtmlEditor.Dialogs
Partial Module NativeIni

    Public Const DefaultOffset = -26
    Public Const MouseAbsoluteMove = &H20000
    Public Const ShowCursorCode = 165
    ''' <summary>
    ''' This and the following flags are bits for the dwFlags argument of mouse_event and can be
    ''' combined with Or; for example, MouseLeftDown Or MouseLeftUp gives &amp;H6, a left click at
    ''' the current position.
    ''' </summary>
    Public Const MouseMove = 1
    Public Const MouseLeftDown = &H2
    Public Const MouseLeftUp = &H4
    Public Const MouseRightDown = &H8
    Public Const MouseRightUp = &H10
    Public Const MouseMiddleDown = &H20
    Public Const MouseMiddleUp = &H40
    Public Const MouseAbsolute = &H8000
    Public Const MouseWheel = &H800

    Private iniText As String
    Private iniLength As Integer

#Region "Method 6"
#Region "Extern Method 1"
    ''' <summary>
    ''' While a window holds the capture, mouse messages go to that window even when the pointer is
    ''' outside it; ReleaseCapture ends this.
    ''' </summary>
    <DllImport("user32", EntryPoint:="SetCapture", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Public Function SetCapture(ByVal hWnd As IntPtr) As Int32 : End Function
#End Region
#Region "Extern Method 2"
    <DllImport("user32", EntryPoint:="ReleaseCapture", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function ReleaseCapture() As Int32 : End Function
#End Region
#Region "Extern Method 3"
    <DllImport("user32", EntryPoint:="GetCapture", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function GetCapture() As IntPtr : End Function
#End Region
#Region "Extern Method 4"
    <DllImport("user32", EntryPoint:="SetParent", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function SetParent(ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As Int32 : End Function
#End Region
#Region "Extern Method 5"
    <DllImport("user32", EntryPoint:="SetWindowLongA", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function SetWindowLongA(ByVal hWnd As IntPtr, ByVal nIndex As Int32, ByVal dwNewLong As Int32) As Int32 : End Function
#End Region
#Region "Extern Method 6"
    ''' <summary>
    ''' The key is down when the high bit of the 16-bit native result (&amp;H8000) is set.
    ''' </summary>
    <DllImport("user32", EntryPoint:="GetAsyncKeyState", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function GetAsyncKeyState(ByVal vKey As Int32) As Int32 : End Function
#End Region
#Region "Extern Method 7"
    <DllImport("user32.dll", EntryPoint:="SetClassLongA", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function SetClassLongA(ByVal hWnd As IntPtr, ByVal nIndex As Int32, ByVal dwNewLong As Int32) As Int32 : End Function
#End Region

#Region "Extern Method 8"
    <DllImport("user32.dll", EntryPoint:="GetClassLongA", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function GetClassLongA(ByVal hWnd As IntPtr, ByVal nIndex As Int32) As Int32 : End Function
#End Region

#Region "Extern Method 9"
    ''' <summary>
    ''' Hiding is cumulative, so each HideCaret call has to be matched by a ShowCaret call before
    ''' the caret shows again.
    ''' </summary>
    <DllImport("user32", EntryPoint:="HideCaret", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function HideCaret(ByVal hWnd As IntPtr) As Int32 : End Function
#End Region
#Region "Extern Method 10"
    <DllImport("user32", EntryPoint:="ShowCaret", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function ShowCaret(ByVal hWnd As IntPtr) As Int32 : End Function
#End Region

#Region "Extern Method 11"
    ''' <summary>
    ''' Fills a System.Drawing.Point, whose two Int32 fields match the native POINT layout, with the
    ''' pointer position in screen coordinates.
    ''' </summary>
    <DllImport("user32", EntryPoint:="GetCursorPos", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function GetCursorPos(ByRef point As Point) As Int32 : End Function
#End Region
#Region "Extern Method 12"
    <DllImport("user32", EntryPoint:="SetCursorPos", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function SetCursorPos(ByVal x As Int32, ByVal y As Int32) As Boolean : End Function
#End Region
#Region "Extern Method 13"
    ''' <summary>
    ''' Each call moves a display counter up (True) or down (False), and the cursor is visible only
    ''' while the counter is zero or more, so calls need to be balanced.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ShowCursor", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Function ShowCursor(ByVal show As Boolean) As Int32 : End Function
#End Region

#Region "Extern Method 16"
    ''' <summary>
    ''' dx and dy are relative movements unless MouseAbsolute is set. In that case they are
    ''' normalized to 0–65535 across the screen.
    ''' </summary>
    <DllImport("user32", EntryPoint:="mouse_event", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
        Public Sub mouse_event(ByVal dwFlags As Int32, ByVal dx As Int32, ByVal dy As Int32, ByVal cButtons As Int32, ByVal dwExtraInfo As Int32)
    End Sub
#End Region
#Region "Method 4"
    ''' <summary>
    ''' Blank lines count as comments as well as lines whose first non-space character is a
    ''' semicolon, which lets callers test for a section header only after this returns False.
    ''' </summary>
    Private Function IsCommentLine(ByRef line As String) As Boolean
        If line.Trim.Length <> 0 Then
            If line.Trim.Substring(0, 1) <> ";" Then
                Return False
            End If
        End If
        Return True
    End Function
#End Region
#Region "Method 5"
    Private Function IsSectionLine(ByRef line As String) As Boolean
        ' Throws on a blank line, so callers must filter blank lines out first, as ReadValue does
        ' through IsCommentLine.
        If line.Trim.Substring(0, 1) = "[" Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region
#Region "Method 6"
    Private Function IsSection(ByRef line As String, ByRef sectionName As String) As Boolean
        Dim header As String
        ' The match ignores case but not spaces inside the brackets: "[ Main ]" does not match
        ' section "Main".
        header = "[" + sectionName + "]"
        If line.Trim.ToUpper = header.ToUpper Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region
#Region "Method 7"
    Private Function TryGetKeyValue(ByRef line As String, ByRef key As String, ByRef value As String) As Boolean
        Dim equalsIndex As Int32
        Dim trimmed As String
        If line.Contains("=") = False Then
            Return False
        End If
        ' Only the first equals sign splits the line, so in "url=a=b" the value is "a=b".
        equalsIndex = line.IndexOf("=")
        If line.Substring(0, equalsIndex).Trim.ToUpper <> key.ToUpper Then
            Return False
        End If
        ' Leading spaces are dropped, but trailing spaces stay on unquoted values. For a line Name
        ' = "a b", the value after TrimStart is "a b" with its quotes, and those quotes are
        ' stripped next.
        value = line.Substring(equalsIndex + 1).TrimStart
        If value.Length > 0 Then
            If value.Substring(0, 1) = """" Then
                trimmed = value.Trim
                If trimmed.Substring(trimmed.Length - 1) = """" Then
                    value = trimmed.Substring(1, trimmed.Length - 2)
                End If
            End If
        End If
        Return True
    End Function
#End Region
#Region "Method 8"
    ''' <summary>
    ''' Returns the length of the value found and sets value, or returns 0 if the section or key is
    ''' missing. An empty value also returns 0 and sets value to "". A line delivered along with a
    ''' returned position of 0 is never examined.
    ''' </summary>
    Private Function ReadValue(ByRef sectionName As String, ByRef key As String, ByRef value As String) As Int32
        Dim position As Int32
        Dim line As String
        Dim found As String
        position = 0
        line = ""
        found = ""
        position = ReadNextLine(line, 0)
        Do Until position = 0
            If Not IsCommentLine(line) Then
                If IsSectionLine(line) Then
                    If IsSection(line, sectionName) Then Exit Do
                End If
            End If
            position = ReadNextLine(line, position)
        Loop
        If position = 0 Then
            Return 0
        End If
        ' Reads past the header so that the key scan starts on the first line of the section.
        position = ReadNextLine(line, position)
        Do Until position = 0
            If Not IsCommentLine(line) Then
                If IsSectionLine(line) Then
                    ' Another header ends the section, so a key of the same name in a later
                    ' section is not matched.
                    Exit Do
                Else
                    If TryGetKeyValue(line, key, found) Then
                        value = found
                        Return found.Length
                    End If
                End If
            End If
            position = ReadNextLine(line, position)
        Loop
        Return 0
    End Function
#End Region
#End Region
End Module
End Namespace
