' Provides a panel that turns automatic logon on or off and edits the user name and password it
' uses, all stored as values under the Consts.Winlogon_RegKey key of HKEY_LOCAL_MACHINE. The
' nested TweakValueProvider gives the checkbox its name, its description and its on/off state,
' which it reads from and writes to the AutoAdminLogon value. Checking the box enables both text
' boxes and fills them from the registry, and unchecking it disables them. Each later edit to
' either box is written straight back to its registry value, and any failure is ignored.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports Interfaces
Imports Microsoft.Win32

Partial Public Class RegistryTweakPanel
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Localize()

        AddHandler EnableAutologonTweaker.CheckedChanged, AddressOf UseAutoLogonCheckBox_CheckedChanged

        EnableAutologonTweaker.Tweaker = New TweakValueProvider()

        ' The TextChanged handlers are attached last, so any text change from here on, including
        ' text loaded by the CheckedChanged handler, is saved to the registry.
        AddHandler UsernameTextEdit.TextChanged, AddressOf UsernameTextEdit_TextChanged
        AddHandler PasswordTextEdit.TextChanged, AddressOf PasswordTextEdit_TextChanged
    End Sub

    Private Sub Localize()

        'Localizing control's fields
        UsernameLabel.Text = [Shared].Translate("Username", 1846)

        PasswordLabel.Text = [Shared].Translate("Password", 1847)
        'Localizing tweaker's description
        EnableAutologonTweaker.Properties.Caption = [Shared].Translate("Control_AutoLogon", 1844)

    End Sub

    ''' <summary>
    ''' Setting Text below fires the TextChanged handlers, which write the loaded values straight
    ''' back. A missing value reads as an empty string, and any registry error also leaves the box
    ''' empty.
    ''' </summary>
    Private Sub UseAutoLogonCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim useAutoLogon As Boolean = Me.EnableAutologonTweaker.Checked
        Me.PasswordTextEdit.Enabled = useAutoLogon
        Me.UsernameTextEdit.Enabled = useAutoLogon
        If Me.EnableAutologonTweaker.Checked Then
            ' Load 
            Try

                Me.UsernameTextEdit.Text = Registry.LocalMachine.CreateSubKey(Consts.Winlogon_RegKey).GetValue(Consts.DefaultUserName_RegValue, String.Empty).ToString()
            Catch
                Me.UsernameTextEdit.Text = String.Empty
            End Try
            Try

                Me.PasswordTextEdit.Text = Registry.LocalMachine.CreateSubKey(Consts.Winlogon_RegKey).GetValue(Consts.DefaultPassword_RegValue, String.Empty).ToString()
            Catch
                Me.PasswordTextEdit.Text = String.Empty
            End Try
        End If
    End Sub

    Private Sub PasswordTextEdit_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try

            ' CreateSubKey opens the key for writing and creates it if it is absent. A failed save
            ' is swallowed, so the panel shows nothing.
            Registry.LocalMachine.CreateSubKey(Consts.Winlogon_RegKey).SetValue(Consts.DefaultPassword_RegValue, Me.PasswordTextEdit.Text)
        Catch
            ' ignore exceptions
        End Try
    End Sub

    Private Sub UsernameTextEdit_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try

            Registry.LocalMachine.CreateSubKey(Consts.Winlogon_RegKey).SetValue(Consts.DefaultUserName_RegValue, Me.UsernameTextEdit.Text)
        Catch
            ' ignore exceptions
        End Try
    End Sub

    Private Class TweakValueProvider
        Implements Interfaces.IBooleanTweaker

#Region "IBooleanTweaker implementation"

        Private ReadOnly Property Description() As String Implements Interfaces.IBooleanTweaker.Description
            Get
                Return [Shared].Translate("Control_AutoLogon_Description", 1845)
            End Get
        End Property

        ''' <summary>
        ''' A stored "1" or 1 gives True. An absent value defaults to 0 and gives False, and a value
        ''' that cannot be converted also gives False.
        ''' </summary>
        Private Property Value() As Boolean Implements Interfaces.IBooleanTweaker.Value

            Get
                Try

                    Return Convert.ToInt32(Registry.LocalMachine.CreateSubKey(Consts.Winlogon_RegKey).GetValue(Consts.AutoAdminLogon_RegValue, 0)) = 1
                Catch
                    Return False
                End Try

            End Get

            Set(ByVal value As Boolean)
                ' Convert.ToInt32(True) is 1, so the value is stored as the string "1" or "0".
                ' Errors here are not caught and reach the caller.
                Registry.LocalMachine.CreateSubKey(Consts.Winlogon_RegKey).SetValue(Consts.AutoAdminLogon_RegValue, Convert.ToInt32(value).ToString())
                ' Turning the tweak off also blanks the stored user name and password.
                If Not value Then
                    Registry.LocalMachine.CreateSubKey(Consts.Winlogon_RegKey).SetValue(Consts.DefaultUserName_RegValue, String.Empty)
                    Registry.LocalMachine.CreateSubKey(Consts.Winlogon_RegKey).SetValue(Consts.DefaultPassword_RegValue, String.Empty)
                End If
            End Set

        End Property

        ''' <summary>
        ''' Uses the same translation key as the checkbox caption set in Localize.
        ''' </summary>
        Private ReadOnly Property Name() As String Implements Interfaces.IBooleanTweaker.Name
            Get
                Return [Shared].Translate("Control_AutoLogon", 1844)
            End Get
        End Property

#End Region

        Public Sub New()
        End Sub
    End Class
End Class
