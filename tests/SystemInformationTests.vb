Imports System.Reflection

Public Class SystemInformationTests

    <Fact>
    Public Sub SystemInfoPageShowsThisMachinesProcessorName()
        Dim page As SystemInfoForm = Nothing
        ModalDialogs.CloseAll(Sub() page = New SystemInfoForm())
        Using page
            Dim modelEdit As Control = DirectCast(GetType(SystemInfoForm).GetField("ModelEdit", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(page), Control)
            Assert.NotEqual("", modelEdit.Text)
            Assert.Contains("model name" & vbTab & ": " & modelEdit.Text, IO.File.ReadAllText("/proc/cpuinfo"))
        End Using
    End Sub

End Class
