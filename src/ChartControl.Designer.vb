Partial Class ChartControl
  Inherits System.Windows.Forms.UserControl

#Region "Dispose"
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso (Not components Is Nothing) Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

#End Region

  Private components As System.ComponentModel.IContainer

#Region "Windows Form Designer generated code"

  Private Sub InitializeComponent()
    Me.SuspendLayout()
    '
    'ChartControl
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.Cursor = System.Windows.Forms.Cursors.Hand
    Me.DoubleBuffered = True
    Me.Name = ""
    Me.Size = New System.Drawing.Size(410, 248)
    Me.ResumeLayout(False)

  End Sub

#End Region

End Class
