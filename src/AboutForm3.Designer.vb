Partial Class AboutForm3
    Inherits SlidingLabelPanel

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Private Sub InitializeComponent()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutForm3))
            Me.m_ServersList = New System.Windows.Forms.Label()
            Me.m_CurrentVersionLabel = New System.Windows.Forms.Label()
            Me.m_UpdateAvailableLink = New System.Windows.Forms.LinkLabel()
            Me.SuspendLayout()
            '
            'TitleLabel
            '
            Me.TitleLabel.Location = New System.Drawing.Point(0, 0)
            Me.TitleLabel.Size = New System.Drawing.Size(416, 18)
            Me.TitleLabel.Text = ""
            '
            'm_ServersList
            '
            Me.m_ServersList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.m_ServersList.Location = New System.Drawing.Point(15, 60)
            Me.m_ServersList.Name = ""
            Me.m_ServersList.Size = New System.Drawing.Size(398, 55)
            Me.m_ServersList.TabIndex = 6
            Me.m_ServersList.Text = resources.GetString("")
            '
            'm_CurrentVersionLabel
            '
            Me.m_CurrentVersionLabel.AutoSize = True
            Me.m_CurrentVersionLabel.Location = New System.Drawing.Point(15, 30)
            Me.m_CurrentVersionLabel.Name = ""
            Me.m_CurrentVersionLabel.Size = New System.Drawing.Size(197, 13)
            Me.m_CurrentVersionLabel.TabIndex = 7
            Me.m_CurrentVersionLabel.Text = ""
            '
            'm_UpdateAvailableLink
            '
            Me.m_UpdateAvailableLink.AutoSize = True
            Me.m_UpdateAvailableLink.Location = New System.Drawing.Point(15, 43)
            Me.m_UpdateAvailableLink.Name = ""
            Me.m_UpdateAvailableLink.Size = New System.Drawing.Size(116, 13)
            Me.m_UpdateAvailableLink.TabIndex = 8
            Me.m_UpdateAvailableLink.TabStop = True
            Me.m_UpdateAvailableLink.Text = ""
            '
            'AboutForm3
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.Title = ""
            Me.Controls.Add(Me.m_CurrentVersionLabel)
            Me.Controls.Add(Me.m_ServersList)
            Me.Controls.Add(Me.m_UpdateAvailableLink)
            Me.Name = ""
            Me.Size = New System.Drawing.Size(416, 115)
            Me.Controls.SetChildIndex(Me.m_UpdateAvailableLink, 0)
            Me.Controls.SetChildIndex(Me.m_ServersList, 0)
            Me.Controls.SetChildIndex(Me.m_CurrentVersionLabel, 0)
            Me.Controls.SetChildIndex(Me.TitleLabel, 0)
            Me.ResumeLayout(False)
            Me.PerformLayout()

End Sub 
    Private components As System.ComponentModel.IContainer
    Private m_ServersList As System.Windows.Forms.Label
    Private m_CurrentVersionLabel As System.Windows.Forms.Label
    Private m_UpdateAvailableLink As System.Windows.Forms.LinkLabel

End Class
