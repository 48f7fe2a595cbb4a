''' <summary>
''' The program's start: creates the main window, keeps it in StartupForm for the windows that take
''' its icon and state, and runs it.
''' </summary>
Public Module StartUp

    Public StartupForm As MainWindow

    <STAThread>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        StartupForm = New MainWindow()
        Application.Run(StartupForm)
    End Sub

End Module
