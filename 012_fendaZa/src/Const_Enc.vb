' Loads a byte table from an embedded resource once, then returns length-prefixed UTF-16 strings
' from it by offset. The shared constructor fills Data before any GetString call. GetString reads
' a one-, two- or four-byte length prefix at the given offset and then decodes that many bytes.
Imports System.IO
Imports System.Reflection
Imports System.Text

Friend Class Const_Enc
    Friend Shared ReadOnly Data As Byte()

    Shared Sub New()
        If Data Is Nothing Then
            Dim resourceName As String = "aHRwdXRTREsk"
            Dim raw As Byte() = Convert.FromBase64String(resourceName)
            resourceName = Encoding.UTF8.GetString(raw, 0, raw.Length)
            Dim resourceStream As Stream = Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)
            Data = A.EU.G(97L, resourceStream)
        End If
    End Sub

    Friend Shared Function GetString(index As Integer) As String
        Dim length As Integer = 0
        If (Data(index) And 128) = 0 Then
            length = Data(index)
            index += 1
        ElseIf (Data(index) And 64) = 0 Then
            ' The two-byte form is used when the top bits are 10. For example, the bytes 0x81 and
            ' 0x02 give a length of 258 bytes, which is 129 UTF-16 characters.
            length = (Data(index) And -129) << 8
            length = length Or Data(index + 1)
            index += 2
        Else
            length = (Data(index) And -193) << 24
            length = length Or (CInt(Data(index + 1)) << 16)
            length = length Or (CInt(Data(index + 2)) << 8)
            length = length Or Data(index + 3)
            index += 4
        End If
        ' A zero length returns an empty string, and interning makes repeated lookups share one
        ' instance.
        If length < 1 Then Return String.Empty
        Dim text As String = Encoding.Unicode.GetString(Data, index, length)
        Return String.Intern(text)
    End Function
End Class
