' Windows Forms under Mono is not safe on several threads at once (drawing crashes, message boxes left open):
' the test classes run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Closes the modal windows (message boxes, dialogs) that a test's action opens, and tells what they said
''' (the message of a Mono message box, or the title of another window)
''' </summary>
Public Class ModalDialogs

    Public Shared Function CloseAll(ByVal action As Action, Optional ByVal result As DialogResult = DialogResult.OK) As List(Of String)
        Dim seen As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If f.Modal AndAlso Not known.Contains(f) Then
                            Dim message As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                            seen.Add(If(message Is Nothing, f.Text, CStr(message.GetValue(f))))
                            f.DialogResult = result
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return seen
    End Function

End Class

''' <summary>
''' A left mouse click, sent to a control as the window system sends it
''' </summary>
Public Class Mouse

    Public Shared Sub Click(ByVal target As Control, Optional ByVal x As Integer = 5, Optional ByVal y As Integer = 5)
        Dim wndProc As Reflection.MethodInfo = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim point As New IntPtr((y << 16) Or x)
        wndProc.Invoke(target, {Message.Create(target.Handle, &H201, New IntPtr(1), point)})
        wndProc.Invoke(target, {Message.Create(target.Handle, &H202, IntPtr.Zero, point)})
    End Sub

End Class
