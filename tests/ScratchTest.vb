Public Class ScratchTests
    <Fact>
    Public Sub Dump()
        Dim sb As New Text.StringBuilder
        Using f As New Form With {.Size = New Size(800, 600)}
            Dim p As New FolderListForm With {.Dock = DockStyle.Fill}
            f.Controls.Add(p)
            f.Show()
            Application.DoEvents()
            For Each c As Control In p.Controls
                sb.AppendLine(c.GetType().Name & " " & c.Name & " " & c.Bounds.ToString() & " vis=" & c.Visible & " dock=" & c.Dock.ToString() & " n=" & c.Controls.Count)
                For Each cc As Control In c.Controls
                    sb.AppendLine("   " & cc.GetType().Name & " " & cc.Bounds.ToString() & " vis=" & cc.Visible & " items=" & If(TypeOf cc Is ToolStrip, DirectCast(cc, ToolStrip).Items.Count, -1))
                Next
            Next
        End Using
        Assert.Equal("", sb.ToString())
    End Sub
End Class
