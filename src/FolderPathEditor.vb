' A user control that shows a folder path as a link label and lets the user pick a new folder
' through a folder-browser dialog. Assigning Tweaker loads the caption, path, tooltip and a
' remembered default from the IFolderTweaker. A dialog choice writes the path back to the tweaker
' and sets the modified flag. Restore writes the remembered default back and clears the flag,
' while RefreshValue rereads the tweaker's current value. The constructor registers the control
' with RestorableRegistry so these IRestorable calls can reach it.
Imports Interfaces

Public Class FolderPathEditor
    Inherits System.Windows.Forms.UserControl
    Implements IRestorable

#Region "Fields"

    Private m_folderPath As String
    Private m_defaultValue As String
    Private m_modified As Boolean
    Private m_toolTip As ToolTip
    Private m_tweaker As IFolderTweaker

#End Region

    Public Sub New()
        Me.InitializeComponent()
        m_toolTip = New ToolTip()
        RestorableRegistry.RegisterForm(Me)
        lblContentType.ForeColor = AppTheme.SubFreeBackColor
        lblDocumentFolder.LinkColor = AppTheme.LinkColor
    End Sub

#Region "Public properties"

    Public Property Caption() As String
        Get
            Return lblContentType.Text
        End Get
        Set(ByVal value As String)
            lblContentType.Text = value
        End Set
    End Property

    Public Property FolderPath() As String
        Get
            Return m_folderPath
        End Get
        Set(ByVal value As String)
            m_folderPath = value
            ' Nothing, empty or whitespace-only values are still stored in m_folderPath, but the
            ' label shows a localized placeholder instead so it never appears blank.
            If m_folderPath Is Nothing OrElse m_folderPath.Trim.Length = 0 Then
                lblDocumentFolder.Text = Localizator.[Shared].Translate("as", 1177)
                Exit Property
            End If
            lblDocumentFolder.Text = value
        End Set
    End Property

    Public Property Tweaker() As IFolderTweaker
        Get
            Return m_tweaker
        End Get
        Set(ByVal value As IFolderTweaker)
            m_tweaker = value
            If m_tweaker Is Nothing Then Exit Property
            ' The control is disabled when IsVistaOnly reports True for the tweaker, yet the
            ' values below are still loaded.
            Me.Enabled = Not VistaOnlyAttribute.IsVistaOnly(m_tweaker)
            Try
                Me.Caption = m_tweaker.Name
                Dim t_value As String = m_tweaker.Value
                Me.FolderPath = t_value
                ' The value read here is what Restore returns to; later dialog choices do not
                ' change it.
                m_defaultValue = t_value
                m_toolTip.SetToolTip(Me, m_tweaker.Description)
            Catch ex As Exception
                ErrorLogger.LogException(ex)
            End Try
        End Set
    End Property
#End Region

#Region "Implementations"

#Region "Implementation of IRestorable"

    Public Function IsModified() As Boolean Implements IRestorable.IsModified
        Return m_modified
    End Function

    Public Sub Restore() Implements IRestorable.Restore
        ' The default is written to the tweaker before the display is updated, and the flag is
        ' cleared last so IsModified reports False afterwards.
        m_tweaker.Value = m_defaultValue
        FolderPath = m_defaultValue
        m_modified = False
    End Sub

#End Region

#End Region

    Public Sub RefreshValue() Implements IRestorable.RefreshValue
        If (m_tweaker Is Nothing) Then
            Return
        End If
        ' Only the display and m_folderPath change; the modified flag and the remembered default
        ' stay as they are.
        FolderPath = m_tweaker.Value
    End Sub

    Private Sub lblDocumentFolder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Dim dlgFolder As New FolderBrowserDialog()
            dlgFolder.SelectedPath = Me.FolderPath
            dlgFolder.ShowNewFolderButton = True
            dlgFolder.Description = Me.Caption
            ' Cancel leaves everything unchanged. OK sets the flag, pushes the choice to the
            ' tweaker when one is set, and then shows it.
            If dlgFolder.ShowDialog() = DialogResult.OK Then
                m_modified = True
                If m_tweaker IsNot Nothing Then
                    m_tweaker.Value = dlgFolder.SelectedPath
                End If
                Me.FolderPath = dlgFolder.SelectedPath
            End If
            dlgFolder.Dispose()
        Catch ex As Exception
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Class
