' Shows the given data source as a single DetailsPanel inside a titled list panel: the constructor
' only stores the source and sets a translated title, and the details panel is built when the
' control loads.
Imports HardwareInfo

Class DataPanel
    Inherits ListPanel

#Region "Fields"

    Private ReadOnly source As DataSource

#End Region

#Region "Constructors"

    Public Sub New(ByVal itemSource As DataSource, ByVal expand As Boolean)
        MyBase.New(New SlidingLabelPanel() {})
        Expanded = expand
        Focused = True
        Title = Localizator.[Shared].Translate(Module1.DecryptString("", 1), 1043)

        Me.source = itemSource

        AddHandler Load, AddressOf InitInstallComponents
    End Sub

#End Region

#Region "Methods"

    Private Sub InitInstallComponents(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim cmpArray(0) As SlidingLabelPanel
            cmpArray(0) = New DetailsPanel(source)
            SetItems(cmpArray)
            ' Focused stays true from construction until the details panel has been installed;
            ' errors are reported instead of thrown.
            Focused = False
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

#End Region

End Class
