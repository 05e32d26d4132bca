''' <summary>
''' Checks the dialog that recovers files which still have generations but no longer have a source
''' file. The checks cover listing such files, restoring one, clearing them all, and the state when
''' none exist. Each test builds the folders and queues an OnDialog action before clicking
''' SalvageCmd, because that click blocks until the modal dialog closes. Values read inside the
''' dialog go into captured locals, which are asserted once the click returns.
''' </summary>
Public Class DeletedFilesTests
    Inherits ProgramTest

    <Fact>
    Public Sub RestoreCopiesTheChosenGenerationBack()
        ' a.txt gets a generation but no source file, so it is the only deleted file; b.txt has
        ' both and must stay out of the list.
        AddSource("b.txt", "b")
        AddGeneration("a.txt", 1, "old")
        AddGeneration("b.txt", 1, "b")
        Dim f = Start()
        Dim files As Object() = Nothing, gens As Object() = Nothing, offAtFirst As Boolean
        OnDialog(Sub(dlg)
                     Dim d = DirectCast(dlg, aGFolder.Form3)
                     files = Listed(d.FileList)
                     ' The restore command starts disabled, before any file or generation has been
                     ' chosen.
                     offAtFirst = Not d.SalvageExec.Enabled
                     d.FileList.CurrentCell = d.FileList.Rows(0).Cells(0)
                     ' Setting CurrentCell raises no Click, so the helper raises one for the
                     ' form's handler; the generation list is read only after it.
                     Click(d.FileList)
                     gens = Listed(d.Genlist)
                     d.Genlist.CurrentCell = d.Genlist.Rows(0).Cells(0)
                     ' This queues the answer to the confirmation that the restore raises, so it
                     ' has to come before the click that opens it.
                     Press("OK")
                     ' The restore runs with another current directory, so it must find the source
                     ' folder beside the exe.
                     FromElsewhere(Sub() d.SalvageExec.PerformClick())
                 End Sub)
        f.SalvageCmd.PerformClick()

        Assert.True(offAtFirst)
        Assert.Equal({"a.txt"}, files)
        Assert.Equal({"2020年01月01日-00時00分00秒"}, gens)
        Assert.Equal("old", File.ReadAllText(Path.Combine("source", "a.txt")))
        ' The main list now shows the restored a.txt beside b.txt.
        Assert.Equal({"a.txt", "b.txt"}, Names())
    End Sub

    <Fact>
    Public Sub ClearAllRemovesOnlyTheDeletedFilesGenerations()
        AddSource("b.txt", "b")
        AddGeneration("a.txt", 1, "old")
        AddGeneration("b.txt", 1, "b")
        Dim f = Start()
        OnDialog(Sub(dlg)
                     Press("OK")
                     ' Press is queued before the click, so the confirmation raised by clearing is
                     ' answered OK.
                     DirectCast(dlg, aGFolder.Form3).TrashAllClear.PerformClick()
                 End Sub)
        f.SalvageCmd.PerformClick()

        ' Only the deleted file's generation folder goes; b.txt still has a source, so its
        ' generations stay.
        Assert.False(Directory.Exists(Path.Combine("generations", "a.txt")))
        Assert.True(Directory.Exists(Path.Combine("generations", "b.txt")))
    End Sub

    <Fact>
    Public Sub NothingDeletedTurnsBothCommandsOff()
        AddSource("b.txt", "b")
        AddGeneration("b.txt", 1, "b")
        Dim f = Start()
        Dim message As String = Nothing, offs As Boolean() = Nothing
        OnDialog(Sub(dlg)
                     Dim d = DirectCast(dlg, aGFolder.Form3)
                     message = d.Message.Text
                     offs = {d.SalvageExec.Enabled, d.TrashAllClear.Enabled}
                     ' Cancelling closes the dialog, so the PerformClick below returns and the
                     ' asserts run.
                     d.CancelCmd.PerformClick()
                 End Sub)
        f.SalvageCmd.PerformClick()

        Assert.Equal("復旧可能なファイルはありません", message)
        Assert.Equal({False, False}, offs)
    End Sub
End Class
