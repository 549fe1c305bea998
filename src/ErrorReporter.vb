Imports Interfaces

''' <summary>
''' Sends an error or feedback report (stubs/Reporting); as a launcher, the support page's report button sends it
''' </summary>
Public Class ErrorReporter
    Inherits Reporting.ErrorReporter
    Implements IProgramsLauncher

    Public Sub New(ByVal address As String)
        MyBase.New(address)
    End Sub

    Public ReadOnly Property Name() As String Implements IProgramsLauncher.Name
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IProgramsLauncher.Description
        Get
            Return String.Empty
        End Get
    End Property

    Public Sub Launch() Implements IProgramsLauncher.Launch
        Send()
    End Sub

End Class
