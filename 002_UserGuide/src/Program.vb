''' <summary>
''' Creates a WPF application and runs it with a new MainWindow.
''' </summary>
Module Program

    <STAThread()>
    Sub Main()
        Dim app As New System.Windows.Application
        app.Run(New MainWindow)
    End Sub

End Module
