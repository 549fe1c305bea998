''' <summary>
''' Start of the program
''' </summary>
Public Module Program

    <STAThread()>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New MainWindow())
    End Sub

End Module
