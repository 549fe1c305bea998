Partial Class RegistryTweakPanel
    Inherits System.Windows.Forms.UserControl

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

#Region " Component Designer generated code "

    ''' <summary> 
    ''' Required method for Designer support - do not modify 
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.UsernameTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.PasswordTextEdit = New DevExpress.XtraEditors.TextEdit
        Me.EnableAutologonTweaker = New ToggleEdit
        CType(Me.UsernameTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnableAutologonTweaker.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UsernameTextEdit
        '
        Me.UsernameTextEdit.Enabled = False
        Me.UsernameTextEdit.Location = New System.Drawing.Point(129, 27)
        Me.UsernameTextEdit.Name = "UsernameTextEdit"
        Me.UsernameTextEdit.Size = New System.Drawing.Size(127, 20)
        Me.UsernameTextEdit.TabIndex = 1
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.Location = New System.Drawing.Point(24, 30)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(58, 13)
        Me.UsernameLabel.TabIndex = 2
        Me.UsernameLabel.Text = "Username:"
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(24, 58)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(53, 13)
        Me.PasswordLabel.TabIndex = 4
        Me.PasswordLabel.Text = "Password:"
        '
        'PasswordTextEdit
        '
        Me.PasswordTextEdit.Enabled = False
        Me.PasswordTextEdit.Location = New System.Drawing.Point(129, 51)
        Me.PasswordTextEdit.Name = "PasswordTextEdit"
        Me.PasswordTextEdit.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextEdit.Size = New System.Drawing.Size(127, 20)
        Me.PasswordTextEdit.TabIndex = 3
        '
        'EnableAutologonTweaker
        '
        Me.EnableAutologonTweaker.MustBeElevated = False
        Me.EnableAutologonTweaker.Location = New System.Drawing.Point(3, 3)
        Me.EnableAutologonTweaker.MaximumSize = New System.Drawing.Size(1000, 30)
        Me.EnableAutologonTweaker.Name = "EnableAutologonTweaker"
        Me.EnableAutologonTweaker.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.EnableAutologonTweaker.Properties.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.EnableAutologonTweaker.Properties.Appearance.Options.UseBackColor = True
        Me.EnableAutologonTweaker.Properties.Appearance.Options.UseForeColor = True
        Me.EnableAutologonTweaker.Properties.Appearance.Options.UseTextOptions = True
        Me.EnableAutologonTweaker.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.EnableAutologonTweaker.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.EnableAutologonTweaker.Properties.Caption = "Enable auto logon"
        Me.EnableAutologonTweaker.Properties.LookAndFeel.SkinName = "Black"
        Me.EnableAutologonTweaker.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.EnableAutologonTweaker.Size = New System.Drawing.Size(406, 18)
        Me.EnableAutologonTweaker.TabIndex = 0
        Me.EnableAutologonTweaker.Tweaker = Nothing
        Me.EnableAutologonTweaker.UseClassicCheckbox = True
        '
        'Tweak_EnableAutoLogon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.PasswordTextEdit)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Controls.Add(Me.UsernameTextEdit)
        Me.Controls.Add(Me.EnableAutologonTweaker)
        Me.Name = "Tweak_EnableAutoLogon"
        Me.Size = New System.Drawing.Size(433, 79)
        CType(Me.UsernameTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PasswordTextEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnableAutologonTweaker.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    Private EnableAutologonTweaker As ToggleEdit
    Private UsernameTextEdit As DevExpress.XtraEditors.TextEdit
    Private UsernameLabel As System.Windows.Forms.Label
    Private PasswordLabel As System.Windows.Forms.Label
    Private PasswordTextEdit As DevExpress.XtraEditors.TextEdit

End Class
