<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program keeps its files beside the running exe, which in a test run is the test host: each test
' lays out that folder, starts Form1 as My.Application does (the default instance that the other forms
' use), and clears the folder again.
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Main As aGFolder.Form1

    Protected Sub New()
        Environment.CurrentDirectory = Application.StartupPath
        Clear()
        Directory.CreateDirectory("source")
    End Sub

    Protected Function Start(Optional config As String = "LogTrace=OFF") As aGFolder.Form1
        File.WriteAllText("aGFolder.config", config)
        Main = aGFolder.My.MyProject.Forms.Form1
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Protected Shared Sub AddSource(name As String, text As String)
        File.WriteAllText(Path.Combine("source", name), text)
    End Sub

    ' A generation of the file, saved on that day of January 2020.
    Protected Shared Sub AddGeneration(name As String, day As Integer, text As String)
        Directory.CreateDirectory(Path.Combine("generations", name))
        File.WriteAllText(Path.Combine("generations", name, String.Format("2020年01月{0:00}日-00時00分00秒", day)), text)
    End Sub

    Protected Function Names() As String()
        Return Main.List.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    ' The first column of a list, as shown.
    Protected Shared Function Listed(grid As DataGridView) As Object()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value).ToArray()
    End Function

    ' Raises a control's Click as a mouse click does, for the handlers that the forms wire to it.
    Protected Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Acts on the next modal dialog: a Timer tick runs inside its loop.
    Protected Shared Sub OnDialog(act As Action(Of Form))
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               act(Application.OpenForms(Application.OpenForms.Count - 1))
                           End Sub
        t.Start()
    End Sub

    ' Presses a button of the next message box or file dialog, after typing the file name if one is given.
    Protected Shared Sub Press(text As String, Optional fileName As String = Nothing)
        OnDialog(Sub(dlg)
                     For Each c As Control In dlg.Controls
                         If fileName IsNot Nothing AndAlso c.GetType() Is GetType(ComboBox) Then c.Text = fileName
                     Next
                     dlg.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
                 End Sub)
    End Sub

    ' Runs a step as the program does when started from another folder, which is removed again.
    Protected Shared Sub FromElsewhere(act As Action)
        Dim dir = Path.Combine(Path.GetTempPath(), "aGFolder.elsewhere")
        Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        Try
            act()
        Finally
            Environment.CurrentDirectory = Application.StartupPath
            Directory.Delete(dir, True)
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
        Clear()
    End Sub

    Private Shared Sub Clear()
        For Each d In {"source", "generations"}
            If Directory.Exists(d) Then Directory.Delete(d, True)
        Next
        File.Delete("aGFolder.config")
    End Sub
End Class
