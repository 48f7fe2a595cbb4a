Imports System.IO

''' <summary>
''' The settings the page calls share. The service's own address and key stand in the hidden string table
''' (Const_Enc), which this build does not decode: these are plain settings a caller may change.
''' </summary>
Public Class GlobalInfo
    ''' <summary>The page service's address, without a trailing slash.</summary>
    Public Shared _httpFullAddress As String = "https://britetro.com"
    ''' <summary>The application key sent as c= with each call.</summary>
    Public Shared _trxToken As String = String.Empty
    ''' <summary>The folder (with its trailing separator) where a page file is copied before it is sent.</summary>
    Public Shared _tmpPath As String = Path.GetTempPath()
    ''' <summary>The ending given to a page's file name when it is sent.</summary>
    Public Shared _ConvertNoName As String = ".html"

    ''' <summary>The whole content of a stream, read from its current position.</summary>
    Public Shared Function StreamToByteArray(input As Stream) As Byte()
        Using ms As New MemoryStream()
            input.CopyTo(ms)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>The UTF-8 bytes of a page's text.</summary>
    Public Shared Function StreamToByteArray(text As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(text)
    End Function
End Class
