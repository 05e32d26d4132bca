''' <summary>
''' Checks what the main form shows on start: listed source files with sizes, the status lines, the
''' folders it creates, refreshing, and the log menu under LogTrace.
''' </summary>
Public Class MainFormTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartListsSourceFilesWithSizesAndFreeSpace()
        AddSource("a.txt", "hello")
        AddSource("b.txt", New String("x"c, 1234))
        Dim f = Start()

        Assert.Equal({"a.txt", "b.txt"}, Names())
        ' 5 bytes shows as "5 B"; 1234 bytes is about 1.2 KB yet shows "2 KB", so the count goes
        ' up to the next whole KB.
        Assert.Equal({"5 B", "2 KB"}, f.List.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(3).Value).ToArray())
        Assert.Equal(" 1. 2.7(708)", f.Status2.Text)
        Assert.StartsWith("保存先ドライブの空き容量は", f.Status4.Text)
        Assert.True(f.ImportCmd.Enabled)
        ' The default config turns LogTrace off, which hides the log switch.
        Assert.False(f.SwitchCmd.Visible)
    End Sub

    <Fact>
    Public Sub StartFromAnotherFolderMakesTheFoldersBesideTheExe()
        Directory.Delete("source")
        ' The folders appear under the startup path even though the current directory was
        ' elsewhere at start.
        FromElsewhere(Sub() Start())

        Assert.True(Directory.Exists("source"))
        Assert.True(Directory.Exists("generations"))
    End Sub

    <Fact>
    Public Sub ReShowListsAFileAddedSince()
        AddSource("a.txt", "a")
        Dim f = Start()
        AddSource("c.txt", "c")
        f.ReShowCmd.PerformClick()

        ' A file added after start shows only once the list is rebuilt.
        Assert.Equal(2, f.List.Rows.Count)
    End Sub

    <Fact>
    Public Sub LogTraceShowsTheLogMenu()
        Dim f = Start("LogTrace=ON")
        Assert.True(f.SwitchCmd.Visible)

        f.SwitchLog.PerformClick()
        Assert.True(f.Log.Visible)
        ' Index 0 means the log is brought to the front of the form's controls.
        Assert.Equal(0, f.Controls.GetChildIndex(f.Log))
        Assert.Contains("FormMain Load", f.Log.Text)
    End Sub
End Class
