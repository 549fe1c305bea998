''' <summary>
''' Settings class that exposes one process-wide instance through Default;
''' ApplicationSettingsBase.Synchronized wraps that instance so property access from several threads
''' is serialized.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0")> _
Friend NotInheritable Class AppSettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As AppSettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New AppSettings()), AppSettings)

    Public Shared ReadOnly Property [Default]() As AppSettings
        Get
            Return defaultInstance
        End Get
    End Property
End Class
