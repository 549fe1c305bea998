''' <summary>
''' The program's setup: its settings, kept in the XML configuration files of the application
''' </summary>
Friend NotInheritable Class SetupHelper

    ''' <summary>Reads the settings again from the XML configuration files</summary>
    Public Shared Sub OpenFromXml()
        AppSettings.Default.Reload()
    End Sub

End Class
