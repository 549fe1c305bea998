Imports Interfaces

Friend Module General

    ' A launcher that starts a program; it fails here when the program isn't there.
    Public Function ExecProcess(ByVal fileName As String, ByVal name As String, ByVal arguments As String, ByVal description As String, ByVal waitForExit As Boolean) As IProgramsLauncher
        Return New ProgramLauncher(fileName, name, arguments, description, waitForExit)
    End Function

    Private Class ProgramLauncher
        Implements IProgramsLauncher, IProgramsLauncherIcon

        Private ReadOnly _fileName As String
        Private ReadOnly _name As String
        Private ReadOnly _arguments As String
        Private ReadOnly _description As String
        Private ReadOnly _waitForExit As Boolean
        Private ReadOnly _icon As Icon

        Public Sub New(ByVal fileName As String, ByVal name As String, ByVal arguments As String, ByVal description As String, ByVal waitForExit As Boolean)
            _fileName = fileName
            _name = name
            _arguments = arguments
            _description = description
            _waitForExit = waitForExit
            _icon = New System.Drawing.Icon(System.Drawing.Icon.ExtractAssociatedIcon(fileName), SystemInformation.SmallIconSize)
        End Sub

        Public ReadOnly Property Name() As String Implements IProgramsLauncher.Name
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Description() As String Implements IProgramsLauncher.Description
            Get
                Return _description
            End Get
        End Property

        Public ReadOnly Property Icon() As Icon Implements IProgramsLauncherIcon.Icon
            Get
                Return _icon
            End Get
        End Property

        Public Sub Launch() Implements IProgramsLauncher.Launch
            Dim started As Process = Process.Start(_fileName, _arguments)
            If _waitForExit AndAlso started IsNot Nothing Then
                started.WaitForExit()
            End If
        End Sub
    End Class

End Module
