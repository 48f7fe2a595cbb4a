' Opens a new Notepad window and fills in its caption and text through Win32 calls. It starts the
' process and waits until it is idle so that its main window exists. Then it sets the title and
' sends the message to the Edit child control.
Imports System.Runtime.InteropServices
Module NotepadHelper

    <DllImport("user32.dll", EntryPoint:="SetWindowText")>
    Private Function SetWindowText(ByVal hWnd As IntPtr, ByVal text As String) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="FindWindowEx")>
    Private Function FindWindowEx(ByVal hwndParent As IntPtr, ByVal hwndChildAfter As IntPtr, ByVal lpszClass As String, ByVal lpszWindow As String) As IntPtr
    End Function

    <DllImport("User32.dll", EntryPoint:="SendMessage")>
    Private Function SendMessage(ByVal hWnd As IntPtr, ByVal uMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
    End Function


    Public Sub ShowMessage(Optional ByVal message As String = Nothing, Optional ByVal title As String = Nothing)

        Dim process = System.Diagnostics.Process.Start(New ProcessStartInfo("notepad.exe"))
        ' Process.Start can return Nothing, and in that case the window is left untouched.
        If process IsNot Nothing Then
            process.WaitForInputIdle()
            If Not String.IsNullOrEmpty(title) Then
                SetWindowText(process.MainWindowHandle, title)
            End If
            If Not String.IsNullOrEmpty(message) Then
                Dim child As IntPtr = FindWindowEx(process.MainWindowHandle, New IntPtr(0), "Edit", Nothing)
                ' The value &HC is WM_SETTEXT, which replaces the whole content of the Edit
                ' control with the message.
                SendMessage(child, &HC, 0, message)
            End If
        End If

    End Sub

End Module
