' Shows a modal wait dialog with an animated picture while a caller-supplied action runs, and
' closes it when the action ends. Show builds the dialog, stores the action and optional owner
' form in fields, and blocks in ShowDialog; the Shown handler starts a background thread that runs
' RunAction. RunAction either marshals the action onto the owner form's thread or runs it on the
' worker thread. At the end it closes the dialog through Invoke, which lets ShowDialog return and
' the dialog be disposed. Errors are handed to the shared Owner form's thread for reporting.
Imports System.Windows.Forms
Imports System.Threading

Partial Public Class BusyDialog

#Region "Переменные"
    ''' <summary>
    ''' Shared by every dialog: ShowWithText uses it as the owner form, and RunAction invokes error
    ''' and abort reports on its thread.
    ''' </summary>
    Public Shared Shadows Owner As Form

    Private mAction As MethodInvoker
    Private mOwnerForm As Form
    Private mThread As Thread
#End Region

#Region "Конструктор"

    Private Sub New()
        Me.InitializeComponent()

        Me.GroupControl1.LookAndFeel.SkinName = AppTheme.CurrentSkinName
        Me.GroupControl1.BackColor = AppTheme.WindowBackColor
        Me.ApplyLocalization()
    End Sub


    Public Sub ApplyLocalization()
        Me.GroupControl1.Text = Localizator.[Shared].Translate("Üäàëåíèå", 1176)
        Me.Text = Localizator.[Shared].Translate("Ïîäîæäèòå", 1889)
    End Sub

#End Region

#Region "Открыть"

    Public Overloads Shared Sub Show(ByVal ownerForm As Form, ByVal description As String, ByVal action As MethodInvoker)
        Try
            ' The exception is caught below and reported, so the caller never sees it and no
            ' dialog is shown.
            If action Is Nothing Then Throw New ArgumentException("action")

            With New BusyDialog
                .mAction = action
                .mOwnerForm = ownerForm
                .Label1.Text = description
                ' Blocks until RunAction closes the dialog from the worker thread.
                .ShowDialog()
                .Dispose()
            End With

        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    Public Shared Sub ShowWaiting(ByVal action As MethodInvoker)
        Try
            ' No owner form is passed, so RunAction runs the action directly on its background
            ' thread rather than on a UI thread.
            Show(Nothing, Localizator.[Shared].Translate("Сохранение параметров настроек...", 1886), action)
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    Public Shared Sub ShowWithText(ByVal text As String, ByVal action As MethodInvoker)
        Try
            Show(Owner, text, action)
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

#End Region

    Private Sub BusyDialog_Shown(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Me.PictureBoxEx1.StartAnimation()

            Me.mThread = New Thread(AddressOf Me.RunAction)
            Me.mThread.Priority = ThreadPriority.Normal
            ' A background thread does not keep the process alive if the UI exits while the action
            ' is still running.
            Me.mThread.IsBackground = True

            Me.mThread.Start()
        Catch ex As Exception
            ErrorLogger.ReportException(ex)
        End Try
    End Sub

    Private Sub RunAction(ByVal state As Object)
        Try
            If Me.mOwnerForm IsNot Nothing Then
                ' Invoke runs the action on the owner's UI thread and waits for it, so the action
                ' can touch the owner's controls while the dialog stays open.
                Me.mOwnerForm.Invoke(Me.mAction)
            Else
                Me.mAction.Invoke()
            End If
        Catch abortEx As ThreadAbortException
            Notifier.ShowError(Localizator.[Shared].Translate("Действие прервано пользователем", 1887))
        Catch ex As Exception
            With New ErrorHolder
                .[Error] = ex
                MyBase.Invoke(New MethodInvoker(AddressOf Me.Close))
                ' An exception whose message carries the user-abort text is treated as a
                ' cancellation: a notice is shown and the exception is only logged.
                If (.[Error].Message.Contains("Действие прервано пользователем")) Then
                    BusyDialog.Owner.Invoke(New MethodInvoker(AddressOf BusyDialog.ReportAborted))
                    ErrorLogger.LogException(.[Error])
                Else
                    BusyDialog.Owner.Invoke(New MethodInvoker(AddressOf .Report))
                End If
            End With
        Finally
            Try
                Me.PictureBoxEx1.StopAnimation()

                ' Close must run on the dialog's own thread, hence Invoke; closing ends ShowDialog
                ' in Show, which then disposes the dialog.
                MyBase.Invoke(New MethodInvoker(AddressOf Me.Close))
            Catch ex As Exception
                ErrorLogger.LogException(ex)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Carries the exception so that a parameterless MethodInvoker can report it on another thread.
    ''' </summary>
    Private NotInheritable Class ErrorHolder
        Public [Error] As Exception

        Public Sub Report()
            ErrorLogger.ReportException(Me.[Error])
        End Sub
    End Class

    Private Shared Sub ReportAborted()
        Notifier.ShowError(Localizator.[Shared].Translate("Действие прервано пользователем", 1888))
    End Sub
End Class
