Partial Class FolderPathEditor
    ''' <summary> 
    ''' Обязательная переменная конструктора.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private lblContentType As System.Windows.Forms.Label
    Private lblDocumentFolder As System.Windows.Forms.LinkLabel


    Private Sub InitializeComponent()
        Me.lblContentType = New System.Windows.Forms.Label
        Me.lblDocumentFolder = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'lblContentType
        '
        Me.lblContentType.AutoSize = True
        Me.lblContentType.ForeColor = System.Drawing.Color.Navy
        Me.lblContentType.Location = New System.Drawing.Point(3, 0)
        Me.lblContentType.Name = "lblContentType"
        Me.lblContentType.Size = New System.Drawing.Size(35, 13)
        Me.lblContentType.TabIndex = 0
        Me.lblContentType.Text = "Content type:"
        '
        'lblDocumentFolder
        '
        Me.lblDocumentFolder.AutoSize = True
        Me.lblDocumentFolder.LinkColor = System.Drawing.Color.Navy
        Me.lblDocumentFolder.Location = New System.Drawing.Point(3, 15)
        Me.lblDocumentFolder.Name = "lblDocumentFolder"
        Me.lblDocumentFolder.Size = New System.Drawing.Size(55, 13)
        Me.lblDocumentFolder.TabIndex = 3
        Me.lblDocumentFolder.TabStop = True
        Me.lblDocumentFolder.Text = "Document folder:"
        AddHandler Me.lblDocumentFolder.LinkClicked, AddressOf Me.lblDocumentFolder_LinkClicked
        '
        'FolderPathEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDocumentFolder)
        Me.Controls.Add(Me.lblContentType)
        Me.DoubleBuffered = True
        Me.MinimumSize = New System.Drawing.Size(0, 29)
        Me.Name = "FolderPathEditor"
        Me.Size = New System.Drawing.Size(307, 50)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
