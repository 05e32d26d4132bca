''' <summary>
''' Checks the main form's file jobs: importing, saving a generation on open, deleting, and the
''' generation dialog's restore and erase. Generations are files named by their date, made by
''' AddGeneration or by the program when it saves one. GenNames reads them back sorted, so results
''' do not depend on the order of days given.
''' </summary>
Public Class FileJobTests
    Inherits ProgramTest

    ''' <summary>
    ''' This is the generation name format, used to predict the name of the generation saved from
    ''' the source file's last-write time.
    ''' </summary>
    Private Const Stamp As String = "yyyy年MM月dd日-HH時mm分ss秒"
    Private ReadOnly Gens As String = Path.Combine("generations", "a.txt")

    ''' <summary>
    ''' Writes a file outside the program's folders and returns its full path, which is typed into
    ''' the open dialog.
    ''' </summary>
    Private Shared Function Outside(name As String, text As String) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "aGFolder.import")
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, name), text)
        Return Path.Combine(dir, name)
    End Function

    Private Sub AddGenerations(ParamArray days As Integer())
        For Each d In days
            AddGeneration("a.txt", d, "day" & d)
        Next
    End Sub

    Private Function GenNames() As String()
        ' Ordinal sort puts the fixed-width date names in date order, so the expected arrays are
        ' stable.
        Return Directory.GetFiles(Gens).Select(Function(g) Path.GetFileName(g)).OrderBy(Function(g) g, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub ImportCopiesTheFileAndStopsAtTheTrialLimit()
        AddSource("a.txt", "a")
        AddSource("b.txt", "b")
        Dim f = Start()
        Press("Open", Outside("c.txt", "new"))
        f.ImportCmd.PerformClick()

        Assert.Equal({"a.txt", "b.txt", "c.txt"}, Names())
        Assert.Equal("new", File.ReadAllText(Path.Combine("source", "c.txt")))
        Assert.True(Directory.Exists(Path.Combine("generations", "c.txt")))
        ' With three files listed, the import command is turned off.
        Assert.False(f.ImportCmd.Enabled)
    End Sub

    <Fact>
    Public Sub ImportRefusesANameThatIsThere()
        AddSource("a.txt", "mine")
        Dim f = Start()
        Dim chosen = Outside("a.txt", "other")
        Press("Open", chosen)
        f.ImportCmd.PerformClick()

        ' A clashing name is only logged with the chosen path; the existing source file keeps its
        ' text.
        Assert.Contains("!" & chosen & " を登録できまません", f.Log.Text)
        Assert.Equal("mine", File.ReadAllText(Path.Combine("source", "a.txt")))
    End Sub

    <Fact>
    Public Sub OpenSavesAGenerationAndKeepsOnlyTheNewest()
        AddSource("a.txt", "a")
        ' Four generations are added out of order; after the open, only days 3 and 4 remain beside
        ' the new one, so the oldest two were dropped.
        AddGenerations(4, 1, 3, 2)
        Dim f = Start()
        FromElsewhere(Sub() f.EditCmd.PerformClick())

        Dim saved = File.GetLastWriteTime(Path.Combine("source", "a.txt")).ToString(Stamp)
        Assert.Equal({"2020年01月03日-00時00分00秒", "2020年01月04日-00時00分00秒", saved}, GenNames())
    End Sub

    <Fact>
    Public Sub DeleteAsksThenSavesAGenerationAndRemovesTheFile()
        AddSource("a.txt", "a")
        AddSource("b.txt", "b")
        Dim f = Start()
        ' The first answer is No, so nothing may be removed; the second delete is answered Yes.
        Press("No")
        f.DeleteCmd.PerformClick()
        Assert.Equal({"a.txt", "b.txt"}, Names())

        Press("Yes")
        FromElsewhere(Sub() f.DeleteCmd.PerformClick())
        Assert.Equal({"b.txt"}, Names())
        Assert.False(File.Exists(Path.Combine("source", "a.txt")))
        ' Single also proves exactly one generation was saved, holding the deleted file's text.
        Assert.Equal("a", File.ReadAllText(Directory.GetFiles(Gens).Single()))
    End Sub

    <Fact>
    Public Sub GenerationsListTheNewestAndRestoreTheSelectedOne()
        AddSource("a.txt", "now")
        AddGenerations(4, 1, 3, 2)
        Dim f = Start()
        Dim shown As Object() = Nothing
        OnDialog(Sub(dlg)
                     Dim g = DirectCast(dlg, aGFolder.Form2)
                     ' The dialog lists days 4, 3 and 2, newest first, although four exist; row 2
                     ' is therefore day 2.
                     shown = Listed(g.Generations)
                     g.Generations.CurrentCell = g.Generations.Rows(2).Cells(0)
                     g.RecoverCmd.PerformClick()
                 End Sub)
        f.RecoverCmd.PerformClick()

        Assert.Equal({"2020年01月04日-00時00分00秒", "2020年01月03日-00時00分00秒", "2020年01月02日-00時00分00秒"}, shown)
        Assert.Equal(3, GenNames().Length)
        Assert.Equal("day2", File.ReadAllText(Path.Combine("source", "a.txt")))
        ' "4 B" is the length of "day2", so the main list was refreshed after the restore.
        Assert.Equal("4 B", f.List.Rows(0).Cells(3).Value)
    End Sub

    <Fact>
    Public Sub GenerationsEraseTheSelectedOneWhenConfirmed()
        AddSource("a.txt", "now")
        AddGenerations(1, 2)
        Dim f = Start()
        Dim rows As New List(Of Integer)
        OnDialog(Sub(dlg)
                     Dim g = DirectCast(dlg, aGFolder.Form2)
                     ' Rows are newest first, so row 1 is day 1; Cancel keeps two rows, and OK
                     ' leaves only day 2.
                     g.Generations.CurrentCell = g.Generations.Rows(1).Cells(0)
                     Press("Cancel")
                     g.EraseCmd.PerformClick()
                     rows.Add(g.Generations.Rows.Count)
                     g.Generations.CurrentCell = g.Generations.Rows(1).Cells(0)
                     Press("OK")
                     g.EraseCmd.PerformClick()
                     rows.Add(g.Generations.Rows.Count)
                     g.CancelCmd.PerformClick()
                 End Sub)
        f.RecoverCmd.PerformClick()

        Assert.Equal({2, 1}, rows)
        Assert.Equal({"2020年01月02日-00時00分00秒"}, GenNames())
    End Sub
End Class
