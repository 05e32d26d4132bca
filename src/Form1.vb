' Keeps a list of files copied into a hidden "source" folder beside the executable and, for each
' one, a folder of timestamped copies (generations) under a hidden "generations" folder. Load
' creates both folders, reads the config and license to set the list and generation limits, then
' ReadFolders fills the grid. Editing or deleting first copies the current file into its
' generation folder through MakeGeneration. Editing then opens the file through Explorer and
' prunes old generations. Most actions take the file name from List.SelectedCells(1), and every
' status message is also written to the Log text box through Wlog.
Imports System.IO

Public Class Form1

    ' Basic Variables
    Public Const SFolder As String = "source"
    Public Const GFolder As String = "generations"

    ' Application Infomation
    Public myAppl As ApplClass

    ' Config
    Public myConfig As configClass

    ' Restricted Version
    Public ListRowCountLimit As Integer = 3
    ''' <summary>
    ''' Trial limits of 3 files and 3 generations; Load raises them only when the license check
    ''' passes.
    ''' </summary>
    Public GenRowCountLimit As Integer = 3
    ''' <summary>
    ''' Default generation limit for a licensed copy; a non-empty GenRowCountLimit config value
    ''' replaces it at load.
    ''' </summary>
    Public GenRowCountLimitByConfig As Integer = 9

    ' Destination Drive Space
    Public DestDriveSpaceSize As Long

    ''' <summary>
    ''' Order matters here: InitialSet must run before the config is opened, because the config file
    ''' name comes from myAppl.Name, and ReadFolders needs myAppl.AppPath. A folder is marked hidden
    ''' only when it is newly created; an existing folder keeps its attributes.
    ''' </summary>
    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Wlog("FormMain Load", 15)

        ' The log box stays hidden until SwitchLog_Click shows it.
        Log.Visible = False

        ' Check Folder
        Dim sourceFolder As String = Path.Combine(Application.StartupPath, SFolder)
        If Not Directory.Exists(sourceFolder) Then
            Directory.CreateDirectory(sourceFolder)
            Dim di As New DirectoryInfo(sourceFolder)
            di.Attributes = di.Attributes Or FileAttributes.Hidden
        End If

        Dim generationsFolder As String = Path.Combine(Application.StartupPath, GFolder)
        If Not Directory.Exists(generationsFolder) Then
            Directory.CreateDirectory(generationsFolder)
            Dim di As New DirectoryInfo(generationsFolder)
            di.Attributes = di.Attributes Or FileAttributes.Hidden
        End If

        Call InitialSet()

        ' The config file is named after the application name, giving "aGFolder.config".
        myConfig = New configClass(myAppl.Name + ".config")

        ' 世代数上限
        If myConfig("GenRowCountLimit") <> "" Then
            ' The config string is converted implicitly to Integer here.
            GenRowCountLimitByConfig = myConfig("GenRowCountLimit")
        End If

        ' Check Registration Code
        If FormRegist.DigitCheck(myConfig("MailAddress"), myConfig("LicenseCode")) Then
            ' A valid license allows up to 99 listed files and the configured number of
            ' generations.
            ListRowCountLimit = 99
            GenRowCountLimit = GenRowCountLimitByConfig
            Wlog("Restrict Diabled.", 15)
        Else
            ' A failed check keeps the trial limits and reports the trial state in the status bar.
            ListRowCountLimit = 3
            GenRowCountLimit = 3
            SetStatus4("正規ライセンスコードがないため試用の状態です")
            Wlog("Restrict Enabled", 15)
        End If

        ' Trace or None
        If myConfig("LogTrace") = "ON" Then
            ' The SwitchCmd control is shown only when LogTrace is exactly "ON".
            SwitchCmd.Visible = True
        Else
            SwitchCmd.Visible = False
        End If

        Call ReadFolders()
    End Sub

    Private Sub InitialSet()
        Wlog("Initial Set", 15)

        ' Version 1, revision 2, issue 7 and build 708; the title bar shows the startup path with
        ' a trailing separator.
        myAppl = New ApplClass("aGFolder", "AGFR", 1, 2, 7, 708)
        Me.Text = myAppl.AppPath
        SetStatus1(myAppl.Name)
        SetStatus2(myAppl.VerRevIssBld)

    End Sub

    Private Sub LicenseCmd_Click(sender As Object, e As EventArgs) Handles LicenseCmd.Click
        Wlog("LicenseCmd Click", 15)
        FormRegist.ShowDialog()

    End Sub

    ' 再表示
    Private Sub ReShowCmd_Click(sender As Object, e As EventArgs) Handles ReShowCmd.Click
        Wlog("ReShowCmd Click", 15)
        Call ReadFolders()

    End Sub

    Private Sub ExitCmd_Click(sender As Object, e As EventArgs) Handles ExitCmd.Click
        ' End stops the whole process at once, so the form's closing events do not run.
        Wlog("Exit_Cmd Click", 15)
        End

    End Sub


    ''' <summary>
    ''' Rebuilds the grid from the files in the source folder. Each row holds the icon, name,
    ''' last-write time and size. It then sets button states, shows free drive space and enforces
    ''' the list limit. Import, delete and the load handler all call it to refresh.
    ''' </summary>
    Public Sub ReadFolders()
        Wlog("ReadFolders", 15)

        ' Clearing first keeps repeated refreshes from duplicating rows.
        List.Rows.Clear()
        ' Prevent an additional folder.

        Dim files() As String = Directory.GetFiles(myAppl.AppPath + SFolder, "*")
        ' Sorting by full path gives a name order, since every entry shares the same folder.
        Array.Sort(files)
        For Each r In files
            Dim ic As Icon = System.Drawing.Icon.ExtractAssociatedIcon(r)
            Dim pathParts() As String = r.Split(Path.DirectorySeparatorChar)
            ' The last path segment is the bare file name shown in the grid.
            Dim FName As String = pathParts(pathParts.Length - 1)

            Dim uTime As DateTime = File.GetLastWriteTime(r)
            Dim uStr As String = uTime.ToString("yyyy/MM/dd HH:mm:ss")

            Dim LenChar As String
            Dim LenLong As Long
            Dim fi As New System.IO.FileInfo(r)
            LenLong = fi.Length

            LenChar = " B"
            If LenLong > 1000 Then
                LenChar = " KB"
                ' Rounded up to whole KB, so 1234 and 2000 bytes both show as "2 KB". Exactly 1000
                ' bytes stays "1,000 B".
                LenLong = Math.Ceiling(LenLong / 1000)
            End If
            ' The "#,0" format adds group separators: 12345 KB shows as "12,345 KB".
            LenChar = LenLong.ToString("#,0") + LenChar

            List.Rows.Add(ic.ToBitmap, FName, uStr, LenChar)
        Next
        FileIcon.ToolTipText = ""

        ' SelectButtons
        If List.SelectedRows.Count = 0 Then
            ' The edit, delete and recover buttons, and their EditCCmd, DeleteCCmd and RecoverCCmd
            ' counterparts, need a selected row, because each handler reads the name from
            ' SelectedCells.
            EditCmd.Enabled = False
            EditCCmd.Enabled = False
            DeleteCmd.Enabled = False
            DeleteCCmd.Enabled = False
            RecoverCmd.Enabled = False
            RecoverCCmd.Enabled = False
        Else
            EditCmd.Enabled = True
            EditCCmd.Enabled = True
            DeleteCmd.Enabled = True
            DeleteCCmd.Enabled = True
            RecoverCmd.Enabled = True
            RecoverCCmd.Enabled = True
        End If

        ' Get a Driver Infomation
        Dim MyDriveInfo As New System.IO.DriveInfo(myAppl.AppPath.Substring(0, 2))
        ' The first two characters of the app path, such as "C:", name the drive. Free space is
        ' shown in decimal megabytes and truncated, so 2,500,600,000 bytes shows as 2,500 MB.
        If MyDriveInfo.IsReady Then
            ' MB単位に変換(Int関数で小数点以下切り捨て)
            DestDriveSpaceSize = Int(MyDriveInfo.TotalFreeSpace / (1000 ^ 2))
            SetStatus4(String.Format("保存先ドライブの空き容量は{0:#,0}MBです", DestDriveSpaceSize))
        End If

        ' Check GenterationNumber
        If List.Rows.Count >= ListRowCountLimit Then
            ' At the limit, import is disabled. With the trial limit of 3, a fourth file cannot be
            ' added. This message replaces the free-space message in the same status field.
            Wlog("ListRowCountLimit", 15)
            ImportCmd.Enabled = False
            SetStatus4("!登録ファイル数の上限:" + ListRowCountLimit.ToString() + " のため、新規登録はできません。")
        Else
            ImportCmd.Enabled = True
        End If

    End Sub

    ' Read file process
    Private Sub ImportCmd_Click(sender As Object, e As EventArgs) Handles ImportCmd.Click
        Wlog("ImportCmd Click", 15)
        Call ImportCmd_Sub()

    End Sub

    ''' <summary>
    ''' Asks for a file, creates its generation folder, then copies it into the source folder under
    ''' the same name.
    ''' </summary>
    Private Sub ImportCmd_Sub()
        Wlog("ImportCmd Sub", 15)

        Dim objDialog As New OpenFileDialog
        objDialog.Title = "読込むファイルを指定してください"

        If objDialog.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If

        ' Only the file name is kept, so files with the same name from different folders collide.
        Dim pathParts() As String = objDialog.FileName.Split(Path.DirectorySeparatorChar)

        Try
            Wlog("ImportFIle " + pathParts(pathParts.Length - 1), 15)
            ' CreateDirectory does nothing if the folder already exists. If the copy below fails,
            ' the folder it creates here remains.
            Directory.CreateDirectory(Path.Combine(myAppl.AppPath, GFolder, pathParts(pathParts.Length - 1)))
            ' Overwrite is False, so importing a name that is already registered fails and reports an
            ' error.
            File.Copy(objDialog.FileName, Path.Combine(myAppl.AppPath, SFolder, pathParts(pathParts.Length - 1)), False)
            SetStatus4(objDialog.FileName + " を登録しました")
        Catch ex As Exception
            Wlog("ImportFile " + ex.Message, 15)
            SetStatus4("!" + objDialog.FileName + " を登録できまません")
        End Try

        ' The grid is refreshed whether or not the import succeeded.
        Call ReadFolders()
    End Sub

    ' Execute Cell "Edit".
    Private Sub EditCmd_Click(sender As Object, e As EventArgs) Handles EditCmd.Click
        Wlog("EditCmd Click", 15)
        Call EditCmd_sub()

    End Sub

    Private Sub EditCCmd_Click(sender As Object, e As EventArgs) Handles EditCCmd.Click
        Wlog("EditCCmd Click", 15)
        Call EditCmd_sub()

    End Sub

    ''' <summary>
    ''' The snapshot is taken before the file is opened, so the newest generation holds the content
    ''' from before this edit session.
    ''' </summary>
    Private Sub EditCmd_sub()
        Wlog("EditCmd Sub " + List.SelectedCells(1).Value, 15)

        Call MakeGeneration()
        Call SubmitFile(List.SelectedCells(1).Value)

    End Sub

    ''' <summary>
    ''' Copies the selected source file into its generation folder. The copy is named by the file's
    ''' last-write time in a year-month-day-hour-minute-second format with zero-padded fields.
    ''' </summary>
    Private Sub MakeGeneration()
        Wlog("MakeGeneration " + List.SelectedCells(1).Value, 15)

        Dim fName As String = Path.Combine(myAppl.AppPath, SFolder, List.SelectedCells(1).Value)
        Dim GenerationTime As String

        ' Get FileTime
        Dim uTime As DateTime = File.GetLastWriteTime(fName)
        GenerationTime = uTime.ToString("yyyy年MM月dd日-HH時mm分ss秒")


        ' Check Folder
        If Not Directory.Exists(Path.Combine(myAppl.AppPath, GFolder, List.SelectedCells(1).Value)) Then
            ' A generation folder that is missing is created again here.
            Wlog("CreateDirectory " + List.SelectedCells(1).Value, 15)
            Directory.CreateDirectory(Path.Combine(myAppl.AppPath, GFolder, List.SelectedCells(1).Value))
        End If

        Dim genName As String
        genName = Path.Combine(myAppl.AppPath, GFolder, List.SelectedCells(1).Value, GenerationTime)

        Try
            Wlog("Generation Create " + genName, 15)

            ' An unchanged file keeps the same last-write time and so gets the same generation
            ' name. The copy, which does not overwrite, then throws and is only logged, so no
            ' duplicate generation is made.
            File.Copy(fName, genName, False)
            ' Passing 200 makes SetStatus4 block for 200 ms and then clear the message.
            SetStatus4(List.SelectedCells(1).Value + " に新しい世代を登録しました", 200)
        Catch ex As Exception
            Wlog("Generation Create " + ex.Message, 15)
            Wlog(List.SelectedCells(1).Value + " " + GenerationTime + "exist", 15)
        End Try

    End Sub


    ''' <summary>
    ''' Opens the source file through Explorer, which uses the program associated with the file
    ''' type. Process.Start returns without waiting, so pruning runs while the file may still be
    ''' open.
    ''' </summary>
    Private Sub SubmitFile(ByVal FileName As String)
        Wlog("Submit " + FileName, 15)

        ' 実行
        Try
            ' The quotes keep a name with spaces as one argument.
            Process.Start("EXPLORER.EXE", """" + Path.Combine(myAppl.AppPath, SFolder, FileName) + """")
        Catch ex As Exception
            Wlog(ex.Message, 15)
        End Try

        ' Check a generation's number.
        Dim files() As String = Directory.GetFiles(Path.Combine(myAppl.AppPath, GFolder, FileName), "*")

        ' Names are zero-padded timestamps, so reversing the sorted order puts the newest first.
        ' Every entry after the first GenRowCountLimit is deleted. With a limit of 3 and five
        ' generations, the two oldest are removed.
        Array.Sort(files)
        Array.Reverse(files)

        Dim genCount As Integer = 0
        For Each r In files
            genCount += 1
            If genCount > GenRowCountLimit Then
                Wlog("OldGen OverCount, Deleted. " + r, 15)
                Try

                    ' A failed delete is only logged, and the loop goes on with the remaining
                    ' files.
                    File.Delete(r)
                Catch ex As Exception
                    Wlog(ex.Message, 15)
                End Try
            End If
        Next
    End Sub

    Private Sub DeleteCmd_Click(sender As Object, e As EventArgs) Handles DeleteCmd.Click
        Wlog("DeleteCmd Click", 15)
        Call DeleteCmd_sub()

    End Sub

    Private Sub DeleteCCmd_Click(sender As Object, e As EventArgs) Handles DeleteCCmd.Click
        Wlog("DeleteCCmd Click", 15)
        Call DeleteCmd_sub()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, snapshots the file and then deletes it from the source folder. The
    ''' generation folder stays, so the file can still be recovered.
    ''' </summary>
    Private Sub DeleteCmd_sub()
        Wlog("DeleteCmd Sub", 15)

        If MsgBox(List.SelectedCells(1).Value + "を削除しますか？", vbYesNo, "確認") = vbNo Then Exit Sub

        ' No pruning happens here, so the generation count can exceed the limit until the next
        ' edit.
        Call MakeGeneration()

        ' 削除
        Dim fName As String = Path.Combine(myAppl.AppPath, SFolder, List.SelectedCells(1).Value)

        Try
            Wlog("Delete " + fName, 15)

            File.Delete(fName)
            SetStatus4(List.SelectedCells(1).Value + "を削除しました")
        Catch ex As Exception
            Wlog("Delete " + ex.Message, 15)
        End Try

        ' The refresh removes the deleted row and re-enables import if the count drops below the
        ' limit.
        Call ReadFolders()
    End Sub


    ' Recover after Deletion mis-args.
    Private Sub RecoverCCmd_Click(sender As Object, e As EventArgs) Handles RecoverCCmd.Click
        Wlog("RecoverCCmd Click", 15)
        Call RecoverCmd_sub()

    End Sub

    Private Sub RecoverCmd_Click(sender As Object, e As EventArgs) Handles RecoverCmd.Click
        Wlog("RecoverCmd Click", 15)
        Call RecoverCmd_sub()

    End Sub

    ''' <summary>
    ''' Form2 receives the selected file name only through its Text caption before being shown
    ''' modally.
    ''' </summary>
    Private Sub RecoverCmd_sub()
        Wlog("RecoverCmd Sub", 15)

        Form2.Text = List.SelectedCells(1).Value

        Wlog("Form ShowDialog Gen:" + Form2.Text, 15)
        Form2.ShowDialog()
    End Sub

    Private Sub RecoverGeneration(ByVal Gen As String)
        Wlog("RecoverGeneration", 15)

        ' パスの連結
        Dim fName As String = Path.Combine(myAppl.AppPath, SFolder, List.SelectedCells(1).Value)
        Dim genName As String = Path.Combine(myAppl.AppPath, GFolder, List.SelectedCells(1).Value, Gen)

        Wlog(genName, 15)

        Try
            Wlog("RecoverGeneration from " + genName + " to " + fName, 15)

            File.Copy(genName, fName, True)
            SetStatus4(List.SelectedCells(1).Value + " を " + Gen + "世代で復旧しました")
        Catch ex As Exception
            Wlog("RecoverGeneration " + ex.Message, 15)
            SetStatus4("!" + List.SelectedCells(1).Value + " を " + Gen + "世代で復旧失敗しました")
        End Try
    End Sub

    Private Sub RenameCmd_Click(sender As Object, e As EventArgs) Handles RenameCmd.Click
        Call RenameCmd_Sub()
    End Sub

    Private Sub RenameCCmd_Click(sender As Object, e As EventArgs) Handles RenameCCmd.Click
        Call RenameCmd_Sub()
    End Sub

    Private Sub RenameCmd_Sub()
        List.SelectedCells(1).ReadOnly = False

    End Sub

    Private Sub SalvageCmd_Click(sender As Object, e As EventArgs) Handles SalvageCmd.Click
        Wlog("SalvageCmd Click", 15)
        Form3.ShowDialog()

    End Sub

    Private Sub SalvageExec_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub SalvageClear_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub SwitchMain_Click(sender As Object, e As EventArgs) Handles SwitchMain.Click
        ' Docking the grid to fill and bringing it to the front covers the log box without hiding
        ' it.
        Me.List.BringToFront()
        Me.List.Dock = DockStyle.Fill

    End Sub

    Private Sub SwitchLog_Click(sender As Object, e As EventArgs) Handles SwitchLog.Click
        ' The log box starts hidden from load, so it must be made visible before it can cover the
        ' grid.
        Me.Log.Visible = True
        Me.Log.BringToFront()
        Me.Log.Dock = DockStyle.Fill

    End Sub


    ' Application Infomation ' aka ProductOption
    Public Class ApplClass

        ''' <summary>
        ''' Holds the name, code and version parts passed at construction, plus the startup path.
        ''' </summary>
        Public _Name As String
        Public _Code As String
        Public _Version As Integer
        Public _Revision As Integer
        Public _Issue As String
        Public _Build As Integer
        Public _AppPath As String

        Public Sub New(ByVal Name As String, ByVal Code As String, ByVal Version As Integer, ByVal Revision As Integer, ByVal Issue As String, ByVal Build As Integer)

            _Name = Name
            _Code = Code
            _Version = Version
            _Revision = Revision
            _Issue = Issue
            _Build = Build
            ' The startup path is fixed at construction, with a trailing separator for the names appended to it.
            _AppPath = Application.StartupPath + Path.DirectorySeparatorChar

        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _Name
            End Get
        End Property

        Public ReadOnly Property Code() As String
            Get
                Return _Code
            End Get
        End Property

        Public ReadOnly Property VerRev() As String
            Get
                ' Each number is padded to width 2, so 1, 2 and issue 7 give " 1- 27".
                Return String.Format("{0,2:D}-{1,2:D}{2}", _Version, _Revision, _Issue)
            End Get
        End Property

        Public ReadOnly Property VerRevIssBld() As String
            Get
                ' With the values from InitialSet, this gives " 1. 2.7(708)".
                Return String.Format("{0,2:D}.{1,2:D}.{2}({3})", _Version, _Revision, _Issue, _Build)
            End Get
        End Property

        Public ReadOnly Property AppPath() As String
            Get
                Return _AppPath
            End Get
        End Property


    End Class

    ' one only Custom Statusbar
    Public Function SetStatus1(ByVal msg As String, Optional ByVal wait As Integer = 0) As Boolean
        ' Refresh forces an immediate repaint, because these helpers run on the UI thread in the
        ' middle of work. A positive wait blocks the UI for that many milliseconds and then clears
        ' the field. The function always returns True.
        Status1.Text = msg
        StatusStrip1.Refresh()
        Threading.Thread.Sleep(5)

        If wait > 0 Then
            Threading.Thread.Sleep(wait)
            Status1.Text = ""
            StatusStrip1.Refresh()
            Threading.Thread.Sleep(5)
        End If
        Return True
    End Function
    Public Function SetStatus2(ByVal msg As String, Optional ByVal wait As Integer = 0) As Boolean
        ' Same pattern as SetStatus1, applied to the Status2 field.
        Status2.Text = msg
        StatusStrip1.Refresh()
        Threading.Thread.Sleep(5)

        If wait > 0 Then
            Threading.Thread.Sleep(wait)
            Status2.Text = ""
            StatusStrip1.Refresh()
            Threading.Thread.Sleep(5)
        End If
        Return True
    End Function
    Public Function SetStatus3(ByVal msg As String, Optional ByVal wait As Integer = 0) As Boolean
        ' Same pattern as SetStatus1, applied to the Status3 field.
        Status3.Text = msg
        StatusStrip1.Refresh()
        Threading.Thread.Sleep(5)

        If wait > 0 Then
            Threading.Thread.Sleep(wait)
            Status3.Text = ""
            StatusStrip1.Refresh()
            Threading.Thread.Sleep(5)
        End If
        Return True
    End Function

    Public Function SetStatus4(ByVal msg As String, Optional ByVal wait As Integer = 0) As Boolean
        ' The appended space means the text is never empty, so Substring(0, 1) works even for an
        ' empty message. A leading "!" turns the text red and stays visible in the status bar.
        Status4.Text = msg + " "
        If Status4.Text.Substring(0, 1) = "!" Then
            Status4.ForeColor = Color.Red
        Else
            Status4.ForeColor = Color.Black
        End If
        StatusStrip1.Refresh()
        Threading.Thread.Sleep(5)

        If wait > 0 Then
            Threading.Thread.Sleep(wait)
            Status4.Text = ""
            StatusStrip1.Refresh()
            Threading.Thread.Sleep(5)
        End If

        ' 別途、Logにも書き込むことにした
        Wlog(msg, 15)

        Return True
    End Function

    ' Wlog function (write a Log) 
    Public Function Wlog(ByVal msg As String, Optional ByVal opt As Integer = 15) As Boolean

        ' The opt value is a bit set: 1 writes the timestamp, 2 the message, 4 a slash and 8 a
        ' line break. The default 15 writes all four, giving "MMdd-HHmmss  msg/" followed by a new
        ' line. The value 0 clears the log and writes nothing.
        Dim myDateTime As String
        myDateTime = DateTime.Now.ToString("MMdd-HHmmss ")

        If opt = 0 Then
            Log.Clear()
        End If
        ' And on Integer gives a non-zero value for a set bit, which VB converts to True.
        If opt And 1 Then
            Log.Text += myDateTime + " "
        End If
        If opt And 2 Then
            Log.Text += msg
        End If
        If opt And 4 Then
            Log.Text += "/"
        End If
        If opt And 8 Then
            Log.Text += vbCrLf
        End If

        Return True
    End Function

    ''' <summary>
    ''' Double-clicking a cell runs the same snapshot-and-open path as the edit buttons.
    ''' </summary>
    Private Sub List_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles List.CellDoubleClick
        Call EditCmd_sub()
    End Sub


End Class
