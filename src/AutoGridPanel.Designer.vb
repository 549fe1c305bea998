Partial Class AutoGridPanel
    ''' <summary> 
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        ' 
        ' TitleLabel
        ' 
        Me.TitleLabel.Size = New System.Drawing.Size(528, 18)
        ' 
        ' AutoGridPanel
        ' 
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        Me.Name = "FlexPanel"
        Me.Size = New System.Drawing.Size(526, 303)
        Me.ResumeLayout(False)

    End Sub
End Class
