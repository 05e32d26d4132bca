' A dialog that lists the backup generation files of the item named by the form's Text, found
' under AppPath/GFolder/Text. The user can copy one of them back over the source file in SFolder,
' or delete one. GenLoad builds the grid when the form loads and again after each delete, and it
' deletes files beyond Form1.GenRowCountLimit. The status and log helpers write to this form's
' status strip and to Form1's Log box.
Imports System.IO
Imports System.Threading

Public Class Form2
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles Me.Load
        GenLoad()
    End Sub

    ''' <summary>
    ''' Both buttons are disabled first, so they stay off if the folder is missing or holds no
    ''' files.
    ''' </summary>
    Private Sub GenLoad()
        Form1.Wlog("GenLoad. ", 8 + 4 + 2 + 1)
        Generations.Rows.Clear()
        RecoverCmd.Enabled = False
        EraseCmd.Enabled = False
        If Directory.Exists(Path.Combine(Form1.myAppl.AppPath, Form1.GFolder, Me.Text)) = False Then
            Form1.Wlog("GenLoad missed generations\" & Me.Text, 8 + 4 + 2 + 1)
            Form1.SetStatus4(Me.Text & " の世代フォルダが消失しています", 0)
            Exit Sub
        End If
        Dim GenNames As String() = Directory.GetFiles(Path.Combine(Form1.myAppl.AppPath, Form1.GFolder, Me.Text), "*")
        ' Sort then Reverse puts the full paths in descending order. All paths share one folder,
        ' so this is effectively descending file-name order, and only the first GenRowCountLimit
        ' entries are kept.
        Array.Sort(GenNames)
        Array.Reverse(GenNames)
        Dim count As Integer = 0
        For Each GenName As String In GenNames
            ' The last segment of the path is the bare file name that is shown in the grid.
            Dim pathParts = GenName.Split(Path.DirectorySeparatorChar)
            Dim Fname As String = pathParts(pathParts.Length - 1)
            Dim fi As New FileInfo(GenName)
            ' file size format
            Dim lLen As Long = fi.Length
            Dim sLen As String = " B"
            ' Sizes use 1000 as the unit and round up. For example, 1,500,000 bytes gives 1500 KB,
            ' then 2 MB, and 2000 bytes gives 2 KB. Exactly 1000 bytes stays "1000 B".
            If lLen > 1000 Then
                sLen = " KB"
                lLen = CLng(Math.Ceiling(lLen / 1000))
            End If
            If lLen > 1000 Then
                sLen = " MB"
                lLen = CLng(Math.Ceiling(lLen / 1000))
            End If
            count += 1
            ' Files past the limit are deleted from disk, not just hidden. For example, with a
            ' limit of 10 and 12 files, the last two in descending order are deleted. If a delete
            ' fails, it is only logged, and that file is still left out of the grid.
            If count > Form1.GenRowCountLimit Then
                Form1.Wlog("OldGen OverCount, Deleted. " & GenName, 8 + 4 + 2 + 1)
                Try
                    File.Delete(GenName)
                Catch ex As Exception
                    Form1.Wlog(ex.Message, 8 + 4 + 2 + 1)
                End Try
            Else
                ' Columns are the name, then the full path, then the size text. The click handlers
                ' read SelectedCells(0) as the name and SelectedCells(1) as the path.
                Generations.Rows.Add(Fname, GenName, lLen.ToString & sLen)
            End If
        Next
        If Generations.Rows.Count > 0 Then
            RecoverCmd.Enabled = True
            EraseCmd.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the source file in SFolder with the selected generation. Form1 then rescans its
    ''' folders and the dialog closes, whether or not the copy succeeded.
    ''' </summary>
    Private Sub RecoverCmd_Click(sender As Object, e As EventArgs) Handles RecoverCmd.Click
        Dim SourceName = Path.Combine(Form1.myAppl.AppPath, Form1.SFolder, Me.Text)
        Dim GenName As String = Path.Combine(Form1.myAppl.AppPath, Form1.GFolder, Me.Text, Generations.SelectedCells(0).Value)
        Wlog(GenName, 8 + 4 + 2 + 1)
        Try
            File.Copy(GenName, SourceName, True)
            ' A wait of 2000 blocks the UI thread for two seconds before the status text clears.
            SetStatus4(Me.Text + " を " + Generations.SelectedCells(0).Value + "世代で復旧しました", 2000)
        Catch ex As Exception
            SetStatus4(Me.Text + " を " + Generations.SelectedCells(0).Value + "世代で復旧失敗しました", 2000)
            Wlog(ex.Message, 8 + 4 + 2 + 1)
        End Try
        Form1.ReadFolders()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The EraseCmd and DeleteCmd buttons share this handler. After a confirmed delete, GenLoad
    ''' reloads the grid and applies the limit again.
    ''' </summary>
    Private Sub EraseCmd_Click(sender As Object, e As EventArgs) Handles EraseCmd.Click, DeleteCmd.Click
        If MsgBox("この世代を削除しますか？", MsgBoxStyle.OkCancel, Generations.SelectedCells(0).Value) <> MsgBoxResult.Ok Then
            Exit Sub
        End If
        Dim GenName As String = Generations.SelectedCells(1).Value
        Try
            File.Delete(GenName)
            SetStatus4(Generations.SelectedCells(0).Value + "の世代を削除しました", 0)
        Catch ex As Exception
            Wlog(ex.Message, 8 + 4 + 2 + 1)
        End Try
        GenLoad()
    End Sub

    Private Sub CancelCmd_Click(sender As Object, e As EventArgs) Handles CancelCmd.Click
        Me.Close()
    End Sub

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub OkBtn_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Each status helper sets its text and repaints at once, because the sleeps block the message
    ''' loop. When wait is greater than 0, the text is held for wait milliseconds and then cleared.
    ''' The return value is always True.
    ''' </summary>
    Private Function Setstatus1(ByVal msg As String, ByVal Optional wait As Integer = 0) As Boolean
        Status1.Text = msg
        StatusStrip1.Refresh()
        Thread.Sleep(5)
        If wait > 0 Then
            Thread.Sleep(wait)
            Status1.Text = ""
            StatusStrip1.Refresh()
            Thread.Sleep(5)
        End If
        Return True
    End Function

    Private Function SetStatus2(ByVal msg As String, ByVal Optional wait As Integer = 0) As Boolean
        Status2.Text = msg
        StatusStrip1.Refresh()
        Thread.Sleep(5)
        If wait > 0 Then
            Thread.Sleep(wait)
            Status2.Text = ""
            StatusStrip1.Refresh()
            Thread.Sleep(5)
        End If
        Return True
    End Function

    Private Function SetStatus3(ByVal msg As String, ByVal Optional wait As Integer = 0) As Boolean
        Status3.Text = msg
        StatusStrip1.Refresh()
        Thread.Sleep(5)
        If wait > 0 Then
            Thread.Sleep(wait)
            Status3.Text = ""
            StatusStrip1.Refresh()
            Thread.Sleep(5)
        End If
        Return True
    End Function

    Private Function SetStatus4(ByVal msg As String, ByVal Optional wait As Integer = 0) As Boolean
        Status4.Text = msg
        StatusStrip1.Refresh()
        Thread.Sleep(5)
        If wait > 0 Then
            Thread.Sleep(wait)
            Status4.Text = ""
            StatusStrip1.Refresh()
            Thread.Sleep(5)
        End If
        ' Of the four status helpers, only SetStatus4 also echoes its message to the log.
        Wlog(msg)
        Return True
    End Function

    ''' <summary>
    ''' opt is a set of bit flags: 1 adds a timestamp, 2 the message, 4 a slash and 8 a line break.
    ''' The default of 15 writes all four, while 2+8 writes the message and a newline without a
    ''' time.
    ''' </summary>
    Private Function Wlog(ByVal msg As String, ByVal Optional opt As Integer = 8 + 4 + 2 + 1) As Boolean
        Dim nowTime As String = Date.Now.ToString("MMdd-HHmmss ")
        If (opt And 1) Then Form1.Log.Text &= nowTime & " "
        If (opt And 2) Then Form1.Log.Text &= msg
        If (opt And 4) Then Form1.Log.Text &= "/"
        If (opt And 8) Then Form1.Log.Text &= vbCrLf
        Return True
    End Function

End Class
